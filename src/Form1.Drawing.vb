' Keeps the model drawing in Pic_01 and turns the form's toolbar buttons, command buttons and
' mouse clicks into edits on the shared block data. myPainting redraws everything into the bitmap
' held by Pic_01.Image, and the overlays it draws depend on which toolbar button is checked. A
' command button writes a prompt into ToolStripStatusLabel1 and resets ed_mode, kt_mode or
' sn_mode. Pic_01_MouseDown then sends each click to hontai_edit, kairyou_edit or sunpou_edit,
' according to the checked toolbar button. Pixels and model coordinates are converted through the
' shared D_scl, x_min and y_max, which the wheel handler changes. Form1_Load sets up the globals,
' and Shown sets pic_sw only after that, so automatic redraws start late.
Option Strict Off
Option Explicit On

Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    '  描画用Bitmap

    '*****************************************
    'コンバータで必要な構造体
    'Gpb_0206に必要
    Private Tnj(3) As tanjyu
    'Gpb_0501に必要
    Private Jkj(5) As jyousai
    '**********************************

    Public Sub New()

        ' MyBase.New and InitializeComponent must run first, because Pic_01 does not exist before
        ' them and its size sets the bitmap's size.
        MyBase.New()
        InitializeComponent()
        '   変数の初期化
        '
        ' picture boxの初期化
        bmap = New Bitmap(Pic_01.Size.Width, Pic_01.Size.Height)
        ' Placing bmap in Pic_01.Image lets every Graphics.FromImage(Pic_01.Image) in this class
        ' draw into this bitmap. Pic_01_SizeChanged swaps in a new bitmap whenever the box is
        ' resized.
        Pic_01.Image = bmap

    End Sub

    Private Sub Opt_0101_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Opt_0101.CheckedChanged
        ' Checking Opt_0101 switches every caption to the 永続状態/変動状態 wording and enables Tsb_08;
        ' unchecking restores the 常時/地震時 wording and disables Tsb_08.
        If Opt_0101.Checked = True Then
            Gpb_0101.Enabled = False
            Gpb_0102.Enabled = False

            ' Opt_0105 takes priority for the picture: Pic_0102 shows whenever it is checked.
            ' Otherwise Pic_0103 shows when Opt_0101 is checked and Pic_0101 when it is not.
            ' eve_0101 uses the same table, so the two handlers must be changed together.
            If Opt_0105.Checked = False Then
                Pic_0101.Visible = False
                Pic_0102.Visible = False
                Pic_0103.Visible = True
            Else
                Pic_0101.Visible = False
                Pic_0102.Visible = True
                Pic_0103.Visible = False
            End If

            Gpb_gm0027.Text = "永続状態"
            Gpb_gm0028.Text = "変動状態"

            ' Replace works only on the exact padded strings, so each direction must search for
            ' exactly what the other direction wrote. If the padding differs, the label text is
            ' left unchanged.
            Lbl_0301.Text = Lbl_0301.Text.Replace("  常時  ", "永続状態")
            Lbl_0301.Text = Lbl_0301.Text.Replace(" 地震時 ", "変動状態")

            Lbl_0302.Text = "永続状態"
            Lbl_0303.Text = "変動状態"

            Tsb_08.Enabled = True

        Else
            Gpb_0101.Enabled = True
            Gpb_0102.Enabled = True

            If Opt_0105.Checked = False Then
                Pic_0101.Visible = True
                Pic_0102.Visible = False
                Pic_0103.Visible = False
            Else
                Pic_0101.Visible = False
                Pic_0102.Visible = True
                Pic_0103.Visible = False
            End If

            Gpb_gm0027.Text = "常時"
            Gpb_gm0028.Text = "地震時"

            Lbl_0301.Text = Lbl_0301.Text.Replace("永続状態", "  常時  ")
            Lbl_0301.Text = Lbl_0301.Text.Replace("変動状態", " 地震時 ")

            Lbl_0302.Text = "常時"
            Lbl_0303.Text = "地震時"

            Tsb_08.Enabled = False
        End If
    End Sub

    Private Sub eve_0101(ByVal sender As Object, ByVal e As System.EventArgs) Handles Opt_0103.CheckedChanged, Opt_0104.CheckedChanged, Opt_0105.CheckedChanged
        ' Only Opt_0105 enables Txt_0101; otherwise Txt_0103 is enabled. The checked state is read
        ' rather than the sender, since Mono raises the unchecked button's event last.
        If Opt_0105.Checked Then
            Txt_0101.Enabled = True
            Txt_0103.Enabled = False

            Pic_0101.Visible = False
            Pic_0102.Visible = True
            Pic_0103.Visible = False

        Else
            Txt_0101.Enabled = False
            Txt_0103.Enabled = True

            ' Same picture table as in Opt_0101_CheckedChanged, reached here when Opt_0105 is not
            ' checked.
            If Opt_0101.Checked = False Then
                Pic_0101.Visible = True
                Pic_0102.Visible = False
                Pic_0103.Visible = False
            Else
                Pic_0101.Visible = False
                Pic_0102.Visible = False
                Pic_0103.Visible = True
            End If
        End If
    End Sub

    Private Sub Gpb_0201_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Gpb_0201.MouseMove
        ' The two pictures swap on hover. Only the group box the pointer last moved over decides
        ' which one shows; nothing restores them when the pointer leaves.
        Pic_0202.Visible = True
        Pic_0201.Visible = False
    End Sub

    Private Sub Gpb_0203_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Gpb_0203.MouseMove
        Pic_0202.Visible = False
        Pic_0201.Visible = True
    End Sub

    Private Sub Chk_0201_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chk_0201.CheckedChanged
        ' One check box enables or disables all of these controls together, so they never end up
        ' in a mixed state.
        If Chk_0201.Checked = True Then
            Gpb_0201.Enabled = True
            Gpb_0202.Enabled = True
            Gpb_0206.Enabled = True
            Gpb_0207.Enabled = True

            Chk_0202.Enabled = True
            Chk_0203.Enabled = True

            Lbl_0201.Enabled = True
            Txt_0201.Enabled = True
        Else
            Gpb_0201.Enabled = False
            Gpb_0202.Enabled = False
            Gpb_0206.Enabled = False
            Gpb_0207.Enabled = False

            Chk_0202.Enabled = False
            Chk_0203.Enabled = False

            Lbl_0201.Enabled = False
            Txt_0201.Enabled = False
        End If
    End Sub

    Private Sub Form1_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        '　スプラシュクローズ
        frmSplash.Dispose()

        ' The two set_ routines fill the panels from the data loaded in Form1_Load. pic_sw is set
        ' only after that, so resize events during startup never redraw.
        Call set_keisuu_jk()

        Call set_sekkei_jk()

        '　PictureBoxの自動描画許可
        pic_sw = True

        'パネルの位置を表示位置に固定
        Tab_01.Location = New Point(6, 92)
        ' All three panels share one position, and e_click switches between them only by changing
        ' visibility.
        Tab_08.Location = New Point(6, 92)
        Pic_01.Location = New Point(6, 92)
    End Sub

    ''' <summary>
    ''' Every toolbar click first clears all panels, check marks and command buttons, then shows
    ''' only what the clicked button needs.
    ''' </summary>
    Private Sub e_click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tsb_01.Click, Tsb_02.Click, Tsb_03.Click, Tsb_04.Click, Tsb_05.Click, Tsb_06.Click, Tsb_07.Click, Tsb_08.Click
        '表示状態の初期化
        Tab_01.Visible = False
        Tab_08.Visible = False

        Tsb_01.Checked = False
        Tsb_02.Checked = False
        Tsb_03.Checked = False
        Tsb_04.Checked = False
        Tsb_05.Checked = False
        Tsb_06.Checked = False
        Tsb_07.Checked = False
        Tsb_08.Checked = False

        Btn_0201.Visible = False
        Btn_0202.Visible = False
        Btn_0203.Visible = False
        Btn_0204.Visible = False
        Btn_0205.Visible = False
        Btn_0206.Visible = False
        Btn_0207.Visible = False
        Btn_0208.Visible = False
        Btn_0301.Visible = False
        Btn_0302.Visible = False
        Btn_0601.Visible = False
        Btn_0602.Visible = False
        Btn_0701.Visible = False
        Btn_0702.Visible = False
        Btn_0703.Visible = False
        Btn_0704.Visible = False

        ' put_sekkei_jk and put_keisuu_jk run on every click, before the set_ calls below.
        ' Whatever they do with the panel contents therefore happens before Tsb_01 or Tsb_08
        ' refills a panel.
        Call put_sekkei_jk()
        Call put_keisuu_jk()

        'アイコン選択
        If sender Is Tsb_01 Then
            Tsb_01.Checked = True
        End If

        If sender Is Tsb_02 Then
            Tsb_02.Checked = True
            Btn_0201.Visible = True
            Btn_0202.Visible = True
            Btn_0203.Visible = True
            Btn_0204.Visible = True
            Btn_0205.Visible = True
            Btn_0206.Visible = True
            Btn_0207.Visible = True
            Btn_0208.Visible = True

        End If

        If sender Is Tsb_03 Then
            Tsb_03.Checked = True
            Btn_0301.Visible = True
            Btn_0302.Visible = True
        End If

        If sender Is Tsb_06 Then
            Tsb_06.Checked = True
            Btn_0601.Visible = True
            Btn_0602.Visible = True
        End If

        If sender Is Tsb_07 Then    '2018 ﾀﾃ線位置
            Tsb_07.Checked = True
            Btn_0701.Visible = True
            Btn_0702.Visible = True
            Btn_0703.Visible = True
            Btn_0704.Visible = True
        End If

        If sender Is Tsb_04 Then
            Tsb_04.Checked = True
        End If

        If sender Is Tsb_05 Then
            Tsb_05.Checked = True
        End If

        If sender Is Tsb_08 Then
            Tsb_08.Checked = True
            Call set_keisuu_jk()
            Tab_08.Visible = True
            Pic_01.Visible = False
        End If

        ' Clearing the prompt cancels any pending mouse command: hontai_edit and kairyou_edit exit
        ' on an empty prompt, and sunpou_edit then changes nothing.
        ToolStripStatusLabel1.Text = ""
        Me.Focus()

        If sender Is Tsb_01 Then
            Call set_sekkei_jk()
            Tab_01.Visible = True
            Pic_01.Visible = False
        End If

        ' myPainting reads the Tsb_ Checked flags, so the redraw has to come after those flags are
        ' set above.
        If sender Is Tsb_02 Or sender Is Tsb_03 Or sender Is Tsb_04 Or sender Is Tsb_05 Or sender Is Tsb_06 Or sender Is Tsb_07 Then '2018 ﾀﾃ線位置
            Dim g As Graphics = Graphics.FromImage(Pic_01.Image)
            Call myPainting(g)
            Pic_01.Visible = True
            g.Dispose()
        End If

        ' The Tsb_05 dialog opens only after the picture has been redrawn and shown.
        If sender Is Tsb_05 Then
            Dim CBL_FORM As New Dialog1
            CBL_FORM.ShowDialog()
            CBL_FORM.Dispose()
        End If

        If sender Is Tsb_04 Then
            Dim dg As New Dialog2
            Dim res As System.Windows.Forms.DialogResult = dg.ShowDialog()
            dg.Dispose()

            ' Any result other than Cancel runs zentai_Click.
            If res <> Windows.Forms.DialogResult.Cancel Then
                Call zentai_Click()
            End If
        End If

    End Sub

    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        preWindowState = FormWindowState.Normal

        Select_Mode = False
        Path_Exe = My.Application.Info.DirectoryPath


        ' ************************************
        ' *      ライセンス認証 Ver.2.0      *
        ' ************************************
        g_WebLicense = New AECLicense2.Class1

        'スタンドアローン(1)及びネットワーク(2)の種別取得
        GetNetMode()
        ' After these lines NetMode is 2 where it was 99 and -1 where it was 0 or 1; any other
        ' value is left as it is.
        If NetMode = 99 Then
            NetMode = 2
        End If

        If NetMode = 0 Or NetMode = 1 Then
            NetMode = -1
        Else
        End If

        '前回ログインのユーザー名、ID、PCNO、PKEY取得
        g_UserName = GetRegValue("Software\AEC Applications\AECLicense2", "NAME")                      ' ユーザー名
        g_UserID = GetRegValue("Software\AEC Applications\AECLicense2\Cdmb_win2", "UID")               ' ユーザーID
        g_PDC = GetRegWORD("Software\AEC Applications\AECLicense2\Cdmb_win2", "PDC")                    ' PDC
        g_UserPass = GetRegValue("Software\AEC Applications\AECLicense2\Cdmb_win2", "PKEY")            ' ユーザーPKEY
        g_UserPcno = GetRegValue("Software\AEC Applications\AECLicense2", "PCNO")                      ' PCNO

        ' In the network case SP_MODE comes from login1, and the follow-up calls run only when it
        ' is positive. A result of -99 hands over to NetKey_On, and any other NetMode gives
        ' SP_MODE -1.
        Select Case NetMode
            Case 0
                Call Sp_Pro_Env()
            Case 1
                SP_MODE = funLogout()
                SP_MODE = funLogin()
            Case 2 'ネットワーク版（自動ログイン）
                SP_MODE = g_WebLicense.login1(220, "WCDB5", Srial_No, g_UserID, g_UserPass, g_UserName, g_UserPcno, 1)
                If SP_MODE > 0 Then
                    g_WebLicense.ymd(220, "WCDB5", Srial_No, g_UserID, g_UserPass, g_UserName, LMDate, TDDate, g_ModeFlag)
                    Dim AVO As Boolean
                    AVO = g_WebLicense.lock(220, "WCDB5", Srial_No, g_UserID, g_UserPass, g_UserName)
                    If AVO = True Then  '仮登録されている場合
                        g_Avoid = NetKey_Avoid()
                        If g_Avoid = True Then
                            g_WebLicense.Avoid(220, "WCDB5", Srial_No, g_UserID, g_UserPass, g_UserName)
                        End If
                    End If
                End If

                If SP_MODE = -99 Then       '正規品でない場合に、ネットワークキーを確認
                    SP_MODE = NetKey_On()
                Else
                End If
            Case Else
                SP_MODE = -1
        End Select

        ' Expiry_Msg and the menu check run only after SP_MODE has been settled above.
        Call Expiry_Msg(Me)

        'メニューアイコン設定
        Call Sp_Pro_Menu_Check()

        ' pic_sw stays False until Form1_Shown, so resize events during Load skip the redraw.
        AUTO_SW = False
        pic_sw = False
        'グローバルの初期化
        cinf.Init()
        cork.Init()
        csnd.Init()
        cken.Init()
        d_pnt(0).Init()
        d_pnt(1).Init()

        cthk.Init()
        cgai(0).Init()
        cgai(1).Init()
        cdjk(0).Init()
        cdjk(1).Init()
        csp.Init()

        Dim i, j As Integer
        For i = 0 To 4
            For j = 0 To 4
                nami(i, j).Init()
            Next
        Next

        ccst.Init()
        cbdy.Init()
        ' This loop runs to M_BLK inclusive, so it covers M_BLK + 1 entries, while the cbdy.bl
        ' loops stop at M_BLK - 1.
        For i = 0 To M_BLK
            Sh_Blk(i).Init()
        Next

        '   グローバル変数の初期化関連
        zx_bas = Pic_01.Width
        zy_bas = Pic_01.Height
        '**********************************
        '
        '   ブロックの初期化
        '
        blk_check()
        '**********************************

        'テンポラリーファイルの削除
        If Dir("*.PDT", FileAttribute.Normal) <> "" Then
            Kill("*.PDT")
        End If
        If Dir("CAL_AN?.DAT", FileAttribute.Normal) <> "" Then
            Kill("CAL_AN?.DAT")
        End If
        If Dir("CAL_HEN.DAT", FileAttribute.Normal) <> "" Then
            Kill("CAL_HEN.DAT")
        End If
        If Dir("DAT_*.DAT", FileAttribute.Normal) <> "" Then
            Kill("DAT_*.DAT")
        End If
        ' The title ends in 無題 until the data is saved under a name; SaveFileDialog1 starts with
        ' the same name.
        Me.Text = "深層混合処理3-防波堤" + " Ver" + SystemVer + " - 無題"

        input_data()

        Dim ky As Integer
        ' savefile runs after input_data, so it works on the data as just loaded.
        Call savefile("ORG", 1, ky)

        SaveFileDialog1.FileName = "無題"

        '新バージョンを確認するかをメニューに表示する
        MenuItem_NewVer.Checked = g_VerCheckFlag

        '履歴を取得する
        GetRecentFiles()
    End Sub

    ''' <summary>
    ''' The whole scene is drawn into g. The picture is cleared to black, then every block whose Tp
    ''' is 0 or more is drawn (Tp -1 marks an empty slot), then the overlays for the checked toolbar
    ''' button. Refresh at the end means callers only have to create and dispose the Graphics.
    ''' </summary>
    Private Sub myPainting(ByVal g As Graphics)

        Dim no As Integer

        g.Clear(Color.Black)
        '   ｸﾞﾗﾌｨｯｸの書き込み

        For no = 0 To M_BLK - 1
            If cbdy.bl(no).a.Tp >= 0 Then
                Call blk_dsp(g, no, 0)      '   blk_dsp.bas
            End If
        Next

        If cinf.Tp = 1 Then Call heki_dsp(g)    ' grf_dsp.bas

        Call knt_disp(g)                        '   grf_dsp.bas
        Call rwl_disp(g)                        '   grf_rwl.bas

        ' The selected block is drawn again with mode 1 only while a block-editing button is
        ' checked; hontai_edit and kairyou_edit set ed_mode for this.
        If Tsb_02.Checked Or Tsb_03.Checked Then
            If ed_mode = 1 And body_no >= 0 Then
                '   選択した1ﾌﾞﾛｯｸの赤色表示
                Call blk_dsp(g, body_no, 1)         '   blk_dsp.bas
            End If

            ' And binds more tightly than Or, so the body_no test applies to ed_mode 4 only, and
            ' ed_mode 3 always takes this branch. When ed_mode 3 is set, body_no has already been
            ' chosen.
            If ed_mode = 3 Or ed_mode = 4 And body_no >= 0 Then
                '   ｺﾋﾟｰする１ﾌﾞﾛｯｸの表示
                Call blk_dsp(g, body_no, 1)
                Call point_mark(g, 1)               '   blk_dsp.bas
            End If
        End If

        '   節点値の表示
        If Tsb_06.Checked Then
            Call knt_dtpnt_disp(g, 1)
        End If

        'タテ線位置の表示
        If Tsb_07.Checked Then
            Call line_p_disp(g)
        End If


        ' The bitmap was changed in place, so Pic_01 is told to repaint; otherwise it would keep
        ' showing the old image.
        Pic_01.Refresh()

    End Sub


    ''' <summary>
    ''' Draws a lime polyline through Tkj(0) to Tkj(Tkjs - 1) and labels each point with its 1-based
    ''' number while Tsb_04 is checked. Pixels are (x - x_min) * D_scl and (y_max - y) * D_scl: with
    ''' x_min 0, y_max 10 and D_scl 20, the point (2, 4) lands at (40, 120).
    ''' </summary>
    Private Sub edit_tihyou_line(ByVal g As Graphics)
        '
        '   地表面番号
        '
        Dim X0 As Long
        Dim Y0 As Long
        Dim X1, Y1 As Long
        Dim i As Integer
        Dim abrush As System.Drawing.SolidBrush
        Dim sfont As System.Drawing.Font
        Dim itext As String

        ' With no points there is nothing to draw. With one point only its label is drawn, because
        ' the loop starts at 1.
        If Tkjs = 0 Then Exit Sub

        abrush = New SolidBrush(Color.Lime)
        sfont = New System.Drawing.Font("Arial", 9)

        X0 = CLng(Fix((Tkj(0).tihyo_x - x_min) * D_scl))
        Y0 = CLng(Fix((y_max - Tkj(0).tihyo_y) * D_scl))

        itext = Format(1, "###0")

        If Tsb_04.Checked Then
            g.DrawString(itext, sfont, abrush, X0 + 6, Y0 - 7)
        End If

        For i = 1 To Tkjs - 1
            X1 = CLng(Fix((Tkj(i).tihyo_x - x_min) * D_scl))
            Y1 = CLng(Fix((y_max - Tkj(i).tihyo_y) * D_scl))
            g.DrawLine(System.Drawing.Pens.Lime, X0, Y0, X1, Y1)
            ' The end of each segment becomes the start of the next, and the label is drawn at
            ' that new point.
            X0 = X1 : Y0 = Y1

            itext = Format(i + 1, "###0")

            If Tsb_04.Checked Then
                g.DrawString(itext, sfont, abrush, X0 + 6, Y0 - 7)
            End If
        Next i
        abrush.Dispose()
        sfont.Dispose()

    End Sub

    ''' <summary>
    ''' Rebuilds the bitmap at the new size and redraws into it. The old bitmap is disposed first,
    ''' and a zero width or height, which Bitmap cannot take, is skipped.
    ''' </summary>
    Private Sub Pic_01_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Pic_01.SizeChanged
        '   ﾋﾟｸﾁｬｰﾎﾞｯｸｽのｻｲｽﾞ書直し
        Dim g As Graphics

        If pic_sw = True Then
            If Pic_01.Size.Width > 0 Then
                If Pic_01.Size.Height > 0 Then
                    bmap.Dispose()
                    bmap = New Bitmap(Pic_01.Size.Width, Pic_01.Size.Height)
                    Pic_01.Image = bmap
                    g = Graphics.FromImage(Pic_01.Image)
                    Call myPainting(g)
                    g.Dispose()
                End If
            End If
        End If

    End Sub

    Private Sub Pic_01_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Pic_01.MouseMove
        Dim MX1, MY1 As Double
        Dim i, kidou As Integer
        Dim a, b As Double
        MX1 = e.X
        MY1 = e.Y
        ' kidou ends up as the first occupied block slot, or -1 when every slot is empty; no
        ' coordinates are shown until a block exists.
        kidou = -1
        For i = 0 To M_BLK - 1
            If cbdy.bl(i).a.Tp <> -1 Then
                kidou = i
                Exit For
            End If
        Next i
        '   地震計算がさせるまで表示させない。
        If kidou >= 0 Then
            ' This is the inverse of the drawing transform: model x = pixel x / D_scl + x_min, and
            ' model y = y_max - pixel y / D_scl.
            a = MX1 / D_scl + x_min
            b = y_max - MY1 / D_scl
            ' The clamp keeps each formatted number at 7 characters or fewer, so Space never gets
            ' a negative count. For example, 12.5 formats as "12.50" and is padded with 2 spaces,
            ' and -999.99 needs no padding.
            If a < -999.99 Then a = -999.99
            If a > 999.99 Then a = 999.99
            If b < -999.99 Then b = -999.99
            If b > 999.99 Then b = 999.99
            ToolStripStatusLabel2.Text = "X:" + Space(7 - Len(Format(a, "####0.00"))) + Format(a, "####0.00") + " Y:" + Space(7 - Len(Format(b, "####0.00"))) + Format(b, "####0.00")
        End If
    End Sub

    ' Mono delivers the wheel to the focused control, with the position within the control under the
    ' pointer, so the form takes the focus while the pointer is over the picture.
    Private Sub Pic_01_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Pic_01.MouseEnter
        Me.Focus()
    End Sub

    ''' <summary>
    ''' Zooms around the pointer. The model point under the pointer is worked out first, then D_scl
    ''' is scaled and x_min and y_max are solved so that the same point stays under the pointer.
    ''' </summary>
    Private Sub Pic_01_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Pic_01.MouseWheel, Me.MouseWheel
        Dim g As Graphics
        g = Graphics.FromImage(Pic_01.Image)

        '########2013.01.09　プロット表示をマウスのポインターを中心にした為##################
        Dim MX1, MY1, a, b As Double
        Dim i, kidou As Integer
        MX1 = e.X
        MY1 = e.Y
        kidou = -1
        For i = 0 To M_BLK - 1
            If cbdy.bl(i).a.Tp <> -1 Then
                kidou = i
                Exit For
            End If
        Next i
        '   地震計算がさせるまで表示させない。
        If kidou >= 0 Then
            a = MX1 / D_scl + x_min
            b = y_max - MY1 / D_scl

            ' Wheel down divides the scale by 1.25 and wheel up multiplies it by 1.25. The limit
            ' is checked before the change, so D_scl can end just past it: 1.1 becomes 0.88.
            If e.Delta < 0 Then
                ' The early exits dispose the Graphics themselves, because they skip the Dispose
                ' at the end.
                If D_scl < 1 Then g.Dispose() : Exit Sub
                D_scl = D_scl * 0.8
            Else
                If D_scl > 999 Then g.Dispose() : Exit Sub
                D_scl = D_scl * 1.25
            End If
            ' Example: with D_scl 10, x_min 0 and the pointer at x 100, a is 10. Zooming in gives
            ' D_scl 12.5 and x_min 10 - 100 / 12.5 = 2, and (10 - 2) * 12.5 puts the point back at
            ' pixel 100.
            x_min = a - MX1 / D_scl
            y_max = b + MY1 / D_scl

            Call myPainting(g)

        End If
        g.Dispose()
        '########2013.01.09　プロット表示をマウスのポインターを中心にした為##################
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        Call zentai_Click()
    End Sub

    Private Sub Label47_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Tab_01_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tab_01.SelectedIndexChanged

    End Sub

    Private Sub Txt_0201_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Txt_0203_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Txt_0205_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Txt_0202_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Txt_0204_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Btn_0202_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_0202.Click
        ' A pending edit step is dropped and the highlight cleared before a new block is added.
        If ed_mode <> 0 Then
            ed_mode = 0
            Dim g As Graphics = Graphics.FromImage(Pic_01.Image)
            Call myPainting(g)
            g.Dispose()
        End If
        ToolStripStatusLabel1.Text = ""

        Dim no As Integer
        'ブロック数が最大ブロックを超えないか、チェック
        For no = 0 To M_BLK - 1
            If cbdy.bl(no).a.Tp = -1 Then
                Exit For
            End If
        Next

        ' When no Exit For happens, For leaves no at M_BLK. All M_BLK slots are then full and
        ' nothing is added.
        If no = M_BLK Then
            MessageBox.Show("ﾌﾞﾛｯｸ数が最大値(" & Str(M_BLK) & ")に達しています。" & "これ以上の追加はできません。", "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        '   編集の初期化
        body_no = no
        Dim box As New Dialog3(0)
        Dim DR As System.Windows.Forms.DialogResult = box.ShowDialog()
        box.Dispose()

        If DR <> Windows.Forms.DialogResult.Cancel Then
            Call zentai_Click()
        End If

    End Sub

    Private Sub Btn_0208_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_0208.Click
        ToolStripStatusLabel1.Text = ""
        Dim Box As New Dialog4()
        Box.ShowDialog()
        Box.Dispose()
        '比較図に使用する場合
        Dim g As Graphics = Graphics.FromImage(Pic_01.Image)
        Call myPainting(g)
        g.Dispose()
    End Sub

    Private Sub Btn_0201_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_0201.Click
        ' Same free-slot check as Btn_0202_Click, but this one opens Dialog5, which hontai_edit
        ' also uses to edit blocks whose Tp is not 0, 1 or 4.
        If ed_mode <> 0 Then
            ed_mode = 0
            Dim g As Graphics = Graphics.FromImage(Pic_01.Image)
            Call myPainting(g)
            g.Dispose()
        End If
        ToolStripStatusLabel1.Text = ""

        Dim no As Integer
        'ブロック数が最大ブロックを超えないか、チェック
        For no = 0 To M_BLK - 1
            If cbdy.bl(no).a.Tp = -1 Then
                Exit For
            End If
        Next

        If no = M_BLK Then
            MessageBox.Show("ﾌﾞﾛｯｸ数が最大値(" & Str(M_BLK) & ")に達しています。" & "これ以上の追加はできません。", "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        '   編集の初期化
        body_no = no
        Dim box As New Dialog5(0)
        Dim DR As System.Windows.Forms.DialogResult = box.ShowDialog()
        box.Dispose()

        If DR <> Windows.Forms.DialogResult.Cancel Then
            Call zentai_Click()
        End If
    End Sub

    Private Sub Btn_0601_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_0601.Click
        Dim Box As New Dialog6()
        Box.ShowDialog()
        Box.Dispose()
    End Sub

    Private Sub Btn_0602_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_0602.Click
        Dim Box As New Dialog7()
        Box.ShowDialog()
        Box.Dispose()
    End Sub

    Private Sub Btn_0301_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_0301.Click

        ToolStripStatusLabel1.Text = ""
        Dim box As New Dialog8()
        Dim DR As System.Windows.Forms.DialogResult = box.ShowDialog()
        box.Dispose()

        If DR <> Windows.Forms.DialogResult.Cancel Then
            Call zentai_Click()
        End If
    End Sub

    Private Sub Btn_0302_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_0302.Click
        If ed_mode <> 0 Then
            ed_mode = 0
            Dim g As Graphics = Graphics.FromImage(Pic_01.Image)
            Call myPainting(g)
            g.Dispose()
        End If
        ' kairyou_edit acts only while kt_mode is 1 and this prompt is not empty, so both have to
        ' be set here.
        ToolStripStatusLabel1.Text = "移動する改良体を選択してください。"
        kt_mode = 1
    End Sub

    ''' <summary>
    ''' 改良体 (Tp 6/7) の移動。kt_mode 1 の時、選択 (ed_mode 1)、基準点 (ed_mode 3, oldx/oldy)、
    ''' 移動先の順にクリックする。右クリックで取り消し。
    ''' </summary>
    Private Sub kairyou_edit(ByVal sw As Integer, ByVal x As Integer, ByVal y As Integer)
        Dim gx, gy, xx, yy As Double
        ' 空のプロンプトは他の操作でコマンドが終わったことを示す
        If kt_mode <> 1 Or ToolStripStatusLabel1.Text = "" Then Exit Sub

        ' Click pixels are turned into model coordinates. Picks accept points within 10 pixels,
        ' which is 10 / D_scl in model units.
        gx = x / D_scl + x_min
        gy = y_max - y / D_scl
        xx = gx
        yy = gy
        If sw = 2 Then
            '   取り消し
            ed_mode = 0
            kt_mode = 0
            ToolStripStatusLabel1.Text = ""
        ElseIf ed_mode = 0 Then
            '   改良体の選択
            body_no = sel_pnt(gx, gy, 10 / D_scl)
            If body_no < 0 Then Exit Sub
            ' Only blocks of Tp 6 or 7 can be chosen; a click on any other block leaves ed_mode at
            ' 0.
            If cbdy.bl(body_no).a.Tp <> 6 And cbdy.bl(body_no).a.Tp <> 7 Then Exit Sub
            ed_mode = 1
            ToolStripStatusLabel1.Text = "基準点を指示してください。"
        ElseIf ed_mode = 1 Then
            '   基準点 (近くの角に合わせる)
            Call sel_kpt(gx, gy, 10 / D_scl, xx, yy, body_no)
            ' The snapped base point is kept in oldx and oldy until the target click.
            oldx = xx
            oldy = yy
            ed_mode = 3
            ToolStripStatusLabel1.Text = "移動先を指示してください。"
        ElseIf ed_mode = 3 Then
            '   移動先 (近くの角に合わせる)
            Call sel_kpt(gx, gy, 10 / D_scl, xx, yy, -1)
            ' Points G, b and C all move by the same offset: base (2, 3) and target (5, 1) shift
            ' each of them by (3, -2).
            With cbdy.bl(body_no).b
                .Gx = .Gx + xx - oldx
                .Gy = .Gy + yy - oldy
                .bx = .bx + xx - oldx
                .by = .by + yy - oldy
                .Cx = .Cx + xx - oldx
                .Cy = .Cy + yy - oldy
            End With
            ' blk_point runs for the moved block once its coordinates have changed.
            Call blk_point(body_no)
            Call Dialog8.kjb_set()
            ' kt_mode stays 1 and the prompt is reset, so another body can be moved straight away.
            ' zentai_Click redraws, and the exit skips the redraw below.
            ed_mode = 0
            ToolStripStatusLabel1.Text = "移動する改良体を選択してください。"
            Call zentai_Click()
            Exit Sub
        End If
        ' Redraws after a cancel or after a selection or base-point step, so the highlight matches
        ' the new ed_mode.
        Dim g As Graphics = Graphics.FromImage(Pic_01.Image)
        Call myPainting(g)
        g.Dispose()
    End Sub

    ''' <summary>
    ''' These buttons only set the prompt. hontai_edit picks its action from the prompt's first word
    ''' (編集, 移動, 複写, 削除 or No位置), so any new wording must keep these prefixes.
    ''' </summary>
    Private Sub Btn_0204_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_0203.Click, Btn_0204.Click, Btn_0205.Click, Btn_0206.Click, Btn_0207.Click
        If ed_mode <> 0 Then
            ed_mode = 0
            Dim g As Graphics = Graphics.FromImage(Pic_01.Image)
            Call myPainting(g)
            g.Dispose()
        End If

        If sender Is Btn_0203 Then
            ToolStripStatusLabel1.Text = "編集する壁体ブロックを選択してください。"
        End If

        If sender Is Btn_0204 Then
            ToolStripStatusLabel1.Text = "移動する壁体ブロックを選択してください。"
        End If

        If sender Is Btn_0205 Then
            ToolStripStatusLabel1.Text = "複写する壁体ブロックを選択してください。"
        End If

        If sender Is Btn_0206 Then
            ToolStripStatusLabel1.Text = "削除する壁体ブロックを選択してください。"
        End If

        If sender Is Btn_0207 Then  'No位置移動
            ToolStripStatusLabel1.Text = "No位置を移動する壁体ブロックを選択してください。"
        End If
    End Sub

    Private Sub Btn_0701_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_0701.Click, Btn_0702.Click, Btn_0703.Click, Btn_0704.Click
        If ed_mode <> 0 Then
            ed_mode = 0
            Dim g As Graphics = Graphics.FromImage(Pic_01.Image)
            Call myPainting(g)
            g.Dispose()
        End If

        '   sn_mode 1:追加(水色) 2:削除(水色) 3:追加(黄緑) 4:削除(黄緑)
        If sender Is Btn_0701 Then
            sn_mode = 1
            ToolStripStatusLabel1.Text = "追加するタテ線位置(水色)を指示してください。"
        End If

        If sender Is Btn_0702 Then
            sn_mode = 2
            ToolStripStatusLabel1.Text = "削除するタテ線位置(水色)を選択してください。"
        End If

        If sender Is Btn_0703 Then
            sn_mode = 3
            ToolStripStatusLabel1.Text = "追加するタテ線位置(黄緑)を指示してください。"
        End If

        If sender Is Btn_0704 Then
            sn_mode = 4
            ToolStripStatusLabel1.Text = "削除するタテ線位置(黄緑)を選択してください。"
        End If
    End Sub

    ''' <summary>
    ''' Adds or removes one vertical-line position in csp list k. Right-click ends the command, and
    ''' every call finishes with a redraw.
    ''' </summary>
    Private Sub sunpou_edit(ByVal sw As Integer, ByVal x As Integer, ByVal y As Integer)
        Dim k, no, i As Integer
        Dim wx, wy As Double

        If sw = 2 Then
            '   右クリックでコマンド終了
            sn_mode = 0
            ToolStripStatusLabel1.Text = ""
        ElseIf sn_mode > 0 And ToolStripStatusLabel1.Text <> "" Then
            ' Example: sn_mode 3 gives k = 1 and is odd, so it adds; sn_mode 4 also gives k = 1
            ' and deletes.
            k = (sn_mode - 1) \ 2
            wx = x / D_scl + x_min
            wy = y_max - y / D_scl
            If sn_mode Mod 2 = 1 Then
                '   追加 (近くにﾌﾞﾛｯｸの角があればその点)
                If csp.Np(k) >= 50 Then
                    MessageBox.Show("タテ線位置の数が最大値(" & Str(50) & ")に達しています。" & "これ以上の追加はできません。", "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
                Call sel_kpt(wx, wy, 5 / D_scl, wx, wy, -1)
                csp.xx(k, csp.Np(k)) = wx
                csp.yy(k, csp.Np(k)) = wy
                csp.Np(k) = csp.Np(k) + 1
            Else
                '   削除 (後の点を詰める)
                no = sel_spt(wx, wy, 5 / D_scl, k)
                If no < 0 Then Exit Sub
                ' Removing entry no shifts the rest down one place: with Np 4 and no 1, entries 2
                ' and 3 move to 1 and 2, and Np becomes 3.
                For i = no To csp.Np(k) - 2
                    csp.xx(k, i) = csp.xx(k, i + 1)
                    csp.yy(k, i) = csp.yy(k, i + 1)
                Next i
                csp.Np(k) = csp.Np(k) - 1
            End If
        End If

        Dim g As Graphics = Graphics.FromImage(Pic_01.Image)
        Call myPainting(g)
        g.Dispose()
    End Sub

    Private Sub Pic_01_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Pic_01.MouseDown
        '----------------------------　　'2012.12.02追加　壁体形状が確定する迄マウス操作させない――（２）
        Dim i, kidou As Integer
        ' Clicks are ignored until at least one block slot is occupied.
        kidou = -1
        For i = 0 To M_BLK - 1
            If cbdy.bl(i).a.Tp <> -1 Then
                kidou = i
                Exit For
            End If
        Next i
        '   地震計算がさせるまで表示させない。
        If kidou >= 0 Then
            '   表示させる。

            If Tsb_02.Checked = True Then
                If e.Button = Windows.Forms.MouseButtons.Left Then
                    Call hontai_edit(1, e.X, e.Y)
                End If

                If e.Button = Windows.Forms.MouseButtons.Right Then
                    Call hontai_edit(2, e.X, e.Y)
                End If
            ElseIf Tsb_03.Checked = True Then
                If e.Button = Windows.Forms.MouseButtons.Left Then
                    Call kairyou_edit(1, e.X, e.Y)
                End If

                If e.Button = Windows.Forms.MouseButtons.Right Then
                    Call kairyou_edit(2, e.X, e.Y)
                End If
            ElseIf Tsb_07.Checked = True Then
                If e.Button = Windows.Forms.MouseButtons.Left Then
                    Call sunpou_edit(1, e.X, e.Y)
                End If

                If e.Button = Windows.Forms.MouseButtons.Right Then
                    Call sunpou_edit(2, e.X, e.Y)
                End If
            End If
        End If
    End Sub

    Private Sub hontai_edit(ByVal sw As Integer, ByVal x As Integer, ByVal y As Integer)
        '   ｺﾏﾝﾄﾞは Btn_0203～0207 が表示したﾌﾟﾛﾝﾌﾟﾄ。ed_mode は手順:
        '   0 ﾌﾞﾛｯｸ選択待ち、1 ﾌﾞﾛｯｸ選択済 (次は基点かNo位置)、3/4 基点指示済 (次は移動先/複写先)
        Dim cmd As String = ToolStripStatusLabel1.Text
        Dim wx, wy, xx, yy, dx, dy As Double
        Dim no As Integer
        ' An empty prompt means no command is active, for example after a toolbar click has
        ' cleared it.
        If cmd = "" Then Exit Sub
        '   画面座標→実座標 (ﾋﾟｯｸは10ﾋﾟｸｾﾙ以内)
        wx = x / D_scl + x_min
        wy = y_max - y / D_scl
        xx = wx : yy = wy

        ' Right-click only resets ed_mode and keeps the prompt, so the same command carries on
        ' with a fresh selection. kairyou_edit instead ends its command.
        If sw = 2 Then
            '   右ｸﾘｯｸ: 選択の取消し
            ed_mode = 0
        ElseIf ed_mode = 0 Then
            '   ﾌﾞﾛｯｸの選択 (No位置で選ぶ。改良体 Tp 6, 7 は除く)
            no = sel_pnt(wx, wy, 10 / D_scl)
            If no < 0 Then Exit Sub
            If cbdy.bl(no).a.Tp = 6 Or cbdy.bl(no).a.Tp = 7 Then Exit Sub
            body_no = no
            ' Editing opens Dialog3 for Tp 0, 1 or 4 and Dialog5 for any other type. ed_mode stays
            ' 0, so each later click edits another block.
            If cmd.StartsWith("編集") Then
                Dim DR As System.Windows.Forms.DialogResult
                If cbdy.bl(no).a.Tp = 0 Or cbdy.bl(no).a.Tp = 1 Or cbdy.bl(no).a.Tp = 4 Then
                    Dim box As New Dialog3(1)
                    DR = box.ShowDialog()
                    box.Dispose()
                Else
                    Dim box As New Dialog5(1)
                    DR = box.ShowDialog()
                    box.Dispose()
                End If
                If DR <> Windows.Forms.DialogResult.Cancel Then Call zentai_Click()
                Exit Sub
            End If
            ' ed_mode is 1 during the redraw below, so the block to be deleted shows highlighted
            ' while the question is open. Answering No falls through to the final redraw with
            ' ed_mode 0.
            ed_mode = 1
            If cmd.StartsWith("削除") Then
                Dim g1 As Graphics = Graphics.FromImage(Pic_01.Image)
                Call myPainting(g1)
                g1.Dispose()
                ed_mode = 0
                If MessageBox.Show("選択したブロックを削除しますか？", "削除確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    cbdy.bl(no) = Dialog3.blk_empty()
                    Call zentai_Click()
                    Exit Sub
                End If
            End If
        ElseIf cmd.StartsWith("No位置") Then
            '   No位置 (記号の表示点) の移動
            Select Case cbdy.bl(body_no).a.Tp
                ' Which part of the record holds the point depends on Tp: a for 2 and 3, c for 4,
                ' d for 5, e for 8, and b for any other type. The move code below uses the same
                ' mapping.
                Case 2, 3 : cbdy.bl(body_no).a.bx = wx : cbdy.bl(body_no).a.by = wy
                Case 4 : cbdy.bl(body_no).c.bx = wx : cbdy.bl(body_no).c.by = wy
                Case 5 : cbdy.bl(body_no).d.bx = wx : cbdy.bl(body_no).d.by = wy
                Case 8 : cbdy.bl(body_no).e.bx = wx : cbdy.bl(body_no).e.by = wy
                Case Else : cbdy.bl(body_no).b.bx = wx : cbdy.bl(body_no).b.by = wy
            End Select
            ed_mode = 0
            Call zentai_Click()
            Exit Sub
        ElseIf ed_mode = 1 Then
            '   基点 (選択ﾌﾞﾛｯｸの頂点、なければｸﾘｯｸ位置)
            Call sel_kpt(wx, wy, 10 / D_scl, xx, yy, body_no)
            oldx = xx : oldy = yy
            ' Move continues in ed_mode 3 and copy in ed_mode 4. Delete and edit never reach this
            ' point, because both reset or exit earlier.
            ed_mode = IIf(cmd.StartsWith("移動"), 3, 4)
        Else
            '   移動先 (いずれかのﾌﾞﾛｯｸの頂点、なければｸﾘｯｸ位置)
            Call sel_kpt(wx, wy, 10 / D_scl, xx, yy, -1)
            ' The offset is the snapped target minus the base point: base (2, 3) and target (5, 1)
            ' give dx 3 and dy -2.
            dx = xx - oldx : dy = yy - oldy
            no = body_no
            ' A copy goes to the first empty slot. The offset below is then applied to the copy in
            ' slot no, and the original block keeps its position.
            If ed_mode = 4 Then
                '   複写先は最初の空きﾌﾞﾛｯｸ
                For no = 0 To M_BLK - 1
                    If cbdy.bl(no).a.Tp = -1 Then Exit For
                Next
                ed_mode = 0
                ' A full table leaves no at M_BLK, so the copy is dropped with a message, and
                ' ed_mode has already been reset.
                If no = M_BLK Then
                    MessageBox.Show("ﾌﾞﾛｯｸ数が最大値(" & Str(M_BLK) & ")に達しています。" & "これ以上の追加はできません。", "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Dim g2 As Graphics = Graphics.FromImage(Pic_01.Image)
                    Call myPainting(g2)
                    g2.Dispose()
                    Exit Sub
                End If
                cbdy.bl(no) = Dialog3.blk_copy(cbdy.bl(body_no))
                Blk_Name(no) = no
            End If
            ' G, b and C of the chosen part all move by the same offset, so the block keeps its
            ' shape.
            With cbdy.bl(no)
                Select Case .a.Tp
                    Case 2, 3
                        .a.Gx += dx : .a.Gy += dy : .a.bx += dx : .a.by += dy : .a.Cx += dx : .a.Cy += dy
                    Case 4
                        .c.Gx += dx : .c.Gy += dy : .c.bx += dx : .c.by += dy : .c.Cx += dx : .c.Cy += dy
                    Case 5
                        .d.Gx += dx : .d.Gy += dy : .d.bx += dx : .d.by += dy : .d.Cx += dx : .d.Cy += dy
                    Case 8
                        .e.Gx += dx : .e.Gy += dy : .e.bx += dx : .e.by += dy : .e.Cx += dx : .e.Cy += dy
                    Case Else
                        .b.Gx += dx : .b.Gy += dy : .b.bx += dx : .b.by += dy : .b.Cx += dx : .b.Cy += dy
                End Select
            End With
            ' blk_point runs for the block just moved or created, after its coordinates have
            ' changed.
            Call blk_point(no)
            ed_mode = 0
            Call zentai_Click()
            Exit Sub
        End If
        ' Reached after a cancel, a selection, a base point or a declined delete, so the highlight
        ' follows the current ed_mode.
        Dim g As Graphics = Graphics.FromImage(Pic_01.Image)
        Call myPainting(g)
        g.Dispose()
    End Sub

End Class
