''' <summary>
''' Checks a licence by calling the HaspLogIn and HaspLogOut entry points of AECHSP32.DLL, using a
''' serial read from the AECPRO.KEY text file. GetNetMode reads the file's first line as an encoded
''' serial and its second as a mode number, rewrites the file, and decodes the serial into
''' Protect.Srial_No. funLogin repeats the decoding and calls HaspLogIn only when funChkSrial
''' accepts the serial. funLogout passes Protect.SP_MODE, which GetNetMode sets, so GetNetMode
''' should run first. Both DLL calls receive the same fixed constants.
''' </summary>
Module HaspChk
    Declare Function HaspLogIn Lib "AECHSP32.DLL" (ByVal SeedCode As Integer, ByVal ProgramNum As Integer, ByVal pass1 As Integer, ByVal pass2 As Integer, ByVal RetValue1 As Integer, ByVal RetValue2 As Integer, ByVal RetValue3 As Integer, ByVal RetValue4 As Integer) As Integer
    Declare Function HaspLogOut Lib "AECHSP32.DLL" (ByVal SeedCode As Integer, ByVal ProgramNum As Integer, ByVal pass1 As Integer, ByVal pass2 As Integer, ByVal RetValue1 As Integer, ByVal RetValue2 As Integer, ByVal RetValue3 As Integer, ByVal RetValue4 As Integer, ByVal LoginMode As Integer) As Integer
    Public Const ProgramNum As Integer = 220
    Public Const ProgramNum_old As Integer = 220
    Private Const pass1 As Integer = &H1191 'Keyコントロールした値とする（任意でよい）
    Private Const pass2 As Integer = &HAEB 'Keyコントロールした値とする（任意でよい）
    Private Const SeedCode As Integer = &H3F5C
    Private Const RetValue1 As Integer = &H82ED
    Private Const RetValue2 As Integer = &HB9F7
    Private Const RetValue3 As Integer = &HCA18
    Private Const RetValue4 As Integer = &H1004
    'Ver1.1板追加
    Public NetMode As Integer
    '*******************************************************************************************************************************************
    'NetMode　= 0  　ローカル
    'NetMode　= 1  　ネットワーク
    '*******************************************************************************************************************************************
    Public Sub GetNetMode()

        Dim str1 As String
        Dim str2 As String
        Dim txtstr1 As String
        Dim Temp() As String
        Dim Temp1() As String
        Dim i As Integer

        Dim fs As System.IO.StreamReader
        Dim fw As System.IO.StreamWriter

        ReDim Temp(12)
        ReDim Temp1(12)

        ' NetMode stays -1 when the key file is missing.
        NetMode = -1

        ' Select Case 1 always takes Case 1, so SP_MODE is always set to -1 here.
        Select Case 1
            Case 0
                '----ローカル
                Protect.SP_MODE = 1
            Case 1
                '----Netワーク
                Protect.SP_MODE = -1
        End Select

            '-Keyの原型  WVFO3M0UNT6GQLZARJ5YB8KEXHS27IP94D1C
            'Key変換テーブル
        If My.Computer.FileSystem.FileExists("AECPRO.KEY") Then
            '----------------------------------------------
            '----（１）Netmode読込み処理
            fs = My.Computer.FileSystem.OpenTextFileReader("AECPRO.KEY", System.Text.Encoding.GetEncoding("shift_jis"))
            ' The first line is the encoded serial, kept verbatim for the rewrite below.
            txtstr1 = fs.ReadLine()
            str1 = txtstr1
            txtstr1 = fs.ReadLine()
            ' Comparing a String with Nothing is also true for an empty string, so a missing or
            ' blank second line gives mode 0.
            If txtstr1 = Nothing Then
                '----データがない場合はLocal
                str2 = 0
            Else
                ' Val keeps only a leading number, so "1 net" gives 1 and "abc" gives 0.
                str2 = Val(txtstr1)
            End If
            fs.Close()
            '----------------------------------------------
            '----（２）Netmode書込み処理
            fw = My.Computer.FileSystem.OpenTextFileWriter("AECPRO.KEY", False, System.Text.Encoding.GetEncoding("shift_jis"))
            fw.WriteLine(str1)
            fw.WriteLine(str2)
            fw.Close()
            '----------------------------------------------

            NetMode = Str(str2)

            ' Fills the 36 table slots with one character each, in string order.
            For i = 0 To 35
                Protect.key_tbl(i) = Mid("WVFO3M0UNT6GQLZARJ5YB8KEXHS27IP94D1C", i + 1, 1)
            Next i

            '----KEY配列初期化
            For i = 0 To 11
                Temp(i) = ""
            Next
            Protect.Srial_No = ""


            '----パスワード（シリアルNo）取得
            For i = 0 To 11
                ' Takes the first 12 characters one at a time, and Mid returns "" past the end of
                ' the line.
                Temp(i) = Mid(str1, i + 1, 1)
            Next

            If str1 <> "" Then
                '----パスワードＫｅｙ→パスワード変換
                For i = 0 To 11
                    ' A digit maps to table slot 0–9 as its Asc minus Asc("0").
                    If Asc(Temp(i)) >= Asc("0") And Asc(Temp(i)) <= Asc("9") Then
                        Temp1(i) = Protect.key_tbl(Asc(Temp(i)) - Asc("0"))
                    End If
                    ' A letter maps to slot 10–35, because Asc("A") minus Asc("7") is 65 − 55 =
                    ' 10.
                    If Asc(Temp(i)) >= Asc("A") And Asc(Temp(i)) <= Asc("Z") Then
                        Temp1(i) = Protect.key_tbl(Asc(Temp(i)) - Asc("7"))
                    End If
                    ' A character outside 0–9 and A–Z leaves Temp1(i) as Nothing, which adds
                    ' nothing to the serial.
                    If i = 0 Then
                        Protect.Srial_No = Temp1(i)
                    Else
                        Protect.Srial_No = Protect.Srial_No & Temp1(i)
                    End If
                Next
            End If
        End If

    End Sub
    ''' <summary>
    ''' Returns -1 unless the key file exists and funChkSrial accepts the decoded serial, in which
    ''' case it returns HaspLogIn's result.
    ''' </summary>
    Public Function funLogin() As Integer

        Dim str1 As String
        Dim Temp() As String
        Dim Temp1() As String
        Dim i As Integer
        Dim fs As System.IO.StreamReader

        ReDim Temp(12)
        ReDim Temp1(12)

        '-Keyの原型  WVFO3M0UNT6GQLZARJ5YB8KEXHS27IP94D1C

        'Key変換テーブル
        For i = 0 To 35
            Protect.key_tbl(i) = Mid("WVFO3M0UNT6GQLZARJ5YB8KEXHS27IP94D1C", i + 1, 1)
        Next i

        ' Always takes Case 1, so -1 is the default result.
        Select Case 1
            Case 0
                '----ローカル
                funLogin = 1
            Case 1
                '----Netワーク
                funLogin = -1
        End Select


        '----KEY配列初期化
        For i = 0 To 11
            Temp(i) = ""
        Next
        Protect.Srial_No = ""

        ' Without the key file the function returns -1 and Protect.Srial_No stays empty.
        If My.Computer.FileSystem.FileExists("AECPRO.KEY") Then

            '----パスワード取得
            fs = My.Computer.FileSystem.OpenTextFileReader("AECPRO.KEY", System.Text.Encoding.GetEncoding("shift_jis"))
            ' Only the first line is read here, and the mode line is ignored.
            str1 = fs.ReadLine()
            fs.Close()

            '----パスワード（シリアルNo）取得
            For i = 0 To 11
                Temp(i) = Mid(str1, i + 1, 1)
            Next


            '----パスワードＫｅｙ→パスワード変換
            For i = 0 To 11
                If Asc(Temp(i)) >= Asc("0") And Asc(Temp(i)) <= Asc("9") Then
                    Temp1(i) = Protect.key_tbl(Asc(Temp(i)) - Asc("0"))
                End If
                If Asc(Temp(i)) >= Asc("A") And Asc(Temp(i)) <= Asc("Z") Then
                    Temp1(i) = Protect.key_tbl(Asc(Temp(i)) - Asc("7"))
                End If
                If i = 0 Then
                    Protect.Srial_No = Temp1(i)
                Else
                    Protect.Srial_No = Protect.Srial_No & Temp1(i)
                End If
            Next

            ' The decoding above matches GetNetMode step for step, so the same file gives the same
            ' Protect.Srial_No.
            If funChkSrial(Protect.Srial_No) <> False Then

                funLogin = HaspLogIn(SeedCode, ProgramNum, pass1, pass2, RetValue1, RetValue2, RetValue3, RetValue4)
            End If
        End If

    End Function
    Public Function funLogout() As Integer

        ' The -1 set here is always overwritten by the DLL call below.
        Select Case 1
            Case 0
                '----ローカル
                funLogout = 1
            Case 1
                '----Netワーク
                funLogout = -1
        End Select

        ' Passes Protect.SP_MODE as the login mode, which is -1 after GetNetMode.
        funLogout = HaspLogOut(SeedCode, ProgramNum, pass1, pass2, RetValue1, RetValue2, RetValue3, RetValue4, Protect.SP_MODE)
    End Function
End Module
