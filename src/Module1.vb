''' <summary>
''' Holds the whole design state in shared module-level records and moves it between memory and a
''' pair of Shift_JIS text files. input_data resets every record to defaults and loads fixed values
''' from CDM_DAT.CST in CDMB_PATH. openfile then replaces them from name.BSJ and name.BBJ, using the
''' version on the BSJ's first line to decide which optional lines exist, and savefile writes the
''' same records back in the version 17 layout, either as name.BSJ/.BBJ or as the CDMBJKN/CDMBBLK
''' pair that chk_data compares. keisan and keisan2 give a pair of factors for an angle, one by
''' formula and one by table. Every record's Init must run before these routines touch its arrays,
''' and the reader and writer must stay in step line for line, because no value in the files carries
''' a label.
''' </summary>
Module Module1
    ''' <summary>
    ''' Working directory used by input_data, chk_data and savefile (when sr is nonzero); each calls
    ''' ChDrive and ChDir on it, and keisan2 builds its table path from it. It must therefore hold a
    ''' drive-qualified folder before any of them runs, and it stays the current directory
    ''' afterwards.
    ''' </summary>
    Public CDMB_PATH As String
    ''' <summary>
    ''' Layout version of the last BSJ opened: the number after a leading '*' on its first line, or
    ''' 0 when that line has no '*'. openfile also tests it while reading the BBJ, so one value
    ''' governs both files of a pair, and the pair must come from the same save.
    ''' </summary>
    Public VER_NO As Integer
    Public CDMB_FILE As String
    Public CDMB_DATA_PATH, CDMB_OPEN_PATH As String
    Public Const ThisApp As String = "Cdmb_win3" 'レジストリ用
    Public Const ThisAppWeb As String = "Cdmb_win2"
    Public Const ThisKey As String = "Recent Files" 'レジストリ用
    Public Path_Exe As String
    Public Expiry As FrmExpiry
    Public SystemVer As String

    ''' <summary>
    ''' General conditions read from the head of the BSJ. Every array field is Nothing until Init
    ''' runs, so Init must run before input_data or openfile assigns into them. After Init, dt and
    ''' tm have indexes 0 to 3, kt, wtl and wtl_name 0 to 4, kj 0 to 2, and ks 0 to 4 in each
    ''' dimension. The files use dt and tm 0..2, kt, wtl, wtl_name and each ks row 0..3, and kj
    ''' 0..1.
    ''' </summary>
    Public Structure cdm_inf
        Dim df As String
        Dim dt() As Integer
        Dim tm() As Integer
        Dim gyoumu As String
        Dim kt() As Integer
        Dim kj() As Integer
        Dim ks(,) As Integer
        Dim Tp As Integer
        Dim ap As Double
        Dim asw As Integer
        Dim sd As Integer
        Dim wtl() As Double
        Dim wtl_name() As String
        Dim m_tani As Double
        Dim n_kijyun As Double
        Dim Sk As Integer
        Dim ds As Integer
        Dim kijyun As Integer
        Dim nk As Integer
        Dim en As Integer
        Dim jdv As Integer
        Sub Init()
            ReDim dt(3)
            ReDim tm(3)
            ReDim wtl(4)
            ReDim wtl_name(4)
            ReDim kt(4)
            ReDim kj(2)
            ReDim ks(4, 4)
        End Sub
    End Structure
    ''' <summary>
    ''' Paired values kept at indexes 0 and 1, plus scalar factors. Init gives each array indexes 0
    ''' to 2. The BSJ stores pairs for assyuku, sendan and skyoudo plus the scalar danmen. anzen is
    ''' set only by input_data in this module.
    ''' </summary>
    Public Structure cdm_ork
        Dim assyuku() As Double
        Dim sendan() As Double
        Dim anzen() As Double
        Dim danmen As Double
        Dim sinrai As Double
        Dim genba As Double
        Dim kyoudohi As Double
        Dim kyoudo As Double
        Dim skyoudo() As Double
        Sub Init()
            ReDim assyuku(2)
            ReDim sendan(2)
            ReDim anzen(2)
            ReDim skyoudo(2)
        End Sub
    End Structure
    ''' <summary>
    ''' Switches and values that the BSJ stores one per line in field order. tiiki, jiban and
    ''' jyuuyou are pairs at indexes 0 and 1. For files older than version 11, kansei_CDM is copied
    ''' from kansei.
    ''' </summary>
    Public Structure cdm_snd
        Dim ss As Integer
        Dim ws As Integer
        Dim ds As Integer
        Dim Sk As Integer
        Dim Hk As Integer
        Dim Nd_sw1 As Integer
        Dim Nd_sw2 As Integer
        Dim sekkei As Double
        Dim suityuu As Double
        Dim kansei As Double
        Dim kansei_CDM As Double
        Dim tiiki() As Double
        Dim jiban() As Double
        Dim jyuuyou() As Double
        Sub Init()
            ReDim tiiki(2)
            ReDim jiban(2)
            ReDim jyuuyou(2)
        End Sub
    End Structure
    ''' <summary>
    ''' Cx and Cy hold four values each in the file, at indexes 0 to 3. bl is sized to M_BLK, so it
    ''' has slots 0 to 20, of which input_data clears 0 to 19. input_data sets nk to -1 and openfile
    ''' replaces it from the file.
    ''' </summary>
    Public Structure chg_ken
        Dim nk As Integer
        Dim Cx() As Double
        Dim Cy() As Double
        Dim mk As Double
        Dim nt As Integer
        Dim bl() As Integer
        Sub Init()
            ReDim Cx(4)
            ReDim Cy(4)
            ReDim bl(M_BLK)
        End Sub
    End Structure
    ''' <summary>
    ''' Point list for one of the two sides held in d_pnt. xd and yd have 16 slots, but the BSJ
    ''' holds 15 of each as three lines of five, so index 15 keeps what Init left. savefile also
    ''' uses Nd to decide how many cdjk entries it writes from real data.
    ''' </summary>
    Public Structure chg_pnt
        Dim Nd As Integer
        Dim xd() As Double
        Dim yd() As Double
        Sub Init()
            ReDim xd(15)
            ReDim yd(15)
        End Sub
    End Structure
    Public Structure cdm_thk
        Dim n_keisya As Double
        Dim g_keisya As Double
        Sub Init()

        End Sub
    End Structure
    ''' <summary>
    ''' Init gives No indexes 0 to 3. The files hold three entries per side (0 to 2), each written
    ''' as five consecutive lines.
    ''' </summary>
    Public Structure cdm_gai
        Dim No() As cdm_gai_no
        Sub Init()
            ReDim No(3)
        End Sub
    End Structure
    ''' <summary>
    ''' Init gives No indexes 0 to 15. The files hold fifteen entries per side (0 to 14), each
    ''' written as eight consecutive lines.
    ''' </summary>
    Public Structure cdm_djk
        Dim No() As cdm_djk_no
        Sub Init()
            ReDim No(15)
        End Sub
    End Structure
    ''' <summary>
    ''' Variant whose data is read and written when a slot's Tp is 2 or 3. The Tp field here is also
    ''' the selector for every other slot, because openfile and savefile read bl(k).a.Tp whatever
    ''' variant the slot holds. After Init, wt has 7 slots of which 6 are stored, h, b, l and S have
    ''' 5 of which 4 are stored, and the eight-value fields have 9. xdmy and ydmy have 149 slots, of
    ''' which 148 are stored (74 in files older than version 3).
    ''' </summary>
    Public Structure cdm_blk1   '混練固化体
        ''' <summary>
        ''' Set to -1 for an empty slot by input_data and by openfile. savefile counts a slot as
        ''' used whenever Tp is not -1.
        ''' </summary>
        Dim Tp As Integer
        Dim Swa As Integer
        ''' <summary>
        ''' Trimmed before it is saved, and trimmed again on load. An empty name is written as
        ''' sixteen spaces and so comes back as an empty string.
        ''' </summary>
        Dim Nm As String
        Dim Gx As Double
        Dim Gy As Double
        Dim vl As Double
        Dim wt() As Double
        Dim bx As Double
        Dim by As Double
        Dim Cx As Double
        Dim Cy As Double
        Dim nb As Integer
        Dim nl As Integer
        Dim h() As Double
        Dim b() As Double
        Dim l() As Double
        Dim S() As Double
        Dim bs() As Double
        Dim ls() As Double
        Dim nnp As Integer
        Dim Nnm() As String
        Dim Nst() As Double
        Dim ng3() As Double
        Dim ng1() As Double
        Dim ng2() As Double
        Dim npdmy As Integer
        Dim xdmy() As Double
        Dim ydmy() As Double
        Dim nhdmy As Integer
        Sub Init()
            ReDim wt(6)
            ReDim b(4)
            ReDim h(4)
            ReDim l(4)
            ReDim S(4)
            ReDim bs(8)
            ReDim ls(8)
            ReDim Nnm(8)
            ReDim Nst(8)
            ReDim ng3(8)
            ReDim ng1(8)
            ReDim ng2(8)
            ReDim xdmy(148)
            ReDim ydmy(148)
        End Sub
    End Structure
    ''' <summary>
    ''' Variant used when Tp is none of 2, 3, 4, 5 or 8, which includes empty slots with Tp -1. x
    ''' and y have 119 slots, and 118 values are stored as eleven lines of ten and one line of
    ''' eight. input_data fills x and y with 9999 for slots 0 to 19.
    ''' </summary>
    Public Structure cdm_blk2   '地盤改良体
        Dim Nm As String
        Dim Gx As Double
        Dim Gy As Double
        Dim vl As Double
        Dim wt() As Double
        Dim bx As Double
        Dim by As Double
        Dim Cx As Double
        Dim Cy As Double
        Dim Np As Integer
        Dim nt As Integer
        Dim x() As Double
        Dim y() As Double
        Dim lla As Double
        Dim llb As Double
        Sub Init()
            ReDim wt(6)
            ReDim x(118)
            ReDim y(118)
        End Sub
    End Structure
    ''' <summary>
    ''' Variant used when Tp is 4. In the file it has six wt values, four x values and four y
    ''' values, followed by a block of zero lines that openfile skips.
    ''' </summary>
    Public Structure cdm_blk3   '背面土
        Dim Nm As String
        Dim Gx As Double
        Dim Gy As Double
        Dim vl As Double
        Dim wt() As Double
        Dim bx As Double
        Dim by As Double
        Dim Cx As Double
        Dim Cy As Double
        Dim ww As Double
        Dim Bb As Double
        Dim Hh As Double
        Dim ll As Double
        Dim x() As Double
        Dim y() As Double
        Dim kb As Double
        Sub Init()
            ReDim wt(6)
            ReDim x(4)
            ReDim y(4)
        End Sub
    End Structure
    ''' <summary>
    ''' Variant used when Tp is 5. Its layout matches cdm_blk1, except that nf and idmy take the
    ''' place of nb and nl. xdmy and ydmy have 75 slots, of which 74 are stored in every file
    ''' version.
    ''' </summary>
    Public Structure cdm_blk4
        Dim Swa As Integer
        Dim Nm As String
        Dim Gx As Double
        Dim Gy As Double
        Dim vl As Double
        Dim wt() As Double
        Dim bx As Double
        Dim by As Double
        Dim Cx As Double
        Dim Cy As Double
        Dim nf As Integer
        Dim idmy As Integer
        Dim h() As Double
        Dim b() As Double
        Dim l() As Double
        Dim S() As Double
        Dim bs() As Double
        Dim ls() As Double
        Dim nnp As Integer
        Dim Nnm() As String
        Dim Nst() As Double
        Dim ng3() As Double
        Dim ng1() As Double
        Dim ng2() As Double
        Dim npdmy As Integer
        Dim xdmy() As Double
        Dim ydmy() As Double
        Dim nhdmy As Integer
        Sub Init()
            ReDim wt(6)
            ReDim b(4)
            ReDim h(4)
            ReDim l(4)
            ReDim S(4)
            ReDim bs(8)
            ReDim ls(8)
            ReDim Nnm(8)
            ReDim Nst(8)
            ReDim ng3(8)
            ReDim ng1(8)
            ReDim ng2(8)
            ReDim xdmy(74)
            ReDim ydmy(74)
        End Sub
    End Structure
    ''' <summary>
    ''' Variant used when Tp is 8. Its layout matches cdm_blk3, with ShbNo and RLSw written straight
    ''' after kb.
    ''' </summary>
    Public Structure chg_blk5   '修正RC
        Dim Nm As String
        Dim Gx As Double
        Dim Gy As Double
        Dim vl As Double
        Dim wt() As Double
        Dim bx As Double
        Dim by As Double
        Dim Cx As Double
        Dim Cy As Double
        Dim ww As Double
        Dim Bb As Double
        Dim Hh As Double
        Dim ll As Double
        Dim x() As Double
        Dim y() As Double
        Dim kb As Double
        Dim ShbNo As Integer
        Dim RLSw As Integer
        Sub Init()
            ReDim wt(6)
            ReDim x(4)
            ReDim y(4)
        End Sub
    End Structure
    ''' <summary>
    ''' One block slot carrying a member of every variant. Only the member picked by a.Tp is read
    ''' from or written to the BBJ, and the others keep whatever they held before.
    ''' </summary>
    Public Structure cdm_blk   '壁体構成ブロック
        Dim a As cdm_blk1   '混練固化体
        Dim b As cdm_blk2   '地盤改良体
        Dim c As cdm_blk3   '背面土
        Dim d As cdm_blk4   '必要幅付き型枠
        Dim e As chg_blk5   '修正
        Dim dmy As cdm_blk2
    End Structure
    ''' <summary>
    ''' The wall as a set of block slots. openfile sets nt from the BBJ's second line. savefile does
    ''' not write nt there; it writes the count of slots whose Tp is not -1.
    ''' </summary>
    Public Structure cdm_body   '壁体構成ブロック
        Dim nt As Integer
        Dim bl() As cdm_blk
        ''' <summary>
        ''' Sizes bl to M_BLK+1 slots and calls Init on every variant in each slot. This lets
        ''' openfile fill whichever variant a slot's Tp selects without further checks. It must run
        ''' before input_data, which writes into a.Nst and b.x.
        ''' </summary>
        Sub Init()
            ReDim bl(M_BLK)
            For k1 = 0 To M_BLK
                bl(k1).a.Init()
                bl(k1).b.Init()
                bl(k1).c.Init()
                bl(k1).d.Init()
                bl(k1).e.Init()
                bl(k1).dmy.Init()
            Next
        End Sub
    End Structure
    ''' <summary>
    ''' Two polylines. Np(0) and Np(1) are their point counts. xx and yy hold 50 points per polyline
    ''' (indexes 0 to 49), stored as five lines of ten.
    ''' </summary>
    Public Structure cdm_snp_line  'スケッチ線
        Dim Np() As Integer
        Dim xx(,) As Double
        Dim yy(,) As Double
        Sub Init()
            ReDim Np(2)
            ReDim xx(2, 50)
            ReDim yy(2, 50)
        End Sub
    End Structure
    ''' <summary>
    ''' One entry of nami. haatu(i) pairs with hy(i) for eight values, and dousui(k) pairs with
    ''' dy(k) for two. openfile's version 0 conversion relies on this pairing when it merges each
    ''' set into a single value.
    ''' </summary>
    Public Structure cdm_dst 'スケッチ値
        Dim haatu() As Double
        Dim youatu As Double
        Dim dousui() As Double
        Dim hy() As Double
        Dim yx As Double
        Dim dy() As Double
        Dim e_haatu As Double
        Dim e_hx As Double
        Sub Init()
            ReDim haatu(8)
            ReDim dousui(2)
            ReDim hy(8)
            ReDim dy(2)
        End Sub
    End Structure
    ''' <summary>
    ''' Values loaded by input_data from CDM_DAT.CST, one per line. n_houkai is the only pair and
    ''' shares a single comma line.
    ''' </summary>
    Public Structure cdm_amz 'その他データ
        Dim h_masatu As Double
        Dim n_houkai() As Double
        Dim atumitu As Double
        Dim seisi As Double
        Dim mds As Integer
        Dim nk As Integer
        Dim s_maru As Integer
        Dim rw As Integer
        Dim lw As Integer
        Dim n_pit As Double
        Dim en As Integer
        Dim marume As Integer
        Sub Init()
            ReDim n_houkai(2)
        End Sub
    End Structure
    ''' <summary>
    ''' Used as canz(0) and canz(1). Each field is saved as one line holding the index 0 value, a
    ''' comma, and the index 1 value.
    ''' </summary>
    Public Structure cdm_anz '安全率
        Dim katudou As Double
        Dim tentou As Double
        Dim sijiryoku As Double
        Dim sijiryoku2 As Double
        Dim nukedasi As Double
    End Structure
    ''' <summary>
    ''' Record of Sh_Blk, present in the BBJ from version 6. shh, sdv and svv hold Nh rows starting
    ''' at index 0, so Nh may be at most 51. px/py and Ps/pe start at index 1, so Np and nl may be
    ''' at most 100.
    ''' </summary>
    Public Structure Sh_Blk_Dt  '読込時のスパンブロックデータ
        Dim Bn As String
        Dim Tp As String
        Dim Bb As Double
        Dim ll As Double
        Dim Hh As Double
        Dim Gx As Double
        Dim Gy As Double
        Dim Vv As Double
        Dim gm As Double
        Dim Nh As Integer
        Dim shh() As Double
        Dim sdv() As Double
        Dim svv() As Double
        Dim Np As Integer
        Dim px() As Double
        Dim py() As Double
        Dim nl As Integer
        Dim Ps() As Integer
        Dim pe() As Integer
        Dim sgx() As Double
        Dim pk() As Integer
        Dim SGxSw As Integer
        Sub Init()
            ReDim shh(50)
            ReDim sdv(50)
            ReDim svv(50)
            ReDim px(100)
            ReDim py(100)
            ReDim Ps(100)
            ReDim pe(100)
            ReDim sgx(50)
            ReDim pk(100)
        End Sub
    End Structure
    ''' <summary>
    ''' Counts read from the BSJ; note that the file order puts jd before sd. savefile does not
    ''' write these fields back. It writes d_pnt(0).Nd-1 and d_pnt(1).Nd-1 into the slots of jd, sd,
    ''' Nd and Gd, and the used-slot count into the slot of blk.
    ''' </summary>
    Public Structure cdm_cnt
        Dim sd As Integer
        Dim jd As Integer
        Dim Nd As Integer
        Dim Gd As Integer
        Dim gjy As Integer
        Dim gji As Integer
        Dim blk As Integer
    End Structure
    ''' <summary>
    ''' One entry of cdjk, stored as eight lines in the field order shown.
    ''' </summary>
    Public Structure cdm_djk_no
        Dim jyougen As Double
        Dim kagen As Double
        Dim kuutyuu As Double
        Dim suityuu As Double
        Dim dsw As Integer
        Dim n_masatu As Double
        Dim nentyaku As Double
        Dim n_koubai As Double
    End Structure
    ''' <summary>
    ''' One entry of cgai. savefile writes meisyou trimmed, or five spaces when it is empty, and
    ''' openfile does not trim it on load.
    ''' </summary>
    Public Structure cdm_gai_no
        Dim meisyou As String
        Dim entyoku As Double
        Dim suihei As Double
        Dim xx As Double
        Dim yy As Double
    End Structure
    ''' <summary>
    ''' Eleven values, one line each, in field order. savefile also writes d as filler in unused
    ''' cdjk entries.
    ''' </summary>
    Public Structure cdm_kjb
        Dim x As Double
        Dim y As Double
        Dim b As Double
        Dim d As Double
        Dim ds As Double
        Dim ls As Double
        Dim bs As Double
        Dim Dl As Double
        Dim ll As Double
        Dim Bl1 As Double
        Dim Bl2 As Double
    End Structure
    ''' <summary>
    ''' One entry of csin, stored as six lines. The x and y of csin(0,0) and csin(0,1) are the
    ''' reference values in openfile's version 0 conversion.
    ''' </summary>
    Public Structure cdm_sin
        Dim x As Double
        Dim y As Double
        Dim haba As Double
        Dim bunsan As Double
        Dim hanryoku As Double
        Dim m_tani As Double
    End Structure
    ''' <summary>
    ''' Each field takes one BSJ line. n_masatu2, keisuu_nr2 and keisuu_nq2 exist only in files from
    ''' version 15; for older files they are copied from the first set.
    ''' </summary>
    Public Structure cdm_sji
        Dim Tp As Integer
        Dim jyuuryou As Double
        Dim keisuu As Double
        Dim enuti As Integer
        Dim ns As Integer
        Dim n_masatu As Double
        Dim keisuu_nr As Double
        Dim keisuu_nq As Double
        Dim n_masatu2 As Double
        Dim keisuu_nr2 As Double
        Dim keisuu_nq2 As Double
        Dim keisuu_nco As Double
        Dim kaburiatu As Double
        Dim nentyaku As Double
        Dim n_koubai As Double
        Dim Kt As Integer
        Dim masatu As Double
        Dim Sk As Integer
        Dim s_keisu As Double
        Dim e_sw As Integer
        Dim masatu_UK As Double
        Dim Tp1_sw As Integer
    End Structure
    ''' <summary>
    ''' Single shared instance of each record. Every routine here reads and writes these directly,
    ''' so a load replaces the state in place rather than returning a new object.
    ''' </summary>
    Public cinf As cdm_inf          'データ型定義
    Public cork As cdm_ork          '          ~
    Public csnd As cdm_snd          '          ~
    Public cken As chg_ken          '          ~
    Public ckjb As cdm_kjb          '          ~
    Public ccnt As cdm_cnt          '          ~
    Public cthk As cdm_thk          '          ~
    Public csji As cdm_sji          '          ~
    Public gs As cdm_gai_no         '          ~
    Public ds As cdm_djk_no         '          ~
    Public cbdy As cdm_body         '          ~
    Public csp As cdm_snp_line      '          ~
    Public ccst As cdm_amz         '          ~
    ''' <summary>
    ''' Arrays declared with (2) have indexes 0 to 2, but the file routines use only 0 and 1. Each
    ''' element of d_pnt, cgai and cdjk needs its own Init before use.
    ''' </summary>
    Public canz(2) As cdm_anz         '          ~
    Public d_pnt(2) As chg_pnt         '          ~
    Public cgai(2) As cdm_gai
    Public cdjk(2) As cdm_djk
    ''' <summary>
    ''' Loops run from 0 to M_BLK-1, so 20 block slots are defaulted, read and written. Arrays
    ''' dimensioned with M_BLK have one spare element beyond those 20.
    ''' </summary>
    Public Const M_BLK As Integer = 20
    ''' <summary>
    ''' Used by keisan to turn degrees into radians, as deg*PAI/180.
    ''' </summary>
    Public Const PAI As Double = 3.14159265358979

    ''' <summary>
    ''' Indexes 0 to 4 exist in each dimension, but the defaults and the files use 0 to 3, giving 16
    ''' entries for csin and 16 for nami.
    ''' </summary>
    Public csin(4, 4) As cdm_sin
    Public nami(4, 4) As cdm_dst
    Public Sh_Blk(M_BLK) As Sh_Blk_Dt
    ''' <summary>
    ''' Number of valid Sh_Blk entries, counted from index 0. savefile writes exactly this many, and
    ''' openfile sets it from the BBJ.
    ''' </summary>
    Public N_Sh_Blk As Integer
    ''' <summary>
    ''' One integer per slot, saved as a single comma line of 20 values. For files older than
    ''' version 6, openfile numbers the used slots in order instead.
    ''' </summary>
    Public Blk_Name(M_BLK) As Integer
    ''' <summary>
    ''' Resets every shared record to its default, loads CDM_DAT.CST, and finally calls cls_bbkeisu.
    ''' It assumes every record's Init has already run, because it assigns directly into array
    ''' elements. There is no error handler, so a missing CST file or a malformed line raises to the
    ''' caller.
    ''' </summary>
    Sub input_data()
        Dim k1, k2 As Integer

        cinf.df = ""
        cinf.gyoumu = ""
        ' For indexes 0 to 2, dt and tm start at 0 and kj starts at 1.
        For k1 = 0 To 2
            cinf.dt(k1) = 0
            cinf.tm(k1) = 0
            cinf.kj(k1) = 1
        Next k1
        ' All sixteen ks entries and kt(0) to kt(3) start at 1, and the four wtl values start at
        ' 0.
        For k1 = 0 To 3
            cinf.ks(0, k1) = 1
            cinf.ks(1, k1) = 1
            cinf.ks(2, k1) = 1
            cinf.ks(3, k1) = 1
            cinf.kt(k1) = 1
            cinf.wtl(k1) = 0.0
        Next k1
        ' These are the same names openfile assigns for files older than version 17, so a new
        ' design and an old file start with the same labels.
        cinf.wtl_name(0) = "H.W.L"
        cinf.wtl_name(1) = "L.W.L"
        cinf.wtl_name(2) = "H.H.W.L"
        cinf.wtl_name(3) = "任意潮位"
        cinf.Tp = 0
        cinf.ap = 100
        cinf.asw = 0
        cinf.sd = 0
        cinf.m_tani = 10.1
        cinf.n_kijyun = 0.0
        cinf.Sk = 0
        cinf.ds = 0
        cinf.kijyun = 0
        cinf.nk = 1
        cinf.en = 0
        cinf.jdv = 0
        ' Index 0 and index 1 get separate defaults, which openfile replaces from the file. The
        ' sijiryoku2 pair of 2.5 is also the value openfile uses for files older than version 15.
        canz(0).katudou = 1.2
        canz(1).katudou = 1.0
        canz(0).tentou = 1.2
        canz(1).tentou = 1.1
        canz(0).sijiryoku = 3.0
        canz(1).sijiryoku = 3.0
        canz(0).sijiryoku2 = 2.5
        canz(1).sijiryoku2 = 2.5
        canz(0).nukedasi = 1.2
        canz(1).nukedasi = 1.1
        cork.assyuku(0) = 0.0
        cork.assyuku(1) = 0.0
        cork.sendan(0) = 0.0
        cork.sendan(1) = 0.0
        ' anzen is defaulted here only; neither openfile nor savefile touches it. danmen 0.8
        ' matches what openfile assumes for files older than version 14.
        cork.anzen(0) = 2.0
        cork.anzen(1) = 1.0
        cork.danmen = 0.8
        cork.sinrai = 0.0
        cork.genba = 0.0
        cork.kyoudohi = 0.0
        cork.kyoudo = 0.0
        cork.skyoudo(0) = 0.0
        cork.skyoudo(1) = 0.0
        csnd.ss = 0
        csnd.ws = 0
        csnd.ds = 0
        csnd.Sk = 0
        csnd.Hk = 0
        ' The default of 1 matches openfile's value for files older than version 7, which lack
        ' these two lines.
        csnd.Nd_sw1 = 1
        csnd.Nd_sw2 = 1
        csnd.sekkei = 0.0
        csnd.suityuu = 0.0
        csnd.kansei = 0.0
        csnd.kansei_CDM = 0.0
        csnd.tiiki(0) = 0.0
        csnd.jiban(0) = 0.0
        csnd.jyuuyou(0) = 0.0
        csnd.tiiki(1) = 0.0
        csnd.jiban(1) = 0.0
        csnd.jyuuyou(1) = 0.0
        ' nk starts at -1, unlike most other defaults here, which are 0 or 1.
        cken.nk = -1
        cken.Cx(0) = 0.0
        cken.Cy(0) = 0.0
        cken.Cx(1) = 0.0
        cken.Cy(1) = 0.0
        cken.Cx(2) = 0.0
        cken.Cy(2) = 0.0
        cken.Cx(3) = 0.0
        cken.Cy(3) = 0.0
        cken.mk = 0.0
        cken.nt = 0
        ' Clears bl for slots 0 to 19, one per block slot.
        For k1 = 0 To M_BLK - 1
            cken.bl(k1) = 0
        Next k1
        ' Clears all 16 slots of both sides, including index 15, which the files never fill.
        For k1 = 0 To 15
            d_pnt(0).xd(k1) = 0.0
            d_pnt(0).yd(k1) = 0.0
            d_pnt(1).xd(k1) = 0.0
            d_pnt(1).yd(k1) = 0.0
        Next k1
        d_pnt(0).Nd = 0
        d_pnt(1).Nd = 0
        ckjb.x = 0.0
        ckjb.y = 0.0
        ckjb.b = 0.0
        ckjb.d = 0.0
        ckjb.ds = 0.0
        ckjb.ls = 0.0
        ckjb.bs = 0.0
        ckjb.Dl = 0.0
        ckjb.ll = 0.0
        ckjb.Bl1 = 0.0
        ckjb.Bl2 = 0.0
        ccnt.sd = 0
        ccnt.jd = 0
        ccnt.Nd = 0
        ccnt.Gd = 0
        ccnt.gjy = 0
        ccnt.gji = 0
        ccnt.blk = 0
        cthk.n_keisya = 0.0
        cthk.g_keisya = 0.0
        csji.Tp = 0
        csji.jyuuryou = 0.0
        csji.keisuu = 0.5
        csji.enuti = 0
        csji.ns = 0
        csji.n_masatu = 0.0
        csji.keisuu_nr = 0.0
        csji.keisuu_nq = 0.0
        csji.n_masatu2 = 0.0
        csji.keisuu_nr2 = 0.0
        csji.keisuu_nq2 = 0.0
        csji.keisuu_nco = 0.0
        csji.kaburiatu = 0.0
        csji.nentyaku = 0.0
        csji.n_koubai = 0.0
        ' Kt 1 matches openfile's default for files older than version 6. Tp1_sw starts at 1 here,
        ' but openfile uses 0 for files older than version 14.
        csji.Kt = 1
        csji.masatu = 0.0
        csji.Sk = 0
        csji.s_keisu = 0.0
        csji.e_sw = 0
        csji.masatu_UK = 0.0
        csji.Tp1_sw = 1
        ' Three entries per side, each cleared field by field.
        For k1 = 0 To 1
            For k2 = 0 To 2
                cgai(k1).No(k2).meisyou = ""
                cgai(k1).No(k2).entyoku = 0.0
                cgai(k1).No(k2).suihei = 0.0
                cgai(k1).No(k2).xx = 0.0
                cgai(k1).No(k2).yy = 0.0
            Next k2
        Next k1
        ' Fifteen entries per side, matching the fifteen that openfile reads and savefile writes.
        For k1 = 0 To 1
            For k2 = 0 To 14
                cdjk(k1).No(k2).jyougen = 0.0
                cdjk(k1).No(k2).kagen = 0.0
                cdjk(k1).No(k2).kuutyuu = 0.0
                cdjk(k1).No(k2).suityuu = 0.0
                cdjk(k1).No(k2).dsw = 0
                cdjk(k1).No(k2).n_masatu = 0.0
                cdjk(k1).No(k2).nentyaku = 0.0
                cdjk(k1).No(k2).n_koubai = 0.0
            Next
        Next k1
        ' Tp -1 marks a slot as empty; savefile counts only slots whose Tp is not -1, and openfile
        ' repeats these resets when it loads an empty slot. Nst and ng1 to ng3 (indexes 0..7) are
        ' set to 9999, and so are b.x and b.y (indexes 0..117).
        For Ka1 = 0 To M_BLK - 1
            cbdy.bl(Ka1).a.Tp = -1
            cbdy.bl(Ka1).a.Swa = 1
            For k2 = 0 To 7
                cbdy.bl(Ka1).a.Nst(k2) = 9999
                cbdy.bl(Ka1).a.ng3(k2) = 9999
                cbdy.bl(Ka1).a.ng1(k2) = 9999
                cbdy.bl(Ka1).a.ng2(k2) = 9999
            Next
            For k2 = 0 To 117
                cbdy.bl(Ka1).b.x(k2) = 9999
                cbdy.bl(Ka1).b.y(k2) = 9999
            Next
        Next
        ' No blocks recorded until a BBJ is read.
        cbdy.nt = 0
        ' Both sketch polylines start with a count of 0 and 50 zeroed points.
        For k1 = 0 To 1
            csp.Np(k1) = 0
            For k2 = 0 To 49
                csp.xx(k1, k2) = 0
                csp.yy(k1, k2) = 0
            Next
        Next
        ' csin entries 0..3 by 0..3 are zeroed.
        For k1 = 0 To 3
            For k2 = 0 To 3
                csin(k1, k2).x = 0.0
                csin(k1, k2).y = 0.0
                csin(k1, k2).haba = 0.0
                csin(k1, k2).bunsan = 0.0
                csin(k1, k2).hanryoku = 0.0
                csin(k1, k2).m_tani = 0.0
            Next
        Next
        ' Every haatu/hy pair, both dousui/dy pairs, youatu, yx, e_haatu and e_hx are zeroed for
        ' all 16 nami entries.
        For k1 = 0 To 3
            For k2 = 0 To 3
                nami(k1, k2).haatu(0) = 0.0
                nami(k1, k2).haatu(1) = 0.0
                nami(k1, k2).haatu(2) = 0.0
                nami(k1, k2).haatu(3) = 0.0
                nami(k1, k2).haatu(4) = 0.0
                nami(k1, k2).haatu(5) = 0.0
                nami(k1, k2).haatu(6) = 0.0
                nami(k1, k2).haatu(7) = 0.0
                nami(k1, k2).youatu = 0.0
                nami(k1, k2).dousui(0) = 0.0
                nami(k1, k2).dousui(1) = 0.0
                nami(k1, k2).hy(0) = 0.0
                nami(k1, k2).hy(1) = 0.0
                nami(k1, k2).hy(2) = 0.0
                nami(k1, k2).hy(3) = 0.0
                nami(k1, k2).hy(4) = 0.0
                nami(k1, k2).hy(5) = 0.0
                nami(k1, k2).hy(6) = 0.0
                nami(k1, k2).hy(7) = 0.0
                nami(k1, k2).yx = 0.0
                nami(k1, k2).dy(0) = 0.0
                nami(k1, k2).dy(1) = 0.0
                nami(k1, k2).e_haatu = 0.0
                nami(k1, k2).e_hx = 0.0
            Next
        Next
        ' These are zeroed first, but the CST read below replaces them all.
        ccst.h_masatu = 0.0
        ccst.n_houkai(0) = 0.0
        ccst.n_houkai(1) = 0.0
        ccst.atumitu = 0.0
        ccst.seisi = 0.0
        ccst.nk = 0
        ccst.s_maru = 0
        ccst.rw = 0
        ccst.lw = 0
        ccst.n_pit = 0.0
        ccst.en = 0
        ccst.marume = 0
        ' Making CDMB_PATH the current drive and folder lets the relative name CDM_DAT.CST resolve
        ' there. The change stays in force after input_data returns.
        ChDrive(CDMB_PATH)
        ChDir(CDMB_PATH)
        Dim kstr As System.IO.StreamReader
        Dim kstr1 As String
        ' The CST file is read as Shift_JIS in a fixed order of twelve lines: h_masatu, the
        ' n_houkai pair, atumitu, seisi, mds, nk, s_maru, rw, lw, n_pit, en and marume. Val takes
        ' the leading number, so "12abc" gives 12 and a blank line gives 0.
        kstr = My.Computer.FileSystem.OpenTextFileReader("CDM_DAT.CST", System.Text.Encoding.GetEncoding("shift_jis"))
        kstr1 = kstr.ReadLine
        ccst.h_masatu = Val(kstr1)
        kstr1 = kstr.ReadLine
        ' The second line must contain a comma. Without one, mgs(1) is out of range and the
        ' exception reaches the caller.
        Dim mgs() As String = kstr1.Split(",")
        ccst.n_houkai(0) = Val(mgs(0))
        ccst.n_houkai(1) = Val(mgs(1))
        kstr1 = kstr.ReadLine
        ccst.atumitu = Val(kstr1)
        kstr1 = kstr.ReadLine
        ccst.seisi = Val(kstr1)
        kstr1 = kstr.ReadLine
        ccst.mds = Val(kstr1)
        kstr1 = kstr.ReadLine
        ccst.nk = Val(kstr1)
        kstr1 = kstr.ReadLine
        ccst.s_maru = Val(kstr1)
        kstr1 = kstr.ReadLine
        ccst.rw = Val(kstr1)
        kstr1 = kstr.ReadLine
        ccst.lw = Val(kstr1)
        kstr1 = kstr.ReadLine
        ccst.n_pit = Val(kstr1)
        kstr1 = kstr.ReadLine
        ccst.en = Val(kstr1)
        kstr1 = kstr.ReadLine
        ccst.marume = Val(kstr1)
        kstr.Close()
        ' en and nk are forced to 0 after reading, so their values in the file have no effect past
        ' this point. mds and the other fields keep what the file gave.
        ccst.en = 0
        ccst.nk = 0
        '縦断データ
        Dim i As Integer
        ' No span blocks exist until a BBJ from version 6 or later supplies them.
        N_Sh_Blk = 0
        For i = 0 To M_BLK - 1
            Sh_Blk(i).Bn = ""
            Sh_Blk(i).Tp = ""
            Sh_Blk(i).Bb = 0.0
            Sh_Blk(i).Hh = 0.0
            Sh_Blk(i).ll = 0.0
            Sh_Blk(i).Gx = 0.0
            Sh_Blk(i).Gy = 0.0
            Sh_Blk(i).Vv = 0.0
            ' Each entry starts with gm 22.6. openfile never reads gm and savefile never writes
            ' it, so this value survives a load.
            Sh_Blk(i).gm = 22.6
            Sh_Blk(i).Nh = 0
            For k1 = 0 To 49
                Sh_Blk(i).shh(k1) = 0.0
                Sh_Blk(i).sdv(k1) = 0.0
                Sh_Blk(i).svv(k1) = 0.0
            Next k1
            Sh_Blk(i).Np = 0
            ' px/py and Ps/pe are cleared for 0..99. The BBJ uses them from index 1, so index 100
            ' is left as Init set it.
            For k1 = 0 To 99
                Sh_Blk(i).px(k1) = 0.0
                Sh_Blk(i).py(k1) = 0.0
            Next k1
            Sh_Blk(i).nl = 0
            For k1 = 0 To 99
                Sh_Blk(i).Ps(k1) = 0
                Sh_Blk(i).pe(k1) = 0
            Next k1
        Next i
        '縦断データ
        For i = 0 To M_BLK - 1
            ' Every slot starts with Blk_Name 0 until openfile fills the names.
            Blk_Name(i) = 0
        Next i
        '断面計算係数の読み込み
        cls_bbkeisu()
    End Sub
    ''' <summary>
    ''' Loads a design from name.BSJ and then name.BBJ into the shared records; name is passed
    ''' without an extension. Each read takes the next line, so the order here must mirror savefile
    ''' exactly. Lines missing from older layouts get defaults chosen by VER_NO. Any runtime error
    ''' jumps to a handler that shows a message and returns; values assigned before the failure
    ''' stay, and the BBJ is not opened if the BSJ fails.
    ''' </summary>
    Sub openfile(ByVal name As String)
        Dim Bsj_FullName, Bbj_Fullname As String
        Dim Bsj_infile, Bbj_infile As System.IO.StreamReader
        Dim i, j, k, plmn As Integer
        Dim File_msg, mgs() As String
        Bsj_FullName = name + ".BSJ"
        ' From here on, any failure goes to openerr. That includes a missing file, a missing line
        ' (ReadLine returns Nothing and Split then fails), and a comma line with too few fields
        ' (mgs index out of range).
        On Error GoTo openerr
        Bsj_infile = My.Computer.FileSystem.OpenTextFileReader(Bsj_FullName, System.Text.Encoding.GetEncoding("shift_jis"))
        File_msg = Bsj_infile.ReadLine
        cinf.df = File_msg
        ' A first line such as "*000017" gives VER_NO 17 through Val("000017"), and the title is
        ' on the next line. A first line without '*' is itself the title, and VER_NO becomes 0.
        If Left(cinf.df, 1) = "*" Then
            VER_NO = Val(Mid(cinf.df, 2))
            File_msg = Bsj_infile.ReadLine
            cinf.df = File_msg
        Else
            VER_NO = 0
        End If
        ' savefile writes "untitled" for an empty title, so this check turns it back into an empty
        ' string on load.
        If cinf.df = "untitled" Then cinf.df = ""
        File_msg = Bsj_infile.ReadLine
        mgs = File_msg.Split(",")
        cinf.dt(0) = Val(mgs(0))
        cinf.dt(1) = Val(mgs(1))
        cinf.dt(2) = Val(mgs(2))
        File_msg = Bsj_infile.ReadLine
        mgs = File_msg.Split(",")
        cinf.tm(0) = Val(mgs(0))
        cinf.tm(1) = Val(mgs(1))
        cinf.tm(2) = Val(mgs(2))
        File_msg = Bsj_infile.ReadLine
        cinf.gyoumu = File_msg
        File_msg = Bsj_infile.ReadLine
        mgs = File_msg.Split(",")
        cinf.kt(0) = Val(mgs(0))
        cinf.kt(1) = Val(mgs(1))
        cinf.kt(2) = Val(mgs(2))
        cinf.kt(3) = Val(mgs(3))
        File_msg = Bsj_infile.ReadLine
        mgs = File_msg.Split(",")
        cinf.kj(0) = Val(mgs(0))
        cinf.kj(1) = Val(mgs(1))
        File_msg = Bsj_infile.ReadLine
        cinf.Tp = Val(File_msg)
        ' Version gates work like this: a line absent from files older than version n gets a
        ' default in the If branch, and the Else branch reads it. Each gate sits at the file
        ' position where that line appears, and moving one shifts every later field.
        If VER_NO < 2 Then
            cinf.ap = 100
        Else
            File_msg = Bsj_infile.ReadLine
            cinf.ap = Val(File_msg)
        End If
        File_msg = Bsj_infile.ReadLine
        mgs = File_msg.Split(",")
        cinf.ks(0, 0) = Val(mgs(0))
        cinf.ks(0, 1) = Val(mgs(1))
        cinf.ks(0, 2) = Val(mgs(2))
        cinf.ks(0, 3) = Val(mgs(3))
        File_msg = Bsj_infile.ReadLine
        mgs = File_msg.Split(",")
        cinf.ks(1, 0) = Val(mgs(0))
        cinf.ks(1, 1) = Val(mgs(1))
        cinf.ks(1, 2) = Val(mgs(2))
        cinf.ks(1, 3) = Val(mgs(3))
        File_msg = Bsj_infile.ReadLine
        mgs = File_msg.Split(",")
        cinf.ks(2, 0) = Val(mgs(0))
        cinf.ks(2, 1) = Val(mgs(1))
        cinf.ks(2, 2) = Val(mgs(2))
        cinf.ks(2, 3) = Val(mgs(3))
        File_msg = Bsj_infile.ReadLine
        mgs = File_msg.Split(",")
        cinf.ks(3, 0) = Val(mgs(0))
        cinf.ks(3, 1) = Val(mgs(1))
        cinf.ks(3, 2) = Val(mgs(2))
        cinf.ks(3, 3) = Val(mgs(3))
        File_msg = Bsj_infile.ReadLine
        mgs = File_msg.Split(",")
        cinf.wtl(0) = Val(mgs(0))
        cinf.wtl(1) = Val(mgs(1))
        cinf.wtl(2) = Val(mgs(2))
        cinf.wtl(3) = Val(mgs(3))
        ' Tide-level names are stored one per line only from version 17. Older files get the same
        ' four defaults as input_data.
        If VER_NO < 17 Then
            cinf.wtl_name(0) = "H.W.L"
            cinf.wtl_name(1) = "L.W.L"
            cinf.wtl_name(2) = "H.H.W.L"
            cinf.wtl_name(3) = "任意潮位"
        Else
            File_msg = Bsj_infile.ReadLine
            cinf.wtl_name(0) = File_msg
            File_msg = Bsj_infile.ReadLine
            cinf.wtl_name(1) = File_msg
            File_msg = Bsj_infile.ReadLine
            cinf.wtl_name(2) = File_msg
            File_msg = Bsj_infile.ReadLine
            cinf.wtl_name(3) = File_msg
        End If
        File_msg = Bsj_infile.ReadLine
        cinf.m_tani = Val(File_msg)
        File_msg = Bsj_infile.ReadLine
        cinf.n_kijyun = Val(File_msg)
        File_msg = Bsj_infile.ReadLine
        cinf.Sk = Val(File_msg)
        ' From version 8 the line is present and is read. If it holds 1, a notice is shown (48 is
        ' the exclamation icon, 65536 brings the box to the front). Either way, cinf.ds ends up 0.
        If VER_NO < 8 Then
            cinf.ds = 0
        Else
            File_msg = Bsj_infile.ReadLine
            cinf.ds = Val(File_msg)
            If cinf.ds = 1 Then MsgBox("波圧時の土圧を静止土圧とするスイッチは廃止しました。通常の土圧式を用いて計算します。", 48 + 65536, "注意")
            cinf.ds = 0
        End If
        ' Version 15 added four lines: kijyun, nk, en and jdv. Older files get the defaults shown.
        If VER_NO < 15 Then     'default
            cinf.kijyun = 0     '計算基準（1:常時 2:地震時 3:手動)
            cinf.nk = 1         '摩擦係数計算方法
            cinf.en = 0         '液状化判定 1:ON
            cinf.jdv = 0        '繰返し三軸試験
        Else
            File_msg = Bsj_infile.ReadLine
            cinf.kijyun = Val(File_msg)
            File_msg = Bsj_infile.ReadLine
            cinf.nk = Val(File_msg)
            File_msg = Bsj_infile.ReadLine
            cinf.en = Val(File_msg)
            File_msg = Bsj_infile.ReadLine
            cinf.jdv = Val(File_msg)
        End If
        File_msg = Bsj_infile.ReadLine
        mgs = File_msg.Split(",")
        canz(0).katudou = Val(mgs(0))
        canz(1).katudou = Val(mgs(1))
        File_msg = Bsj_infile.ReadLine
        mgs = File_msg.Split(",")
        canz(0).tentou = Val(mgs(0))
        canz(1).tentou = Val(mgs(1))
        File_msg = Bsj_infile.ReadLine
        mgs = File_msg.Split(",")
        canz(0).sijiryoku = Val(mgs(0))
        canz(1).sijiryoku = Val(mgs(1))
        ' The second sijiryoku pair exists only from version 15. Older files use 2.5 on both
        ' sides, the same as input_data.
        If VER_NO < 15 Then
            canz(0).sijiryoku2 = 2.5
            canz(1).sijiryoku2 = 2.5
        Else
            File_msg = Bsj_infile.ReadLine
            mgs = File_msg.Split(",")
            canz(0).sijiryoku2 = Val(mgs(0))
            canz(1).sijiryoku2 = Val(mgs(1))
        End If
        File_msg = Bsj_infile.ReadLine
        mgs = File_msg.Split(",")
        canz(0).nukedasi = Val(mgs(0))
        canz(1).nukedasi = Val(mgs(1))
        File_msg = Bsj_infile.ReadLine
        mgs = File_msg.Split(",")
        cork.assyuku(0) = Val(mgs(0))
        cork.assyuku(1) = Val(mgs(1))
        File_msg = Bsj_infile.ReadLine
        mgs = File_msg.Split(",")
        cork.sendan(0) = Val(mgs(0))
        cork.sendan(1) = Val(mgs(1))
        ' The skyoudo line exists from version 4.
        If VER_NO < 4 Then
            cork.skyoudo(0) = 0.0
            cork.skyoudo(1) = 0.0
        Else
            File_msg = Bsj_infile.ReadLine
            mgs = File_msg.Split(",")
            cork.skyoudo(0) = Val(mgs(0))
            cork.skyoudo(1) = Val(mgs(1))
        End If
        ' Files older than version 14 have no danmen line. danmen becomes 0.8 and skyoudo is
        ' recomputed from assyuku, which overrides the skyoudo read above for versions 4 to 13.
        ' Example: assyuku 2.4 and 2.4 give skyoudo 2.4*3.0/0.8 = 9.0 and 2.4*2.0/0.8 = 6.0.
        If VER_NO < 14 Then
            cork.danmen = 0.8
            cork.skyoudo(0) = cork.assyuku(0) * 3.0 / 0.8
            cork.skyoudo(1) = cork.assyuku(1) * 2.0 / 0.8
        Else
            File_msg = Bsj_infile.ReadLine
            cork.danmen = Val(File_msg)
        End If
        File_msg = Bsj_infile.ReadLine
        csnd.ss = Val(File_msg)
        File_msg = Bsj_infile.ReadLine
        csnd.ws = Val(File_msg)
        File_msg = Bsj_infile.ReadLine
        csnd.ds = Val(File_msg)
        File_msg = Bsj_infile.ReadLine
        csnd.Sk = Val(File_msg)
        File_msg = Bsj_infile.ReadLine
        csnd.Hk = Val(File_msg)
        ' Nd_sw1 and Nd_sw2 have lines only from version 7. Before that both are 1.
        If VER_NO < 7 Then
            csnd.Nd_sw1 = 1
            csnd.Nd_sw2 = 1
        Else
            File_msg = Bsj_infile.ReadLine
            csnd.Nd_sw1 = Val(File_msg)
            File_msg = Bsj_infile.ReadLine
            csnd.Nd_sw2 = Val(File_msg)
        End If
        File_msg = Bsj_infile.ReadLine
        csnd.sekkei = Val(File_msg)
        File_msg = Bsj_infile.ReadLine
        csnd.suityuu = Val(File_msg)
        File_msg = Bsj_infile.ReadLine
        csnd.kansei = Val(File_msg)
        ' Before version 11 there is no separate kansei_CDM line, so it takes the kansei value
        ' just read.
        If VER_NO < 11 Then     'default
            csnd.kansei_CDM = csnd.kansei
        Else
            File_msg = Bsj_infile.ReadLine
            csnd.kansei_CDM = Val(File_msg)
        End If
        File_msg = Bsj_infile.ReadLine
        mgs = File_msg.Split(",")
        csnd.tiiki(0) = Val(mgs(0))
        csnd.tiiki(1) = Val(mgs(1))
        File_msg = Bsj_infile.ReadLine
        mgs = File_msg.Split(",")
        csnd.jiban(0) = Val(mgs(0))
        csnd.jiban(1) = Val(mgs(1))
        File_msg = Bsj_infile.ReadLine
        mgs = File_msg.Split(",")
        csnd.jyuuyou(0) = Val(mgs(0))
        csnd.jyuuyou(1) = Val(mgs(1))
        '***幅付(水平方向)ｹｰｿﾝ***
        File_msg = Bsj_infile.ReadLine
        ' One count line, then the four Cx values, the four Cy values, mk and nt.
        cken.nk = Val(File_msg)
        File_msg = Bsj_infile.ReadLine
        mgs = File_msg.Split(",")
        cken.Cx(0) = Val(mgs(0))
        cken.Cx(1) = Val(mgs(1))
        cken.Cx(2) = Val(mgs(2))
        cken.Cx(3) = Val(mgs(3))
        File_msg = Bsj_infile.ReadLine
        mgs = File_msg.Split(",")
        cken.Cy(0) = Val(mgs(0))
        cken.Cy(1) = Val(mgs(1))
        cken.Cy(2) = Val(mgs(2))
        cken.Cy(3) = Val(mgs(3))
        File_msg = Bsj_infile.ReadLine
        cken.mk = Val(File_msg)
        File_msg = Bsj_infile.ReadLine
        cken.nt = Val(File_msg)
        '***地盤改良体(片面施工)***
        '断面寸法
        For k = 0 To 1
            File_msg = Bsj_infile.ReadLine
            d_pnt(k).Nd = Val(File_msg)
            For j = 0 To 2
                File_msg = Bsj_infile.ReadLine
                mgs = File_msg.Split(",")
                d_pnt(k).xd(j * 5 + 0) = Val(mgs(0))
                d_pnt(k).xd(j * 5 + 1) = Val(mgs(1))
                d_pnt(k).xd(j * 5 + 2) = Val(mgs(2))
                d_pnt(k).xd(j * 5 + 3) = Val(mgs(3))
                d_pnt(k).xd(j * 5 + 4) = Val(mgs(4))
            Next j
            For j = 0 To 2
                File_msg = Bsj_infile.ReadLine
                mgs = File_msg.Split(",")
                d_pnt(k).yd(j * 5 + 0) = Val(mgs(0))
                d_pnt(k).yd(j * 5 + 1) = Val(mgs(1))
                d_pnt(k).yd(j * 5 + 2) = Val(mgs(2))
                d_pnt(k).yd(j * 5 + 3) = Val(mgs(3))
                d_pnt(k).yd(j * 5 + 4) = Val(mgs(4))
            Next j
        Next k
        File_msg = Bsj_infile.ReadLine
        ' Eleven ckjb values, one per line, in field order.
        ckjb.x = Val(File_msg)
        File_msg = Bsj_infile.ReadLine
        ckjb.y = Val(File_msg)
        File_msg = Bsj_infile.ReadLine
        ckjb.b = Val(File_msg)
        File_msg = Bsj_infile.ReadLine
        ckjb.d = Val(File_msg)
        File_msg = Bsj_infile.ReadLine
        ckjb.ds = Val(File_msg)
        File_msg = Bsj_infile.ReadLine
        ckjb.ls = Val(File_msg)
        File_msg = Bsj_infile.ReadLine
        ckjb.bs = Val(File_msg)
        File_msg = Bsj_infile.ReadLine
        ckjb.Dl = Val(File_msg)
        File_msg = Bsj_infile.ReadLine
        ckjb.ll = Val(File_msg)
        File_msg = Bsj_infile.ReadLine
        ckjb.Bl1 = Val(File_msg)
        File_msg = Bsj_infile.ReadLine
        ckjb.Bl2 = Val(File_msg)
        File_msg = Bsj_infile.ReadLine
        ' jd is read before sd, the reverse of the field order. Because savefile writes
        ' d_pnt(0).Nd-1, d_pnt(1).Nd-1, d_pnt(0).Nd-1 and d_pnt(1).Nd-1 into these four slots, a
        ' saved file reloads jd and Nd from side 0 and sd and Gd from side 1.
        ccnt.jd = Val(File_msg)
        File_msg = Bsj_infile.ReadLine
        ccnt.sd = Val(File_msg)
        File_msg = Bsj_infile.ReadLine
        ccnt.Nd = Val(File_msg)
        File_msg = Bsj_infile.ReadLine
        ccnt.Gd = Val(File_msg)
        File_msg = Bsj_infile.ReadLine
        ccnt.gjy = Val(File_msg)
        File_msg = Bsj_infile.ReadLine
        ccnt.gji = Val(File_msg)
        File_msg = Bsj_infile.ReadLine
        ' savefile writes the count of slots whose Tp is not -1 into this line.
        ccnt.blk = Val(File_msg)
        File_msg = Bsj_infile.ReadLine
        cthk.n_keisya = Val(File_msg)
        File_msg = Bsj_infile.ReadLine
        cthk.g_keisya = Val(File_msg)
        File_msg = Bsj_infile.ReadLine
        csji.Tp = Val(File_msg)
        File_msg = Bsj_infile.ReadLine
        csji.jyuuryou = Val(File_msg)
        File_msg = Bsj_infile.ReadLine
        csji.keisuu = Val(File_msg)
        File_msg = Bsj_infile.ReadLine
        csji.enuti = Val(File_msg)
        File_msg = Bsj_infile.ReadLine
        csji.ns = Val(File_msg)
        ' Before version 15 there are three lines, and the second set copies them. From version 15
        ' there are six lines, with both sets read separately.
        If VER_NO < 15 Then
            File_msg = Bsj_infile.ReadLine
            csji.n_masatu = Val(File_msg)
            File_msg = Bsj_infile.ReadLine
            csji.keisuu_nr = Val(File_msg)
            File_msg = Bsj_infile.ReadLine
            csji.keisuu_nq = Val(File_msg)
            csji.n_masatu2 = csji.n_masatu
            csji.keisuu_nr2 = csji.keisuu_nr
            csji.keisuu_nq2 = csji.keisuu_nq
        Else
            File_msg = Bsj_infile.ReadLine
            csji.n_masatu = Val(File_msg)
            File_msg = Bsj_infile.ReadLine
            csji.keisuu_nr = Val(File_msg)
            File_msg = Bsj_infile.ReadLine
            csji.keisuu_nq = Val(File_msg)
            File_msg = Bsj_infile.ReadLine
            csji.n_masatu2 = Val(File_msg)
            File_msg = Bsj_infile.ReadLine
            csji.keisuu_nr2 = Val(File_msg)
            File_msg = Bsj_infile.ReadLine
            csji.keisuu_nq2 = Val(File_msg)
        End If
        File_msg = Bsj_infile.ReadLine
        csji.nentyaku = Val(File_msg)
        File_msg = Bsj_infile.ReadLine
        csji.n_koubai = Val(File_msg)
        ' Kt and masatu have lines only from version 6. Older files get Kt 1 and masatu 0.
        If VER_NO >= 6 Then
            File_msg = Bsj_infile.ReadLine
            csji.Kt = Val(File_msg)
            File_msg = Bsj_infile.ReadLine
            csji.masatu = Val(File_msg)
        Else
            csji.Kt = 1
            csji.masatu = 0.0
        End If
        ' Sk and s_keisu have lines from version 9.
        If VER_NO < 9 Then
            csji.Sk = 0
            csji.s_keisu = 0.0
        Else
            File_msg = Bsj_infile.ReadLine
            csji.Sk = Val(File_msg)
            File_msg = Bsj_infile.ReadLine
            csji.s_keisu = Val(File_msg)
        End If
        ' e_sw has a line from version 10.
        If VER_NO < 10 Then
            csji.e_sw = 0
        Else
            File_msg = Bsj_infile.ReadLine
            csji.e_sw = Val(File_msg)
        End If
        ' masatu_UK and Tp1_sw have lines from version 14. Older files get Tp1_sw 0, which differs
        ' from input_data's default of 1.
        If VER_NO < 14 Then 'default
            csji.masatu_UK = 0
            csji.Tp1_sw = 0
        Else
            File_msg = Bsj_infile.ReadLine
            csji.masatu_UK = Val(File_msg)
            File_msg = Bsj_infile.ReadLine
            csji.Tp1_sw = Val(File_msg)
        End If
        '***ケーソン除石***
        For k = 0 To 1
            ' Two sides of three entries, five lines each: 30 lines in total. meisyou is taken as
            ' is, so a name saved as five spaces comes back as five spaces.
            For j = 0 To 2
                File_msg = Bsj_infile.ReadLine
                cgai(k).No(j).meisyou = File_msg
                File_msg = Bsj_infile.ReadLine
                cgai(k).No(j).entyoku = Val(File_msg)
                File_msg = Bsj_infile.ReadLine
                cgai(k).No(j).suihei = Val(File_msg)
                File_msg = Bsj_infile.ReadLine
                cgai(k).No(j).xx = Val(File_msg)
                File_msg = Bsj_infile.ReadLine
                cgai(k).No(j).yy = Val(File_msg)
            Next j
        Next k
        '***ケーソン除土***
        For k = 0 To 1
            ' Two sides of fifteen entries, eight lines each: 240 lines. Entries that savefile
            ' wrote as filler come back as ckjb.d or zeros rather than the values held before the
            ' save.
            For j = 0 To 14
                File_msg = Bsj_infile.ReadLine
                cdjk(k).No(j).jyougen = Val(File_msg)
                File_msg = Bsj_infile.ReadLine
                cdjk(k).No(j).kagen = Val(File_msg)
                File_msg = Bsj_infile.ReadLine
                cdjk(k).No(j).kuutyuu = Val(File_msg)
                File_msg = Bsj_infile.ReadLine
                cdjk(k).No(j).suityuu = Val(File_msg)
                File_msg = Bsj_infile.ReadLine
                cdjk(k).No(j).dsw = Val(File_msg)
                File_msg = Bsj_infile.ReadLine
                cdjk(k).No(j).n_masatu = Val(File_msg)
                File_msg = Bsj_infile.ReadLine
                cdjk(k).No(j).nentyaku = Val(File_msg)
                File_msg = Bsj_infile.ReadLine
                cdjk(k).No(j).n_koubai = Val(File_msg)
            Next j
        Next k
        '***スケッチ線***
        File_msg = Bsj_infile.ReadLine
        ' One line holds both point counts, followed by five lines of xx for each polyline, then
        ' five lines of yy for each.
        mgs = File_msg.Split(",")
        csp.Np(0) = Val(mgs(0))
        csp.Np(1) = Val(mgs(1))
        For k = 0 To 1
            For j = 0 To 4
                File_msg = Bsj_infile.ReadLine
                mgs = File_msg.Split(",")
                For i = 0 To 9
                    ' Ten values per line, so line j fills points j*10 to j*10+9. All xx lines for
                    ' both polylines come before any yy line.
                    csp.xx(k, j * 10 + i) = Val(mgs(i))
                Next i
            Next j
        Next k
        For k = 0 To 1
            For j = 0 To 4
                File_msg = Bsj_infile.ReadLine
                mgs = File_msg.Split(",")
                For i = 0 To 9
                    csp.yy(k, j * 10 + i) = Val(mgs(i))
                Next i
            Next j
        Next k
        '***ケーソン***
        For k = 0 To 3
            ' Sixteen csin entries of six lines each, in the order k then j.
            For j = 0 To 3
                File_msg = Bsj_infile.ReadLine
                csin(k, j).x = Val(File_msg)
                File_msg = Bsj_infile.ReadLine
                csin(k, j).y = Val(File_msg)
                File_msg = Bsj_infile.ReadLine
                csin(k, j).haba = Val(File_msg)
                File_msg = Bsj_infile.ReadLine
                csin(k, j).bunsan = Val(File_msg)
                File_msg = Bsj_infile.ReadLine
                csin(k, j).hanryoku = Val(File_msg)
                File_msg = Bsj_infile.ReadLine
                csin(k, j).m_tani = Val(File_msg)
            Next j
        Next k
        '***波***
        For k = 0 To 3
            ' Each nami entry has five lines: eight haatu values, youatu, two dousui values, eight
            ' hy values, yx, and two dy values. From version 5 a sixth line holds e_haatu and
            ' e_hx; older files get zeros for those.
            For j = 0 To 3
                File_msg = Bsj_infile.ReadLine
                mgs = File_msg.Split(",")
                nami(k, j).haatu(0) = Val(mgs(0))
                nami(k, j).haatu(1) = Val(mgs(1))
                nami(k, j).haatu(2) = Val(mgs(2))
                nami(k, j).haatu(3) = Val(mgs(3))
                nami(k, j).haatu(4) = Val(mgs(4))
                nami(k, j).haatu(5) = Val(mgs(5))
                nami(k, j).haatu(6) = Val(mgs(6))
                nami(k, j).haatu(7) = Val(mgs(7))
                File_msg = Bsj_infile.ReadLine
                nami(k, j).youatu = Val(File_msg)
                File_msg = Bsj_infile.ReadLine
                mgs = File_msg.Split(",")
                nami(k, j).dousui(0) = Val(mgs(0))
                nami(k, j).dousui(1) = Val(mgs(1))
                File_msg = Bsj_infile.ReadLine
                mgs = File_msg.Split(",")
                nami(k, j).hy(0) = Val(mgs(0))
                nami(k, j).hy(1) = Val(mgs(1))
                nami(k, j).hy(2) = Val(mgs(2))
                nami(k, j).hy(3) = Val(mgs(3))
                nami(k, j).hy(4) = Val(mgs(4))
                nami(k, j).hy(5) = Val(mgs(5))
                nami(k, j).hy(6) = Val(mgs(6))
                nami(k, j).hy(7) = Val(mgs(7))
                File_msg = Bsj_infile.ReadLine
                nami(k, j).yx = Val(File_msg)
                File_msg = Bsj_infile.ReadLine
                mgs = File_msg.Split(",")
                nami(k, j).dy(0) = Val(mgs(0))
                nami(k, j).dy(1) = Val(mgs(1))
                If VER_NO >= 5 Then
                    File_msg = Bsj_infile.ReadLine
                    mgs = File_msg.Split(",")
                    nami(k, j).e_haatu = Val(mgs(0))
                    nami(k, j).e_hx = Val(mgs(1))
                Else
                    nami(k, j).e_haatu = 0.0
                    nami(k, j).e_hx = 0.0
                End If
            Next j
        Next k
        '基礎データ***'
        If VER_NO >= 15 Then
            ' These index 0,1 pairs exist only from version 15. For older files none of these
            ' lines is present, and the bb_ records keep the values they held before the load.
            File_msg = Bsj_infile.ReadLine
            mgs = File_msg.Split(",")
            bb_katu1(0).r = Val(mgs(0))
            bb_katu1(1).r = Val(mgs(1))
            File_msg = Bsj_infile.ReadLine
            mgs = File_msg.Split(",")
            bb_katu1(0).S = Val(mgs(0))
            bb_katu1(1).S = Val(mgs(1))
            File_msg = Bsj_infile.ReadLine
            mgs = File_msg.Split(",")
            bb_katu1(0).M = Val(mgs(0))
            bb_katu1(1).M = Val(mgs(1))
            File_msg = Bsj_infile.ReadLine
            mgs = File_msg.Split(",")
            bb_katu2(0).r = Val(mgs(0))
            bb_katu2(1).r = Val(mgs(1))
            File_msg = Bsj_infile.ReadLine
            mgs = File_msg.Split(",")
            bb_katu2(0).S = Val(mgs(0))
            bb_katu2(1).S = Val(mgs(1))
            File_msg = Bsj_infile.ReadLine
            mgs = File_msg.Split(",")
            bb_katu2(0).M = Val(mgs(0))
            bb_katu2(1).M = Val(mgs(1))
            File_msg = Bsj_infile.ReadLine
            mgs = File_msg.Split(",")
            bb_tento(0).r = Val(mgs(0))
            bb_tento(1).r = Val(mgs(1))
            File_msg = Bsj_infile.ReadLine
            mgs = File_msg.Split(",")
            bb_tento(0).S = Val(mgs(0))
            bb_tento(1).S = Val(mgs(1))
            File_msg = Bsj_infile.ReadLine
            mgs = File_msg.Split(",")
            bb_tento(0).M = Val(mgs(0))
            bb_tento(1).M = Val(mgs(1))
            File_msg = Bsj_infile.ReadLine
            mgs = File_msg.Split(",")
            ' Unlike the other bb_ lines, this one fills two fields of element 0 only.
            bb_siji(0).suna = Val(mgs(0))
            bb_siji(0).nendo = Val(mgs(1))
            File_msg = Bsj_infile.ReadLine
            mgs = File_msg.Split(",")
            bb_siji2(0).r = Val(mgs(0))
            bb_siji2(1).r = Val(mgs(1))
            File_msg = Bsj_infile.ReadLine
            mgs = File_msg.Split(",")
            bb_siji2(0).S = Val(mgs(0))
            bb_siji2(1).S = Val(mgs(1))
            File_msg = Bsj_infile.ReadLine
            mgs = File_msg.Split(",")
            bb_siji2(0).M = Val(mgs(0))
            bb_siji2(1).M = Val(mgs(1))
            File_msg = Bsj_infile.ReadLine
            mgs = File_msg.Split(",")
            bb_siji2(0).b = Val(mgs(0))
            bb_siji2(1).b = Val(mgs(1))
            ' The three bb_siji3 lines exist only from version 16.
            If VER_NO >= 16 Then
                File_msg = Bsj_infile.ReadLine
                mgs = File_msg.Split(",")
                bb_siji3(0).r = Val(mgs(0))
                bb_siji3(1).r = Val(mgs(1))
                File_msg = Bsj_infile.ReadLine
                mgs = File_msg.Split(",")
                bb_siji3(0).S = Val(mgs(0))
                bb_siji3(1).S = Val(mgs(1))
                File_msg = Bsj_infile.ReadLine
                mgs = File_msg.Split(",")
                bb_siji3(0).b = Val(mgs(0))
                bb_siji3(1).b = Val(mgs(1))
            End If

            File_msg = Bsj_infile.ReadLine
            mgs = File_msg.Split(",")
            bb_tansi(0).r = Val(mgs(0))
            bb_tansi(1).r = Val(mgs(1))
            File_msg = Bsj_infile.ReadLine
            mgs = File_msg.Split(",")
            bb_tansi(0).S = Val(mgs(0))
            bb_tansi(1).S = Val(mgs(1))
            File_msg = Bsj_infile.ReadLine
            mgs = File_msg.Split(",")
            bb_tansi(0).M = Val(mgs(0))
            bb_tansi(1).M = Val(mgs(1))

            File_msg = Bsj_infile.ReadLine
            mgs = File_msg.Split(",")
            bb_send1(0).r = Val(mgs(0))
            bb_send1(1).r = Val(mgs(1))
            File_msg = Bsj_infile.ReadLine
            mgs = File_msg.Split(",")
            bb_send1(0).S = Val(mgs(0))
            bb_send1(1).S = Val(mgs(1))
            File_msg = Bsj_infile.ReadLine
            mgs = File_msg.Split(",")
            bb_send1(0).M = Val(mgs(0))
            bb_send1(1).M = Val(mgs(1))
            File_msg = Bsj_infile.ReadLine
            mgs = File_msg.Split(",")
            bb_send2(0).r = Val(mgs(0))
            bb_send2(1).r = Val(mgs(1))
            File_msg = Bsj_infile.ReadLine
            mgs = File_msg.Split(",")
            bb_send2(0).S = Val(mgs(0))
            bb_send2(1).S = Val(mgs(1))
            File_msg = Bsj_infile.ReadLine
            mgs = File_msg.Split(",")
            bb_send2(0).M = Val(mgs(0))
            bb_send2(1).M = Val(mgs(1))
            File_msg = Bsj_infile.ReadLine
            mgs = File_msg.Split(",")
            bb_nuke(0).r = Val(mgs(0))
            bb_nuke(1).r = Val(mgs(1))
            File_msg = Bsj_infile.ReadLine
            mgs = File_msg.Split(",")
            bb_nuke(0).S = Val(mgs(0))
            bb_nuke(1).S = Val(mgs(1))
            File_msg = Bsj_infile.ReadLine
            mgs = File_msg.Split(",")
            bb_nuke(0).M = Val(mgs(0))
            bb_nuke(1).M = Val(mgs(1))
            File_msg = Bsj_infile.ReadLine
            mgs = File_msg.Split(",")
            bb_nork(0).r = Val(mgs(0))
            bb_nork(1).r = Val(mgs(1))
            File_msg = Bsj_infile.ReadLine
            mgs = File_msg.Split(",")
            bb_nork(0).S = Val(mgs(0))
            bb_nork(1).S = Val(mgs(1))
            File_msg = Bsj_infile.ReadLine
            mgs = File_msg.Split(",")
            bb_nork(0).M = Val(mgs(0))
            bb_nork(1).M = Val(mgs(1))
        End If
        ' The BSJ is closed before the BBJ is opened. If the BBJ then fails, the BSJ values
        ' already loaded remain.
        Bsj_infile.Close()
        Bbj_FullName = name + ".BBJ"
        FreeFile()
        ' Failures from here on report the block file instead of the conditions file.
        On Error GoTo bblokkerr
        Bbj_infile = My.Computer.FileSystem.OpenTextFileReader(Bbj_FullName, System.Text.Encoding.GetEncoding("shift_jis"))
        ' The first BBJ line is read into vern; savefile always writes "0" here. The second line
        ' is the block count, for which savefile writes the number of used slots.
        File_msg = Bbj_infile.ReadLine

        Dim vern As Integer = Val(File_msg)
        File_msg = Bbj_infile.ReadLine
        cbdy.nt = Val(File_msg)
        ' All 20 slots appear in the file, empty or not. Each starts with its Tp line, and that
        ' value picks the layout of the lines that follow.
        For k = 0 To M_BLK - 1
            File_msg = Bbj_infile.ReadLine
            cbdy.bl(k).a.Tp = Val(File_msg)
            If (cbdy.bl(k).a.Tp = 2) Or (cbdy.bl(k).a.Tp = 3) Then
                File_msg = Bbj_infile.ReadLine
                cbdy.bl(k).a.Swa = Val(File_msg)
                File_msg = Bbj_infile.ReadLine
                ' savefile writes "0" on this line. It is read into plmn and then overwritten by
                ' later reads.
                plmn = Val(File_msg)
                File_msg = Bbj_infile.ReadLine
                cbdy.bl(k).a.Nm = Trim(File_msg)
                File_msg = Bbj_infile.ReadLine
                cbdy.bl(k).a.Gx = Val(File_msg)
                File_msg = Bbj_infile.ReadLine
                cbdy.bl(k).a.Gy = Val(File_msg)
                File_msg = Bbj_infile.ReadLine
                cbdy.bl(k).a.vl = Val(File_msg)
                File_msg = Bbj_infile.ReadLine
                mgs = File_msg.Split(",")
                ' Six wt values on one comma line, at indexes 0 to 5.
                For i = 0 To 5
                    cbdy.bl(k).a.wt(i) = Val(mgs(i))
                Next i
                File_msg = Bbj_infile.ReadLine
                mgs = File_msg.Split(",")
                cbdy.bl(k).a.bx = Val(mgs(0))
                cbdy.bl(k).a.by = Val(mgs(1))
                File_msg = Bbj_infile.ReadLine
                mgs = File_msg.Split(",")
                cbdy.bl(k).a.Cx = Val(mgs(0))
                cbdy.bl(k).a.Cy = Val(mgs(1))
                File_msg = Bbj_infile.ReadLine
                cbdy.bl(k).a.nb = Val(File_msg)
                File_msg = Bbj_infile.ReadLine
                cbdy.bl(k).a.nl = Val(File_msg)
                File_msg = Bbj_infile.ReadLine
                mgs = File_msg.Split(",")
                For i = 0 To 3
                    cbdy.bl(k).a.h(i) = Val(mgs(i))
                Next i
                File_msg = Bbj_infile.ReadLine
                mgs = File_msg.Split(",")
                For i = 0 To 3
                    cbdy.bl(k).a.b(i) = Val(mgs(i))
                Next i
                File_msg = Bbj_infile.ReadLine
                mgs = File_msg.Split(",")
                For i = 0 To 3
                    cbdy.bl(k).a.l(i) = Val(mgs(i))
                Next i
                File_msg = Bbj_infile.ReadLine
                mgs = File_msg.Split(",")
                For i = 0 To 3
                    cbdy.bl(k).a.S(i) = Val(mgs(i))
                Next i
                File_msg = Bbj_infile.ReadLine
                mgs = File_msg.Split(",")
                For i = 0 To 7
                    cbdy.bl(k).a.bs(i) = Val(mgs(i))
                Next i
                File_msg = Bbj_infile.ReadLine
                mgs = File_msg.Split(",")
                For i = 0 To 7
                    cbdy.bl(k).a.ls(i) = Val(mgs(i))
                Next i
                File_msg = Bbj_infile.ReadLine
                cbdy.bl(k).a.nnp = Val(File_msg)
                ' Eight name lines follow nnp, each trimmed on load.
                For i = 0 To 7
                    File_msg = Bbj_infile.ReadLine
                    cbdy.bl(k).a.Nnm(i) = Trim(File_msg)
                Next i
                File_msg = Bbj_infile.ReadLine
                mgs = File_msg.Split(",")
                For i = 0 To 7
                    cbdy.bl(k).a.Nst(i) = Val(mgs(i))
                Next i
                File_msg = Bbj_infile.ReadLine
                mgs = File_msg.Split(",")
                For i = 0 To 7
                    cbdy.bl(k).a.ng3(i) = Val(mgs(i))
                Next i
                File_msg = Bbj_infile.ReadLine
                mgs = File_msg.Split(",")
                For i = 0 To 7
                    cbdy.bl(k).a.ng1(i) = Val(mgs(i))
                Next i
                File_msg = Bbj_infile.ReadLine
                mgs = File_msg.Split(",")
                For i = 0 To 7
                    cbdy.bl(k).a.ng2(i) = Val(mgs(i))
                Next i
                File_msg = Bbj_infile.ReadLine
                cbdy.bl(k).a.npdmy = Val(File_msg)
                ' Files older than version 3 hold 74 points: seven lines of ten and one line of
                ' four. Later files hold 148 points: fourteen lines of ten and one line of eight.
                ' Slots beyond what the file holds keep their earlier values.
                If VER_NO < 3 Then
                    For j = 0 To 6
                        File_msg = Bbj_infile.ReadLine
                        mgs = File_msg.Split(",")
                        For i = 0 To 9
                            cbdy.bl(k).a.xdmy(j * 10 + i) = Val(mgs(i))
                        Next i
                    Next j
                    File_msg = Bbj_infile.ReadLine
                    mgs = File_msg.Split(",")
                    For i = 0 To 3
                        cbdy.bl(k).a.xdmy(70 + i) = Val(mgs(i))
                    Next i
                    For j = 0 To 6
                        File_msg = Bbj_infile.ReadLine
                        mgs = File_msg.Split(",")
                        For i = 0 To 9
                            cbdy.bl(k).a.ydmy(j * 10 + i) = Val(mgs(i))
                        Next i
                    Next j
                    File_msg = Bbj_infile.ReadLine
                    mgs = File_msg.Split(",")
                    For i = 0 To 3
                        cbdy.bl(k).a.ydmy(70 + i) = Val(mgs(i))
                    Next i
                Else
                    For j = 0 To 13
                        File_msg = Bbj_infile.ReadLine
                        mgs = File_msg.Split(",")
                        For i = 0 To 9
                            cbdy.bl(k).a.xdmy(j * 10 + i) = Val(mgs(i))
                        Next i
                    Next j
                    File_msg = Bbj_infile.ReadLine
                    mgs = File_msg.Split(",")
                    For i = 0 To 7
                        cbdy.bl(k).a.xdmy(140 + i) = Val(mgs(i))
                    Next i
                    For j = 0 To 13
                        File_msg = Bbj_infile.ReadLine
                        mgs = File_msg.Split(",")
                        For i = 0 To 9
                            cbdy.bl(k).a.ydmy(j * 10 + i) = Val(mgs(i))
                        Next i
                    Next j
                    File_msg = Bbj_infile.ReadLine
                    mgs = File_msg.Split(",")
                    For i = 0 To 7
                        cbdy.bl(k).a.ydmy(140 + i) = Val(mgs(i))
                    Next i
                End If
                File_msg = Bbj_infile.ReadLine
                cbdy.bl(k).a.nhdmy = Val(File_msg)
            ElseIf cbdy.bl(k).a.Tp = 4 Then
                ' Tp 4 begins with two placeholder lines, both read into plmn, and then the c
                ' variant's fields.
                File_msg = Bbj_infile.ReadLine
                plmn = Val(File_msg)
                File_msg = Bbj_infile.ReadLine
                plmn = Val(File_msg)
                File_msg = Bbj_infile.ReadLine
                cbdy.bl(k).c.Nm = Trim(File_msg)
                File_msg = Bbj_infile.ReadLine
                cbdy.bl(k).c.Gx = Val(File_msg)
                File_msg = Bbj_infile.ReadLine
                cbdy.bl(k).c.Gy = Val(File_msg)
                File_msg = Bbj_infile.ReadLine
                cbdy.bl(k).c.vl = Val(File_msg)
                File_msg = Bbj_infile.ReadLine
                mgs = File_msg.Split(",")
                For i = 0 To 5
                    cbdy.bl(k).c.wt(i) = Val(mgs(i))
                Next i
                File_msg = Bbj_infile.ReadLine
                mgs = File_msg.Split(",")
                cbdy.bl(k).c.bx = Val(mgs(0))
                cbdy.bl(k).c.by = Val(mgs(1))
                File_msg = Bbj_infile.ReadLine
                mgs = File_msg.Split(",")
                cbdy.bl(k).c.Cx = Val(mgs(0))
                cbdy.bl(k).c.Cy = Val(mgs(1))
                File_msg = Bbj_infile.ReadLine
                cbdy.bl(k).c.ww = Val(File_msg)
                File_msg = Bbj_infile.ReadLine
                cbdy.bl(k).c.Bb = Val(File_msg)
                File_msg = Bbj_infile.ReadLine
                cbdy.bl(k).c.Hh = Val(File_msg)
                File_msg = Bbj_infile.ReadLine
                cbdy.bl(k).c.ll = Val(File_msg)
                File_msg = Bbj_infile.ReadLine
                mgs = File_msg.Split(",")
                For i = 0 To 3
                    cbdy.bl(k).c.x(i) = Val(mgs(i))
                Next i
                File_msg = Bbj_infile.ReadLine
                mgs = File_msg.Split(",")
                For i = 0 To 3
                    cbdy.bl(k).c.y(i) = Val(mgs(i))
                Next i
                File_msg = Bbj_infile.ReadLine
                cbdy.bl(k).c.kb = Val(File_msg)
                ' These are the 23 lines of zeros that savefile writes after kb. The following
                ' ReadLine takes the "0,0,0,0,0" line, so the next slot starts on the right line.
                For i = 0 To 22
                    File_msg = Bbj_infile.ReadLine
                Next i
                File_msg = Bbj_infile.ReadLine
            ElseIf cbdy.bl(k).a.Tp = 5 Then
                ' Tp 5 uses the d variant. Its Swa line comes first, as for Tp 2 and 3.
                File_msg = Bbj_infile.ReadLine
                cbdy.bl(k).d.Swa = Val(File_msg)
                File_msg = Bbj_infile.ReadLine
                plmn = Val(File_msg)
                File_msg = Bbj_infile.ReadLine
                cbdy.bl(k).d.Nm = Trim(File_msg)
                File_msg = Bbj_infile.ReadLine
                cbdy.bl(k).d.Gx = Val(File_msg)
                File_msg = Bbj_infile.ReadLine
                cbdy.bl(k).d.Gy = Val(File_msg)
                File_msg = Bbj_infile.ReadLine
                cbdy.bl(k).d.vl = Val(File_msg)
                File_msg = Bbj_infile.ReadLine
                mgs = File_msg.Split(",")
                For i = 0 To 5
                    cbdy.bl(k).d.wt(i) = Val(mgs(i))
                Next i
                File_msg = Bbj_infile.ReadLine
                mgs = File_msg.Split(",")
                cbdy.bl(k).d.bx = Val(mgs(0))
                cbdy.bl(k).d.by = Val(mgs(1))
                File_msg = Bbj_infile.ReadLine
                mgs = File_msg.Split(",")
                cbdy.bl(k).d.Cx = Val(mgs(0))
                cbdy.bl(k).d.Cy = Val(mgs(1))
                File_msg = Bbj_infile.ReadLine
                cbdy.bl(k).d.nf = Val(File_msg)
                File_msg = Bbj_infile.ReadLine
                cbdy.bl(k).d.idmy = Val(File_msg)
                File_msg = Bbj_infile.ReadLine
                mgs = File_msg.Split(",")
                For i = 0 To 3
                    cbdy.bl(k).d.h(i) = Val(mgs(i))
                Next i
                File_msg = Bbj_infile.ReadLine
                mgs = File_msg.Split(",")
                For i = 0 To 3
                    cbdy.bl(k).d.b(i) = Val(mgs(i))
                Next i
                File_msg = Bbj_infile.ReadLine
                mgs = File_msg.Split(",")
                For i = 0 To 3
                    cbdy.bl(k).d.l(i) = Val(mgs(i))
                Next i
                File_msg = Bbj_infile.ReadLine
                mgs = File_msg.Split(",")
                For i = 0 To 3
                    cbdy.bl(k).d.S(i) = Val(mgs(i))
                Next i
                File_msg = Bbj_infile.ReadLine
                mgs = File_msg.Split(",")
                For i = 0 To 7
                    cbdy.bl(k).d.bs(i) = Val(mgs(i))
                Next i
                File_msg = Bbj_infile.ReadLine
                mgs = File_msg.Split(",")
                For i = 0 To 7
                    cbdy.bl(k).d.ls(i) = Val(mgs(i))
                Next i
                File_msg = Bbj_infile.ReadLine
                cbdy.bl(k).d.nnp = Val(File_msg)
                For i = 0 To 7
                    File_msg = Bbj_infile.ReadLine
                    cbdy.bl(k).d.Nnm(i) = Trim(File_msg)
                Next i
                File_msg = Bbj_infile.ReadLine
                mgs = File_msg.Split(",")
                For i = 0 To 7
                    cbdy.bl(k).d.Nst(i) = Val(mgs(i))
                Next i
                File_msg = Bbj_infile.ReadLine
                mgs = File_msg.Split(",")
                For i = 0 To 7
                    cbdy.bl(k).d.ng3(i) = Val(mgs(i))
                Next i
                File_msg = Bbj_infile.ReadLine
                mgs = File_msg.Split(",")
                For i = 0 To 7
                    cbdy.bl(k).d.ng1(i) = Val(mgs(i))
                Next i
                File_msg = Bbj_infile.ReadLine
                mgs = File_msg.Split(",")
                For i = 0 To 7
                    cbdy.bl(k).d.ng2(i) = Val(mgs(i))
                Next i
                File_msg = Bbj_infile.ReadLine
                cbdy.bl(k).d.npdmy = Val(File_msg)
                ' The d variant always uses the 74-point layout (seven lines of ten and one of
                ' four), whatever the version.
                For j = 0 To 6
                    File_msg = Bbj_infile.ReadLine
                    mgs = File_msg.Split(",")
                    For i = 0 To 9
                        cbdy.bl(k).d.xdmy(j * 10 + i) = Val(mgs(i))
                    Next i
                Next j
                File_msg = Bbj_infile.ReadLine
                mgs = File_msg.Split(",")
                For i = 0 To 3
                    cbdy.bl(k).d.xdmy(70 + i) = Val(mgs(i))
                Next i
                For j = 0 To 6
                    File_msg = Bbj_infile.ReadLine
                    mgs = File_msg.Split(",")
                    For i = 0 To 9
                        cbdy.bl(k).d.ydmy(j * 10 + i) = Val(mgs(i))
                    Next i
                Next j
                File_msg = Bbj_infile.ReadLine
                mgs = File_msg.Split(",")
                For i = 0 To 3
                    cbdy.bl(k).d.ydmy(70 + i) = Val(mgs(i))
                Next i
                File_msg = Bbj_infile.ReadLine
                cbdy.bl(k).d.nhdmy = Val(File_msg)
            ElseIf cbdy.bl(k).a.Tp = 8 Then
                ' Tp 8 uses the e variant. It has the c layout plus ShbNo and RLSw, and then the
                ' same 23 zero lines plus one more line.
                File_msg = Bbj_infile.ReadLine
                plmn = Val(File_msg)
                File_msg = Bbj_infile.ReadLine
                plmn = Val(File_msg)
                File_msg = Bbj_infile.ReadLine
                cbdy.bl(k).e.Nm = Trim(File_msg)
                File_msg = Bbj_infile.ReadLine
                cbdy.bl(k).e.Gx = Val(File_msg)
                File_msg = Bbj_infile.ReadLine
                cbdy.bl(k).e.Gy = Val(File_msg)
                File_msg = Bbj_infile.ReadLine
                cbdy.bl(k).e.vl = Val(File_msg)
                File_msg = Bbj_infile.ReadLine
                mgs = File_msg.Split(",")
                For i = 0 To 5
                    cbdy.bl(k).e.wt(i) = Val(mgs(i))
                Next i
                File_msg = Bbj_infile.ReadLine
                mgs = File_msg.Split(",")
                cbdy.bl(k).e.bx = Val(mgs(0))
                cbdy.bl(k).e.by = Val(mgs(1))
                File_msg = Bbj_infile.ReadLine
                mgs = File_msg.Split(",")
                cbdy.bl(k).e.Cx = Val(mgs(0))
                cbdy.bl(k).e.Cy = Val(mgs(1))
                File_msg = Bbj_infile.ReadLine
                cbdy.bl(k).e.ww = Val(File_msg)
                File_msg = Bbj_infile.ReadLine
                cbdy.bl(k).e.Bb = Val(File_msg)
                File_msg = Bbj_infile.ReadLine
                cbdy.bl(k).e.Hh = Val(File_msg)
                File_msg = Bbj_infile.ReadLine
                cbdy.bl(k).e.ll = Val(File_msg)
                File_msg = Bbj_infile.ReadLine
                mgs = File_msg.Split(",")
                For i = 0 To 3
                    cbdy.bl(k).e.x(i) = Val(mgs(i))
                Next i
                File_msg = Bbj_infile.ReadLine
                mgs = File_msg.Split(",")
                For i = 0 To 3
                    cbdy.bl(k).e.y(i) = Val(mgs(i))
                Next i
                File_msg = Bbj_infile.ReadLine
                cbdy.bl(k).e.kb = Val(File_msg)
                File_msg = Bbj_infile.ReadLine
                cbdy.bl(k).e.ShbNo = Val(File_msg)
                File_msg = Bbj_infile.ReadLine
                cbdy.bl(k).e.RLSw = Val(File_msg)
                For i = 0 To 22
                    File_msg = Bbj_infile.ReadLine
                Next i
                File_msg = Bbj_infile.ReadLine

            Else
                ' Every other Tp, including -1 for an empty slot, is read with the b layout,
                ' because savefile writes that layout for those slots too. For an empty slot the a
                ' variant's markers are restored as in input_data before the lines are read.
                If cbdy.bl(k).a.Tp = -1 Then
                    cbdy.bl(k).a.Swa = 1
                    For i = 0 To 7
                        cbdy.bl(k).a.Nst(i) = 9999
                        cbdy.bl(k).a.ng3(i) = 9999
                        cbdy.bl(k).a.ng1(i) = 9999
                        cbdy.bl(k).a.ng2(i) = 9999
                    Next
                End If
                File_msg = Bbj_infile.ReadLine
                plmn = Val(File_msg)
                File_msg = Bbj_infile.ReadLine
                plmn = Val(File_msg)
                File_msg = Bbj_infile.ReadLine
                cbdy.bl(k).b.Nm = Trim(File_msg)
                File_msg = Bbj_infile.ReadLine
                cbdy.bl(k).b.Gx = Val(File_msg)
                File_msg = Bbj_infile.ReadLine
                cbdy.bl(k).b.Gy = Val(File_msg)
                File_msg = Bbj_infile.ReadLine
                cbdy.bl(k).b.vl = Val(File_msg)
                File_msg = Bbj_infile.ReadLine
                mgs = File_msg.Split(",")
                For i = 0 To 5
                    cbdy.bl(k).b.wt(i) = Val(mgs(i))
                Next
                File_msg = Bbj_infile.ReadLine
                mgs = File_msg.Split(",")
                cbdy.bl(k).b.bx = Val(mgs(0))
                cbdy.bl(k).b.by = Val(mgs(1))
                File_msg = Bbj_infile.ReadLine
                mgs = File_msg.Split(",")
                cbdy.bl(k).b.Cx = Val(mgs(0))
                cbdy.bl(k).b.Cy = Val(mgs(1))
                File_msg = Bbj_infile.ReadLine
                cbdy.bl(k).b.Np = Val(File_msg)
                File_msg = Bbj_infile.ReadLine
                cbdy.bl(k).b.nt = Val(File_msg)
                ' 118 values for x: eleven lines of ten and one of eight at slots 110 to 117. y
                ' follows in the same shape.
                For j = 0 To 10
                    File_msg = Bbj_infile.ReadLine
                    mgs = File_msg.Split(",")
                    For i = 0 To 9
                        cbdy.bl(k).b.x(j * 10 + i) = Val(mgs(i))
                    Next
                Next j
                File_msg = Bbj_infile.ReadLine
                mgs = File_msg.Split(",")
                For i = 0 To 7
                    cbdy.bl(k).b.x(110 + i) = Val(mgs(i))
                Next
                For j = 0 To 10
                    File_msg = Bbj_infile.ReadLine
                    mgs = File_msg.Split(",")
                    For i = 0 To 9
                        cbdy.bl(k).b.y(j * 10 + i) = Val(mgs(i))
                    Next
                Next j
                File_msg = Bbj_infile.ReadLine
                mgs = File_msg.Split(",")
                For i = 0 To 7
                    cbdy.bl(k).b.y(110 + i) = Val(mgs(i))
                Next
                ' This reads the trailing "0,0,0" line that savefile writes after the b layout.
                File_msg = Bbj_infile.ReadLine
            End If
        Next k
        ' From version 6 one comma line holds all 20 names; each string converts to the Integer
        ' element on assignment. Older files number the used slots in order instead. Example: Tp
        ' values 2, -1 and 6 in slots 0 to 2 give Blk_Name(0) = 0 and Blk_Name(2) = 1, while slot
        ' 1 keeps its earlier value.
        If VER_NO >= 6 Then
            File_msg = Bbj_infile.ReadLine
            mgs = File_msg.Split(",")
            For i = 0 To M_BLK - 1
                Blk_Name(i) = mgs(i)
            Next
        Else
            j = 0
            For i = 0 To M_BLK - 1
                If cbdy.bl(i).a.Tp >= 0 Then
                    Blk_Name(i) = j
                    j = j + 1
                End If
            Next
        End If
        If VER_NO >= 6 Then
            File_msg = Bbj_infile.ReadLine
            ' The span-block section follows from version 6. It begins with a count line, and each
            ' entry then has name, type, six comma values, Nh rows, Np points and nl pairs.
            N_Sh_Blk = Val(File_msg)
            For k = 0 To N_Sh_Blk - 1
                File_msg = Bbj_infile.ReadLine
                Sh_Blk(k).Bn = File_msg
                File_msg = Bbj_infile.ReadLine
                Sh_Blk(k).Tp = File_msg
                File_msg = Bbj_infile.ReadLine
                mgs = File_msg.Split(",")
                ' The file order is Bb, Hh, ll, Vv, Gx, Gy, which differs from the field order of
                ' Sh_Blk_Dt.
                Sh_Blk(k).Bb = Val(mgs(0))
                Sh_Blk(k).Hh = Val(mgs(1))
                Sh_Blk(k).ll = Val(mgs(2))
                Sh_Blk(k).Vv = Val(mgs(3))
                Sh_Blk(k).Gx = Val(mgs(4))
                Sh_Blk(k).Gy = Val(mgs(5))
                File_msg = Bbj_infile.ReadLine
                Sh_Blk(k).Nh = Val(File_msg)
                ' The Nh section rows fill from index 0, while points and pairs below fill from
                ' index 1. savefile follows the same bases.
                For i = 0 To Sh_Blk(k).Nh - 1
                    File_msg = Bbj_infile.ReadLine
                    mgs = File_msg.Split(",")
                    Sh_Blk(k).shh(i) = Val(mgs(0))
                    Sh_Blk(k).sdv(i) = Val(mgs(1))
                    Sh_Blk(k).svv(i) = Val(mgs(2))
                Next
                File_msg = Bbj_infile.ReadLine
                Sh_Blk(k).Np = Val(File_msg)
                For i = 1 To Sh_Blk(k).Np
                    File_msg = Bbj_infile.ReadLine
                    mgs = File_msg.Split(",")
                    Sh_Blk(k).px(i) = Val(mgs(0))
                    Sh_Blk(k).py(i) = Val(mgs(1))
                Next
                File_msg = Bbj_infile.ReadLine
                Sh_Blk(k).nl = Val(File_msg)
                For i = 1 To Sh_Blk(k).nl
                    File_msg = Bbj_infile.ReadLine
                    mgs = File_msg.Split(",")
                    Sh_Blk(k).Ps(i) = Val(mgs(0))
                    Sh_Blk(k).pe(i) = Val(mgs(1))
                Next
            Next
        End If
        Bbj_infile.Close()
        '----- 縦目地の処理（増し打ち） -----
        If VER_NO = 0 Then
            ' Files with no version line (VER_NO 0) are converted after loading. For j 0 and 1,
            ' the eight haatu/hy pairs merge into one pair in slot 0. For j 2 and 3, the two
            ' dousui/dy pairs merge into one pair in slot 0.
            Dim ho_s, ho_y, ho_x As Double
            For k = 0 To 3
                For j = 0 To 3
                    If j < 2 Then
                        ho_s = 0
                        ho_x = 0
                        ho_y = 0
                        For i = 0 To 7
                            ' ho_x sums the eight haatu values, and ho_s sums each haatu times its
                            ' hy. Example: haatu 10 at hy 1 and haatu 20 at hy 2 give ho_x 30 and
                            ' ho_s 50, and the ratio 50/30 is then passed to funMarume.
                            ho_x = ho_x + nami(k, j).haatu(i)
                            ho_s = ho_s + nami(k, j).haatu(i) * nami(k, j).hy(i)
                        Next i
                        ' When the haatu values sum to 0, the entry is left as it is, which also
                        ' avoids dividing by zero.
                        If ho_x <> 0 Then
                            ho_y = funMarume(ho_s / ho_x, 0.001, 0)
                            ' j is 0 or 1 in this branch. For j 0, csin(0,0).y is added to the
                            ' level and yx becomes csin(0,0).x minus yx. For j 1, the csin(0,1)
                            ' values are used and yx is added instead.
                            Select Case j
                                Case 0, 2
                                    ho_y = csin(0, 0).y + ho_y
                                    nami(k, j).yx = csin(0, 0).x - nami(k, j).yx
                                Case 1, 3
                                    ho_y = csin(0, 1).y + ho_y
                                    nami(k, j).yx = csin(0, 1).x + nami(k, j).yx
                            End Select
                            ' All eight slots are cleared and the merged total and level go into
                            ' slot 0, so a loader that reads all eight slots sees a single value.
                            For i = 0 To 7
                                nami(k, j).haatu(i) = 0
                                nami(k, j).hy(i) = 0
                            Next
                            nami(k, j).haatu(0) = ho_x
                            nami(k, j).hy(0) = ho_y
                        End If
                    Else
                        Dim ho_ku, ho_kuu, ho_suu As Double
                        ho_suu = 0
                        ' The net value is dousui(0) minus dousui(1), and ho_ku is the difference
                        ' of each value times its dy. Example: dousui 30 and 10 with dy 3 and 1
                        ' give 20 and 90-10 = 80, so 80/20 = 4 is passed to funMarume.
                        ho_kuu = nami(k, j).dousui(0) - nami(k, j).dousui(1)
                        ho_ku = nami(k, j).dousui(0) * nami(k, j).dy(0) - nami(k, j).dousui(1) * nami(k, j).dy(1)
                        ' A net value of 0 leaves the entry unchanged. Otherwise the level is
                        ' offset by csin(0,0).y for j 2 or csin(0,1).y for j 3, and the second
                        ' pair is zeroed.
                        If ho_kuu <> 0.0 Then
                            ho_suu = funMarume(ho_ku / ho_kuu, 0.001, 0)
                            Select Case j
                                Case 0, 2
                                    ho_suu = csin(0, 0).y + ho_suu
                                Case 1, 3
                                    ho_suu = csin(0, 1).y + ho_suu
                            End Select
                            nami(k, j).dousui(0) = ho_kuu
                            nami(k, j).dy(0) = ho_suu
                            nami(k, j).dousui(1) = 0
                            nami(k, j).dy(1) = 0
                        End If
                    End If
                Next j
            Next k
        End If
        ' Exit Sub keeps a successful load from falling into the error handlers below.
        Exit Sub
openerr:
        ' Style 16 shows the critical icon and 65536 brings the box to the front. The routine then
        ' returns normally after the message.
        MsgBox("条件ﾌｧｲﾙ(.BSJ)が読み込み出来ません。", 0 + 16 + 65536, "異常終了")
        ' The reader is still Nothing when the open itself failed, so it is closed only if it was
        ' opened.
        If Bsj_infile IsNot Nothing Then Bsj_infile.Close()
        Exit Sub
bblokkerr:
        ' Records already filled from the BSJ, and any slots read before the failure, keep their
        ' new values.
        MsgBox("壁体構成ﾌﾞﾛｯｸﾌｧｲﾙ(.BBJ)が読み込み出来ません。", 0 + 16 + 65536, "異常終了")
        If Bbj_infile IsNot Nothing Then Bbj_infile.Close()
    End Sub
    ''' <summary>
    ''' Returns the first comma-separated field of rd_msg and removes that field and its comma from
    ''' rd_msg. Example: "1.5,2,3" returns "1.5" and leaves "2,3". Text with no comma, such as "3",
    ''' is returned whole and rd_msg is left unchanged. Declared without As, so the result is an
    ''' Object holding a String.
    ''' </summary>
    Function str_read(ByRef rd_msg As String)
        Dim k As Integer
        k = InStr(rd_msg, ",")
        If (k = 0) And (Len(rd_msg) > 0) Then
            str_read = rd_msg
        Else
            ' k-1 leaves out the comma and Mid from k+1 keeps the rest, which may be empty.
            ' Example: "7," returns "7" and leaves an empty string.
            str_read = Left(rd_msg, k - 1)
            rd_msg = Mid(rd_msg, k + 1)
        End If
    End Function
    ''' <summary>
    ''' Computes the two factors from the angle nfai in degrees: wnq = exp(PAI tan fai) (1 + sin
    ''' fai) / (1 - sin fai), and wnr = (wnq - 1) tan(1.4 fai). Example: 30 gives wnq about 18.40
    ''' and wnr about 15.67. An angle of 0 gives 1 and 0.
    ''' </summary>
    Sub keisan(ByVal nfai As Double, ByRef wnr As Double, ByRef wnq As Double)
        Dim fai As Double
        fai = nfai
        ' Angles above 40 are capped, so 45 gives the same result as 40: wnq about 64.2 and wnr
        ' about 93.7.
        If fai > 40 Then fai = 40
        ' Each trig call turns degrees into radians with fai*PAI/180. The wnr line scales the
        ' angle by 1.4 before taking its tangent.
        wnq = Math.Exp(PAI * Math.Tan(fai * PAI / 180)) * (1 + Math.Sin(fai * PAI / 180)) / (1 - Math.Sin(fai * PAI / 180))
        wnr = (wnq - 1) * Math.Tan(1.4 * fai * PAI / 180)
    End Sub
    ''' <summary>
    ''' Reads the factors from the fixed-column table CDMB_PATH\sj_keisu instead of computing them.
    ''' The first line is a header. Each row holds the angle in characters 1 to 4, wnr in 5 to 12
    ''' and wnq in 13 to 16; a row cut short after wnr reads what is there. The match is on
    ''' Fix(nfai), so 32.9 looks up 32. There is no error handler, so a missing file raises to the
    ''' caller.
    ''' </summary>
    Sub keisan2(ByVal nfai As Double, ByRef wnr As Double, ByRef wnq As Double)
        Dim SJ_filename As String
        SJ_filename = CDMB_PATH + "\sj_keisu"
        Dim SJ_file As System.IO.StreamReader
        SJ_file = My.Computer.FileSystem.OpenTextFileReader(SJ_filename, System.Text.Encoding.GetEncoding("shift_jis"))
        Dim File_msg As String
        Dim k As Integer
        ' The first line is skipped as the header, so data comparison begins with the second line.
        File_msg = SJ_file.ReadLine
        Do While SJ_file.Peek > -1
            File_msg = SJ_file.ReadLine
            ' A line shorter than 12 characters ends the scan, and no line after it is looked at.
            ' If that happens on the first data line, wnr and wnq keep the values the caller
            ' passed in.
            If File_msg.Length < 12 Then Exit Do
            k = Val(File_msg.Substring(0, 4))
            wnr = Val(File_msg.Substring(4, 8))
            wnq = Val(Mid(File_msg, 13, 4))
            ' On a match the loop stops with that row's values. Example: nfai 32.9 matches the row
            ' whose first four characters read 32.
            If k = Fix(nfai) Then
                Exit Do
            Else
                ' Each row that does not match resets both results to 0. If no row matches, the
                ' results come back as 0 and 0.
                wnr = 0
                wnq = 0
            End If
        Loop
        ' When Fix(nfai) is 40 or more, the table result is replaced by the fixed pair 114 and 80.
        If Fix(nfai) >= 40.0 Then
            wnr = 114
            wnq = 80
        End If
        SJ_file.Close()
    End Sub
    ''' <summary>
    ''' Writes the shared records as a BSJ/BBJ pair in the version 17 layout that openfile reads. sr
    ''' 0 writes name.BSJ and name.BBJ at the path given. Any other sr switches to CDMB_PATH and
    ''' writes CDMBJKN.name and CDMBBLK.name, the pair that chk_data compares. sw returns 0 on
    ''' success and -1 on a write failure or when the CAL check stops the save. Some values written
    ''' are derived rather than copied; see the ccnt slots, the slot count and the cdjk filler.
    ''' </summary>
    Sub savefile(ByVal name As String, ByVal sr As Integer, ByRef sw As Integer)
        Dim bsj_file_name As String
        Dim i, j, k As Integer
        Dim bsj_outfile, bbj_outfile As System.IO.StreamWriter   '.bsj file 出力ﾌｧｲﾙ変数
        If sr = 0 Then
            bsj_file_name = name + ".BSJ"
        Else
            ChDrive(CDMB_PATH)
            ChDir(CDMB_PATH)
            bsj_file_name = "CDMBJKN." + name
        End If
        Dim hml, lml, zahyou As Double
        Dim sfd As Integer
        Dim dkd As Double
        hml = -9999.999
        lml = 9999.999
        For i = 0 To M_BLK - 1
            If cbdy.bl(i).a.Tp = 6 Then
                For j = 0 To cbdy.bl(i).b.Np - 1
                    zahyou = cbdy.bl(i).b.y(j) + cbdy.bl(i).b.Gy
                    If zahyou > hml Then hml = zahyou
                    If zahyou < lml Then lml = zahyou
                Next j
            ElseIf cbdy.bl(i).a.Tp = 7 Then
                zahyou = cbdy.bl(i).b.y(0) + cbdy.bl(i).b.Gy
                If zahyou > hml Then hml = zahyou
                zahyou = cbdy.bl(i).b.Gy
                If zahyou < lml Then lml = zahyou
            End If
        Next i
        ' Failures from here until the BSJ is closed go to wr_err.
        On Error GoTo wr_err
        ' False means an existing file is overwritten rather than appended to.
        bsj_outfile = My.Computer.FileSystem.OpenTextFileWriter(bsj_file_name, False, System.Text.Encoding.GetEncoding("shift_jis"))
        ' Version 17 is the highest level openfile tests, so all of its version gates take the
        ' reading branch, and every optional line must be written below.
        bsj_outfile.WriteLine("*000017") ' バージョン番号
        ' An empty title is written as "untitled", and openfile turns it back into an empty
        ' string.
        If cinf.df <> "" Then
            bsj_outfile.WriteLine(cinf.df.ToString)
        Else
            bsj_outfile.WriteLine("untitled")
        End If
        bsj_outfile.WriteLine(cinf.dt(0).ToString + "," + cinf.dt(1).ToString + "," + cinf.dt(2).ToString)
        bsj_outfile.WriteLine(cinf.tm(0).ToString + "," + cinf.tm(1).ToString + "," + cinf.tm(2).ToString)
        ' The global gyoumu is trimmed in place. A blank value is written as one space so the line
        ' still exists, and it reloads as that space.
        cinf.gyoumu = Trim(cinf.gyoumu)
        If cinf.gyoumu <> "" Then
            bsj_outfile.WriteLine(cinf.gyoumu)
        Else
            bsj_outfile.WriteLine(" ")
        End If
        bsj_outfile.WriteLine(cinf.kt(0).ToString + "," + cinf.kt(1).ToString + "," + cinf.kt(2).ToString + "," + cinf.kt(3).ToString)
        bsj_outfile.WriteLine(cinf.kj(0).ToString + "," + cinf.kj(1).ToString)
        bsj_outfile.WriteLine(cinf.Tp)
        ' ap is always written, since openfile reads it from version 2 on.
        bsj_outfile.WriteLine(cinf.ap)
        bsj_outfile.WriteLine(cinf.ks(0, 0).ToString + "," + cinf.ks(0, 1).ToString + "," + cinf.ks(0, 2).ToString + "," + cinf.ks(0, 3).ToString)
        bsj_outfile.WriteLine(cinf.ks(1, 0).ToString + "," + cinf.ks(1, 1).ToString + "," + cinf.ks(1, 2).ToString + "," + cinf.ks(1, 3).ToString)
        bsj_outfile.WriteLine(cinf.ks(2, 0).ToString + "," + cinf.ks(2, 1).ToString + "," + cinf.ks(2, 2).ToString + "," + cinf.ks(2, 3).ToString)
        bsj_outfile.WriteLine(cinf.ks(3, 0).ToString + "," + cinf.ks(3, 1).ToString + "," + cinf.ks(3, 2).ToString + "," + cinf.ks(3, 3).ToString)
        bsj_outfile.WriteLine(cinf.wtl(0).ToString + "," + cinf.wtl(1).ToString + "," + cinf.wtl(2).ToString + "," + cinf.wtl(3).ToString)
        ' The four names go on separate lines after the wtl values, which is where openfile reads
        ' them from version 17.
        bsj_outfile.WriteLine(cinf.wtl_name(0).ToString)
        bsj_outfile.WriteLine(cinf.wtl_name(1).ToString)
        bsj_outfile.WriteLine(cinf.wtl_name(2).ToString)
        bsj_outfile.WriteLine(cinf.wtl_name(3).ToString)
        bsj_outfile.WriteLine(cinf.m_tani)
        bsj_outfile.WriteLine(cinf.n_kijyun)
        bsj_outfile.WriteLine(cinf.Sk)
        ' openfile always leaves cinf.ds at 0, so after a load this line saves 0.
        bsj_outfile.WriteLine(cinf.ds)
        bsj_outfile.WriteLine(cinf.kijyun)
        bsj_outfile.WriteLine(cinf.nk)
        bsj_outfile.WriteLine(cinf.en)
        bsj_outfile.WriteLine(cinf.jdv)
        bsj_outfile.WriteLine(canz(0).katudou.ToString + "," + canz(1).katudou.ToString)
        bsj_outfile.WriteLine(canz(0).tentou.ToString + "," + canz(1).tentou.ToString)
        bsj_outfile.WriteLine(canz(0).sijiryoku.ToString + "," + canz(1).sijiryoku.ToString)
        bsj_outfile.WriteLine(canz(0).sijiryoku2.ToString + "," + canz(1).sijiryoku2.ToString)
        bsj_outfile.WriteLine(canz(0).nukedasi.ToString + "," + canz(1).nukedasi.ToString)
        bsj_outfile.WriteLine(cork.assyuku(0).ToString + "," + cork.assyuku(1).ToString)
        bsj_outfile.WriteLine(cork.sendan(0).ToString + "," + cork.sendan(1).ToString)
        ' skyoudo is written before danmen, in the same order openfile reads them.
        bsj_outfile.WriteLine(cork.skyoudo(0).ToString + "," + cork.skyoudo(1).ToString)

        bsj_outfile.WriteLine(cork.danmen)
        bsj_outfile.WriteLine(csnd.ss)
        bsj_outfile.WriteLine(csnd.ws)
        bsj_outfile.WriteLine(csnd.ds)
        bsj_outfile.WriteLine(csnd.Sk)
        bsj_outfile.WriteLine(csnd.Hk)
        bsj_outfile.WriteLine(csnd.Nd_sw1)
        bsj_outfile.WriteLine(csnd.Nd_sw2)
        bsj_outfile.WriteLine(csnd.sekkei)
        bsj_outfile.WriteLine(csnd.suityuu)
        bsj_outfile.WriteLine(csnd.kansei)
        bsj_outfile.WriteLine(csnd.kansei_CDM)
        bsj_outfile.WriteLine(csnd.tiiki(0).ToString + "," + csnd.tiiki(1).ToString)
        bsj_outfile.WriteLine(csnd.jiban(0).ToString + "," + csnd.jiban(1).ToString)
        bsj_outfile.WriteLine(csnd.jyuuyou(0).ToString + "," + csnd.jyuuyou(1).ToString)
        bsj_outfile.WriteLine(cken.nk)
        bsj_outfile.WriteLine(cken.Cx(0).ToString + "," + cken.Cx(1).ToString + "," + cken.Cx(2).ToString + "," + cken.Cx(3).ToString)
        bsj_outfile.WriteLine(cken.Cy(0).ToString + "," + cken.Cy(1).ToString + "," + cken.Cy(2).ToString + "," + cken.Cy(3).ToString)
        bsj_outfile.WriteLine(cken.mk)
        bsj_outfile.WriteLine(cken.nt)
        ' For each side: the Nd line, then three lines of five xd values and three lines of five
        ' yd values, at slots 0 to 14.
        For k = 0 To 1
            bsj_outfile.WriteLine(d_pnt(k).Nd)
            For j = 0 To 2
                bsj_outfile.WriteLine(d_pnt(k).xd(j * 5).ToString + "," + _
                                      d_pnt(k).xd(j * 5 + 1).ToString + "," + _
                                      d_pnt(k).xd(j * 5 + 2).ToString + "," + _
                                      d_pnt(k).xd(j * 5 + 3).ToString + "," + _
                                      d_pnt(k).xd(j * 5 + 4).ToString)
            Next j
            For j = 0 To 2
                bsj_outfile.WriteLine(d_pnt(k).yd(j * 5).ToString + "," + _
                                      d_pnt(k).yd(j * 5 + 1).ToString + "," + _
                                      d_pnt(k).yd(j * 5 + 2).ToString + "," + _
                                      d_pnt(k).yd(j * 5 + 3).ToString + "," + _
                                      d_pnt(k).yd(j * 5 + 4).ToString)
            Next j
        Next k
        bsj_outfile.WriteLine(ckjb.x)
        bsj_outfile.WriteLine(ckjb.y)
        bsj_outfile.WriteLine(ckjb.b)
        bsj_outfile.WriteLine(ckjb.d)
        bsj_outfile.WriteLine(ckjb.ds)
        bsj_outfile.WriteLine(ckjb.ls)
        bsj_outfile.WriteLine(ckjb.bs)
        bsj_outfile.WriteLine(ckjb.Dl)
        bsj_outfile.WriteLine(ckjb.ll)
        bsj_outfile.WriteLine(ckjb.Bl1)
        bsj_outfile.WriteLine(ckjb.Bl2)
        ' These four lines fill openfile's jd, sd, Nd and Gd slots from d_pnt, not from ccnt.
        ' Example: Nd 5 and 3 write 4, 2, 4, 2.
        bsj_outfile.WriteLine(d_pnt(0).Nd - 1)
        bsj_outfile.WriteLine(d_pnt(1).Nd - 1)
        bsj_outfile.WriteLine(d_pnt(0).Nd - 1)
        bsj_outfile.WriteLine(d_pnt(1).Nd - 1)
        ' gjy and gji are copied unchanged.
        bsj_outfile.WriteLine(ccnt.gjy)
        bsj_outfile.WriteLine(ccnt.gji)
        ' Counts the slots whose Tp is not -1 and writes the result into the line openfile reads
        ' as ccnt.blk. Example: two used slots and eighteen empty ones write 2.
        j = 0
        For i = 0 To M_BLK - 1
            If cbdy.bl(i).a.Tp <> -1 Then j = j + 1
        Next i
        bsj_outfile.WriteLine(j)
        bsj_outfile.WriteLine(cthk.n_keisya)
        bsj_outfile.WriteLine(cthk.g_keisya)

        bsj_outfile.WriteLine(csji.Tp)
        bsj_outfile.WriteLine(csji.jyuuryou)
        bsj_outfile.WriteLine(csji.keisuu)
        bsj_outfile.WriteLine(csji.enuti)
        bsj_outfile.WriteLine(csji.ns)
        bsj_outfile.WriteLine(csji.n_masatu)
        bsj_outfile.WriteLine(csji.keisuu_nr)
        bsj_outfile.WriteLine(csji.keisuu_nq)
        bsj_outfile.WriteLine(csji.n_masatu2)
        bsj_outfile.WriteLine(csji.keisuu_nr2)
        bsj_outfile.WriteLine(csji.keisuu_nq2)
        bsj_outfile.WriteLine(csji.nentyaku)
        bsj_outfile.WriteLine(csji.n_koubai)
        bsj_outfile.WriteLine(csji.Kt)
        bsj_outfile.WriteLine(csji.masatu)
        bsj_outfile.WriteLine(csji.Sk)
        bsj_outfile.WriteLine(csji.s_keisu)
        bsj_outfile.WriteLine(csji.e_sw)
        bsj_outfile.WriteLine(csji.masatu_UK)
        bsj_outfile.WriteLine(csji.Tp1_sw)
        For k = 0 To 1
            For j = 0 To 2
                ' meisyou is trimmed in place. An empty name is written as five spaces, which
                ' openfile keeps untrimmed.
                cgai(k).No(j).meisyou = Trim(cgai(k).No(j).meisyou)
                If cgai(k).No(j).meisyou <> "" Then
                    bsj_outfile.WriteLine(cgai(k).No(j).meisyou)
                Else
                    bsj_outfile.WriteLine("     ")
                End If
                bsj_outfile.WriteLine(cgai(k).No(j).entyoku)
                bsj_outfile.WriteLine(cgai(k).No(j).suihei)
                bsj_outfile.WriteLine(cgai(k).No(j).xx)
                bsj_outfile.WriteLine(cgai(k).No(j).yy)
            Next j
        Next k
        ' 0.0 filler for cdjk entries beyond the sides' point count.
        dkd = 0.0#
        For k = 0 To 1
            ' Entries with index below sfd = d_pnt(k).Nd - 1 are written from cdjk, and the rest
            ' become filler, so each side keeps its real entries only up to Nd-1.
            sfd = d_pnt(k).Nd - 1
            For j = 0 To 14
                If j < sfd Then
                    bsj_outfile.WriteLine(cdjk(k).No(j).jyougen)
                    bsj_outfile.WriteLine(cdjk(k).No(j).kagen)
                    bsj_outfile.WriteLine(cdjk(k).No(j).kuutyuu)
                    bsj_outfile.WriteLine(cdjk(k).No(j).suityuu)
                    bsj_outfile.WriteLine(cdjk(k).No(j).dsw)
                    bsj_outfile.WriteLine(cdjk(k).No(j).n_masatu)
                    bsj_outfile.WriteLine(cdjk(k).No(j).nentyaku)
                    bsj_outfile.WriteLine(cdjk(k).No(j).n_koubai)
                Else
                    ' Each filler entry still takes eight lines. With sfd 0 or less, side 0's
                    ' entry 0 writes ckjb.d twice. The entry at j = sfd writes ckjb.d and then 0,
                    ' and other filler entries start with two zeros. Example: Nd 4 gives sfd 3, so
                    ' entries 0 to 2 are real, entry 3 starts with ckjb.d and 0, and entries 4 to
                    ' 14 are all zeros.
                    If k = 0 And j = 0 Then
                        bsj_outfile.WriteLine(ckjb.d)
                        bsj_outfile.WriteLine(ckjb.d)
                    ElseIf j = sfd Then
                        bsj_outfile.WriteLine(ckjb.d)
                        bsj_outfile.WriteLine(dkd)
                    Else
                        bsj_outfile.WriteLine(dkd)
                        bsj_outfile.WriteLine(dkd)
                    End If
                    bsj_outfile.WriteLine(dkd)
                    bsj_outfile.WriteLine(dkd)
                    bsj_outfile.WriteLine(dkd)
                    bsj_outfile.WriteLine(dkd)
                    bsj_outfile.WriteLine(dkd)
                    bsj_outfile.WriteLine(dkd)
                End If
            Next j
        Next k
        ' The count pair comes first, then the xx points of both polylines, then the yy points.
        bsj_outfile.WriteLine(csp.Np(0).ToString + "," + csp.Np(1).ToString)
        For k = 0 To 1
            For j = 0 To 49
                ' j Mod 10 = 9 ends a line, so indexes 0 to 49 become five lines of ten, the shape
                ' openfile splits.
                If (j Mod 10) = 9 Then
                    bsj_outfile.WriteLine(csp.xx(k, j))
                Else
                    bsj_outfile.Write(csp.xx(k, j).ToString + ",")
                End If
            Next j
        Next k
        For k = 0 To 1
            For j = 0 To 49
                If (j Mod 10) = 9 Then
                    bsj_outfile.WriteLine(csp.yy(k, j))
                Else
                    bsj_outfile.Write(csp.yy(k, j).ToString + ",")
                End If
            Next j
        Next k
        ' Sixteen entries of six lines, in the k-then-j order openfile uses.
        For k = 0 To 3
            For j = 0 To 3
                bsj_outfile.WriteLine(csin(k, j).x)
                bsj_outfile.WriteLine(csin(k, j).y)
                bsj_outfile.WriteLine(csin(k, j).haba)
                bsj_outfile.WriteLine(csin(k, j).bunsan)
                bsj_outfile.WriteLine(csin(k, j).hanryoku)
                bsj_outfile.WriteLine(csin(k, j).m_tani)
            Next j
        Next k
        For k = 0 To 3
            For j = 0 To 3
                ' The e_haatu,e_hx line is always written, since openfile reads it from version 5.
                bsj_outfile.WriteLine(nami(k, j).haatu(0).ToString + "," + _
                                      nami(k, j).haatu(1).ToString + "," + _
                                      nami(k, j).haatu(2).ToString + "," + _
                                      nami(k, j).haatu(3).ToString + "," + _
                                      nami(k, j).haatu(4).ToString + "," + _
                                      nami(k, j).haatu(5).ToString + "," + _
                                      nami(k, j).haatu(6).ToString + "," + _
                                      nami(k, j).haatu(7).ToString)
                bsj_outfile.WriteLine(nami(k, j).youatu)

                bsj_outfile.WriteLine(nami(k, j).dousui(0).ToString + "," + _
                                        nami(k, j).dousui(1).ToString)
                bsj_outfile.WriteLine(nami(k, j).hy(0).ToString + "," + _
                         nami(k, j).hy(1).ToString + "," + _
                         nami(k, j).hy(2).ToString + "," + _
                         nami(k, j).hy(3).ToString + "," + _
                         nami(k, j).hy(4).ToString + "," + _
                         nami(k, j).hy(5).ToString + "," + _
                         nami(k, j).hy(6).ToString + "," + _
                         nami(k, j).hy(7).ToString)
                bsj_outfile.WriteLine(nami(k, j).yx)

                bsj_outfile.WriteLine(nami(k, j).dy(0).ToString + "," + _
                                      nami(k, j).dy(1).ToString)
                bsj_outfile.WriteLine(nami(k, j).e_haatu.ToString + "," + nami(k, j).e_hx.ToString)
            Next j
        Next k
        ' All bb_ lines are written every time. openfile reads them from version 15, and the three
        ' bb_siji3 lines from version 16.
        bsj_outfile.WriteLine(bb_katu1(0).r.ToString + "," + bb_katu1(1).r.ToString)
        bsj_outfile.WriteLine(bb_katu1(0).S.ToString + "," + bb_katu1(1).S.ToString)
        bsj_outfile.WriteLine(bb_katu1(0).M.ToString + "," + bb_katu1(1).M.ToString)
        bsj_outfile.WriteLine(bb_katu2(0).r.ToString + "," + bb_katu2(1).r.ToString)
        bsj_outfile.WriteLine(bb_katu2(0).S.ToString + "," + bb_katu2(1).S.ToString)
        bsj_outfile.WriteLine(bb_katu2(0).M.ToString + "," + bb_katu2(1).M.ToString)
        bsj_outfile.WriteLine(bb_tento(0).r.ToString + "," + bb_tento(1).r.ToString)
        bsj_outfile.WriteLine(bb_tento(0).S.ToString + "," + bb_tento(1).S.ToString)
        bsj_outfile.WriteLine(bb_tento(0).M.ToString + "," + bb_tento(1).M.ToString)
        bsj_outfile.WriteLine(bb_siji(0).suna.ToString + "," + bb_siji(0).nendo.ToString)
        bsj_outfile.WriteLine(bb_siji2(0).r.ToString + "," + bb_siji2(1).r.ToString)
        bsj_outfile.WriteLine(bb_siji2(0).S.ToString + "," + bb_siji2(1).S.ToString)
        bsj_outfile.WriteLine(bb_siji2(0).M.ToString + "," + bb_siji2(1).M.ToString)
        bsj_outfile.WriteLine(bb_siji2(0).b.ToString + "," + bb_siji2(1).b.ToString)
        bsj_outfile.WriteLine(bb_siji3(0).r.ToString + "," + bb_siji3(1).r.ToString)
        bsj_outfile.WriteLine(bb_siji3(0).S.ToString + "," + bb_siji3(1).S.ToString)
        bsj_outfile.WriteLine(bb_siji3(0).b.ToString + "," + bb_siji3(1).b.ToString)
        bsj_outfile.WriteLine(bb_tansi(0).r.ToString + "," + bb_tansi(1).r.ToString)
        bsj_outfile.WriteLine(bb_tansi(0).S.ToString + "," + bb_tansi(1).S.ToString)
        bsj_outfile.WriteLine(bb_tansi(0).M.ToString + "," + bb_tansi(1).M.ToString)
        bsj_outfile.WriteLine(bb_send1(0).r.ToString + "," + bb_send1(1).r.ToString)
        bsj_outfile.WriteLine(bb_send1(0).S.ToString + "," + bb_send1(1).S.ToString)
        bsj_outfile.WriteLine(bb_send1(0).M.ToString + "," + bb_send1(1).M.ToString)
        bsj_outfile.WriteLine(bb_send2(0).r.ToString + "," + bb_send2(1).r.ToString)
        bsj_outfile.WriteLine(bb_send2(0).S.ToString + "," + bb_send2(1).S.ToString)
        bsj_outfile.WriteLine(bb_send2(0).M.ToString + "," + bb_send2(1).M.ToString)
        bsj_outfile.WriteLine(bb_nuke(0).r.ToString + "," + bb_nuke(1).r.ToString)
        bsj_outfile.WriteLine(bb_nuke(0).S.ToString + "," + bb_nuke(1).S.ToString)
        bsj_outfile.WriteLine(bb_nuke(0).M.ToString + "," + bb_nuke(1).M.ToString)
        bsj_outfile.WriteLine(bb_nork(0).r.ToString + "," + bb_nork(1).r.ToString)
        bsj_outfile.WriteLine(bb_nork(0).S.ToString + "," + bb_nork(1).S.ToString)
        bsj_outfile.WriteLine(bb_nork(0).M.ToString + "," + bb_nork(1).M.ToString)
        '----- 条件ファイル ----------------------------------
        bsj_outfile.Close()
        If sr = 0 Then
            bsj_file_name = name + ".BBJ"
        Else
            ChDrive(CDMB_PATH)
            ChDir(CDMB_PATH)
            bsj_file_name = "CDMBBLK." + name
        End If
        ' Failures while writing the block file go to bbwr_err.
        On Error GoTo bbwr_err
        bbj_outfile = My.Computer.FileSystem.OpenTextFileWriter(bsj_file_name, False, System.Text.Encoding.GetEncoding("shift_jis"))
        ' This first line is read by openfile into vern. The count of used slots follows on the
        ' next line.
        bbj_outfile.WriteLine("0")
        j = 0
        For i = 0 To M_BLK - 1
            If cbdy.bl(i).a.Tp <> -1 Then j = j + 1
        Next i
        bbj_outfile.WriteLine(j)
        ' Every one of the 20 slots is written, starting with its Tp line, so openfile can walk
        ' the slots in step.
        For k = 0 To M_BLK - 1
            bbj_outfile.WriteLine(cbdy.bl(k).a.Tp)         '一端末ブロック番号
            If (cbdy.bl(k).a.Tp = 2) Or (cbdy.bl(k).a.Tp = 3) Then
                bbj_outfile.WriteLine(cbdy.bl(k).a.Swa)
                ' "0" fills the line that openfile reads into plmn.
                bbj_outfile.WriteLine("0")
                ' Nm is trimmed in place. An empty name becomes sixteen spaces, which openfile
                ' trims back to an empty string.
                cbdy.bl(k).a.Nm = Trim(cbdy.bl(k).a.Nm)
                If cbdy.bl(k).a.Nm <> "" Then
                    bbj_outfile.WriteLine(cbdy.bl(k).a.Nm.ToString)
                Else
                    bbj_outfile.WriteLine("                ")
                End If
                bbj_outfile.WriteLine(cbdy.bl(k).a.Gx)
                bbj_outfile.WriteLine(cbdy.bl(k).a.Gy)
                bbj_outfile.WriteLine(cbdy.bl(k).a.vl)
                ' Only the last element uses WriteLine, so the six values end up on one comma
                ' line.
                For i = 0 To 5
                    If i = 5 Then
                        bbj_outfile.WriteLine(cbdy.bl(k).a.wt(i))
                    Else
                        bbj_outfile.Write(cbdy.bl(k).a.wt(i).ToString + ",")
                    End If
                Next
                bbj_outfile.WriteLine(cbdy.bl(k).a.bx.ToString + "," + cbdy.bl(k).a.by.ToString)
                bbj_outfile.WriteLine(cbdy.bl(k).a.Cx.ToString + "," + cbdy.bl(k).a.Cy.ToString)
                bbj_outfile.WriteLine(cbdy.bl(k).a.nb)
                bbj_outfile.WriteLine(cbdy.bl(k).a.nl)
                For i = 0 To 3
                    If i = 3 Then
                        bbj_outfile.WriteLine(cbdy.bl(k).a.h(i))
                    Else
                        bbj_outfile.Write(cbdy.bl(k).a.h(i).ToString + ",")
                    End If
                Next
                For i = 0 To 3
                    If i = 3 Then
                        bbj_outfile.WriteLine(cbdy.bl(k).a.b(i))
                    Else
                        bbj_outfile.Write(cbdy.bl(k).a.b(i).ToString + ",")
                    End If
                Next
                For i = 0 To 3
                    If i = 3 Then
                        bbj_outfile.WriteLine(cbdy.bl(k).a.l(i))
                    Else
                        bbj_outfile.Write(cbdy.bl(k).a.l(i).ToString + ",")
                    End If
                Next
                For i = 0 To 3
                    If i = 3 Then
                        bbj_outfile.WriteLine(cbdy.bl(k).a.S(i))
                    Else
                        bbj_outfile.Write(cbdy.bl(k).a.S(i).ToString + ",")
                    End If
                Next
                For i = 0 To 7
                    If i = 7 Then
                        bbj_outfile.WriteLine(cbdy.bl(k).a.bs(i))
                    Else
                        bbj_outfile.Write(cbdy.bl(k).a.bs(i).ToString + ",")
                    End If
                Next
                For i = 0 To 7
                    If i = 7 Then
                        bbj_outfile.WriteLine(cbdy.bl(k).a.ls(i))
                    Else
                        bbj_outfile.Write(cbdy.bl(k).a.ls(i).ToString + ",")
                    End If
                Next
                bbj_outfile.WriteLine(cbdy.bl(k).a.nnp)
                For i = 0 To 7
                    cbdy.bl(k).a.Nnm(i) = Trim(cbdy.bl(k).a.Nnm(i))
                    If cbdy.bl(k).a.Nnm(i) <> "" Then
                        bbj_outfile.WriteLine(cbdy.bl(k).a.Nnm(i).ToString)
                    Else
                        bbj_outfile.WriteLine("                        ")
                    End If
                Next
                For i = 0 To 7
                    If i = 7 Then
                        bbj_outfile.WriteLine(cbdy.bl(k).a.Nst(i))
                    Else
                        bbj_outfile.Write(cbdy.bl(k).a.Nst(i).ToString + ",")
                    End If
                Next
                For i = 0 To 7
                    If i = 7 Then
                        bbj_outfile.WriteLine(cbdy.bl(k).a.ng3(i))
                    Else
                        bbj_outfile.Write(cbdy.bl(k).a.ng3(i).ToString + ",")
                    End If
                Next
                For i = 0 To 7
                    If i = 7 Then
                        bbj_outfile.WriteLine(cbdy.bl(k).a.ng1(i))
                    Else
                        bbj_outfile.Write(cbdy.bl(k).a.ng1(i).ToString + ",")
                    End If
                Next
                For i = 0 To 7
                    If i = 7 Then
                        bbj_outfile.WriteLine(cbdy.bl(k).a.ng2(i))
                    Else
                        bbj_outfile.Write(cbdy.bl(k).a.ng2(i).ToString + ",")
                    End If
                Next
                bbj_outfile.WriteLine(cbdy.bl(k).a.npdmy)
                ' 148 values as fourteen lines of ten and one of eight, the layout openfile
                ' expects from version 3.
                For i = 0 To 147
                    If (i Mod 10 = 9) Or (i = 147) Then
                        bbj_outfile.WriteLine(cbdy.bl(k).a.xdmy(i))
                    Else
                        bbj_outfile.Write(cbdy.bl(k).a.xdmy(i).ToString + ",")
                    End If
                Next
                For i = 0 To 147
                    If (i Mod 10 = 9) Or (i = 147) Then
                        bbj_outfile.WriteLine(cbdy.bl(k).a.ydmy(i))
                    Else
                        bbj_outfile.Write(cbdy.bl(k).a.ydmy(i).ToString + ",")
                    End If
                Next
                bbj_outfile.WriteLine(cbdy.bl(k).a.nhdmy)
            ElseIf cbdy.bl(k).a.Tp = 4 Then
                ' Tp 4 writes two "0" placeholders where Tp 2, 3 and 5 write Swa and a
                ' placeholder.
                bbj_outfile.WriteLine("0")
                bbj_outfile.WriteLine("0")
                cbdy.bl(k).c.Nm = Trim(cbdy.bl(k).c.Nm)
                If cbdy.bl(k).c.Nm <> "" Then
                    bbj_outfile.WriteLine(cbdy.bl(k).c.Nm.ToString)
                Else
                    bbj_outfile.WriteLine("                ")
                End If
                bbj_outfile.WriteLine(cbdy.bl(k).c.Gx)
                bbj_outfile.WriteLine(cbdy.bl(k).c.Gy)
                bbj_outfile.WriteLine(cbdy.bl(k).c.vl)
                For i = 0 To 5
                    If i = 5 Then
                        bbj_outfile.WriteLine(cbdy.bl(k).c.wt(i))
                    Else
                        bbj_outfile.Write(cbdy.bl(k).c.wt(i).ToString + ",")
                    End If
                Next
                bbj_outfile.WriteLine(cbdy.bl(k).c.bx.ToString + "," + cbdy.bl(k).c.by.ToString)
                bbj_outfile.WriteLine(cbdy.bl(k).c.Cx.ToString + "," + cbdy.bl(k).c.Cy.ToString)
                bbj_outfile.WriteLine(cbdy.bl(k).c.ww)
                bbj_outfile.WriteLine(cbdy.bl(k).c.Bb)
                bbj_outfile.WriteLine(cbdy.bl(k).c.Hh)
                bbj_outfile.WriteLine(cbdy.bl(k).c.ll)
                For i = 0 To 3
                    If i = 3 Then
                        bbj_outfile.WriteLine(cbdy.bl(k).c.x(i))
                    Else
                        bbj_outfile.Write(cbdy.bl(k).c.x(i).ToString + ",")
                    End If
                Next
                For i = 0 To 3
                    If i = 3 Then
                        bbj_outfile.WriteLine(cbdy.bl(k).c.y(i))
                    Else
                        bbj_outfile.Write(cbdy.bl(k).c.y(i).ToString + ",")
                    End If
                Next
                bbj_outfile.WriteLine(cbdy.bl(k).c.kb)
                ' 223 zeros form 22 lines of ten and one line of three, which are the 23 lines
                ' openfile skips. The extra line that follows is read and dropped.
                For i = 0 To 222
                    If (i Mod 10 = 9) Or (i = 222) Then
                        bbj_outfile.WriteLine("0")
                    Else
                        bbj_outfile.Write("0,")
                    End If
                Next
                bbj_outfile.WriteLine("0,0,0,0,0")
            ElseIf cbdy.bl(k).a.Tp = 5 Then
                ' The d variant uses the same leading lines as Tp 2 and 3, with nf and idmy in
                ' place of nb and nl.
                bbj_outfile.WriteLine(cbdy.bl(k).d.Swa)
                bbj_outfile.WriteLine("0")
                cbdy.bl(k).d.Nm = Trim(cbdy.bl(k).d.Nm)
                If cbdy.bl(k).d.Nm <> "" Then
                    bbj_outfile.WriteLine(cbdy.bl(k).d.Nm.ToString)
                Else
                    bbj_outfile.WriteLine("                ")
                End If
                bbj_outfile.WriteLine(cbdy.bl(k).d.Gx)
                bbj_outfile.WriteLine(cbdy.bl(k).d.Gy)
                bbj_outfile.WriteLine(cbdy.bl(k).d.vl)
                For i = 0 To 5
                    If i = 5 Then
                        bbj_outfile.WriteLine(cbdy.bl(k).d.wt(i))
                    Else
                        bbj_outfile.Write(cbdy.bl(k).d.wt(i).ToString + ",")
                    End If
                Next
                bbj_outfile.WriteLine(cbdy.bl(k).d.bx.ToString + "," + cbdy.bl(k).d.by.ToString)
                bbj_outfile.WriteLine(cbdy.bl(k).d.Cx.ToString + "," + cbdy.bl(k).d.Cy.ToString)
                bbj_outfile.WriteLine(cbdy.bl(k).d.nf)
                bbj_outfile.WriteLine(cbdy.bl(k).d.idmy)
                For i = 0 To 3
                    If i = 3 Then
                        bbj_outfile.WriteLine(cbdy.bl(k).d.h(i))
                    Else
                        bbj_outfile.Write(cbdy.bl(k).d.h(i).ToString + ",")
                    End If
                Next
                For i = 0 To 3
                    If i = 3 Then
                        bbj_outfile.WriteLine(cbdy.bl(k).d.b(i))
                    Else
                        bbj_outfile.Write(cbdy.bl(k).d.b(i).ToString + ",")
                    End If
                Next
                For i = 0 To 3
                    If i = 3 Then
                        bbj_outfile.WriteLine(cbdy.bl(k).d.l(i))
                    Else
                        bbj_outfile.Write(cbdy.bl(k).d.l(i).ToString + ",")
                    End If
                Next
                For i = 0 To 3
                    If i = 3 Then
                        bbj_outfile.WriteLine(cbdy.bl(k).d.S(i))
                    Else
                        bbj_outfile.Write(cbdy.bl(k).d.S(i).ToString + ",")
                    End If
                Next
                For i = 0 To 7
                    If i = 7 Then
                        bbj_outfile.WriteLine(cbdy.bl(k).d.bs(i))
                    Else
                        bbj_outfile.Write(cbdy.bl(k).d.bs(i).ToString + ",")
                    End If
                Next
                For i = 0 To 7
                    If i = 7 Then
                        bbj_outfile.WriteLine(cbdy.bl(k).d.ls(i))
                    Else
                        bbj_outfile.Write(cbdy.bl(k).d.ls(i).ToString + ",")
                    End If
                Next
                bbj_outfile.WriteLine(cbdy.bl(k).d.nnp)
                For i = 0 To 7
                    cbdy.bl(k).d.Nnm(i) = Trim(cbdy.bl(k).d.Nnm(i))
                    If cbdy.bl(k).d.Nnm(i) <> "" Then
                        bbj_outfile.WriteLine(cbdy.bl(k).d.Nnm(i).ToString)
                    Else
                        bbj_outfile.WriteLine("                        ")
                    End If
                Next
                For i = 0 To 7
                    If i = 7 Then
                        bbj_outfile.WriteLine(cbdy.bl(k).d.Nst(i))
                    Else
                        bbj_outfile.Write(cbdy.bl(k).d.Nst(i).ToString + ",")
                    End If
                Next
                For i = 0 To 7
                    If i = 7 Then
                        bbj_outfile.WriteLine(cbdy.bl(k).d.ng3(i))
                    Else
                        bbj_outfile.Write(cbdy.bl(k).d.ng3(i).ToString + ",")
                    End If
                Next
                For i = 0 To 7
                    If i = 7 Then
                        bbj_outfile.WriteLine(cbdy.bl(k).d.ng1(i))
                    Else
                        bbj_outfile.Write(cbdy.bl(k).d.ng1(i).ToString + ",")
                    End If
                Next
                For i = 0 To 7
                    If i = 7 Then
                        bbj_outfile.WriteLine(cbdy.bl(k).d.ng2(i))
                    Else
                        bbj_outfile.Write(cbdy.bl(k).d.ng2(i).ToString + ",")
                    End If
                Next
                bbj_outfile.WriteLine(cbdy.bl(k).d.npdmy)
                ' 74 values as seven lines of ten and one of four, the only layout openfile reads
                ' for Tp 5.
                For i = 0 To 73
                    If (i Mod 10 = 9) Or (i = 73) Then
                        bbj_outfile.WriteLine(cbdy.bl(k).d.xdmy(i))
                    Else
                        bbj_outfile.Write(cbdy.bl(k).d.xdmy(i).ToString + ",")
                    End If
                Next
                For i = 0 To 73
                    If (i Mod 10 = 9) Or (i = 73) Then
                        bbj_outfile.WriteLine(cbdy.bl(k).d.ydmy(i))
                    Else
                        bbj_outfile.Write(cbdy.bl(k).d.ydmy(i).ToString + ",")
                    End If
                Next
                bbj_outfile.WriteLine(cbdy.bl(k).d.nhdmy)
            ElseIf cbdy.bl(k).a.Tp = 8 Then
                ' The e variant is written like Tp 4, with ShbNo and RLSw added straight after kb.
                bbj_outfile.WriteLine("0")
                bbj_outfile.WriteLine("0")
                cbdy.bl(k).e.Nm = Trim(cbdy.bl(k).e.Nm)
                If cbdy.bl(k).e.Nm <> "" Then
                    bbj_outfile.WriteLine(cbdy.bl(k).e.Nm.ToString)
                Else
                    bbj_outfile.WriteLine("                ")
                End If
                bbj_outfile.WriteLine(cbdy.bl(k).e.Gx)
                bbj_outfile.WriteLine(cbdy.bl(k).e.Gy)
                bbj_outfile.WriteLine(cbdy.bl(k).e.vl)
                For i = 0 To 5
                    If i = 5 Then
                        bbj_outfile.WriteLine(cbdy.bl(k).e.wt(i))
                    Else
                        bbj_outfile.Write(cbdy.bl(k).e.wt(i).ToString + ",")
                    End If
                Next
                bbj_outfile.WriteLine(cbdy.bl(k).e.bx.ToString + "," + cbdy.bl(k).e.by.ToString)
                bbj_outfile.WriteLine(cbdy.bl(k).e.Cx.ToString + "," + cbdy.bl(k).e.Cy.ToString)
                bbj_outfile.WriteLine(cbdy.bl(k).e.ww)
                bbj_outfile.WriteLine(cbdy.bl(k).e.Bb)
                bbj_outfile.WriteLine(cbdy.bl(k).e.Hh)
                bbj_outfile.WriteLine(cbdy.bl(k).e.ll)
                For i = 0 To 3
                    If i = 3 Then
                        bbj_outfile.WriteLine(cbdy.bl(k).e.x(i))
                    Else
                        bbj_outfile.Write(cbdy.bl(k).e.x(i).ToString + ",")
                    End If
                Next
                For i = 0 To 3
                    If i = 3 Then
                        bbj_outfile.WriteLine(cbdy.bl(k).e.y(i))
                    Else
                        bbj_outfile.Write(cbdy.bl(k).e.y(i).ToString + ",")
                    End If
                Next
                bbj_outfile.WriteLine(cbdy.bl(k).e.kb)
                bbj_outfile.WriteLine(cbdy.bl(k).e.ShbNo)
                bbj_outfile.WriteLine(cbdy.bl(k).e.RLSw)
                For i = 0 To 222
                    If (i Mod 10 = 9) Or (i = 222) Then
                        bbj_outfile.WriteLine("0")
                    Else
                        bbj_outfile.Write("0,")
                    End If
                Next
                bbj_outfile.WriteLine("0,0,0")
            Else
                ' When writing with name CAL and cinf.Tp 1, a slot with Tp 6 stops the save: a
                ' notice is shown, the partly written BBJ is closed, and sw is set to -1. The BSJ
                ' was already written in full, and later slots are not written.
                If (name = "CAL") And (cinf.Tp = 1) And (cbdy.bl(k).a.Tp = 6) Then
                    MsgBox("壁式改良の場合、改良土ブロックの上限・下限は水平にして下さい。", 48 + 65536, "注意")
                    bbj_outfile.Close()
                    sw = -1
                    Exit Sub
                End If
                ' Every remaining Tp, including -1, is written with the b layout, which is what
                ' openfile reads for those values.
                bbj_outfile.WriteLine("0")
                bbj_outfile.WriteLine("0")
                cbdy.bl(k).b.Nm = Trim(cbdy.bl(k).b.Nm)
                If cbdy.bl(k).b.Nm <> "" Then
                    bbj_outfile.WriteLine(cbdy.bl(k).b.Nm.ToString)
                Else
                    bbj_outfile.WriteLine("                ")
                End If
                bbj_outfile.WriteLine(cbdy.bl(k).b.Gx)
                bbj_outfile.WriteLine(cbdy.bl(k).b.Gy)
                bbj_outfile.WriteLine(cbdy.bl(k).b.vl)
                For i = 0 To 5
                    If i = 5 Then
                        bbj_outfile.WriteLine(cbdy.bl(k).b.wt(i))
                    Else
                        bbj_outfile.Write(cbdy.bl(k).b.wt(i).ToString + ",")
                    End If
                Next
                bbj_outfile.WriteLine(cbdy.bl(k).b.bx.ToString + "," + cbdy.bl(k).b.by.ToString)
                bbj_outfile.WriteLine(cbdy.bl(k).b.Cx.ToString + "," + cbdy.bl(k).b.Cy.ToString)
                bbj_outfile.WriteLine(cbdy.bl(k).b.Np)
                bbj_outfile.WriteLine(cbdy.bl(k).b.nt)
                ' 118 values as eleven lines of ten and one of eight, matching openfile's reads of
                ' slots 0 to 117.
                For i = 0 To 117
                    If (i Mod 10 = 9) Or (i = 117) Then
                        bbj_outfile.WriteLine(cbdy.bl(k).b.x(i))
                    Else
                        bbj_outfile.Write(cbdy.bl(k).b.x(i).ToString + ",")
                    End If
                Next
                For i = 0 To 117
                    If (i Mod 10 = 9) Or (i = 117) Then
                        bbj_outfile.WriteLine(cbdy.bl(k).b.y(i))
                    Else
                        bbj_outfile.Write(cbdy.bl(k).b.y(i).ToString + ",")
                    End If
                Next
                ' This trailing line is read and dropped by openfile.
                bbj_outfile.WriteLine("0,0,0")
            End If
        Next

        ' All 20 slot names go on one comma line. openfile reads this line only when the BSJ has
        ' version 6 or later.
        For i = 0 To M_BLK - 1
            If i = M_BLK - 1 Then
                bbj_outfile.WriteLine(Blk_Name(i))
            Else
                bbj_outfile.Write(Blk_Name(i).ToString + ",")
            End If
        Next
        bbj_outfile.WriteLine(N_Sh_Blk)
        For k = 0 To N_Sh_Blk - 1
            bbj_outfile.WriteLine(Sh_Blk(k).Bn.ToString)
            bbj_outfile.WriteLine(Sh_Blk(k).Tp.ToString)
            ' Format with "0.000" rounds each value to three decimals, so 1.23456 is saved as
            ' 1.235 and reloads as 1.235.
            bbj_outfile.WriteLine(Format(Sh_Blk(k).Bb, "0.000") + "," + _
                                  Format(Sh_Blk(k).Hh, "0.000") + "," + _
                                  Format(Sh_Blk(k).ll, "0.000") + "," + _
                                  Format(Sh_Blk(k).Vv, "0.000") + "," + _
                                  Format(Sh_Blk(k).Gx, "0.000") + "," + _
                                  Format(Sh_Blk(k).Gy, "0.000"))

            bbj_outfile.WriteLine(Format(Sh_Blk(k).Nh, "0"))
            ' Rows are written from index 0 and points and pairs from index 1, the same bases
            ' openfile uses.
            For i = 0 To Sh_Blk(k).Nh - 1
                bbj_outfile.WriteLine(Format(Sh_Blk(k).shh(i), "0.000") + "," + _
                                      Format(Sh_Blk(k).sdv(i), "0.000") + "," + _
                                      Format(Sh_Blk(k).svv(i), "0.000"))
            Next
            bbj_outfile.WriteLine(Format(Sh_Blk(k).Np, "0"))
            For i = 1 To Sh_Blk(k).Np
                bbj_outfile.WriteLine(Format(Sh_Blk(k).px(i), "0.000") + "," + _
                                      Format(Sh_Blk(k).py(i), "0.000"))
            Next
            bbj_outfile.WriteLine(Format(Sh_Blk(k).nl, "0"))
            For i = 1 To Sh_Blk(k).nl
                bbj_outfile.WriteLine(Format(Sh_Blk(k).Ps(i), "0") + "," + _
                                      Format(Sh_Blk(k).pe(i), "0"))
            Next
        Next
        ' On success the file is closed and sw is set to 0 before returning.
        bbj_outfile.Close()
        sw = 0
        Exit Sub
