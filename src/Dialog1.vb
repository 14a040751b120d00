''' <summary>
''' Shows the support-layer values of csji for editing and writes them back only on OK. Load copies
''' every field into the controls, and changing either friction-angle box recomputes its pair of
''' bearing coefficients through keisan. OK reads every control back with Val and IIf, then returns
''' OK. Cancel returns Cancel and leaves csji as it was.
''' </summary>
Public Class Dialog1
    '支持層 (csji) の入力: 画面の値が作業用の写しで、OK で書き込む。キャンセル・閉じるは何も変えない

    Private Sub Dialog1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Tp 0 checks Opt_0101 and any other value checks Opt_0102. OK then stores 1, so a stored
        ' 2 comes back as 1.
        Opt_0101.Checked = (csji.Tp = 0)
        Opt_0102.Checked = (csji.Tp <> 0)
        Txt_0101.Text = csji.jyuuryou
        Txt_0102.Text = csji.keisuu
        Txt_0103.Text = csji.enuti
        Txt_0104.Text = csji.ns
        Txt_0105.Text = csji.nentyaku
        Txt_0106.Text = csji.n_koubai
        ' 角度を先に入れる (TextChanged の計算値を保存値で上書きする)
        Txt_0107.Text = csji.n_masatu
        Txt_0110.Text = csji.n_masatu2
        Txt_0108.Text = csji.keisuu_nr
        Txt_0109.Text = csji.keisuu_nq
        Txt_0111.Text = csji.keisuu_nr2
        Txt_0112.Text = csji.keisuu_nq2
        Txt_0113.Text = csji.masatu
        ' Each switch field shows as checked when it is non-zero, and OK saves it as 1 or 0.
        Chk_0101.Checked = (csji.Kt <> 0)
        Txt_0114.Text = csji.s_keisu
        Chk_0102.Checked = (csji.Sk <> 0)
        Txt_0115.Text = csji.masatu_UK
        Chk_0103.Checked = (csji.Tp1_sw <> 0)
        Chk_0104.Checked = (csji.e_sw <> 0)
    End Sub

    '内部摩擦角から支持力係数 Nγ, Nq を求める
    Private Sub Txt_0107_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_0107.TextChanged, Txt_0110.TextChanged
        Dim wnr, wnq As Double
        ' Val takes the leading number of the box text, so an empty or non-numeric angle gives 0.
        keisan(Val(sender.Text), wnr, wnq)
        ' One handler serves both angle boxes: Txt_0107 fills Txt_0108 and Txt_0109, and Txt_0110
        ' fills Txt_0111 and Txt_0112.
        If sender Is Txt_0107 Then
            Txt_0108.Text = Format(wnr, "0.00")
            Txt_0109.Text = Format(wnq, "0.00")
        Else
            Txt_0111.Text = Format(wnr, "0.00")
            Txt_0112.Text = Format(wnq, "0.00")
        End If
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        csji.Tp = IIf(Opt_0102.Checked, 1, 0)
        csji.jyuuryou = Val(Txt_0101.Text)
        csji.keisuu = Val(Txt_0102.Text)
        csji.enuti = Val(Txt_0103.Text)
        csji.ns = Val(Txt_0104.Text)
        csji.nentyaku = Val(Txt_0105.Text)
        csji.n_koubai = Val(Txt_0106.Text)
        csji.n_masatu = Val(Txt_0107.Text)
        ' The coefficients are saved from their own boxes, so a value typed over the computed one
        ' is kept.
        csji.keisuu_nr = Val(Txt_0108.Text)
        csji.keisuu_nq = Val(Txt_0109.Text)
        csji.n_masatu2 = Val(Txt_0110.Text)
        csji.keisuu_nr2 = Val(Txt_0111.Text)
        csji.keisuu_nq2 = Val(Txt_0112.Text)
        csji.masatu = Val(Txt_0113.Text)
        csji.Kt = IIf(Chk_0101.Checked, 1, 0)
        csji.s_keisu = Val(Txt_0114.Text)
        csji.Sk = IIf(Chk_0102.Checked, 1, 0)
        csji.masatu_UK = Val(Txt_0115.Text)
        csji.Tp1_sw = IIf(Chk_0103.Checked, 1, 0)
        csji.e_sw = IIf(Chk_0104.Checked, 1, 0)
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
