' Moves the coefficient inputs between the form's text boxes and the bb_ arrays, and runs the file
' and calculation workflow around them. Each command first copies the screen into memory with
' put_sekkei_jk and put_keisuu_jk, then writes snapshots into the working folder CDMB_PATH: EDT
' holds the current input, ORG the last opened or saved state, and CAL the input used by the last
' calculation. chk_data compares two snapshots. EDT against ORG drives the save prompts, and CAL
' against EDT tells whether results shown or printed are out of date. Calculation runs a fixed
' chain of external programs one after another, then opens a result dialog chosen by cinf.kijyun.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports AECLicense2
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies the coefficient text boxes into the bb_ arrays. Index 0 takes Txt_0801–0813,
    ''' 0827–0841 and 0857–0859, and index 1 takes Txt_0814–0826, 0842–0856 and 0860–0862. Val reads
    ''' only the leading number, with "." as the decimal point, so "1.5m" gives 1.5 and blank or
    ''' non-numeric text gives 0. Every caller in this file runs it after put_sekkei_jk and before
    ''' savefile.
    ''' </summary>
    Private Sub put_keisuu_jk()
        bb_katu1(0).r = Val(Txt_0801.Text)
        bb_katu1(0).S = Val(Txt_0802.Text)
        bb_katu1(0).M = Val(Txt_0803.Text)
        bb_katu2(0).r = Val(Txt_0804.Text)
        bb_katu2(0).S = Val(Txt_0805.Text)
        bb_katu2(0).M = Val(Txt_0806.Text)
        bb_tento(0).r = Val(Txt_0807.Text)
        bb_tento(0).S = Val(Txt_0808.Text)
        bb_tento(0).M = Val(Txt_0809.Text)
        bb_katu1(1).r = Val(Txt_0814.Text)
        bb_katu1(1).S = Val(Txt_0815.Text)
        bb_katu1(1).M = Val(Txt_0816.Text)
        bb_katu2(1).r = Val(Txt_0817.Text)
        bb_katu2(1).S = Val(Txt_0818.Text)
        bb_katu2(1).M = Val(Txt_0819.Text)
        bb_tento(1).r = Val(Txt_0820.Text)
        bb_tento(1).S = Val(Txt_0821.Text)
        bb_tento(1).M = Val(Txt_0822.Text)
        bb_siji2(0).r = Val(Txt_0810.Text)
        bb_siji2(0).S = Val(Txt_0811.Text)
        bb_siji2(0).M = Val(Txt_0812.Text)
        bb_siji2(0).b = Val(Txt_0813.Text)
        bb_siji2(1).r = Val(Txt_0823.Text)
        bb_siji2(1).S = Val(Txt_0824.Text)
        bb_siji2(1).M = Val(Txt_0825.Text)
        bb_siji2(1).b = Val(Txt_0826.Text)
        ' bb_siji3 entries get only r, S and b here. bb_siji2 gets M as well as b, and the other
        ' arrays get r, S and M.
        bb_siji3(0).r = Val(Txt_0857.Text)
        bb_siji3(0).S = Val(Txt_0858.Text)
        bb_siji3(0).b = Val(Txt_0859.Text)
        bb_siji3(1).r = Val(Txt_0860.Text)
        bb_siji3(1).S = Val(Txt_0861.Text)
        bb_siji3(1).b = Val(Txt_0862.Text)
        bb_tansi(0).r = Val(Txt_0827.Text)
        bb_tansi(0).S = Val(Txt_0828.Text)
        bb_tansi(0).M = Val(Txt_0829.Text)
        bb_send1(0).r = Val(Txt_0830.Text)
        bb_send1(0).S = Val(Txt_0831.Text)
        bb_send1(0).M = Val(Txt_0832.Text)
        bb_send2(0).r = Val(Txt_0833.Text)
        bb_send2(0).S = Val(Txt_0834.Text)
        bb_send2(0).M = Val(Txt_0835.Text)
        bb_nuke(0).r = Val(Txt_0836.Text)
        bb_nuke(0).S = Val(Txt_0837.Text)
        bb_nuke(0).M = Val(Txt_0838.Text)
        bb_nork(0).r = Val(Txt_0839.Text)
        bb_nork(0).S = Val(Txt_0840.Text)
        bb_nork(0).M = Val(Txt_0841.Text)
        bb_tansi(1).r = Val(Txt_0842.Text)
        bb_tansi(1).S = Val(Txt_0843.Text)
        bb_tansi(1).M = Val(Txt_0844.Text)
        bb_send1(1).r = Val(Txt_0845.Text)
        bb_send1(1).S = Val(Txt_0846.Text)
        bb_send1(1).M = Val(Txt_0847.Text)
        bb_send2(1).r = Val(Txt_0848.Text)
        bb_send2(1).S = Val(Txt_0849.Text)
        bb_send2(1).M = Val(Txt_0850.Text)
        bb_nuke(1).r = Val(Txt_0851.Text)
        bb_nuke(1).S = Val(Txt_0852.Text)
        bb_nuke(1).M = Val(Txt_0853.Text)
        bb_nork(1).r = Val(Txt_0854.Text)
        bb_nork(1).S = Val(Txt_0855.Text)
        bb_nork(1).M = Val(Txt_0856.Text)
    End Sub

    ''' <summary>
    ''' put_keisuu_jk の逆: bb_ 配列を係数のテキストボックスに表示する。
    ''' </summary>
    Private Sub set_keisuu_jk()
        ' Each value is shown with three decimals: 2.5 becomes "2.500" and 0.12345 becomes
        ' "0.123". A value read back by put_keisuu_jk therefore keeps only those three decimals.
        Txt_0801.Text = Format(bb_katu1(0).r, "###0.000")
        Txt_0802.Text = Format(bb_katu1(0).S, "###0.000")
        Txt_0803.Text = Format(bb_katu1(0).M, "###0.000")
        Txt_0804.Text = Format(bb_katu2(0).r, "###0.000")
        Txt_0805.Text = Format(bb_katu2(0).S, "###0.000")
        Txt_0806.Text = Format(bb_katu2(0).M, "###0.000")
        Txt_0807.Text = Format(bb_tento(0).r, "###0.000")
        Txt_0808.Text = Format(bb_tento(0).S, "###0.000")
        Txt_0809.Text = Format(bb_tento(0).M, "###0.000")
        Txt_0814.Text = Format(bb_katu1(1).r, "###0.000")
        Txt_0815.Text = Format(bb_katu1(1).S, "###0.000")
        Txt_0816.Text = Format(bb_katu1(1).M, "###0.000")
        Txt_0817.Text = Format(bb_katu2(1).r, "###0.000")
        Txt_0818.Text = Format(bb_katu2(1).S, "###0.000")
        Txt_0819.Text = Format(bb_katu2(1).M, "###0.000")
        Txt_0820.Text = Format(bb_tento(1).r, "###0.000")
        Txt_0821.Text = Format(bb_tento(1).S, "###0.000")
        Txt_0822.Text = Format(bb_tento(1).M, "###0.000")
        Txt_0810.Text = Format(bb_siji2(0).r, "###0.000")
        Txt_0811.Text = Format(bb_siji2(0).S, "###0.000")
        Txt_0812.Text = Format(bb_siji2(0).M, "###0.000")
        Txt_0813.Text = Format(bb_siji2(0).b, "###0.000")
        Txt_0823.Text = Format(bb_siji2(1).r, "###0.000")
        Txt_0824.Text = Format(bb_siji2(1).S, "###0.000")
        Txt_0825.Text = Format(bb_siji2(1).M, "###0.000")
        Txt_0826.Text = Format(bb_siji2(1).b, "###0.000")
        Txt_0857.Text = Format(bb_siji3(0).r, "###0.000")
        Txt_0858.Text = Format(bb_siji3(0).S, "###0.000")
        Txt_0859.Text = Format(bb_siji3(0).b, "###0.000")
        Txt_0860.Text = Format(bb_siji3(1).r, "###0.000")
        Txt_0861.Text = Format(bb_siji3(1).S, "###0.000")
        Txt_0862.Text = Format(bb_siji3(1).b, "###0.000")
        Txt_0827.Text = Format(bb_tansi(0).r, "###0.000")
        Txt_0828.Text = Format(bb_tansi(0).S, "###0.000")
        Txt_0829.Text = Format(bb_tansi(0).M, "###0.000")
        Txt_0830.Text = Format(bb_send1(0).r, "###0.000")
        Txt_0831.Text = Format(bb_send1(0).S, "###0.000")
        Txt_0832.Text = Format(bb_send1(0).M, "###0.000")
        Txt_0833.Text = Format(bb_send2(0).r, "###0.000")
        Txt_0834.Text = Format(bb_send2(0).S, "###0.000")
        Txt_0835.Text = Format(bb_send2(0).M, "###0.000")
        Txt_0836.Text = Format(bb_nuke(0).r, "###0.000")
        Txt_0837.Text = Format(bb_nuke(0).S, "###0.000")
        Txt_0838.Text = Format(bb_nuke(0).M, "###0.000")
        Txt_0839.Text = Format(bb_nork(0).r, "###0.000")
        Txt_0840.Text = Format(bb_nork(0).S, "###0.000")
        Txt_0841.Text = Format(bb_nork(0).M, "###0.000")
        Txt_0842.Text = Format(bb_tansi(1).r, "###0.000")
        Txt_0843.Text = Format(bb_tansi(1).S, "###0.000")
        Txt_0844.Text = Format(bb_tansi(1).M, "###0.000")
        Txt_0845.Text = Format(bb_send1(1).r, "###0.000")
        Txt_0846.Text = Format(bb_send1(1).S, "###0.000")
        Txt_0847.Text = Format(bb_send1(1).M, "###0.000")
        Txt_0848.Text = Format(bb_send2(1).r, "###0.000")
        Txt_0849.Text = Format(bb_send2(1).S, "###0.000")
        Txt_0850.Text = Format(bb_send2(1).M, "###0.000")
        Txt_0851.Text = Format(bb_nuke(1).r, "###0.000")
        Txt_0852.Text = Format(bb_nuke(1).S, "###0.000")
        Txt_0853.Text = Format(bb_nuke(1).M, "###0.000")
        Txt_0854.Text = Format(bb_nork(1).r, "###0.000")
        Txt_0855.Text = Format(bb_nork(1).S, "###0.000")
        Txt_0856.Text = Format(bb_nork(1).M, "###0.000")
    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        ' The dialog is disposed explicitly because a form shown with ShowDialog is not disposed
        ' when it closes.
        Dim ipt As New Dialog9
        ipt.ShowDialog()
        ipt.Dispose()
    End Sub

    ''' <summary>
    ''' Shows the last calculation's results, but only when a result file exists and the input has
    ''' not changed since that calculation.
    ''' </summary>
    Private Sub 結果ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 結果ToolStripMenuItem.Click
        Dim rslt As DialogResult
        Dim o_opt As Integer
        ' Snapshot and result files are addressed by bare name, so the current directory must be
        ' CDMB_PATH first. ChDrive is needed because ChDir does not change the current drive.
        ChDrive(CDMB_PATH)
        ChDir(CDMB_PATH)
        put_sekkei_jk()
        put_keisuu_jk()

        ' Writes the screen to EDT so that chk_data below compares the current input with the CAL
        ' snapshot.
        savefile("EDT", 1, o_opt)
        '結果ファイルＣＡＬ＿ＡＮＺのチェック
        If Dir("CAL_ANZ.DAT") = "" Then
            ' CAL_ANZ.DAT is deleted by cal_Click before each run and by open_Click, so after
            ' opening a file nothing is shown until a new calculation produces it.
            rslt = MsgBox("未計算の為、表示する結果はありません。", MsgBoxStyle.Information, "結果表示")
            Exit Sub
        End If
        'データ更新チェック
        If chk_data("CAL", "EDT") = True Then
            rslt = MsgBox("前回の計算よりデータが更新されています。" + vbCrLf + "未計算の為、表示する結果はありません。", MsgBoxStyle.Information, "結果表示")
            Exit Sub
        End If

        ' A kijyun of 0 shows the results in Dialog10, and any other value uses Dialog11.
        If cinf.kijyun = 0 Then
            Dim viewform As New Dialog10
            viewform.ShowDialog()
            viewform.Dispose()
        Else
            Dim viewform As New Dialog11
            viewform.ShowDialog()
            viewform.Dispose()
        End If
    End Sub

    Private Sub Pic_01_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pic_01.Click

    End Sub

    Private Sub TabPage3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage3.Click

    End Sub

    ''' <summary>
    ''' Runs the whole calculation: it offers to save unsaved edits, snapshots the input as CAL,
    ''' deletes earlier outputs, runs the external programs in a fixed order and shows the results.
    ''' A program ending with a non-zero code stops the chain with a message naming that step, so
    ''' later programs never run after a failed one.
    ''' </summary>
    Private Sub cal_Click()
        Dim rslt As DialogResult
        Dim o_opt As Integer
        ChDrive(CDMB_PATH)
        ChDir(CDMB_PATH)

        put_sekkei_jk()
        put_keisuu_jk()
        savefile("EDT", 1, o_opt)

        'ORG→EDT更新チェック
        If chk_data("EDT", "ORG") Then
            ' Yes saves, using Save As while the name is still the untitled placeholder, and
            ' abandons the calculation if that save fails or is cancelled. No calculates without
            ' saving, and Cancel ends without calculating.
            rslt = MsgBox("検討条件が更新されています。保存しますか？", MsgBoxStyle.Information + MsgBoxStyle.YesNoCancel + MsgBoxStyle.DefaultButton2, "保存確認")
            If rslt = DialogResult.Yes Then
                If SaveFileDialog1.FileName = "無題" Then
                    If add_save_Click() = False Then Exit Sub
                Else
                    If save_Click() = False Then Exit Sub
                End If
            ElseIf rslt = DialogResult.Cancel Then
                GoTo process_end
            End If
        End If


        ' The CAL snapshot records the input this run uses; the results and print commands later
        ' compare it against EDT. A negative o_opt from savefile ends the command before anything
        ' is deleted or started.
        savefile("CAL", 1, o_opt)
        If o_opt < 0 Then GoTo process_end

        '2.PDT削除
        If Dir("*.PDT") <> "" Then Kill("*.PDT")
        '3.CAL_AN?.DAT
        If Dir("CAL_AN?.DAT") <> "" Then Kill("CAL_AN?.DAT")
        '4.CAL＿HEN.DAT
        If Dir("CAL_HEN.DAT") <> "" Then Kill("CAL_HEN.DAT")
        '5.DAT_*.DAT 
        If Dir("DAT_*.DAT") <> "" Then Kill("DAT_*.DAT")


        ' The old *.PDT, CAL_AN?.DAT, CAL_HEN.DAT and DAT_*.DAT files were removed above, so
        ' outputs of a previous run cannot be shown for this one. Each Kill is guarded by Dir
        ' because Kill raises an error when no file matches.
        Dim ppp As Process

        ' Disabling the form keeps other commands from starting while the programs run. Each
        ' failure branch and the success path below re-enable it.
        Me.Enabled = False

        ' 重力式3テータファイルの作成
        ppp = Process.Start("PRN_SJK.EXE")
        ' Blocks this thread until the program exits, checking HasExited between 10 ms waits.
        Do
            If ppp.HasExited Then
                Exit Do
            End If
            ppp.WaitForExit(10)
        Loop
        ' ExitCode is read before Close because Close releases the process handle, after which
        ' ExitCode can no longer be read.
        Dim sjkCode As Integer = ppp.ExitCode
        ppp.Close()
        ppp.Dispose()

        ' Only 0 counts as success. Any other code shows the step's error, re-enables the form and
        ' returns, skipping the drawing, wall weight, earth pressure and stability programs that
        ' follow.
        Select Case (sjkCode)
            Case 0
            Case Else
                Dim msg As String
                msg = "設計条件(帳票)で異常終了しました。"
                MsgBox(msg, MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "エラー")
                Me.Enabled = True
                Me.Select()
                Exit Sub
        End Select

        ' 検討条件図
        ppp = Process.Start("PRN_KJZ.EXE")
        ' The same wait, read-code, release and check pattern repeats for each later program, and
        ' each one starts only after the previous one ended with 0.
        Do
            If ppp.HasExited Then
                Exit Do
            End If
            ppp.WaitForExit(10)
        Loop
        Dim kjzCode As Integer = ppp.ExitCode
        ppp.Close()
        ppp.Dispose()
        Select Case (kjzCode)
            Case 0
            Case Else
                MsgBox("検討条件図(帳票)で異常終了しました。", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "エラー")
                Me.Enabled = True
                Me.Select()
                Exit Sub
        End Select

        ' 壁体重量(計算)
        ppp = Process.Start("CAL_BLK.EXE")
        Do
            If ppp.HasExited Then
                Exit Do
            End If
            ppp.WaitForExit(10)
        Loop
        Dim calBlkCode As Integer = ppp.ExitCode
        ppp.Close()
        ppp.Dispose()
        Select Case (calBlkCode)
            Case 0
            Case Else
                MsgBox("壁体重量(計算)で異常終了しました。", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "エラー")
                Me.Enabled = True
                Me.Select()
                Exit Sub
        End Select

        ' 壁体重量(帳票)
        ppp = Process.Start("PRN_BLK.EXE")
        Do
            If ppp.HasExited Then
                Exit Do
            End If
            ppp.WaitForExit(10)
        Loop
        Dim prnBlkCode As Integer = ppp.ExitCode
        ppp.Close()
        ppp.Dispose()
        Select Case (prnBlkCode)
            Case 0
            Case Else
                MsgBox("壁体重量(帳票)で異常終了しました。", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "エラー")
                Me.Enabled = True
                Me.Select()
                Exit Sub
        End Select

        ' 土圧(計算)
        ppp = Process.Start("CAL_DAT.EXE")
        Do
            If ppp.HasExited Then
                Exit Do
            End If
            ppp.WaitForExit(10)
        Loop
        Dim calDatCode As Integer = ppp.ExitCode
        ppp.Close()
        ppp.Dispose()
        Select Case (calDatCode)
            Case 0
            Case Else
                MsgBox("土圧(計算)で異常終了しました。", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "エラー")
                Me.Enabled = True
                Me.Select()
                Exit Sub
        End Select

        ' 土圧(帳票)
        ppp = Process.Start("PRN_DAT.EXE")
        Do
            If ppp.HasExited Then
                Exit Do
            End If
            ppp.WaitForExit(10)
        Loop
        Dim prnDatCode As Integer = ppp.ExitCode
        ppp.Close()
        ppp.Dispose()
        Select Case (prnDatCode)
            Case 0
            Case Else
                MsgBox("土圧(帳票)で異常終了しました。", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "エラー")
                Me.Enabled = True
                Me.Select()
                Exit Sub
        End Select

        ' 外部安定検討
        ppp = Process.Start("CAL_GAI.EXE")
        Do
            If ppp.HasExited Then
                Exit Do
            End If
            ppp.WaitForExit(10)
        Loop
        Dim calGaiCode As Integer = ppp.ExitCode
        ppp.Close()
        ppp.Dispose()
        Select Case (calGaiCode)
            Case 0
            Case Else
                MsgBox("外部安定検討で異常終了しました。", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "エラー")
                Me.Enabled = True
                Me.Select()
                Exit Sub
        End Select

        ' 内部安定検討
        ppp = Process.Start("CAL_NAI.EXE")
        Do
            If ppp.HasExited Then
                Exit Do
            End If
            ppp.WaitForExit(10)
        Loop
        Dim calNaiCode As Integer = ppp.ExitCode
        ppp.Close()
        ppp.Dispose()
        Select Case (calNaiCode)
            Case 0
            Case Else
                MsgBox("内部安定検討で異常終了しました。", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "エラー")
                Me.Enabled = True
                Me.Select()
                Exit Sub
        End Select

        ' Reached only when every program returned 0.
        Me.Enabled = True
        Me.Select()

        '結果ファイルＣＡＬ＿ＡＮＺのチェック
        If Dir("CAL_ANZ.DAT") = "" Then
            ' Even after a clean run, results are shown only if CAL_ANZ.DAT now exists.
            rslt = MsgBox("未計算の為、表示する結果はありません。", MsgBoxStyle.Information, "結果表示")
            Exit Sub
        End If

        If cinf.kijyun = 0 Then
            Dim viewform As New Dialog10
            viewform.ShowDialog()
            viewform.Dispose()
        Else
            Dim viewform As New Dialog11
            viewform.ShowDialog()
            viewform.Dispose()
        End If

