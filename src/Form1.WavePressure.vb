' Moves the values of one set of text boxes to and from the shared arrays csin and nami. Their
' first index is the page of Tab_0101, and their second holds two slot pairs: 0 and 1 while
' Opt_0305 is checked, 2 and 3 otherwise. Leaving a page writes the boxes into that page's slots,
' and entering a page reads the new page's slots back and relabels the boxes for the active mode.
' A click on either option button saves under the old mode before loading the new one. Selecting
' the third page of Tab_01 copies four captions into Tab_0101.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナーで必要です。

    Private Sub Tab_0101_Deselected(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlEventArgs) Handles Tab_0101.Deselected
        Dim i As Integer
        Dim j As Integer
        ' Deselected fires before Selected on a page change, so this index is the page being left,
        ' and its values are stored before the next page's values overwrite the boxes.
        i = e.TabPageIndex
        If Opt_0305.Checked Then
            j = 0
        Else
            j = 2
        End If
        ' The upper boxes (0343, 0345, 0347) go to slot j and the lower ones (0344, 0346, 0348) to
        ' slot j+1; e.g. page 1 with Opt_0305 unchecked writes csin(1,2) and csin(1,3).
        csin(i, j + 0).hanryoku = Val(Txt_0343.Text)
        csin(i, j + 0).haba = Val(Txt_0345.Text)
        ' bunsan is kept 30 below what is typed and shown 30 above it on loading, so a typed 45 is
        ' stored as 15; an empty or non-numeric box gives Val 0 and is stored as -30.
        csin(i, j + 0).bunsan = Val(Txt_0347.Text) - 30
        csin(i, j + 1).hanryoku = Val(Txt_0344.Text)
        csin(i, j + 1).haba = Val(Txt_0346.Text)
        csin(i, j + 1).bunsan = Val(Txt_0348.Text) - 30
        ' Only the first mode has the youatu, yx, e_haatu and e_hx boxes; the second mode reuses
        ' 0331, 0335, 0336 and 0340 for dousui(0) and dy(0), and only element 0 of these arrays is
        ' read or written here.
        If j = 0 Then
            nami(i, j + 0).haatu(0) = Val(Txt_0331.Text)
            nami(i, j + 0).hy(0) = Val(Txt_0335.Text)
            nami(i, j + 0).youatu = Val(Txt_0339.Text)
            nami(i, j + 0).yx = Val(Txt_0332.Text)
            nami(i, j + 1).haatu(0) = Val(Txt_0336.Text)
            nami(i, j + 1).hy(0) = Val(Txt_0340.Text)
            nami(i, j + 1).youatu = Val(Txt_0333.Text)
            nami(i, j + 1).yx = Val(Txt_0337.Text)
            nami(i, j + 0).e_haatu = Val(Txt_0349.Text)
            nami(i, j + 0).e_hx = Val(Txt_0350.Text)
        Else
            nami(i, j + 0).dousui(0) = Val(Txt_0331.Text)
            nami(i, j + 0).dy(0) = Val(Txt_0335.Text)
            nami(i, j + 1).dousui(0) = Val(Txt_0336.Text)
            nami(i, j + 1).dy(0) = Val(Txt_0340.Text)
        End If


    End Sub

    Private Sub Tab_0101_Selected(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlEventArgs) Handles Tab_0101.Selected
        Dim i As Integer
        Dim j As Integer
        i = e.TabPageIndex
        If Opt_0305.Checked Then
            j = 0
        Else
            j = 2
        End If
        ' The "###0.000" format always gives three decimals and at least one integer digit, so 2.5
        ' shows as 2.500; adding 30 undoes the offset applied when saving.
        Txt_0343.Text = Format(csin(i, j + 0).hanryoku, "###0.000")
        Txt_0345.Text = Format(csin(i, j + 0).haba, "###0.000")
        Txt_0347.Text = Format(csin(i, j + 0).bunsan + 30, "###0.000")
        Txt_0344.Text = Format(csin(i, j + 1).hanryoku, "###0.000")
        Txt_0346.Text = Format(csin(i, j + 1).haba, "###0.000")
        Txt_0348.Text = Format(csin(i, j + 1).bunsan + 30, "###0.000")
        If j = 0 Then
            Txt_0331.Text = Format(nami(i, j + 0).haatu(0), "###0.000")
            Txt_0335.Text = Format(nami(i, j + 0).hy(0), "###0.000")
            Txt_0339.Text = Format(nami(i, j + 0).youatu, "###0.000")
            Txt_0332.Text = Format(nami(i, j + 0).yx, "###0.000")
            Txt_0336.Text = Format(nami(i, j + 1).haatu(0), "###0.000")
            Txt_0340.Text = Format(nami(i, j + 1).hy(0), "###0.000")
            Txt_0333.Text = Format(nami(i, j + 1).youatu, "###0.000")
            Txt_0337.Text = Format(nami(i, j + 1).yx, "###0.000")

            Txt_0349.Text = Format(nami(i, j + 0).e_haatu, "###0.000")
            Txt_0350.Text = Format(nami(i, j + 0).e_hx, "###0.000")

            Lbl_0302.Text = "波山"
            Lbl_0303.Text = "波谷"
            Lbl_0304.Text = "波山"
            Lbl_0305.Text = "波谷"
            Lbl_0307.Text = "波圧合力(kN/m)"
            ' Assigning 1 or 0 to Visible converts to True or False, showing or hiding Lbl_0308,
            ' Lbl_0309 and the six boxes used only in the first mode.
            Lbl_0308.Visible = 1
            Lbl_0309.Visible = 1
            Txt_0339.Visible = 1
            Txt_0332.Visible = 1
            Txt_0333.Visible = 1
            Txt_0337.Visible = 1
            Txt_0349.Visible = 1
            Txt_0350.Visible = 1
        Else
            Txt_0331.Text = Format(nami(i, j + 0).dousui(0), "###0.000")
            Txt_0335.Text = Format(nami(i, j + 0).dy(0), "###0.000")

            ' The boxes with no second-mode value are set to 0.000 as well as hidden, and no save
            ' reads them while this mode is active.
            Txt_0339.Text = "0.000"
            Txt_0332.Text = "0.000"

            Txt_0336.Text = Format(nami(i, j + 1).dousui(0), "###0.000")
            Txt_0340.Text = Format(nami(i, j + 1).dy(0), "###0.000")

            Txt_0333.Text = "0.000"
            Txt_0337.Text = "0.000"

            Txt_0349.Text = "0.000"
            Txt_0350.Text = "0.000"


            Lbl_0302.Text = "港外"
            Lbl_0303.Text = "港内"
            Lbl_0304.Text = "港外"
            Lbl_0305.Text = "港内"
            Lbl_0307.Text = "動水圧合力(kN/m)"
            Lbl_0308.Visible = 0
            Lbl_0309.Visible = 0
            Txt_0339.Visible = 0
            Txt_0332.Visible = 0
            Txt_0333.Visible = 0
            Txt_0337.Visible = 0
            Txt_0349.Visible = 0
            Txt_0350.Visible = 0

        End If
    End Sub

    Private Sub Opt_0305_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Opt_0305.CheckedChanged

    End Sub

    ''' <summary>
    ''' Runs for both option buttons. By the time Click fires the radio button's Checked state
    ''' already shows the new mode, so the values on screen belong to the other mode. A click on
    ''' the option already chosen leaves the boxes and both modes' values as they are; Lbl_0307
    ''' names the mode that the boxes hold.
    ''' </summary>
    Private Sub Opt_0305_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Opt_0305.Click, Opt_0306.Click

        Dim i As Integer, j As Integer

        ' The left side is True exactly when the boxes hold the first mode; e.g. after Opt_0306 is
        ' clicked it is True against a False Checked, so the values are moved.
        If (Lbl_0307.Text = "波圧合力(kN/m)") = Opt_0305.Checked Then Exit Sub

        '制振目標入力の配列番号を求める
        i = Tab_0101.SelectedIndex

        '現在入力されている値を退避
        If Opt_0305.Checked = True Then
            ' The direction is the reverse of Tab_0101_Deselected: if Opt_0305 has just become
            ' checked, the boxes still show slots 2 and 3, so they are saved there before slots 0
            ' and 1 are loaded.
            j = 2
        Else
            j = 0
        End If
        csin(i, j + 0).hanryoku = Val(Txt_0343.Text)
        csin(i, j + 0).haba = Val(Txt_0345.Text)
        csin(i, j + 0).bunsan = Val(Txt_0347.Text) - 30
        csin(i, j + 1).hanryoku = Val(Txt_0344.Text)
        csin(i, j + 1).haba = Val(Txt_0346.Text)
        csin(i, j + 1).bunsan = Val(Txt_0348.Text) - 30
        If j = 0 Then
            nami(i, j + 0).haatu(0) = Val(Txt_0331.Text)
            nami(i, j + 0).hy(0) = Val(Txt_0335.Text)
            nami(i, j + 0).youatu = Val(Txt_0339.Text)
            nami(i, j + 0).yx = Val(Txt_0332.Text)
            nami(i, j + 1).haatu(0) = Val(Txt_0336.Text)
            nami(i, j + 1).hy(0) = Val(Txt_0340.Text)
            nami(i, j + 1).youatu = Val(Txt_0333.Text)
            nami(i, j + 1).yx = Val(Txt_0337.Text)
            nami(i, j + 0).e_haatu = Val(Txt_0349.Text)
            nami(i, j + 0).e_hx = Val(Txt_0350.Text)
        Else
            nami(i, j + 0).dousui(0) = Val(Txt_0331.Text)
            nami(i, j + 0).dy(0) = Val(Txt_0335.Text)
            nami(i, j + 1).dousui(0) = Val(Txt_0336.Text)
            nami(i, j + 1).dy(0) = Val(Txt_0340.Text)
        End If

        ' j now follows the new state, as in Tab_0101_Selected, and the boxes are refilled and
        ' relabelled from that mode's slots.
        If Opt_0305.Checked = True Then
            j = 0
        Else
            j = 2
        End If
        Txt_0343.Text = Format(csin(i, j + 0).hanryoku, "###0.000")
        Txt_0345.Text = Format(csin(i, j + 0).haba, "###0.000")
        Txt_0347.Text = Format(csin(i, j + 0).bunsan + 30, "###0.000")
        Txt_0344.Text = Format(csin(i, j + 1).hanryoku, "###0.000")
        Txt_0346.Text = Format(csin(i, j + 1).haba, "###0.000")
        Txt_0348.Text = Format(csin(i, j + 1).bunsan + 30, "###0.000")
        If j = 0 Then
            Txt_0331.Text = Format(nami(i, j + 0).haatu(0), "###0.000")
            Txt_0335.Text = Format(nami(i, j + 0).hy(0), "###0.000")
            Txt_0339.Text = Format(nami(i, j + 0).youatu, "###0.000")
            Txt_0332.Text = Format(nami(i, j + 0).yx, "###0.000")
            Txt_0336.Text = Format(nami(i, j + 1).haatu(0), "###0.000")
            Txt_0340.Text = Format(nami(i, j + 1).hy(0), "###0.000")
            Txt_0333.Text = Format(nami(i, j + 1).youatu, "###0.000")
            Txt_0337.Text = Format(nami(i, j + 1).yx, "###0.000")
            Txt_0349.Text = Format(nami(i, j + 0).e_haatu, "###0.000")
            Txt_0350.Text = Format(nami(i, j + 0).e_hx, "###0.000")

            Lbl_0302.Text = "波山"
            Lbl_0303.Text = "波谷"
            Lbl_0304.Text = "波山"
            Lbl_0305.Text = "波谷"
            Lbl_0307.Text = "波圧合力(kN/m)"
            ' This path, unlike Tab_0101_Selected, also sets Lbl_0306's visibility along with the
            ' other labels.
            Lbl_0306.Visible = 1
            Lbl_0308.Visible = 1
            Lbl_0309.Visible = 1
            Txt_0339.Visible = 1
            Txt_0332.Visible = 1
            Txt_0333.Visible = 1
            Txt_0337.Visible = 1
            Txt_0349.Visible = 1
            Txt_0350.Visible = 1
        Else
            Txt_0331.Text = Format(nami(i, j + 0).dousui(0), "###0.000")
            Txt_0335.Text = Format(nami(i, j + 0).dy(0), "###0.000")
            Txt_0339.Text = "0.000"
            Txt_0332.Text = "0.000"

            Txt_0336.Text = Format(nami(i, j + 1).dousui(0), "###0.000")
            Txt_0340.Text = Format(nami(i, j + 1).dy(0), "###0.000")
            Txt_0333.Text = "0.000"
            Txt_0337.Text = "0.000"

            Txt_0349.Text = "0.000"
            Txt_0350.Text = "0.000"

            Lbl_0302.Text = "港外"
            Lbl_0303.Text = "港内"
            Lbl_0304.Text = "港外"
            Lbl_0305.Text = "港内"
            Lbl_0307.Text = "動水圧合力(kN/m)"
            Lbl_0306.Visible = 0
            Lbl_0308.Visible = 0
            Lbl_0309.Visible = 0
            Txt_0339.Visible = 0
            Txt_0332.Visible = 0
            Txt_0333.Visible = 0
            Txt_0337.Visible = 0
            Txt_0349.Visible = 0
            Txt_0350.Visible = 0

        End If

    End Sub

    Private Sub Txt_0810_TextChanged(sender As System.Object, e As System.EventArgs) Handles Txt_0810.TextChanged

    End Sub

    Private Sub Tab_01_Selecting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles Tab_01.Selecting
        Dim i As Integer

        i = e.TabPageIndex

        ' Index 2 is the third page of Tab_01, and Selecting fires before that page appears, so
        ' the captions from Txt_0130 to Txt_0133 are already set; Tab_0101 needs at least four
        ' pages or TabPages(3) throws.
        If i = 2 Then
            Tab_0101.TabPages(0).Text = Txt_0130.Text
            Tab_0101.TabPages(1).Text = Txt_0131.Text
            Tab_0101.TabPages(2).Text = Txt_0132.Text
            Tab_0101.TabPages(3).Text = Txt_0133.Text
            Tab_0101.SizeMode = TabSizeMode.Fixed
            ' The height goes to 247 and back to 246 with a Refresh after each, so a real resize
            ' and repaint happens even when the control was already 246 high, and it ends at 918
            ' by 246.
            Tab_0101.Size = New System.Drawing.Size(918, 247)
            Tab_0101.Refresh()
            Tab_0101.SizeMode = TabSizeMode.Fixed
            Tab_0101.Size = New System.Drawing.Size(918, 246)
            Tab_0101.Refresh()
        End If

    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes the base Dispose run even if disposing the components throws; when
        ' disposing is False the components are left untouched.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
