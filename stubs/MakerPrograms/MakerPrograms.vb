' Stand-in for the maker's programs that Form1 runs in the program's folder: the calculation
' engines and report writers of cal_Click (PRN_SJK, PRN_KJZ, CAL_BLK, PRN_BLK, CAL_DAT, PRN_DAT,
' CAL_GAI, CAL_NAI), the report viewer of printout_Click (VIEWAEC2007 /PDTOPEN) and the updater of
' MenuItem_Update_Click (AutoVerUp). The real ones are the maker's and are not here. The build
' copies this one program beside WindowsApplication1.exe under each of those names, and it acts by
' the name it was started under. It does no engineering: its numbers only follow the saved data.
'  - every step reads CDMBJKN.CAL and CDMBBLK.CAL (savefile("CAL", 1, ..)) from the current folder,
'    and exits 1 with a message when they are missing.
'  - PRN_*: write their report as NAME.PDT (the saved lines they cover).
'  - CAL_NAI: writes CAL_ANZ.DAT as Dialog11_Load reads it: for each tide level s and load case k,
'    8 lines "calculated,allowable,flag" (the 7th "calculated,W,P,allowable,flag"), where
'      W = sum of the unit weights wt(0) of the saved blocks
'      P = 1 + haatu(0) + e_haatu of nami(s, k)      (the entered wave force; 1 keeps P above 0)
'      rows 1 sliding, 7 pull-out:  mu * W / P      (mu = csji.masatu), passes at or above the limit
'      row 2 overturning:            W / P,          passes at or above the limit
'      rows 3-6 and 8:               limit * 2P / (W + P), passes below the limit (row 8 at or below)
'    The limits are the required safety factors entered: canz(0) for cases 0-1, canz(1) for
'    cases 2-3; katudou, tentou, sijiryoku, sijiryoku2, sijiryoku, sijiryoku2, nukedasi, sijiryoku
'    for rows 1-8. The flag is 0 where the check passes, 1 where it fails.
'  - VIEWAEC2007 /PDTOPEN: lists the .PDT reports it finds and exits 0, or 1 when there is none.
'  - AutoVerUp: exits 0 (no update available).
Imports System.Text

Module MakerPrograms
    Function Main() As Integer
        Dim name As String = UCase(Path.GetFileNameWithoutExtension(Reflection.Assembly.GetEntryAssembly().Location))
        Dim sj As Encoding = Encoding.GetEncoding("shift_jis")
        If name = "AUTOVERUP" Then Return 0
        If name = "VIEWAEC2007" Then
            Dim pdt() As String = Directory.GetFiles(".", "*.PDT")
            For Each f As String In pdt
                Console.WriteLine(Path.GetFileName(f))
            Next
            Return If(pdt.Length = 0, 1, 0)
        End If
        If Not File.Exists("CDMBJKN.CAL") Or Not File.Exists("CDMBBLK.CAL") Then
            Console.Error.WriteLine(name + ": 計算用ﾌｧｲﾙ(CDMBJKN.CAL, CDMBBLK.CAL)がありません。")
            Return 1
        End If
        Dim jkn() As String = File.ReadAllLines("CDMBJKN.CAL", sj)
        Dim blk() As String = File.ReadAllLines("CDMBBLK.CAL", sj)
        If name.StartsWith("PRN_") Then
            File.WriteAllLines(name + ".PDT", If(name = "PRN_BLK", blk, jkn), sj)
        ElseIf name = "CAL_NAI" Then
            ' 壁体重量: 各スロットは Tp の行と型ごとの行数 (savefile の書き順)、wt は Tp の 7 行後
            Dim W As Double = 0
            Dim t As Integer = 2
            For i As Integer = 0 To 19
                Dim tp As Integer = Val(blk(t))
                If tp <> -1 Then W += Val(blk(t + 7).Split(",")(0))
                t += 1 + If(tp = 2 Or tp = 3, 62, If(tp = 4, 40, If(tp = 5, 48, If(tp = 8, 42, 36))))
            Next
            ' CDMBJKN の行: 26-30 canz (常時,地震時), 102 csji.masatu, 495 からの 7 行ずつ nami(s, k)
            Dim mu As Double = Val(jkn(102))
            Dim out As New List(Of String)
            For s As Integer = 0 To 3
                For k As Integer = 0 To 3
                    Dim n As Integer = 495 + (s * 4 + k) * 7
                    Dim P As Double = 1 + Val(jkn(n).Split(",")(0)) + Val(jkn(n + 6).Split(",")(0))
                    Dim lim(4) As Double
                    For r As Integer = 0 To 4
                        lim(r) = Val(jkn(26 + r).Split(",")(If(k < 2, 0, 1)))
                    Next
                    Dim up As Double = 2 * P / (W + P)
                    out.Add(Row(mu * W / P, lim(0), True))
                    out.Add(Row(W / P, lim(1), True))
                    out.Add(Row(lim(2) * up, lim(2), False))
                    out.Add(Row(lim(3) * up, lim(3), False))
                    out.Add(Row(lim(2) * up, lim(2), False))
                    out.Add(Row(lim(3) * up, lim(3), False))
                    out.Add(Row(mu * W / P, lim(4), True, False, Format(W, "0.000") & "," & Format(P, "0.000") & ","))
                    out.Add(Row(lim(2) * up, lim(2), False, True))
                Next
            Next
            File.WriteAllLines("CAL_ANZ.DAT", out, sj)
        End If
        Return 0
    End Function

    ' "calculated,[mid]allowable,flag": flag 0 = 合格 (atLeast: calculated >= allowable, else below it)
    Function Row(ByVal c As Double, ByVal a As Double, ByVal atLeast As Boolean, Optional ByVal orEqual As Boolean = False, Optional ByVal mid As String = "") As String
        Dim ok As Boolean = If(atLeast, c >= a, c < a Or (orEqual And c = a))
        Return Format(c, "0.000") & "," & mid & Format(a, "0.000") & "," & If(ok, "0", "1")
    End Function
End Module