wr_err:
        ' The message names the file type according to sr. The BSJ may be partly written, and sw
        ' is set to -1.
        If sr = 0 Then
            MsgBox("条件ﾌｧｲﾙ(.BSJ)に書き込み出来ません。", MsgBoxStyle.Exclamation)
        Else
            MsgBox("計算用条件ﾌｧｲﾙ(CDMBJKN)に書き込み出来ません。", MsgBoxStyle.Exclamation)
        End If
        sw = -1
        If bsj_outfile IsNot Nothing Then bsj_outfile.Close()
        Exit Sub
bbwr_err:
        ' The BSJ is complete at this point, but the block file may be partly written.
        If sr = 0 Then
            MsgBox("壁体構成ﾌﾞﾛｯｸﾌｧｲﾙ(.BBJ)に書き込み出来ません。", MsgBoxStyle.Exclamation)
        Else
            MsgBox("計算用壁体構成ﾌﾞﾛｯｸﾌｧｲﾙ(CDMBBLK)に書き込み出来ません。", MsgBoxStyle.Exclamation)
        End If
        sw = -1
        If bbj_outfile IsNot Nothing Then bbj_outfile.Close()
        Exit Sub

    End Sub
    ''' <summary>
    ''' Reports whether two calculation pairs in CDMB_PATH differ. It compares CDMBJKN.fname1 with
    ''' CDMBJKN.fname2, then CDMBBLK.fname1 with CDMBBLK.fname2, line by line. It returns True at
    ''' the first differing line, or when one file ends while the other still has lines, and False
    ''' when both pairs match. There is no error handler, so a missing file raises to the caller.
    ''' </summary>
    Function chk_data(ByVal fname1 As String, ByVal fname2 As String) As Boolean
        ChDrive(CDMB_PATH)
        ChDir(CDMB_PATH)
        Dim fname As String = ""
        Dim k As Integer
        Dim cstr1, cstr2 As System.IO.StreamReader
        Dim lstr1, lstr2 As String
        For k = 0 To 1
            Select Case k
                Case 0
                    fname = "CDMBJKN."
                Case 1
                    fname = "CDMBBLK."
            End Select
            cstr1 = My.Computer.FileSystem.OpenTextFileReader(fname + fname1, System.Text.Encoding.GetEncoding("shift_jis"))
            cstr2 = My.Computer.FileSystem.OpenTextFileReader(fname + fname2, System.Text.Encoding.GetEncoding("shift_jis"))
            ' The result is reset before each pair, so only the pair being compared decides it.
            chk_data = False
            Do While cstr1.Peek > -1
                lstr1 = "" : lstr2 = ""
                lstr1 = cstr1.ReadLine   ' 1行読み込む
                lstr2 = cstr2.ReadLine   ' 1行読み込む
                ' A Peek of -1 right after the read means file 1 has just ended. If file 2 still
                ' has lines the files differ; if both end together, the result rests on the last
                ' pair of lines.
                If cstr1.Peek = -1 Then
                    If cstr2.Peek > -1 Then
                        chk_data = True : Exit Do
                    Else
                        If StrComp(lstr1, lstr2) = 0 Then Exit Do
                        chk_data = True
                        Exit Do
                    End If
                End If
                ' This mirrors the check above for file 2 ending first.
                If cstr2.Peek = -1 Then
                    If cstr1.Peek > -1 Then
                        chk_data = True : Exit Do
                    Else
                        If StrComp(lstr1, lstr2) = 0 Then Exit Do
                        chk_data = True
                        Exit Do
                    End If
                End If
                ' StrComp follows the module's Option Compare setting, which is Binary unless
                ' changed, so lines differing only in letter case count as different.
                If StrComp(lstr1, lstr2) <> 0 Then
                    chk_data = True : Exit Do
                End If
            Loop
            cstr1.Close()
            cstr2.Close()
            ' A difference in the CDMBJKN pair returns at once, and the CDMBBLK pair is not
            ' opened.
            If chk_data Then Exit Function
        Next k
        ' Both pairs matched line for line.
        chk_data = False
    End Function
End Module
