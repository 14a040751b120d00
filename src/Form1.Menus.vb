' Handles the main form's menu, toolbar and window events: starting a blank case, reopening a
' recent file, launching the external updater, opening help and web pages, and releasing the
' licence session when the form closes. The new-case, recent-file and update paths share one
' unsaved-changes check. The current inputs are written as the EDT snapshot and compared with the
' ORG snapshot, and the user is asked to save when they differ. After a case is loaded, a fresh
' ORG snapshot is written so later checks start clean. The recent-file list lives in the registry
' under ThisApp/ThisKey as RecentFile1 to RecentFile5 and is mirrored into five menu items.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub MenuItem_Update_Click(sender As Object, e As EventArgs) Handles MenuItem_Update.Click
        Dim ii As Integer
        Dim res As DialogResult

        ' Relative names used below, such as the snapshot files and AutoVerUp.exe, resolve against
        ' the current directory, so it is set to CDMB_PATH first.
        ChDrive(CDMB_PATH)
        ChDir(CDMB_PATH)

        '行替え削除
        put_sekkei_jk()
        put_keisuu_jk()

        ' An SP_MODE of -1 skips the whole unsaved-changes check and goes straight to the updater.
        If SP_MODE <> -1 Then

            'ファイル存在チェック
            savefile("EDT", 1, ii)
            ' savefile writes the current inputs as the EDT snapshot, and chk_data compares it
            ' with the ORG snapshot taken at the last new or open; the prompt appears only when
            ' they differ.
            If chk_data("EDT", "ORG") Then
                ' OkCancel (1) Or AbortRetryIgnore (2) gives 3, the Yes/No/Cancel button set, and
                ' DefaultButton2 makes No the default. Yes saves, Cancel skips the updater, and No
                ' falls through and starts it without saving.
                res = MsgBox("検討条件が更新されています。保存しますか？",
                                        MsgBoxStyle.OkCancel Or MsgBoxStyle.AbortRetryIgnore Or MsgBoxStyle.Information Or MsgBoxStyle.DefaultButton2, "保存確認")

                If res = vbYes Then             'はい
                    ' The untitled marker in SaveFileDialog1.FileName means the case has never
                    ' been saved, so Save As is used; if the user cancels that dialog, the update
                    ' is abandoned as well.
                    If SaveFileDialog1.FileName = "無題" Then     '新規名をつけて保存へ
                        If add_save_Click() = False Then   '保存がキャンセルされたとき
                            Exit Sub
                        End If
                    Else
                        save_Click()
                    End If
                ElseIf (res = vbCancel) Then           'キャンセル
                    GoTo ST_DIR
                End If

            End If
        End If

        'アップデートの実行ファイル起動

        Dim ExitCode As Integer
        Dim cp As Process

        cp = Process.Start("AutoVerUp.exe")

        ' Polls on the UI thread: each pass checks HasExited and otherwise waits up to 10 ms, so
        ' the form does not respond until the updater ends. Exit code 0 and any unlisted code both
        ' end at ST_DIR and return normally; code 3 closes the application.
        Do
            If cp.HasExited Then
                'プロセスがすでに終了していた場合
                ExitCode = cp.ExitCode
                cp.Close()
                cp.Dispose()

                Select Case ExitCode
                    Case 0
                        '終了しました。OK
                        GoTo ST_DIR

                    Case 259
                        '実行中の場合にはあり得ません

                    Case 3 'AutoVerUpで3をセットしている時は完全に閉じる
                        ' AUTO_SW is raised before the application exits; End then terminates the
                        ' process at once, so no statement after this branch runs.
                        AUTO_SW = True
                        System.Windows.Forms.Application.Exit()
                        End

                    Case Else
                        Exit Do

                End Select

            Else
                'プロセスが実行中の場合
            End If

            cp.WaitForExit(10)
        Loop

