Imports System.Linq
Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

'テスト共通: プログラムと同じ順で Form1 を作り、非公開ハンドラーを呼ぶ
Public Module Helpers
    ' プログラムのフォルダー (CDM_DAT.CST と各EXEがある)
    Public ReadOnly ProgramDir As String = AppDomain.CurrentDomain.BaseDirectory

    ' Sub Main と同じ開始: CDMB_PATH, ChDir, SystemVer, 表示 (Load と Shown が走る)
    Public Function StartForm() As Form1
        ' The global program path and the current directory both point at the test output folder,
        ' so relative file names the form uses (such as CDM_DAT.CST) resolve there.
        CDMB_PATH = ProgramDir
        ChDir(CDMB_PATH)
        ' This value ends up in the window title: StartShowsBasicConditionsUnlicensed expects
        ' "Ver3.0.0" in Form1.Text.
        SystemVer = "3.0.0"
        Dim f As New Form1
        f.Show()
        ' Show raises Load, but work queued to the message loop (such as Shown) only runs once
        ' messages are pumped. DoEvents does that before the form is handed back, so tests see a
        ' fully started window.
        Application.DoEvents()
        Return f
    End Function

    ' 非公開メソッドを呼ぶ
    Public Function CallPrivate(ByVal target As Object, ByVal name As String, ParamArray args() As Object) As Object
        ' The flags cover public and non-public, instance and static methods. The name must match
        ' exactly one method, and args must match its parameters, as with the Integer sw, X and Y
        ' passed to kairyou_edit and sunpou_edit.
        Dim m As MethodInfo = target.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.Static Or BindingFlags.NonPublic Or BindingFlags.Public)
        Return m.Invoke(target, args)
    End Function

    ' 表示中のモーダルダイアログを探して閉じる (ShowDialog の前に予約する)
    Public Sub WhenDialogShows(Of T As Form)(ByVal act As Action(Of T))
        ' The UI timer still ticks while ShowDialog runs its modal loop. So this must be called
        ' before the call that opens the dialog, which blocks until the dialog closes. It polls
        ' every 50 ms.
        Dim tm As New Timer With {.Interval = 50}
        AddHandler tm.Tick, Sub()
                                For Each frm As Form In Application.OpenForms
                                    If TypeOf frm Is T AndAlso frm.Visible Then
                                        ' The timer is stopped and disposed before act runs, so
                                        ' act is applied to one dialog only, once.
                                        tm.Stop()
                                        tm.Dispose()
                                        act(DirectCast(frm, T))
                                        ' The loop is left right after act, because act may close
                                        ' forms and so change Application.OpenForms while it is
                                        ' being enumerated.
                                        Exit Sub
                                    End If
                                Next
                            End Sub
        tm.Start()
    End Sub

    ' 次に出るメッセージボックス (Mono では MessageBoxForm) に answer で答え、本文を texts に残す
    Public Sub WhenMessageShows(ByVal answer As DialogResult, ByVal texts As List(Of String))
        Dim tm As New Timer With {.Interval = 50}
        AddHandler tm.Tick, Sub()
                                ' Message boxes are found by the runtime's internal form type
                                ' name, taking the first visible one.
                                Dim box As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(x) x.Visible AndAlso x.GetType().Name = "MessageBoxForm")
                                If box Is Nothing Then Exit Sub
                                tm.Stop()
                                tm.Dispose()
                                ' The body text is read from the private field msgbox_text by
                                ' reflection. It is recorded before the box is answered, so the
                                ' caller's list is filled by the time the blocking call returns.
                                texts.Add(CStr(box.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(box)))
                                ' Setting DialogResult on a modal form closes it, and the waiting
                                ' call returns answer.
                                box.DialogResult = answer
                            End Sub
        tm.Start()
    End Sub

    ' 次に開くファイルダイアログ (Mono の管理フォーム) にパスを入力して確定する (Nothing なら示された名前のまま)
    Public Sub AnswerFileDialog(ByVal fullPath As String)
        Dim tm As New Timer With {.Interval = 50}
        AddHandler tm.Tick, Sub()
                                ' The file dialog is found by its type's full name containing
                                ' "DialogForm", taking the first visible one.
                                Dim dlg As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(x) x.Visible AndAlso x.GetType().FullName.Contains("DialogForm"))
                                If dlg Is Nothing Then Exit Sub
                                tm.Stop()
                                tm.Dispose()
                                ' The editable (DropDown style) combo box holds the file name.
                                ' First throws if the dialog has no such box.
                                If fullPath IsNot Nothing Then dlg.Controls.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = fullPath
                                ' Clicking the accept button confirms the dialog just as the
                                ' user's OK would.
                                dlg.AcceptButton.PerformClick()
                            End Sub
        tm.Start()
    End Sub
End Module