' Reached by Cancel on the save prompt or a negative savefile status, before the form was disabled
' or any file deleted.
process_end:
        Exit Sub

    End Sub

    ''' <summary>
    ''' Save As: returns True on success, and False when the dialog is cancelled or any runtime
    ''' error occurs from the dialog onward. Callers use False to abandon calculating, opening or
    ''' closing.
    ''' </summary>
    Private Function add_save_Click() As Boolean
        Dim opt_md As Integer
        add_save_Click = True

        put_sekkei_jk()
        put_keisuu_jk()

        On Error GoTo err_sv
        '「名前を付けて保存」のダイアログを表示するようにする
        SaveFileDialog1.Filter = "ﾃﾞｰﾀ ﾌｧｲﾙ (*.bsj)|*.bsj"
        SaveFileDialog1.Title = "保存先のファイルを選択してください"

        ' A name restored by open_Click has no extension, so ".bsj" is added back. A name left by
        ' an earlier Save As already ends in ".bsj" and is kept.
        If SaveFileDialog1.FileName <> "無題" And LCase(VB.Right(SaveFileDialog1.FileName, 4)) <> ".bsj" Then
            SaveFileDialog1.FileName = SaveFileDialog1.FileName + ".bsj"
        End If
        SaveFileDialog1.InitialDirectory = CDMB_OPEN_PATH
        If SaveFileDialog1.ShowDialog() = DialogResult.Cancel Then
            add_save_Click = False
            Exit Function
        End If

        Dim SaveNameStr As String
        Dim wchar As String
        Dim lngart As Int32
        Dim I As Int32

        ' CDMB_FILE keeps the full chosen path, and CDMB_DATA_PATH drops its last four characters,
        ' so "D:\work\pier.bsj" gives "D:\work\pier", which savefile then receives.
        CDMB_FILE = SaveFileDialog1.FileName

        lngart = Len(CDMB_FILE)
        CDMB_DATA_PATH = VB.Left(SaveFileDialog1.FileName, lngart - 4)

        For I = 0 To lngart - 1
            wchar = Mid(CDMB_FILE, lngart - I, 1)
            If "\" = wchar Then
                Exit For
            End If
        Next
        SaveNameStr = VB.Right(CDMB_FILE, I)

        ' Everything from the last "." on is dropped, so "pier.bsj" becomes "pier" for the title
        ' bar and cinf.df.
        lngart = InStrRev(SaveNameStr, ".")
        If lngart > 0 Then SaveNameStr = VB.Left(SaveNameStr, lngart - 1)
        Me.Text = "深層混合処理3-防波堤" + " Ver" + SystemVer + " - " + SaveNameStr
        cinf.df = SaveNameStr      'データファイル名の編集

        ' Writes the data file, then returns to the working folder and rewrites ORG. The
        ' just-saved state becomes the baseline, so chk_data("EDT", "ORG") reports no change until
        ' the next edit.
        savefile(CDMB_DATA_PATH, 0, opt_md)
        ChDrive(CDMB_PATH)
        ChDir(CDMB_PATH)
        savefile("ORG", 1, opt_md)
        ' UpdateFileMenu receives the full path, including ".bsj".
        UpdateFileMenu(SaveFileDialog1.FileName)
        Exit Function

err_sv:
        add_save_Click = False
        Exit Function

    End Function

    ''' <summary>
    ''' Plain Save: while the name is still the untitled placeholder, it hands over to
    ''' add_save_Click and returns that result. Otherwise it writes to the remembered CDMB_DATA_PATH
    ''' without a dialog, refreshes ORG and returns True.
    ''' </summary>
    Private Function save_Click() As Boolean
        Dim opt_md As Integer

        save_Click = True

        put_sekkei_jk()
        put_keisuu_jk()
        If SaveFileDialog1.FileName = "無題" Then
            If add_save_Click() = False Then save_Click = False
        Else
            savefile(CDMB_DATA_PATH, 0, opt_md)
            ChDrive(CDMB_PATH)
            ChDir(CDMB_PATH)
            savefile("ORG", 1, opt_md)
        End If
    End Function

    Private Sub 実行ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 実行ToolStripMenuItem.Click
        cal_Click()
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        cal_Click()
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        printout_Click()
    End Sub

    Private Sub MenuItem_Print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem_Print.Click
        printout_Click()
    End Sub

    ''' <summary>
    ''' Prints with the same staleness check as the results command, except that changed input only
    ''' produces a warning and the earlier results are still printed.
    ''' </summary>
    Private Sub printout_Click()
        Dim rslt As DialogResult
        Dim o_opt As Integer
        ChDrive(CDMB_PATH)
        ChDir(CDMB_PATH)

        put_sekkei_jk()
        put_keisuu_jk()

        savefile("EDT", 1, o_opt)
        '結果ファイルＣＡＬ＿ＡＮＺのチェック
        If Dir("CAL_ANZ.DAT") = "" Then
            rslt = MsgBox("未計算の為、印刷する帳票はありません。", MsgBoxStyle.Information, "帳票印刷")
            Exit Sub
        End If
        If chk_data("CAL", "EDT") Then
            rslt = MsgBox("前回の計算よりデータが更新されています。" + vbCrLf + "前回の計算結果の印刷を行います。", MsgBoxStyle.Information, "帳票印刷")
        End If

        Dim ppp As Process

        Me.Enabled = False

        ' Starts the report viewer with /PDTOPEN and waits for it in the same way as the
        ' calculation programs.
        ppp = Process.Start("VIEWAEC2007.EXE", "/PDTOPEN")
        Do
            If ppp.HasExited Then
                Exit Do
            End If
            ppp.WaitForExit(10)
        Loop
        Dim viewCode As Integer = ppp.ExitCode
        ppp.Close()
        ppp.Dispose()

        ' Only exit code 1 shows the print error; any other code, 0 included, ends normally.
        Select Case (viewCode)
            Case 1
                MsgBox("帳票印刷で異常終了しました。", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "エラー")
                Me.Enabled = True
                Me.Select()
                Exit Sub
        End Select

        Me.Enabled = True
        Exit Sub

    End Sub

    Private Sub MenuItem_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem_Save.Click
        save_Click()
    End Sub

    Private Sub MenuItem_SaveAs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem_SaveAs.Click
        add_save_Click()
    End Sub

    Private Sub MenuItem_Open_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem_Open.Click
        ' Runs whether or not open_Click actually loaded a file, so the toolbar action and tab
        ' switch also happen after Cancel.
        open_Click()
        Tsb_01.PerformClick()
        Tab_01.SelectedTab = Tab_P000
    End Sub

    ''' <summary>
    ''' Opens a .bsj file or imports a .cj3 file. When SP_MODE is not -1, the current input goes to
    ''' EDT and, if it differs from ORG, the user may save first or cancel the open.
    ''' </summary>
    Private Sub open_Click()
        Dim I, opt_md As Integer

        ChDrive(CDMB_PATH)
        ChDir(CDMB_PATH)

        If SP_MODE <> -1 Then
            put_sekkei_jk()
            put_keisuu_jk()
            savefile("EDT", 1, opt_md)
            If chk_data("EDT", "ORG") = True Then
                Dim rslt As DialogResult
                rslt = MsgBox("現在開いているデータが保存されていません。保存しますか？", MsgBoxStyle.Information + MsgBoxStyle.YesNoCancel + MsgBoxStyle.DefaultButton2, "保存確認")
                If rslt = DialogResult.Yes Then
                    If SaveFileDialog1.FileName = "無題" Then
                        If add_save_Click() = False Then Exit Sub
                    Else
                        save_Click()
                    End If
                ElseIf rslt = DialogResult.Cancel Then
                    Exit Sub
                End If
            End If

        End If

        ' This handler covers only the dialog setup and display, where an error silently ends the
        ' open. After On Error GoTo 0, errors while reading the file reach the caller.
        On Error GoTo err_op_end
        'ファイル・オープンのダイアログを表示
        OpenFileDialog1.Filter = "ﾃﾞｰﾀ ﾌｧｲﾙ (*.bsj)|*.bsj;*.BSJ|重力式防波堤6ﾃﾞｰﾀ ﾌｧｲﾙ (*.cj3)|*.cj3"
        ' The dialog always starts from the untitled placeholder name, whatever file was open
        ' before.
        OpenFileDialog1.FileName = "無題"
        OpenFileDialog1.InitialDirectory = CDMB_OPEN_PATH
        If OpenFileDialog1.ShowDialog() = DialogResult.Cancel Then Exit Sub

        On Error GoTo 0

        CDMB_FILE = OpenFileDialog1.FileName
        Dim wchar As String
        Dim lngart As Int32
        lngart = Len(CDMB_FILE)
        ' As in add_save_Click, the path minus its last four characters is kept, so
        ' "D:\work\old.cj3" gives "D:\work\old". The extension is the last three characters,
        ' compared case-insensitively.
        CDMB_DATA_PATH = VB.Left(OpenFileDialog1.FileName, lngart - 4)

        Dim FileExten As String
        FileExten = VB.Right(OpenFileDialog1.FileName, 3)

        Dim SaveNameStr As String
        For I = 0 To lngart - 1
            wchar = Mid(CDMB_FILE, lngart - I, 1)
            If "\" = wchar Then Exit For
        Next
        SaveNameStr = VB.Right(CDMB_FILE, I)
        lngart = InStrRev(SaveNameStr, ".")
        If lngart > 0 Then SaveNameStr = VB.Left(SaveNameStr, lngart - 1)
        Me.Text = "深層混合処理3-防波堤" + " Ver" + SystemVer + " - " + SaveNameStr
        ' SaveFileDialog1 gets the bare name without an extension. add_save_Click then adds ".bsj"
        ' back, and save_Click, seeing a name other than the placeholder, writes to CDMB_DATA_PATH
        ' without asking.
        SaveFileDialog1.FileName = SaveNameStr

        'データ読み込み
        If LCase(FileExten) = "bsj" Then
            openfile(CDMB_DATA_PATH)
        ElseIf LCase(FileExten) = "cj3" Then
            ' For .cj3 files, input_data runs before OpenDataFile_CJ3 reads the file.
            input_data()
            OpenDataFile_CJ3(CDMB_DATA_PATH)
            OpenFileDialog1.FileName = SaveNameStr
        Else
            ' Any other extension is reported and nothing is loaded.
            MsgBox("ファイルオープンエラー", vbCritical, "エラー")
            Exit Sub
        End If

        ' The loaded data is shown in the text boxes and then read back before ORG is written. ORG
        ' thus matches the screen after set_keisuu_jk's three-decimal rounding, so a freshly
        ' opened file does not appear modified.
        set_sekkei_jk()
        set_keisuu_jk()

        ChDrive(CDMB_PATH)
        ChDir(CDMB_PATH)
        put_sekkei_jk()
        put_keisuu_jk()
        ' Outputs of the previous calculation are deleted next, so results of the earlier file
        ' cannot be shown or printed for this one.
        savefile("ORG", 1, opt_md)

        '2.PDT削除
        If Dir("*.PDT") <> "" Then Kill("*.PDT")
        '3.CAL_AN?.DAT
        If Dir("CAL_AN?.DAT") <> "" Then Kill("CAL_AN?.DAT")
        '4.CAL＿HEN.DAT
        If Dir("CAL_HEN.DAT") <> "" Then Kill("CAL_HEN.DAT")
        '5.DAT_*.DAT 
        If Dir("DAT_*.DAT") <> "" Then Kill("DAT_*.DAT")

        ' Only .bsj files go into the recent-file menu; an imported .cj3 does not.
        If LCase(FileExten) = "bsj" Then
            UpdateFileMenu(OpenFileDialog1.FileName)
        End If

        ' blk_check runs here and again inside zentai_Click.
        blk_check()
        '壁体配置図の描画
        zentai_Click()
        Exit Sub
