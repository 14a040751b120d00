' Copies design-condition data between the shared records (cinf, cork, canz, csnd, cgai, csin,
' nami) and the controls of the design-condition tabs, in both directions. set_sekkei_jk fills the
' controls from the records. put_sekkei_jk reads them back and derives cinf.kt and cinf.kj from
' the 4x4 load-case grid cinf.ks. It ends by calling Tab_0101_Deselected so the wave-pressure
' boxes of the current tab are stored too. Many cinf flags are stored inverted, with 1 meaning
' unchecked, while the csnd flags are not. CutStrByteLen trims a string to a Shift_JIS byte
' budget.
Option Strict Off
Option Explicit On
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

	''' <summary>
	''' Checking one radio button in a group unchecks the others, so setting a single Checked = True
	''' is enough. A record value outside the cases handled below leaves the previous choice on
	''' screen. The csin and nami boxes depend on Tab_0101 and Opt_0305, so set those controls
	''' before calling this.
	''' </summary>
	Private Sub set_sekkei_jk()

        ' Copy of cinf.Tp, used only to pick the radio option below.
        Dim Tp As Integer


		Txt_0120.Text = cinf.gyoumu

		'規準
		If cinf.kijyun = 0 Then
			Opt_0101.Checked = True
		Else
			Opt_0102.Checked = True
		End If

		'泥土と常水面の有無を表示
        Tp = cinf.Tp
		' Values 0 and 3 both check Opt_0103, so the screen cannot tell them apart. put_sekkei_jk
		' keeps a stored 3 as long as Opt_0103 stays checked.
		Select Case Tp
			Case 0
				Opt_0103.Checked = True
			Case 1
				Opt_0104.Checked = True
			Case 2
				Opt_0105.Checked = True
			Case 3
				Opt_0103.Checked = True
		End Select

		' "###0.0" shows one decimal place, so 12.34 appears as "12.3", and the stored value keeps
		' its full precision until put_sekkei_jk parses the text back.
		Txt_0101.Text = Format(cinf.ap, "###0.0")
		' The ap box is editable only when Tp = 2 (Opt_0105), but its value is shown in every
		' case.
		If cinf.Tp = 2 Then
			Txt_0101.Enabled = True
		Else
			Txt_0101.Enabled = False
		End If
        '底面
        Txt_0102.Text = Format(cork.skyoudo(0), "###0.000")
		Txt_0103.Text = Format(cork.danmen, "###0.000")

		'泥土
		Txt_0105.Text = Format(canz(0).katudou, "###0.0")
		' canz(0) and canz(1) feed paired boxes: for each quantity the lower control number holds
		' index 0 and the next holds index 1.
		Txt_0106.Text = Format(canz(1).katudou, "###0.0")

		Txt_0107.Text = Format(canz(0).tentou, "###0.0")
		Txt_0108.Text = Format(canz(1).tentou, "###0.0")

		Txt_0109.Text = Format(canz(0).sijiryoku, "###0.0")
		Txt_0110.Text = Format(canz(1).sijiryoku, "###0.0")

		Txt_0111.Text = Format(canz(0).sijiryoku2, "###0.0")
		Txt_0112.Text = Format(canz(1).sijiryoku2, "###0.0")

		Txt_0113.Text = Format(canz(0).nukedasi, "###0.0")
		Txt_0114.Text = Format(canz(1).nukedasi, "###0.0")

		'常水面
        Txt_0104.Text = Format(cinf.m_tani, "###0.000")
		Txt_0119.Text = Format(cinf.n_kijyun, "###0.000")
		If cinf.Sk = 0 Then
			Opt_0106.Checked = True
		Else
			Opt_0107.Checked = True
		End If

		'材料
		If cinf.nk = 1 Then
			' nk, en and every ks entry are stored inverted: 1 unchecks the box, and any other
			' value checks it.
			Chk_0102.Checked = False
		Else
			Chk_0102.Checked = True
		End If

		'計算
		If cinf.en = 1 Then
			Chk_0101.Checked = False
		Else
			Chk_0101.Checked = True
		End If

		'同時載荷の選択
		Txt_0115.Text = Format(cinf.wtl(0), "###0.000")
		Txt_0116.Text = Format(cinf.wtl(1), "###0.000")
		Txt_0117.Text = Format(cinf.wtl(2), "###0.000")
		Txt_0118.Text = Format(cinf.wtl(3), "###0.000")

		Txt_0130.Text = cinf.wtl_name(0)
		Txt_0131.Text = cinf.wtl_name(1)
		Txt_0132.Text = cinf.wtl_name(2)
		Txt_0133.Text = cinf.wtl_name(3)

        '荷重
		If cinf.ks(0, 0) = 1 Then
			' The ks grid maps to Chk_0103..Chk_0118 in row-major order, four boxes per first
			' index. For example, ks(2,1) drives Chk_0112.
			Chk_0103.Checked = False
		Else
			Chk_0103.Checked = True
		End If
		If cinf.ks(0, 1) = 1 Then
			Chk_0104.Checked = False
		Else
			Chk_0104.Checked = True
		End If
		If cinf.ks(0, 2) = 1 Then
			Chk_0105.Checked = False
		Else
			Chk_0105.Checked = True
		End If
		If cinf.ks(0, 3) = 1 Then
			Chk_0106.Checked = False
		Else
			Chk_0106.Checked = True
		End If

		If cinf.ks(1, 0) = 1 Then
			Chk_0107.Checked = False
		Else
			Chk_0107.Checked = True
		End If
		If cinf.ks(1, 1) = 1 Then
			Chk_0108.Checked = False
		Else
			Chk_0108.Checked = True
		End If
		If cinf.ks(1, 2) = 1 Then
			Chk_0109.Checked = False
		Else
			Chk_0109.Checked = True
		End If
		If cinf.ks(1, 3) = 1 Then
			Chk_0110.Checked = False
		Else
			Chk_0110.Checked = True
		End If

		If cinf.ks(2, 0) = 1 Then
			Chk_0111.Checked = False
		Else
			Chk_0111.Checked = True
		End If
		If cinf.ks(2, 1) = 1 Then
			Chk_0112.Checked = False
		Else
			Chk_0112.Checked = True
		End If
		If cinf.ks(2, 2) = 1 Then
			Chk_0113.Checked = False
		Else
			Chk_0113.Checked = True
		End If
		If cinf.ks(2, 3) = 1 Then
			Chk_0114.Checked = False
		Else
			Chk_0114.Checked = True
		End If

		If cinf.ks(3, 0) = 1 Then
			Chk_0115.Checked = False
		Else
			Chk_0115.Checked = True
		End If
		If cinf.ks(3, 1) = 1 Then
			Chk_0116.Checked = False
		Else
			Chk_0116.Checked = True
		End If
		If cinf.ks(3, 2) = 1 Then
			Chk_0117.Checked = False
		Else
			Chk_0117.Checked = True
		End If
		If cinf.ks(3, 3) = 1 Then
			Chk_0118.Checked = False
		Else
			Chk_0118.Checked = True
		End If

        '鋼管仮設鋼矢板 タブ
        '設計断面力
        csnd.ss = 0
        '設計
        Txt_0202.Text = Format(csnd.sekkei, "###0.00")

        '完成
        Txt_0203.Text = Format(csnd.kansei, "###0.00")
		Txt_0204.Text = Format(csnd.kansei_CDM, "###0.00")

		'施工法
        Select Case csnd.ws
            ' Only ws = 0 enables the relative water-level box below. Any other handled value
            ' disables it while still showing the stored number.
            Case 0
                Opt_0201.Checked = True
            Case 1
                Opt_0202.Checked = True
            Case 2
                Opt_0203.Checked = True
            Case 3
                Opt_0204.Checked = True
        End Select
        '相対水位
        Txt_0205.Text = Format(csnd.suityuu, "###0.00")
        If csnd.ws = 0 Then
            Txt_0205.Enabled = True
        Else
            Txt_0205.Enabled = False
        End If

		'照査方法(基本／割り増し)
        If csnd.Sk = 0 Then
			Opt_0207.Checked = True
		Else
			Opt_0208.Checked = True
		End If

		'規定
        If csnd.Hk = 0 Then
			' Hk 0 and 1 map to Opt_0210 and Opt_0209, the reverse of their control numbers.
			' put_sekkei_jk mirrors the same mapping.
			Opt_0210.Checked = True
		End If
        If csnd.Hk = 1 Then
			Opt_0209.Checked = True
		End If
        If csnd.Hk = 2 Then
			Opt_0211.Checked = True
		End If
        If csnd.Hk = 3 Then
			Opt_0212.Checked = True
		End If

        '計算
        If csnd.Nd_sw1 = 0 Then
			' Unlike the cinf flags, Nd_sw1 and Nd_sw2 are not inverted: 0 unchecks and any other
			' value checks.
			Chk_0204.Checked = False
		Else
			Chk_0204.Checked = True
		End If
        If csnd.Nd_sw2 = 0 Then
			Chk_0205.Checked = False
		Else
			Chk_0205.Checked = True
		End If

        '背面形状
        '外郭
        Txt_0301.Text = Trim(cgai(0).No(0).meisyou)
        ' Each of the three points per side fills five consecutive boxes: the name (trimmed), then
        ' entyoku, suihei, xx and yy, each to three decimals.
        Txt_0302.Text = Format(cgai(0).No(0).entyoku, "###0.000")
		Txt_0303.Text = Format(cgai(0).No(0).suihei, "###0.000")
        Txt_0304.Text = Format(cgai(0).No(0).xx, "###0.000")
		Txt_0305.Text = Format(cgai(0).No(0).yy, "###0.000")

        Txt_0306.Text = Trim(cgai(0).No(1).meisyou)
        Txt_0307.Text = Format(cgai(0).No(1).entyoku, "###0.000")
		Txt_0308.Text = Format(cgai(0).No(1).suihei, "###0.000")
		Txt_0309.Text = Format(cgai(0).No(1).xx, "###0.000")
		Txt_0310.Text = Format(cgai(0).No(1).yy, "###0.000")

		Txt_0311.Text = Trim(cgai(0).No(2).meisyou)
		Txt_0312.Text = Format(cgai(0).No(2).entyoku, "###0.000")
		Txt_0313.Text = Format(cgai(0).No(2).suihei, "###0.000")
		Txt_0314.Text = Format(cgai(0).No(2).xx, "###0.000")
		Txt_0315.Text = Format(cgai(0).No(2).yy, "###0.000")

        '内郭
        Txt_0316.Text = Trim(cgai(1).No(0).meisyou)
		Txt_0317.Text = Format(cgai(1).No(0).entyoku, "###0.000")
		Txt_0318.Text = Format(cgai(1).No(0).suihei, "###0.000")
		Txt_0319.Text = Format(cgai(1).No(0).xx, "###0.000")
		Txt_0320.Text = Format(cgai(1).No(0).yy, "###0.000")

		Txt_0321.Text = Trim(cgai(1).No(1).meisyou)
		Txt_0322.Text = Format(cgai(1).No(1).entyoku, "###0.000")
		Txt_0323.Text = Format(cgai(1).No(1).suihei, "###0.000")
		Txt_0324.Text = Format(cgai(1).No(1).xx, "###0.000")
		Txt_0325.Text = Format(cgai(1).No(1).yy, "###0.000")

		Txt_0326.Text = Trim(cgai(1).No(2).meisyou)
		Txt_0327.Text = Format(cgai(1).No(2).entyoku, "###0.000")
		Txt_0328.Text = Format(cgai(1).No(2).suihei, "###0.000")
		Txt_0329.Text = Format(cgai(1).No(2).xx, "###0.000")
		Txt_0330.Text = Format(cgai(1).No(2).yy, "###0.000")

        'クラウンカット
        Dim shori, kaihiba As Integer
        ' The selected tab index is the first index into csin and nami. Opt_0305 picks base 0 or 2
        ' for the second index, and base and base + 1 form the displayed pair. For example, tab 1
        ' with Opt_0305 unchecked reads csin(1,2) and csin(1,3).
        shori = Tab_0101.SelectedIndex
        If Opt_0305.Checked = True Then
            kaihiba = 0
        Else
            kaihiba = 2
        End If
        '反力
        Txt_0343.Text = Format(csin(shori, kaihiba + 0).hanryoku, "###0.000")
		Txt_0345.Text = Format(csin(shori, kaihiba + 0).haba, "###0.000")
		' bunsan is displayed with 30 added, so a stored 15 shows as "45.000".
		Txt_0347.Text = Format(csin(shori, kaihiba + 0).bunsan + 30, "###0.000")
		Txt_0344.Text = Format(csin(shori, kaihiba + 1).hanryoku, "###0.000")
		Txt_0346.Text = Format(csin(shori, kaihiba + 1).haba, "###0.000")
		Txt_0348.Text = Format(csin(shori, kaihiba + 1).bunsan + 30, "###0.000")

        '波圧計算

        If kaihiba = 0 Then
            '動水圧
            Txt_0331.Text = Format(nami(shori, kaihiba + 0).haatu(0), "###0.000")
            '外郭
            Txt_0335.Text = Format(nami(shori, kaihiba + 0).hy(0), "###0.000")
            ' With base 0, wave-pressure values (haatu, hy, youatu, yx, e_haatu, e_hx) are shown,
            ' and every optional box and label is made visible.
            Txt_0339.Text = Format(nami(shori, kaihiba + 0).youatu, "###0.000")
            Txt_0332.Text = Format(nami(shori, kaihiba + 0).yx, "###0.000")
            '内郭
            Txt_0336.Text = Format(nami(shori, kaihiba + 1).haatu(0), "###0.000")
            Txt_0340.Text = Format(nami(shori, kaihiba + 1).hy(0), "###0.000")
            Txt_0333.Text = Format(nami(shori, kaihiba + 1).youatu, "###0.000")
            Txt_0337.Text = Format(nami(shori, kaihiba + 1).yx, "###0.000")
            'BPモーメント
            Txt_0349.Text = Format(nami(shori, kaihiba + 0).e_haatu, "###0.000")
            Txt_0350.Text = Format(nami(shori, kaihiba + 0).e_hx, "###0.000")

            Lbl_0302.Text = "波山"
            Lbl_0303.Text = "波谷"
            Lbl_0304.Text = "波山"
            Lbl_0305.Text = "波谷"
            Lbl_0307.Text = "波圧合力(kN/m)"
            Lbl_0308.Visible = True
            Lbl_0309.Visible = True
            Txt_0339.Visible = True
            Txt_0332.Visible = True
            Txt_0333.Visible = True
            Txt_0337.Visible = True
            Txt_0349.Visible = True
            Txt_0350.Visible = True
        Else
            '動水圧
            Txt_0331.Text = Format(nami(shori, kaihiba + 0).dousui(0), "###0.000")
            '外郭
            Txt_0335.Text = Format(nami(shori, kaihiba + 0).dy(0), "###0.000")
            ' With base 2, only dousui and dy are read. The remaining boxes get a literal "0.000"
            ' and are hidden, and the labels are rewritten, so the same controls serve both modes.
            Txt_0339.Text = "0.000"
            Txt_0332.Text = "0.000"
            '内郭
            Txt_0336.Text = Format(nami(shori, kaihiba + 1).dousui(0), "###0.000")
            Txt_0340.Text = Format(nami(shori, kaihiba + 1).dy(0), "###0.000")
            Txt_0333.Text = "0.000"
            Txt_0337.Text = "0.000"
            'BPモーメント
            Txt_0349.Text = "0.000"
            Txt_0350.Text = "0.000"

            Lbl_0302.Text = "港外"
            Lbl_0303.Text = "港内"
            Lbl_0304.Text = "港外"
            Lbl_0305.Text = "港内"
            Lbl_0307.Text = "動水圧合力(kN/m)"
            Lbl_0308.Visible = False
            Lbl_0309.Visible = False
            Txt_0339.Visible = False
            Txt_0332.Visible = False
            Txt_0333.Visible = False
            Txt_0337.Visible = False
            Txt_0349.Visible = False
            Txt_0350.Visible = False
        End If

	End Sub

    ''' <summary>
    ''' set_sekkei_jk の逆: 入力欄とオプションを cinf, cork, canz, csnd, cgai, csin, nami に戻し、
    ''' チェックされた荷重ケースから cinf.kt と cinf.kj を求める (.cj3 の読込と同じ規則)。
    ''' </summary>
    Private Sub put_sekkei_jk()
        ' Loop counters for deriving kt and kj from the ks grid.
        Dim i, j As Integer

        cinf.gyoumu = Trim(Txt_0120.Text)
        cinf.kijyun = IIf(Opt_0101.Checked, 0, 1)
        ' Tp 3 も Opt_0103 で表示されるので、Opt_0103 のときは 3 を残す
        If Opt_0103.Checked And cinf.Tp <> 3 Then cinf.Tp = 0
        ' Each radio group is applied with independent Ifs, so if no option in a group is checked,
        ' the field keeps its previous value.
        If Opt_0104.Checked Then cinf.Tp = 1
        If Opt_0105.Checked Then cinf.Tp = 2
        ' Val parses the leading number and returns 0 for blank or non-numeric text. For example,
        ' "12.5m" stores 12.5, while an empty box stores 0.
        cinf.ap = Val(Txt_0101.Text)
        cork.skyoudo(0) = Val(Txt_0102.Text)
        cork.danmen = Val(Txt_0103.Text)
        canz(0).katudou = Val(Txt_0105.Text)
        canz(1).katudou = Val(Txt_0106.Text)
        canz(0).tentou = Val(Txt_0107.Text)
        canz(1).tentou = Val(Txt_0108.Text)
        canz(0).sijiryoku = Val(Txt_0109.Text)
        canz(1).sijiryoku = Val(Txt_0110.Text)
        canz(0).sijiryoku2 = Val(Txt_0111.Text)
        canz(1).sijiryoku2 = Val(Txt_0112.Text)
        canz(0).nukedasi = Val(Txt_0113.Text)
        canz(1).nukedasi = Val(Txt_0114.Text)
        cinf.m_tani = Val(Txt_0104.Text)
        cinf.n_kijyun = Val(Txt_0119.Text)
        cinf.Sk = IIf(Opt_0106.Checked, 0, 1)
        ' Inverse of the display rule: a checked box stores 0 and an unchecked one stores 1. IIf
        ' evaluates both branches and returns Object, which is converted implicitly under Option
        ' Strict Off.
        cinf.nk = IIf(Chk_0102.Checked, 0, 1)
        cinf.en = IIf(Chk_0101.Checked, 0, 1)
        cinf.wtl(0) = Val(Txt_0115.Text)
        cinf.wtl(1) = Val(Txt_0116.Text)
        cinf.wtl(2) = Val(Txt_0117.Text)
        cinf.wtl(3) = Val(Txt_0118.Text)
        cinf.wtl_name(0) = Trim(Txt_0130.Text)
        cinf.wtl_name(1) = Trim(Txt_0131.Text)
        cinf.wtl_name(2) = Trim(Txt_0132.Text)
        cinf.wtl_name(3) = Trim(Txt_0133.Text)
        cinf.ks(0, 0) = IIf(Chk_0103.Checked, 0, 1)
        cinf.ks(0, 1) = IIf(Chk_0104.Checked, 0, 1)
        cinf.ks(0, 2) = IIf(Chk_0105.Checked, 0, 1)
        cinf.ks(0, 3) = IIf(Chk_0106.Checked, 0, 1)
        cinf.ks(1, 0) = IIf(Chk_0107.Checked, 0, 1)
        cinf.ks(1, 1) = IIf(Chk_0108.Checked, 0, 1)
        cinf.ks(1, 2) = IIf(Chk_0109.Checked, 0, 1)
        cinf.ks(1, 3) = IIf(Chk_0110.Checked, 0, 1)
        cinf.ks(2, 0) = IIf(Chk_0111.Checked, 0, 1)
        cinf.ks(2, 1) = IIf(Chk_0112.Checked, 0, 1)
        cinf.ks(2, 2) = IIf(Chk_0113.Checked, 0, 1)
        cinf.ks(2, 3) = IIf(Chk_0114.Checked, 0, 1)
        cinf.ks(3, 0) = IIf(Chk_0115.Checked, 0, 1)
        cinf.ks(3, 1) = IIf(Chk_0116.Checked, 0, 1)
        cinf.ks(3, 2) = IIf(Chk_0117.Checked, 0, 1)
        cinf.ks(3, 3) = IIf(Chk_0118.Checked, 0, 1)
        ' kt(i) は潮位 i のどれかのケースを計算するとき 0、kj(j) はケース 2j, 2j+1 のどれかを計算するとき 0
        For i = 0 To 3
            ' For example, if row 1 is 1,1,0,1, then kt(1) = 0. Only a row of four 1s gives kt(i)
            ' = 1.
            cinf.kt(i) = IIf(cinf.ks(i, 0) = 0 Or cinf.ks(i, 1) = 0 Or cinf.ks(i, 2) = 0 Or cinf.ks(i, 3) = 0, 0, 1)
        Next
        ' kj(0) looks at columns 0 and 1 in all four rows, and kj(1) at columns 2 and 3. For
        ' example, if the only 0 in the grid is ks(3,2), the result is kj(0) = 1 and kj(1) = 0.
        For j = 0 To 1
            cinf.kj(j) = 1
            For i = 0 To 3
                If cinf.ks(i, 2 * j) = 0 Or cinf.ks(i, 2 * j + 1) = 0 Then cinf.kj(j) = 0
            Next
        Next

        csnd.sekkei = Val(Txt_0202.Text)
        csnd.kansei = Val(Txt_0203.Text)
        csnd.kansei_CDM = Val(Txt_0204.Text)
        If Opt_0201.Checked Then csnd.ws = 0
        If Opt_0202.Checked Then csnd.ws = 1
        If Opt_0203.Checked Then csnd.ws = 2
        If Opt_0204.Checked Then csnd.ws = 3
        csnd.suityuu = Val(Txt_0205.Text)
        csnd.Sk = IIf(Opt_0207.Checked, 0, 1)
        If Opt_0210.Checked Then csnd.Hk = 0
        If Opt_0209.Checked Then csnd.Hk = 1
        If Opt_0211.Checked Then csnd.Hk = 2
        If Opt_0212.Checked Then csnd.Hk = 3
        ' Stored uninverted, matching set_sekkei_jk: checked is 1.
        csnd.Nd_sw1 = IIf(Chk_0204.Checked, 1, 0)
        csnd.Nd_sw2 = IIf(Chk_0205.Checked, 1, 0)

        cgai(0).No(0).meisyou = Trim(Txt_0301.Text)
        cgai(0).No(0).entyoku = Val(Txt_0302.Text)
        cgai(0).No(0).suihei = Val(Txt_0303.Text)
        cgai(0).No(0).xx = Val(Txt_0304.Text)
        cgai(0).No(0).yy = Val(Txt_0305.Text)
        cgai(0).No(1).meisyou = Trim(Txt_0306.Text)
        cgai(0).No(1).entyoku = Val(Txt_0307.Text)
        cgai(0).No(1).suihei = Val(Txt_0308.Text)
        cgai(0).No(1).xx = Val(Txt_0309.Text)
        cgai(0).No(1).yy = Val(Txt_0310.Text)
        cgai(0).No(2).meisyou = Trim(Txt_0311.Text)
        cgai(0).No(2).entyoku = Val(Txt_0312.Text)
        cgai(0).No(2).suihei = Val(Txt_0313.Text)
        cgai(0).No(2).xx = Val(Txt_0314.Text)
        cgai(0).No(2).yy = Val(Txt_0315.Text)
        cgai(1).No(0).meisyou = Trim(Txt_0316.Text)
        cgai(1).No(0).entyoku = Val(Txt_0317.Text)
        cgai(1).No(0).suihei = Val(Txt_0318.Text)
        cgai(1).No(0).xx = Val(Txt_0319.Text)
        cgai(1).No(0).yy = Val(Txt_0320.Text)
        cgai(1).No(1).meisyou = Trim(Txt_0321.Text)
        cgai(1).No(1).entyoku = Val(Txt_0322.Text)
        cgai(1).No(1).suihei = Val(Txt_0323.Text)
        cgai(1).No(1).xx = Val(Txt_0324.Text)
        cgai(1).No(1).yy = Val(Txt_0325.Text)
        cgai(1).No(2).meisyou = Trim(Txt_0326.Text)
        cgai(1).No(2).entyoku = Val(Txt_0327.Text)
        cgai(1).No(2).suihei = Val(Txt_0328.Text)
        cgai(1).No(2).xx = Val(Txt_0329.Text)
        ' Names are trimmed in both directions. Numbers go through Val, so the three-decimal
        ' display format does not limit what is stored.
        cgai(1).No(2).yy = Val(Txt_0330.Text)

        ' 表示中の潮位タブの波圧欄 (タブを離れるときと同じ)
        Call Tab_0101_Deselected(Tab_0101, New TabControlEventArgs(Tab_0101.SelectedTab, Tab_0101.SelectedIndex, TabControlAction.Deselected))
    End Sub

	''' <summary>
	''' Returns strInput cut so that its Shift_JIS encoding is at most intLen bytes. A negative
	''' intLen or an empty input gives "". Input that already fits is returned unchanged; for
	''' example, "abcあ" takes 5 bytes, so intLen 5 returns it as is.
	''' </summary>
	Private Function CutStrByteLen(ByVal strInput As String, ByVal intLen As Integer) As String

		' In Shift_JIS, ASCII characters take one byte and most Japanese characters take two, so
		' the byte count can exceed the character count.
		Const ENC_CP932 As String = "Shift_JIS"

		Dim strTmp As System.Text.Encoding = System.Text.Encoding.GetEncoding(ENC_CP932)
        ' Computed before the length checks, so the whole input is encoded once even when the
        ' result turns out to be "".
        Dim intByteLen As Integer = strTmp.GetByteCount(strInput)

		If intLen < 0 OrElse strInput.Length <= 0 Then
			Return ""
		ElseIf intByteLen <= intLen Then
			Return strInput
		End If

        Dim btTmp() As Byte = strTmp.GetBytes(strInput)
        ' A cut can split a two-byte character. Decoding that trailing lone byte yields a null or
        ' "・" at the end. For example, "abcあ" with intLen 4 decodes a b c plus half of あ.
        Dim strResult As String = strTmp.GetString(btTmp, 0, intLen)
		' In that case, one byte fewer is decoded: the "abcあ" example becomes "abc". A "・" that
		' really ends the cut text is dropped the same way.
		If strResult.EndsWith(vbNullChar) OrElse strResult.EndsWith("・") Then
			strResult = strTmp.GetString(btTmp, 0, intLen - 1)
		End If

		Return strResult

	End Function
End Class