ST_DIR:

    End Sub

    ''' <summary>
    ''' Runs after the form has closed, including through MenuItem_Exit. It refreshes the
    ''' recent-file state, stores VerCheckFlag, then releases the licence according to NetMode.
    ''' </summary>
    Private Sub Form1_Closed(sender As Object, e As System.EventArgs) Handles Me.Closed

        ChDrive(CDMB_PATH)
        ChDir(CDMB_PATH)

        ' GetRecentFiles reloads the menu and recomputes CDMB_OPEN_PATH from RecentFile1; the list
        ' itself is already stored by WriteRecentFiles.
        Call GetRecentFiles()
        SaveSetting(ThisApp, "Settings", "VerCheckFlag", g_VerCheckFlag)

        'ＨＡＳＰのログアウト処理
        If NetMode = 1 Then
            SP_MODE = funLogout()
        ElseIf (NetMode = 2 Or NetMode = 99) AndAlso SP_MODE > 0 Then

            Dim wlocked As Boolean
            Dim wt As Long
            Dim ws As String = ""
            Dim wLic As Boolean

            ' For NetMode 2, logout's result replaces SP_MODE, then lock is queried. When lock
            ' returns True, hms fills wt and ws by reference, and NetKey.DAT is recreated with "0"
            ' only if hms returned True and wt is below 600. When lock returns False, an existing
            ' NetKey.DAT is deleted only if SP_MODE came back as 1.
            If NetMode = 2 Then
                SP_MODE = g_WebLicense.logout(220, "WCDB5", Srial_No, g_UserID, g_UserPass, g_UserName)
                wlocked = g_WebLicense.lock(220, "WCDB5", Srial_No, g_UserID, g_UserPass, g_UserName)
                If wlocked Then
                    'WCDB5_官庁と共有契約時の対応
                    wLic = g_WebLicense.hms(220, "WCDB5", Srial_No, g_UserID, g_UserPass, g_UserName, wt, ws, g_ModeFlag)
                    If wLic = True And wt < 600 Then
                        Call NetKey_Create("0")
                    End If
                Else
                    If SP_MODE = 1 And Dir("NetKey.DAT", FileAttribute.Normal) <> "" Then
                        Kill("NetKey.DAT")
                    End If
                End If
            Else
                ' NetMode 99 never calls hms, so wLic is still its default False when it is passed
                ' to NetKey_Limit.
                Call NetKey_Create(NetKey_Limit(wLic))
            End If

        End If

        ' With NetMode 0 or 1, any NetKey.DAT in CDMB_PATH is removed. Dir is tested first because
        ' Kill raises an error when no file matches.
        If NetMode = 0 And Dir("NetKey.DAT", FileAttribute.Normal) <> "" Then
            Kill("NetKey.DAT")
        End If
        If NetMode = 1 And Dir("NetKey.DAT", FileAttribute.Normal) <> "" Then
            Kill("NetKey.DAT")
        End If

    End Sub

    Private Sub MenuItem_RevRec_Click(sender As Object, e As EventArgs) Handles MenuItem_RevRec.Click

        ChDrive(CDMB_PATH)
        ChDir(CDMB_PATH)

        Dim inforecode As System.IO.StreamReader
        Dim FilePath As String

        ' Reads AutoVerUp.inf as Shift_JIS, discards its first six lines and takes the seventh as
        ' the path or address to open.
        inforecode = My.Computer.FileSystem.OpenTextFileReader("AutoVerUp.inf", System.Text.Encoding.GetEncoding("shift_jis"))
        inforecode.ReadLine()
        inforecode.ReadLine()
        inforecode.ReadLine()
        inforecode.ReadLine()
        inforecode.ReadLine()
        inforecode.ReadLine()
        FilePath = inforecode.ReadLine()
        inforecode.Close()

        Try
            ' Process.Start passes the value to the shell, so a document or address opens in its
            ' associated program; any failure to start is shown in a message box instead of being
            ' thrown.
            System.Diagnostics.Process.Start(FilePath)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try

    End Sub

    Private Sub MenuItem_UserPage_Click(sender As Object, e As EventArgs) Handles MenuItem_UserPage.Click
        ChDrive(CDMB_PATH)
        ChDir(CDMB_PATH)

        Dim uname As String = g_UserID
        Dim upass As String = g_UserPass
        ' Login parameters are appended for automatic sign-in only when both g_UserID and
        ' g_UserPass are non-empty; otherwise the plain login page opens.
        Dim n As String = "?imp_Login_ID=" & uname & "&imp_PassWord=" & upass & "&auto"
        Dim PageUrl As String
        If uname = "" Or upass = "" Then
            n = ""
        End If

        PageUrl = "https://license.vendor.example/user/login.jsp" & n
        'windowsのブラウザで開く
        Try
            ' Opens through the shell, that is in the default browser, and reports any failure in
            ' a message box.
            System.Diagnostics.Process.Start(PageUrl)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try

    End Sub

    Private Sub MenuItem_New_Click(sender As Object, e As EventArgs) Handles MenuItem_New.Click
        ' new_Click can return early when the user cancels the save prompt, but Tsb_01 is still
        ' clicked and Tab_P000 still selected either way.
        new_Click()
        Tsb_01.PerformClick()
        Tab_01.SelectedTab = Tab_P000
    End Sub

    ''' <summary>
    ''' Resets to a blank case after the same save prompt as the other paths, where No discards the
    ''' edits and Cancel returns unchanged. Then input_data runs, the title and untitled marker are
    ''' set, the condition data goes through set_ and put_, and a new ORG snapshot is written, the
    ''' same order used by mnuRecentFile_Click.
    ''' </summary>
    Private Sub new_Click()
        Dim ii As Integer
        Dim res As DialogResult

        ChDrive(CDMB_PATH)
        ChDir(CDMB_PATH)

        If SP_MODE <> -1 Then
            '行替え削除
            put_sekkei_jk()
            put_keisuu_jk()

            'ファイル存在チェック
            savefile("EDT", 1, ii)
            If chk_data("EDT", "ORG") Then
                res = MsgBox("現在開いているデータが保存されていません。保存しますか？",
                                MsgBoxStyle.OkCancel Or MsgBoxStyle.AbortRetryIgnore Or MsgBoxStyle.Information Or MsgBoxStyle.DefaultButton2, "保存確認")

                If res = vbYes Then             'はい
                    If SaveFileDialog1.FileName = "無題" Then     '新規名をつけて保存へ
                        If add_save_Click() = False Then   '保存がキャンセルされたとき
                            Exit Sub
                        End If
                    Else
                        save_Click()
                    End If
                ElseIf (res = vbCancel) Then           'キャンセル
                    Exit Sub
                End If

            End If
        End If


        ' The title shows the untitled marker, matching SaveFileDialog1.FileName below, so the
        ' next save prompt goes to Save As.
        Me.Text = "深層混合処理3-防波堤 Ver" & SystemVer & " - 無題"
        input_data()
        SaveFileDialog1.FileName = "無題"

        set_sekkei_jk()
        set_keisuu_jk()
        ChDrive(CDMB_PATH)
        ChDir(CDMB_PATH)
        '行替え削除
        put_sekkei_jk()
        put_keisuu_jk()

        ' This ORG snapshot is the baseline for chk_data, so it is written only after all inputs
        ' are in place; written earlier, the next check would report changes the user never made.
        savefile("ORG", 1, ii)

        ' Working files left by the previous case (*.PDT, CAL_AN?.DAT, CAL_HEN.DAT, DAT_*.DAT) are
        ' deleted from CDMB_PATH. Each Dir test guards Kill, which raises an error when no file
        ' matches the pattern.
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

        blk_check()
        zentai_Click()

    End Sub

    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        new_Click()
        Tsb_01.PerformClick()
        Tab_01.SelectedTab = Tab_P000
    End Sub

    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        save_Click()
    End Sub

    Private Sub 全表示ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 全表示ToolStripMenuItem.Click
        zentai_Click()
    End Sub


    Private Sub よくあるご質問ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles よくあるご質問ToolStripMenuItem.Click

        Dim faqPage As String
        faqPage = "https://www.vendor.example/products/k08/faq.htm"
        'windowsのブラウザで開く
        Try
            System.Diagnostics.Process.Start(faqPage)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try


    End Sub

    Private Sub MenuItem_HelpM_Click(sender As Object, e As EventArgs) Handles MenuItem_HelpM.Click
        help_Click()
    End Sub

    Private Sub ToolStripButton6_Click(sender As Object, e As EventArgs) Handles ToolStripButton6.Click
        help_Click()
    End Sub


    ''' <summary>
    ''' 操作説明.pdf is a relative name, so it is looked up in CDMB_PATH, set just above, and opened in
    ''' whatever program the shell associates with PDF files.
    ''' </summary>
    Private Sub help_Click()

        ChDrive(CDMB_PATH)
        ChDir(CDMB_PATH)

        Dim FilePath As String
        FilePath = "操作説明.pdf"
        'windowsのブラウザで開く
        Try
            System.Diagnostics.Process.Start(FilePath)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "エラー")
        End Try


    End Sub

    ''' <summary>
    ''' Moves FileName to the top of the recent list. OnRecentFilesList finds its slot,
    ''' WriteRecentFiles shifts the registry entries to make room, and GetRecentFiles copies them
    ''' back into the menu.
    ''' </summary>
    Public Sub UpdateFileMenu(ByVal FileName As String)

        Dim npos As Integer

        OnRecentFilesList(FileName, npos)
        WriteRecentFiles(FileName, npos)
        GetRecentFiles()

    End Sub
    ''' <summary>
    ''' When FileName exactly matches a menu item's text, returns -1 and sets npos to that 1-based
    ''' slot (1 to 5). Otherwise returns 0 with npos 5, so the fifth entry is the one dropped by the
    ''' shift.
    ''' </summary>
    Public Function OnRecentFilesList(ByVal FileName As String, ByRef npos As Integer) As Integer

        If MenuItem_RecentFile00.Text = FileName Then
            OnRecentFilesList = -1
            npos = 1
        ElseIf MenuItem_RecentFile01.Text = FileName Then
            OnRecentFilesList = -1
            npos = 2
        ElseIf MenuItem_RecentFile02.Text = FileName Then
            OnRecentFilesList = -1
            npos = 3
        ElseIf MenuItem_RecentFile03.Text = FileName Then
            OnRecentFilesList = -1
            npos = 4
        ElseIf MenuItem_RecentFile04.Text = FileName Then
            OnRecentFilesList = -1
            npos = 5
        Else
            OnRecentFilesList = 0
            npos = 5
        End If


    End Function

    ''' <summary>
    ''' Shifts entries down from slot npos-1 to slot 1, then writes the new name as RecentFile1.
    ''' Example with npos 3: RecentFile2 goes to 3, overwriting the file's old slot, RecentFile1
    ''' goes to 2, and the file becomes RecentFile1.
    ''' </summary>
    Public Sub WriteRecentFiles(ByVal OpenFileName As String, ByVal npos As Integer)

        Dim KeyName As String
        Dim Value As String

        For which As Integer = npos - 1 To 1 Step -1
            KeyName = "RecentFile" & which
            Value = GetSetting(ThisApp, ThisKey, KeyName, "")
            ' Empty registry values are skipped, so an empty slot is never copied downward.
            If Value <> "" Then
                KeyName = "RecentFile" & which + 1
                SaveSetting(ThisApp, ThisKey, KeyName, Value)
            End If
        Next which

        SaveSetting(ThisApp, ThisKey, "RecentFile1", OpenFileName)

    End Sub

    Public Sub GetRecentFiles()

        Dim ValueName As Object
        Dim wStr As String
        Dim Value As Integer
        Dim wLen As Integer

        ' A missing key returns the default "", and VB treats "" as equal to Nothing. With no
        ' history, the open folder falls back to CDMB_PATH\DATA and the menu is left as it is.
        If GetSetting(ThisApp, ThisKey, "RecentFile1", "") = Nothing Then
            CDMB_OPEN_PATH = CDMB_PATH + "\DATA"
            Exit Sub
        End If
        wStr = GetSetting(ThisApp, ThisKey, "RecentFile1", "")
        wLen = Len(wStr)
        ' Value counts the characters after the last backslash. For "C:\D\a.dat" (length 10) the
        ' loop stops at Value 5, and Left keeps "C:\D\", trailing backslash included; with no
        ' backslash, Value reaches wLen and the path becomes "".
        For Value = 0 To wLen - 1
            If Mid(wStr, wLen - Value, 1) = "\" Then Exit For
        Next Value
        CDMB_OPEN_PATH = VB.Left(wStr, wLen - Value)

        ' GetAllSettings returns a two-column array of name/value pairs for ThisKey. Each
        ' RecentFileN found fills and shows menu item N-1; this routine never hides an item.
        ValueName = GetAllSettings(ThisApp, ThisKey)
        For Value = 0 To UBound(ValueName)
            If ValueName(Value, 0).Equals("RecentFile1") Then
                MenuItem_RecentFile00.Text = ValueName(Value, 1)
                MenuItem_RecentFile00.Visible = True
            End If
            If ValueName(Value, 0).Equals("RecentFile2") Then
                MenuItem_RecentFile01.Text = ValueName(Value, 1)
                MenuItem_RecentFile01.Visible = True
            End If
            If ValueName(Value, 0).Equals("RecentFile3") Then
                MenuItem_RecentFile02.Text = ValueName(Value, 1)
                MenuItem_RecentFile02.Visible = True
            End If
            If ValueName(Value, 0).Equals("RecentFile4") Then
                MenuItem_RecentFile03.Text = ValueName(Value, 1)
                MenuItem_RecentFile03.Visible = True
            End If
            If ValueName(Value, 0).Equals("RecentFile5") Then
                MenuItem_RecentFile04.Text = ValueName(Value, 1)
                MenuItem_RecentFile04.Visible = True
            End If
        Next Value

    End Sub

    Private Sub MenuItem_RecentFile00_Click(sender As Object, e As EventArgs) Handles MenuItem_RecentFile00.Click, MenuItem_RecentFile01.Click, MenuItem_RecentFile02.Click, MenuItem_RecentFile03.Click, MenuItem_RecentFile04.Click
        Dim s As String = ""

        ' Takes the text of whichever of the five recent-file items raised Click; all five share
        ' this handler.
        If sender Is MenuItem_RecentFile00 Then
            s = MenuItem_RecentFile00.Text
        End If
        If sender Is MenuItem_RecentFile01 Then
            s = MenuItem_RecentFile01.Text
        End If
        If sender Is MenuItem_RecentFile02 Then
            s = MenuItem_RecentFile02.Text
        End If
        If sender Is MenuItem_RecentFile03 Then
            s = MenuItem_RecentFile03.Text
        End If
        If sender Is MenuItem_RecentFile04 Then
            s = MenuItem_RecentFile04.Text
        End If

        mnuRecentFile_Click(s)
        Tsb_01.PerformClick()
        Tab_01.SelectedTab = Tab_P000

    End Sub

    ''' <summary>
    ''' Loads a file picked from the recent list. It runs the save prompt, sets the path and title,
    ''' calls openfile, rebuilds the ORG baseline, clears working files, then moves the file to the
    ''' top of the list.
    ''' </summary>
    Private Sub mnuRecentFile_Click(ByVal filename As String)
        Dim ii As Integer
        Dim res As DialogResult
        Dim p_len As Integer
        Dim data_namae As String
        Dim i As Integer

        ChDrive(CDMB_PATH)
        ChDir(CDMB_PATH)

        '行替え削除
        put_sekkei_jk()
        put_keisuu_jk()

        'ファイル存在チェック
        savefile("EDT", 1, ii)
        If chk_data("EDT", "ORG") Then
            res = MsgBox("現在開いているデータが保存されていません。保存しますか？",
                                    MsgBoxStyle.OkCancel Or MsgBoxStyle.AbortRetryIgnore Or MsgBoxStyle.Information Or MsgBoxStyle.DefaultButton2, "保存確認")

            If res = vbYes Then             'はい
                If SaveFileDialog1.FileName = "無題" Then     '新規名をつけて保存へ
                    If add_save_Click() = False Then   '保存がキャンセルされたとき
                        Exit Sub
                    End If
                Else
                    save_Click()
                End If
            ElseIf (res = vbCancel) Then           'キャンセル
                Exit Sub
            End If

        End If

        ' 選択されたファイル名でフォームのタイトルを更新
        On Error GoTo 0

        ' キャプションに現在選択されているファイル名を設定
        SaveFileDialog1.FileName = filename
        CDMB_FILE = SaveFileDialog1.FileName

        With SaveFileDialog1
            p_len = Len(CDMB_FILE)
            ' Drops the last four characters, i.e. a dot plus a three-letter extension:
            ' "C:\D\case1.cdb" gives CDMB_DATA_PATH "C:\D\case1", which is what openfile receives.
            CDMB_DATA_PATH = VB.Left(SaveFileDialog1.FileName, p_len - 4)

            ' i counts the characters after the last backslash. For "C:\D\case1.cdb" it stops at
            ' 9, so Right gives "case1.cdb"; InStrRev then finds the dot at 6 and Left keeps
            ' "case1".
            For i = 0 To p_len - 1
                If Mid(CDMB_FILE, p_len - i, 1) = "\" Then
                    Exit For
                End If
            Next i
            data_namae = VB.Right(CDMB_FILE, i)
            p_len = InStrRev(data_namae, ".")
            If p_len > 0 Then
                data_namae = VB.Left(data_namae, p_len - 1)
            End If
            Me.Text = "深層混合処理3-防波堤 Ver" + SystemVer + " - " & data_namae

            ' FileName now holds only the bare name, not the untitled marker, so the next save
            ' prompt takes save_Click instead of Save As.
            SaveFileDialog1.FileName = data_namae
        End With

        openfile(CDMB_DATA_PATH)

        set_sekkei_jk()
        set_keisuu_jk()

        ChDrive(CDMB_PATH)
        ChDir(CDMB_PATH)
        '行替え削除
        put_sekkei_jk()
        put_keisuu_jk()

        ' The fresh ORG snapshot makes the just-loaded case count as unchanged for the next
        ' chk_data.
        savefile("ORG", 1, ii)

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

        ' The list is updated only after the file is loaded; cancelling the save prompt returns
        ' earlier and leaves the list untouched.
        UpdateFileMenu(filename)

        blk_check()
        Call zentai_Click()

    End Sub

    ''' <summary>
    ''' Close raises Form1_Closed, where the settings are stored and the licence is released.
    ''' </summary>
    Private Sub MenuItem_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem_Exit.Click
        Me.Close()
    End Sub


    Private Sub Txt_0102_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Txt_0350.MouseDown, Txt_0349.MouseDown, Txt_0348.MouseDown, Txt_0347.MouseDown, Txt_0346.MouseDown, Txt_0345.MouseDown, Txt_0344.MouseDown, Txt_0343.MouseDown, Txt_0342.MouseDown, Txt_0341.MouseDown, Txt_0340.MouseDown, Txt_0339.MouseDown, Txt_0338.MouseDown, Txt_0337.MouseDown, Txt_0336.MouseDown, Txt_0335.MouseDown, Txt_0334.MouseDown, Txt_0333.MouseDown, Txt_0332.MouseDown, Txt_0331.MouseDown, Txt_0856.MouseDown, Txt_0855.MouseDown, Txt_0854.MouseDown, Txt_0853.MouseDown, Txt_0852.MouseDown, Txt_0851.MouseDown, Txt_0850.MouseDown, Txt_0849.MouseDown, Txt_0848.MouseDown, Txt_0847.MouseDown, Txt_0846.MouseDown, Txt_0845.MouseDown, Txt_0844.MouseDown, Txt_0843.MouseDown, Txt_0842.MouseDown, Txt_0841.MouseDown, Txt_0840.MouseDown, Txt_0839.MouseDown, Txt_0838.MouseDown, Txt_0837.MouseDown, Txt_0836.MouseDown, Txt_0835.MouseDown, Txt_0834.MouseDown, Txt_0833.MouseDown, Txt_0832.MouseDown, Txt_0831.MouseDown, Txt_0830.MouseDown, Txt_0829.MouseDown, Txt_0828.MouseDown, Txt_0827.MouseDown, Txt_0826.MouseDown, Txt_0825.MouseDown, Txt_0824.MouseDown, Txt_0823.MouseDown, Txt_0822.MouseDown, Txt_0821.MouseDown, Txt_0820.MouseDown, Txt_0819.MouseDown, Txt_0818.MouseDown, Txt_0817.MouseDown, Txt_0816.MouseDown, Txt_0815.MouseDown, Txt_0814.MouseDown, Txt_0813.MouseDown, Txt_0812.MouseDown, Txt_0811.MouseDown, Txt_0810.MouseDown, Txt_0809.MouseDown, Txt_0808.MouseDown, Txt_0807.MouseDown, Txt_0806.MouseDown, Txt_0805.MouseDown, Txt_0804.MouseDown, Txt_0803.MouseDown, Txt_0802.MouseDown, Txt_0801.MouseDown, Txt_0101.MouseDown, Txt_0862.MouseDown, Txt_0861.MouseDown, Txt_0860.MouseDown, Txt_0859.MouseDown, Txt_0858.MouseDown, Txt_0857.MouseDown, Txt_0133.MouseDown, Txt_0132.MouseDown, Txt_0131.MouseDown, Txt_0130.MouseDown
        ' Select_Mode makes only the first mouse press after focus select all the text; later
        ' presses place the caret normally until a LostFocus handler clears the flag.
        Dim txt As TextBox = sender
        If Select_Mode = False Then
            txt.SelectAll()
            Select_Mode = True
        End If

    End Sub

    Private Sub Txt_0102_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_0350.LostFocus, Txt_0349.LostFocus, Txt_0348.LostFocus, Txt_0347.LostFocus, Txt_0346.LostFocus, Txt_0345.LostFocus, Txt_0344.LostFocus, Txt_0343.LostFocus, Txt_0342.LostFocus, Txt_0341.LostFocus, Txt_0340.LostFocus, Txt_0339.LostFocus, Txt_0338.LostFocus, Txt_0337.LostFocus, Txt_0336.LostFocus, Txt_0335.LostFocus, Txt_0334.LostFocus, Txt_0333.LostFocus, Txt_0332.LostFocus, Txt_0331.LostFocus, Txt_0856.LostFocus, Txt_0855.LostFocus, Txt_0854.LostFocus, Txt_0853.LostFocus, Txt_0852.LostFocus, Txt_0851.LostFocus, Txt_0850.LostFocus, Txt_0849.LostFocus, Txt_0848.LostFocus, Txt_0847.LostFocus, Txt_0846.LostFocus, Txt_0845.LostFocus, Txt_0844.LostFocus, Txt_0843.LostFocus, Txt_0842.LostFocus, Txt_0841.LostFocus, Txt_0840.LostFocus, Txt_0839.LostFocus, Txt_0838.LostFocus, Txt_0837.LostFocus, Txt_0836.LostFocus, Txt_0835.LostFocus, Txt_0834.LostFocus, Txt_0833.LostFocus, Txt_0832.LostFocus, Txt_0831.LostFocus, Txt_0830.LostFocus, Txt_0829.LostFocus, Txt_0828.LostFocus, Txt_0827.LostFocus, Txt_0826.LostFocus, Txt_0825.LostFocus, Txt_0824.LostFocus, Txt_0823.LostFocus, Txt_0822.LostFocus, Txt_0821.LostFocus, Txt_0820.LostFocus, Txt_0819.LostFocus, Txt_0818.LostFocus, Txt_0817.LostFocus, Txt_0816.LostFocus, Txt_0815.LostFocus, Txt_0814.LostFocus, Txt_0813.LostFocus, Txt_0812.LostFocus, Txt_0811.LostFocus, Txt_0810.LostFocus, Txt_0809.LostFocus, Txt_0808.LostFocus, Txt_0807.LostFocus, Txt_0806.LostFocus, Txt_0805.LostFocus, Txt_0804.LostFocus, Txt_0803.LostFocus, Txt_0802.LostFocus, Txt_0801.LostFocus, Txt_0862.LostFocus, Txt_0861.LostFocus, Txt_0860.LostFocus, Txt_0859.LostFocus, Txt_0858.LostFocus, Txt_0857.LostFocus
        Dim txt As TextBox = sender
        ' Val reads the leading number and ignores the rest, so "1.5m" becomes "1.500" and empty
        ' or non-numeric text becomes "0.000".
        txt.Text = Format(Val(txt.Text), "0.000")
        Select_Mode = False
    End Sub

    Private Sub Txt_0202_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_0202.LostFocus, Txt_0203.LostFocus, Txt_0204.LostFocus, Txt_0205.LostFocus
        Dim txt As TextBox = sender
        ' Two decimals for these boxes, for example 7 becomes "7.00".
        txt.Text = Format(Val(txt.Text), "0.00")
        Select_Mode = False
    End Sub

    Private Sub Txt_0105_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_0101.LostFocus
        Dim txt As TextBox = sender
        ' Txt_0101 keeps one decimal, so "12" shows as "12.0".
        txt.Text = Format(Val(txt.Text), "0.0")
        Select_Mode = False
    End Sub
    Private Sub Txt_0120_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_0133.LostFocus, Txt_0132.LostFocus, Txt_0131.LostFocus, Txt_0130.LostFocus
        Dim txt As TextBox = sender
        ' These boxes only clear the flag; their text is left as typed.
        Select_Mode = False
    End Sub

    Private Sub MenuItem_HelpV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem_HelpV.Click
        ' f is disposed explicitly because the form shown with ShowDialog stays undisposed after
        ' it closes.
        Dim f As New frmAbout
        f.ShowDialog()
        f.Dispose()

        ' The menu state is rechecked afterwards by the licence rule (frmAbout changes neither value).
        Call Sp_Pro_Menu_Check()
    End Sub

    ''' <summary>
    ''' メニューアイコン設定: ライセンスが無い (NetMode &lt; 0 又は SP_MODE &lt;= 0) 場合、安定計算のメニューと
    ''' 計算ボタンを使用不可にする。
    ''' </summary>
    Private Sub Sp_Pro_Menu_Check()
        ' Both conditions must hold: NetMode 2 with SP_MODE 0 disables the menu item and button,
        ' and a NetMode of -1 disables them whatever SP_MODE is.
        Dim licensed As Boolean = NetMode >= 0 And SP_MODE > 0
        安定計算ToolStripMenuItem.Enabled = licensed
        ToolStripButton4.Enabled = licensed
    End Sub

    Private Sub Form1_SizeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        ' The Static variable keeps the last seen WindowState across calls and starts as Normal,
        ' so this handler acts only on maximize, minimize and restore, while drag resizes go to
        ' Form1_ResizeEnd. Setting Width or Height raises SizeChanged again, but the state already
        ' matches then, so nothing repeats.
        Static preWindowState As FormWindowState

        If WindowState <> preWindowState Then
            preWindowState = WindowState
            If WindowState <> FormWindowState.Minimized Then

                If Me.Width < 800 Then
                    Me.Width = 800
                End If
                If Me.Height < 600 Then
                    Me.Height = 600
                End If

                ' Child controls follow the form with fixed margins: at 1024x768, Pic_01 becomes
                ' 996x612 and Tab_01 and Tab_08 become 1000x612; zx_bas and zy_bas take Pic_01's
                ' new size as the drawing base.
                Pic_01.Width = Me.Width - 28
                Pic_01.Height = Me.Height - 156
                zx_bas = Pic_01.Width     '描画基準_X
                zy_bas = Pic_01.Height    '描画基準_y

                Tab_01.Width = Me.Width - 24
                Tab_01.Height = Me.Height - 156
                Tab_08.Width = Me.Width - 24
                Tab_08.Height = Me.Height - 156

            End If
        End If
    End Sub

    Private Sub Form1_ResizeEnd(sender As Object, e As EventArgs) Handles Me.ResizeEnd

        ' Applies the same 800x600 minimum and margins after a drag resize ends.
        If Me.Width < 800 Then
            Me.Width = 800
        End If
        If Me.Height < 600 Then
            Me.Height = 600
        End If

        Pic_01.Width = Me.Width - 28
        Pic_01.Height = Me.Height - 156
        zx_bas = Pic_01.Width     '描画基準_X
        zy_bas = Pic_01.Height    '描画基準_y

        Tab_01.Width = Me.Width - 24
        Tab_01.Height = Me.Height - 156

        Tab_08.Width = Me.Width - 24
        Tab_08.Height = Me.Height - 156

    End Sub

    ''' <summary>
    ''' Each menu item forwards to its toolbar button with PerformClick, so both run that button's
    ''' handler.
    ''' </summary>
    Private Sub 基本条件ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 基本条件ToolStripMenuItem.Click
        Tsb_01.PerformClick()
    End Sub

    Private Sub 上部工ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 上部工ToolStripMenuItem.Click
        Tsb_02.PerformClick()
    End Sub

    Private Sub 改良体ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 改良体ToolStripMenuItem.Click
        Tsb_03.PerformClick()
    End Sub

    Private Sub 地表面ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 地表面ToolStripMenuItem.Click
        Tsb_04.PerformClick()
    End Sub

    Private Sub 支持層ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 支持層ToolStripMenuItem.Click
        Tsb_05.PerformClick()
    End Sub

    Private Sub 土圧作用ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 土圧作用ToolStripMenuItem.Click
        Tsb_06.PerformClick()
    End Sub

    Private Sub 寸法線ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 寸法線ToolStripMenuItem.Click
        Tsb_07.PerformClick()
    End Sub

    Private Sub 部分係数ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 部分係数ToolStripMenuItem.Click
        Tsb_08.PerformClick()
    End Sub

    Private Sub ToolStrip3_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs)

    End Sub

    Private Sub Opt_0201_CheckedChanged(sender As Object, e As EventArgs) Handles Opt_0201.CheckedChanged
        ' Txt_0205 is editable only while Opt_0201 is checked.
        If Opt_0201.Checked = True Then
            Txt_0205.Enabled = True
        Else
            Txt_0205.Enabled = False
        End If
    End Sub

    Private Sub Opt_0301_CheckedChanged(sender As Object, e As EventArgs) Handles Opt_0304.CheckedChanged, Opt_0303.CheckedChanged, Opt_0302.CheckedChanged, Opt_0301.CheckedChanged
        ' All four options trigger this handler, so the check reruns whenever any of them changes;
        ' Txt_0331 to Txt_0342 are locked only while Opt_0301 and Opt_0303 are both checked.
        If Opt_0301.Checked = True And Opt_0303.Checked = True Then
            Txt_0331.Enabled = False
            Txt_0332.Enabled = False
            Txt_0333.Enabled = False
            Txt_0334.Enabled = False
            Txt_0335.Enabled = False
            Txt_0336.Enabled = False
            Txt_0337.Enabled = False
            Txt_0338.Enabled = False
            Txt_0339.Enabled = False
            Txt_0340.Enabled = False
            Txt_0341.Enabled = False
            Txt_0342.Enabled = False
        Else
            Txt_0331.Enabled = True
            Txt_0332.Enabled = True
            Txt_0333.Enabled = True
            Txt_0334.Enabled = True
            Txt_0335.Enabled = True
            Txt_0336.Enabled = True
            Txt_0337.Enabled = True
            Txt_0338.Enabled = True
            Txt_0339.Enabled = True
            Txt_0340.Enabled = True
            Txt_0341.Enabled = True
            Txt_0342.Enabled = True
        End If
    End Sub

    Private Sub Gpb_0203_Enter(sender As Object, e As EventArgs) Handles Gpb_0203.Enter

    End Sub
End Class