err_op_end:
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        open_Click()
        Tsb_01.PerformClick()
        Tab_01.SelectedTab = Tab_P000
    End Sub

    ''' <summary>
    ''' Redraws the layout directly into Pic_01's image, so Pic_01.Image must already hold a bitmap.
    ''' The Graphics object is disposed after myPainting finishes.
    ''' </summary>
    Private Sub zentai_Click()

        Dim graph As System.Drawing.Graphics
        blk_check()
        graph = Graphics.FromImage(Pic_01.Image)
        myPainting(graph)
        graph.Dispose()
    End Sub

    ''' <summary>
    ''' When AUTO_SW is set or SP_MODE is -1, the form closes without any check. Otherwise Cancel,
    ''' or a Save As that fails or is cancelled, sets e.Cancel so the form stays open. Yes with a
    ''' named file saves and closes, and No closes without saving.
    ''' </summary>
    Private Sub Form1_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Dim ret_gl As DialogResult
        Dim o_opt As Integer
        If AUTO_SW Then Exit Sub
        If SP_MODE <> -1 Then
            ChDrive(CDMB_PATH)
            ChDir(CDMB_PATH)

            put_sekkei_jk()
            put_keisuu_jk()
            savefile("EDT", 1, o_opt)
            'ORG→EDT更新チェック
            If chk_data("EDT", "ORG") Then
                ret_gl = MsgBox("検討条件が更新されています。保存しますか？", MsgBoxStyle.Information + MsgBoxStyle.YesNoCancel + MsgBoxStyle.DefaultButton2, "保存確認")
                If ret_gl = DialogResult.Yes Then
                    If SaveFileDialog1.FileName = "無題" Then
                        If add_save_Click() = False Then
                            e.Cancel = True
                            Exit Sub
                        End If
                    Else
                        save_Click()
                        Exit Sub
                    End If
                ElseIf ret_gl = DialogResult.Cancel Then
                    e.Cancel = True
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Flips g_VerCheckFlag and mirrors it in the menu item's check mark.
    ''' </summary>
    Private Sub MenuItem_NewVer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem_NewVer.Click
        If g_VerCheckFlag Then
            g_VerCheckFlag = False
        Else
            g_VerCheckFlag = True
        End If
        MenuItem_NewVer.Checked = g_VerCheckFlag
    End Sub

End Class
