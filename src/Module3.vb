' Declares the program's shared data model: size constants, global instances of the input records
' and the structure types themselves, so any code in the project can read and write the same
' records without passing them around. Most structures hold dynamic arrays that are Nothing after
' declaration. Their Init method sizes those arrays with ReDim and must run before any element is
' indexed. ReDim without Preserve creates fresh arrays, so calling Init again clears the stored
' values. The constants set both the global array bounds and the Init bounds, so changing one
' resizes every dependent array.
Option Strict Off
Option Explicit On 
Module Module3

	''' <summary>
	''' VB array bounds are upper indices, not counts: a bound of 15 gives 16 elements, indices 0 to
	''' 15, as in mken and NamiC below.
	''' </summary>
	Public Const M_KNT As Integer = 15
	Public Const M_tpa As Integer = 4
	''' <summary>
	''' M_tpb is used both as is and as M_tpb - 1, so arrays sized from it have either 4 elements (0
	''' to 3) or 3 (0 to 2); check which form an array uses before looping over it.
	''' </summary>
	Public Const M_tpb As Integer = 3
	Public Const M_ptn As Integer = 24
	Public Const M_JSK As Integer = 5
	
	Public WHB_VER As Integer
	Public DATA_VER As Integer
	Public KL_SW3 As Integer
	
	''' <summary>
	''' Each element is a structure whose arrays start unallocated, so mken(i).Init must run for
	''' that element before its Cx, Cy or bl is indexed.
	''' </summary>
	Public mken(M_KNT) As chg_ken '鋼桁データ
	Public mjib(M_JSK) As chg_jiban
	
	''' <summary>
	''' Two-dimensional table of 4 by 4 chg_gai records, with indices 0 to 3 in each dimension.
	''' </summary>
	Public mga(M_tpb, M_tpb) As chg_gai
    Public NamiC(M_KNT) As Hikinami_C
    ''' <summary>
    ''' Private, so only code inside this module can reach it, unlike the other globals declared
    ''' here.
    ''' </summary>
    Private menv As chg_env
    Public minf As chg_inf
	Structure chg_inf
		Dim df As String '地方整備局
		Dim dt() As Integer
		Dim tm() As Integer
		Dim gm As String '業務名
		Dim ksw As Integer '構造形式

		Dim psw As Integer '施工時期
		Dim wtl() As Double '桁下水位
		Dim zsw As Integer '地覆
		Dim ssw As Integer '併用軌道スラブ
		Dim snd() As Double '添接幅

		Dim hsw As Integer '方杖
		Dim jsw As Integer '支覆工
		Dim wgm As Double '仮組重量
		Dim fsw As Integer '分母値
		Dim dsw As Integer '全数下フランジ

        Dim dHLvSw As Integer '検討スタイル
        Dim dHLv As Double '箱桁横方向段数


        Dim csw As Integer '部分抗張フランジ
		Dim tnb As Double '板厚値
		Dim tnbSw As Integer
		Dim mrdsw As Integer '道路橋示方書
		Dim KntSw() As Integer '部分係数の必要性

		Dim swg(,,) As Integer
        Dim jsksw() As Integer '地盤データの必要性
        Dim DtPaSw As Integer

        Dim TrialSw As Integer '試験施工の有無
        Dim TrialPitch As Double '試験施工ピッチ
        Dim JskCaseSw As Integer '下部工地震時ケース
        Dim BlkDvSw As Integer '橋軸方向区切数
        Dim KsnFrkSw As Integer '腐食代
        Dim SwSha As Integer '設計上の配慮が必要な場合

        ''' <summary>
        ''' Allocates only the array fields: dt and tm get 4 slots (0 to 3), wtl and snd get 9 (0 to
        ''' 8), KntSw gets 5, jsksw gets 3, and swg becomes a 9 by 3 by 3 block. Scalar and string
        ''' fields are left alone, so re-running Init zeros the arrays but keeps the scalars.
        ''' </summary>
        Public Sub Init()
            ReDim dt(M_tpb)
            ReDim tm(M_tpb)
            ReDim wtl(8)
            ReDim snd(8)
            ReDim KntSw(M_tpa)
            ReDim jsksw(M_tpb - 1)
            ReDim swg(8, M_tpb - 1, M_tpb - 1)
        End Sub
    End Structure

    Structure chg_cnt
        Dim jib As Integer
        Dim blk As Integer
        Dim knt As Integer
        Dim gai() As Integer
        ''' <summary>
        ''' gai gets indices 0 to 3; jib, blk and knt are plain integers and need no allocation.
        ''' </summary>
        Public Sub Init()
            ReDim gai(M_tpb)
        End Sub
    End Structure
    Public mcnt As chg_cnt
	
	Public msaf As chg_saf '安全率
	Structure chg_saf
		Dim Kt() As Double '車両衝撃荷重
		Dim tn() As Double '応力度・変形の種別
		Dim kj() As Double '架設時割増係数
		Dim kjA() As Double '架設時割増係数
		Dim kjB() As Double '架設時割増係数
        Dim Tt() As Double '断面力(トルク)
        Dim Hk() As Double '補剛桁の追加モーメント
        ''' <summary>
        ''' All seven arrays get the same 3 slots (0 to 2), so one index selects a matching entry in
        ''' each of them.
        ''' </summary>
        Public Sub Init()
            ReDim Kt(M_tpb - 1)
            ReDim tn(M_tpb - 1)
            ReDim kj(M_tpb - 1)
            ReDim kjA(M_tpb - 1)
            ReDim kjB(M_tpb - 1)
            ReDim Tt(M_tpb - 1)
            ReDim Hk(M_tpb - 1)
        End Sub
    End Structure
	 Public msp As chg_snp_line
	
	Public NamiA As Hikinami_A
	
	Structure Hikinami_A
		Dim Swa As Integer '継手係数
		Dim Swb As Integer '主桁方向
        Dim Twl() As Double
        Dim Tnm() As String
        Dim Tpit As Double
        Dim wSw() As Integer
        Dim Wwl() As Double
        Dim Wnm() As String
        ''' <summary>
        ''' Every array here gets indices 0 to 4, so Twl, Tnm, wSw, Wwl and Wnm line up as five
        ''' parallel entries.
        ''' </summary>
        Public Sub Init()
            ReDim Twl(4)
            ReDim Tnm(4)
            ReDim wSw(4)
            ReDim Wwl(4)
            ReDim Wnm(4)
        End Sub
    End Structure

    Public NamiB As Hikinami_B
    Structure Hikinami_B
        Dim Swa() As Integer '主桁Ｂ等級
        Dim Swb() As Integer '桁端補剛材
        Dim Swc() As Integer '現地溶接継手番号
        Dim Hd() As Double '添接板端距離
        Dim Tt() As Double '添接板板厚
        Dim ll() As Double '添接板幅
        Dim Gh() As Double '主桁側面板
        Dim Gd() As Double '主桁側面間隔
        ''' <summary>
        ''' All eight arrays are sized 0 to 4, so one index addresses the same entry across them.
        ''' </summary>
        Public Sub Init()
            ReDim Swa(4)
            ReDim Swb(4)
            ReDim Swc(4)
            ReDim Hd(4)
            ReDim Tt(4)
            ReDim ll(4)
            ReDim Gh(4)
            ReDim Gd(4)
        End Sub
    End Structure

    Structure Hikinami_C
        Dim zx() As Double
        Dim zy() As Double
        ''' <summary>
        ''' zx and zy each get indices 0 to 3 minus one, that is 0 to 2, giving three paired entries
        ''' for each element of NamiC.
        ''' </summary>
        Public Sub Init()
            ReDim zx(2)
            ReDim zy(2)
        End Sub
    End Structure
	
	Structure Mrd_dosou
		Dim Nd As Integer
        Dim Lv() As Double
        Dim gm(,) As Double '単位重量{kN/m3}
        ''' <summary>
        ''' Lv gets 4 slots and gm a 4 by 4 table, both indexed 0 to 3; Nd is a scalar that this
        ''' Init does not set.
        ''' </summary>
        Public Sub Init()
            ReDim Lv(3)
            ReDim gm(3, 3)
        End Sub
    End Structure
	Public Mrds As Mrd_dosou
	'========================================================================================
	Structure Dt_Option_Sw
		''' <summary>
		''' Has only Integer fields, so it needs no Init, and every switch in OpSw starts at 0.
		''' </summary>
		Dim DA_sw As Integer '鋼桁計算
		Dim DB_sw As Integer '活荷重計算
		Dim DC_sw As Integer '最大最小曲げモーメントと断面力
		Dim DE_sw As Integer '影響関数
		Dim DD_sw As Integer '応力度
		Dim ZS_kt As Integer '圧縮材
		Dim YA_sw As Integer 'たわみ　　　ｌ／８００を超える数字を赤で表示  1=on,0=off
		'===========================================（ボルト用継手)
		
		Dim JA_sw As Integer '計算あり
		Dim JB_sw As Integer '連結ボルト
		Dim JC_sw As Integer '影響値作成
		Dim JD_sw As Integer '摩擦係数
		
		Dim ZS_sw As Integer '圧縮フランジの断面積証明書
    End Structure
    Public OpSw As Dt_Option_Sw
	
	''' <summary>
	''' Has only scalar fields, so no Init is needed; its strings start as Nothing.
	''' </summary>
	Structure chg_env
		Dim eb As String
		Dim ed As String
		Dim ks As Integer
		Dim Fn As Integer
    End Structure

    Structure chg_ken
        Dim nk As Integer
        Dim Cx() As Double
        Dim Cy() As Double
        Dim dx1 As Double
        Dim dy1 As Double
        Dim dx2 As Double
        Dim dy2 As Double
        Dim mk As Double
        Dim nt As Integer '同じブロック番号の数
        Dim bl() As Integer '同じブロック番号の数
        Dim Nd As Integer
        ''' <summary>
        ''' Bd is a nested structure. chg_ken.Init does not allocate its arrays, so Bd.Init is a
        ''' separate step before fai, dlt or gnm are used.
        ''' </summary>
        Dim Bd As chg_dat

        Dim zu As Integer
        Dim zh As Double
        Dim zd1 As Double
        Dim zd2 As Double
        Dim zg1 As Double
        Dim zg2 As Double
        Dim zfi As Double
        Dim zdt As Double
        Dim zd3 As Double
        Dim zh2 As Double
        Dim ztp As Integer
        ''' <summary>
        ''' bl is sized from M_BLK, and Cx and Cy get 3 slots each (0 to 2).
        ''' </summary>
        Public Sub Init()
            ReDim bl(M_BLK)
            ReDim Cx(M_tpb - 1)
            ReDim Cy(M_tpb - 1)
        End Sub
    End Structure

    Structure chg_jiban

        Dim dsw As Integer '複雑：1
        Dim kgm() As Double '仮想地表面より上の土の湿潤単位体積重量 (kN/m3)
        Dim sgm() As Double '仮想地表面より下の土の湿潤単位体積重量 (kN/m3)
        Dim dgm() As Double '仮想地表面より下の土の飽和単位体積重量 (kN/m3)

        Dim ds() As Double '荷重軽減線により分割された基礎の各層の層厚
        Dim dn() As Double '荷重軽減線により分割された基礎の各層の重心から基礎底面までの長さ

        Dim beta As Double '基礎の側面と土との摩擦角
        Dim nr As Double '逆ランキン・レザールの式に用いる係数
        Dim Nq As Double '支持力係数
        Dim sfai As Double '荷重軽減線より上の土のうち最も下の土のせん断抵抗角 

        Dim N As Integer
        Dim ksw As Integer '施工の別による不確定要素を表すパラメータ
        Dim k As Double '施工係数
        Dim c As Double '粘着力の平均値
        Dim cdl As Double '粘着力の最大値

        Dim sa As Double '安全率
        Dim sf As Double '支持力度の安全率
        Dim sg As Double '支持力の安全率
        Dim snr As Double '逆ランキン・レザールの式に用いる係数
        Dim snq As Double '支持力係数

        Dim Sk As Double ' 地震による土圧に用いる加速度α'/(重力加速度g・土の単位体積重量)
        Dim sc As Double '粘着力の平均値
        Dim scdl As Double '粘着力の最大値

        ''' <summary>
        ''' Allocates only the layered arrays, each with indices 0 to 2; every other field is a
        ''' scalar.
        ''' </summary>
        Public Sub Init()
            ReDim kgm(2)
            ReDim sgm(2)
            ReDim dgm(2)
            ReDim ds(2)
            ReDim dn(2)
        End Sub

    End Structure
    Structure chg_dat
        Dim beta As Double
        Dim fai() As Double
        Dim dlt(,) As Double
        Dim gnm(,) As Double
        ''' <summary>
        ''' fai gets 17 slots (0 to 16). The second dimension of dlt runs 0 to 2, while that of gnm
        ''' runs 0 to 3, so the two tables cannot share one column loop bound.
        ''' </summary>
        Public Sub Init()
            ReDim fai(16)
            ReDim dlt(16, M_tpb - 1)
            ReDim gnm(16, M_tpb)
        End Sub
    End Structure

    Structure chg_mkj
        Dim Np As Integer
        Dim xx() As Double
        Dim yy() As Double
        Dim ww(,) As Double
        ''' <summary>
        ''' xx, yy and the first dimension of ww all use indices 0 to 16, so one index ties together
        ''' an xx, a yy and a row of ww; the second dimension of ww runs 0 to 2.
        ''' </summary>
        Public Sub Init()
            ReDim xx(16)
            ReDim yy(16)
            ReDim ww(16, M_tpb - 1)
        End Sub
    End Structure
    Public mmkj As chg_mkj
	
	Structure chg_snp_line
		Dim Np() As Integer
		Dim xx(,) As Double
		Dim yy(,) As Double
		
		''' <summary>
		''' Np has six entries (0 to 5), and xx and yy have six rows of 51 slots each (0 to 50), so
		''' the first index matches across all three.
		''' </summary>
		Public Sub Init()
			ReDim Np(5)
			ReDim xx(5, 50)
			ReDim yy(5, 50)
		End Sub
	End Structure
	'============================================================ボルト関連
    Public Structure chg_jsk
        Dim Xs() As Double
        Dim Xe() As Double
        Dim ww(,) As Double
        ''' <summary>
        ''' Sized from M_JSK - 1, which gives 5 entries (0 to 4) for Xs and Xe and a 5 by 6 table
        ''' for ww.
        ''' </summary>
        Public Sub Init()
            ReDim Xs(M_JSK - 1)
            ReDim Xe(M_JSK - 1)
            ReDim ww(M_JSK - 1, 5)
        End Sub
    End Structure
    Public mjsk As chg_jsk

    '
    Structure chg_gai '外荷重 x(m),y(t)
        ''' <summary>
        ''' Has only scalar fields, so elements of mga can be used without an Init call.
        ''' </summary>
        Dim Nm As String
        Dim v As Double
        Dim h As Double
        Dim x As Double
        Dim y As Double
    End Structure
    Public mdat As chg_dat
End Module
