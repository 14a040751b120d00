' Reads a Shift-JIS condition file (.CJ3) and a result file (.SIN) that share a base path, fills
' module-level structures, and derives case switches and reference-relative load positions from
' them. OpenDataFile_CJ3 is the entry point. It resets state, opens the .CJ3 file, skips fixed
' runs of lines, and passes one reader in turn to the NAM, BLK, KNT and GAI section readers. Each
' of those consumes a fixed or count-driven number of lines, so the stream stays aligned for the
' next. NAM must run before the .SIN read, because the .SIN legacy layout depends on minf.SwSha,
' and KNT and GAI must run before the final copies out of mken and mga.
Option Strict Off
Option Explicit On

Imports System.Text.Encoding
Imports System.IO
Module Module5

    ''' <summary>
    ''' Builds the working data from two files and uses three error labels, one per stage. L2 covers
    ''' opening the .CJ3 file, L3 covers reading it, and L4 covers everything after it is closed,
    ''' including the .SIN open and the derivations. A failure shows a message box and returns,
    ''' leaving the structures partly filled.
    ''' </summary>
    Public Sub OpenDataFile_CJ3(ByVal FileName As String)

        Dim rd_str As IO.StreamReader
        Dim StrLine As String
        Dim StrSpl() As String
        Dim i, j, k As Integer
        Dim mstr As String
        Dim sinFile As String
        Dim sw As Integer
        Dim smax, jmin, ssmax, jjmin As Double

        ' Init is called on the shared structures and on all 15 mken entries (indices 0 to 14),
        ' the same fixed count that OpenDataFile_CJ3_KNT reads, before any line is parsed.
        Call minf.Init()
        Call mcnt.Init()
        Call mjsk.Init()
        For i = 0 To 14
            Call mken(i).Init()
            Call mken(i).Bd.Init()
        Next
        mstr = FileName
        ' FileName is a base path without extension; the .SIN file opened later is built from the
        ' same base.
        mstr = FileName & ".CJ3"

        ' Only the open is covered here; a missing or locked file jumps to L2, which returns
        ' without closing because no reader exists yet.
        On Error GoTo L2
        rd_str = My.Computer.FileSystem.OpenTextFileReader(mstr, System.Text.Encoding.GetEncoding("shift_jis"))

        ' From here a read or parse error goes to L3, which closes the .CJ3 reader before
        ' returning.
        On Error GoTo L3
        StrLine = rd_str.ReadLine
        ' Val returns 0 for a blank or non-numeric first line, so such a file is treated as a
        ' version below 3000 and takes the legacy .SIN layout later.
        WHB_VER = Val(StrLine) 'FREEバージョン（３０００以上は深層対応バージョン）

        StrLine = rd_str.ReadLine
        minf.df = Trim(StrLine) '土質ブロックファイル
        StrLine = rd_str.ReadLine
        minf.gm = Trim(StrLine) 'グランド情報ファイル
        ' Two lines are read and discarded to keep the stream aligned with the fixed layout.
        StrLine = rd_str.ReadLine
        StrLine = rd_str.ReadLine

        ' Skips a fixed block of 24 lines.
        For i = 0 To 23
            StrLine = rd_str.ReadLine
        Next i

        ' Four lines are stored untrimmed as names, one per cinf.wtl_name slot.
        For i = 0 To 3
            StrLine = rd_str.ReadLine
            cinf.wtl_name(i) = StrLine
        Next

        StrLine = rd_str.ReadLine
        ' The line must hold at least four comma-separated fields; fewer raises an index error
        ' that lands in L3.
        StrSpl = StrLine.Split(",")
        minf.wtl(0) = Val(StrSpl(0)) '外力
        minf.wtl(1) = Val(StrSpl(1)) '外力作用幅×積分範囲(x2)
        minf.wtl(2) = Val(StrSpl(2)) '上載荷重
        minf.wtl(3) = Val(StrSpl(3)) '地震時慣性力

        ' Skips a header line, then reads four rows of six fields each. Row i fills swg(i, j, k),
        ' where j 0 is the L pair, j 1 the B pair and j 2 the last two fields. Only j 0 and 1 feed
        ' ks, kt and kj later.
        StrLine = rd_str.ReadLine
        For i = 0 To 3
            StrLine = rd_str.ReadLine
            StrSpl = StrLine.Split(",")
            minf.swg(i, 0, 0) = Val(StrSpl(0)) 'Sw-L1
            minf.swg(i, 0, 1) = Val(StrSpl(1)) 'Sw-L2
            minf.swg(i, 1, 0) = Val(StrSpl(2)) 'Sw-B1
            minf.swg(i, 1, 1) = Val(StrSpl(3)) 'Sw-B2
            minf.swg(i, 2, 0) = Val(StrSpl(4)) '地震波作用方向のせん断補強
            minf.swg(i, 2, 1) = Val(StrSpl(5)) '直交方向のせん断補強
        Next
        ' One line plus 19 more are skipped.
        StrLine = rd_str.ReadLine
        For i = 0 To 18
            StrLine = rd_str.ReadLine
        Next i
        StrLine = rd_str.ReadLine
        StrSpl = StrLine.Split(",")

        ' The fifth field (index 4) gives how many lines to skip next. For example, a value of 3
        ' skips three lines, while an empty field gives Val 0 and a loop end of -1, so nothing is
        ' skipped.
        For i = 0 To CInt(Val(StrSpl(4))) - 1
            StrLine = rd_str.ReadLine
        Next i

        '*ブロック配置ｸﾞﾙｰﾌﾟ
        StrLine = rd_str.ReadLine
        ' Two switches come from the first two fields of one line.
        StrSpl = StrLine.Split(",")
        minf.BlkDvSw = Val(StrSpl(0))
        minf.KsnFrkSw = Val(StrSpl(1))

        ' Skips 10 lines and then eight groups of three, 34 lines in all, so the reader sits at
        ' the start of the section that OpenDataFile_CJ3_NAM expects.
        For i = 0 To 9
            StrLine = rd_str.ReadLine
        Next
        For i = 0 To 2
            StrLine = rd_str.ReadLine
        Next
        For i = 0 To 2
            StrLine = rd_str.ReadLine
        Next
        For i = 0 To 2
            StrLine = rd_str.ReadLine
        Next
        For i = 0 To 2
            StrLine = rd_str.ReadLine
        Next
        For i = 0 To 2
            StrLine = rd_str.ReadLine
        Next
        For i = 0 To 2
            StrLine = rd_str.ReadLine
        Next
        For i = 0 To 2
            StrLine = rd_str.ReadLine
        Next
        For i = 0 To 2
            StrLine = rd_str.ReadLine
        Next
        '*入力地盤潮位ファイル.NAM
        Call OpenDataFile_CJ3_NAM(rd_str)

        '壁体構成
        Do
            ' Lines are discarded until one equals the marker exactly; trailing spaces prevent a
            ' match. If the marker never appears, ReadLine returns Nothing at end of file, and the
            ' Equals call then raises an error handled at L3.
            StrLine = rd_str.ReadLine
        Loop Until StrLine.Equals("#壁体構成")
        '*入力ブロックファイル.BLK
        Call OpenDataFile_CJ3_BLK(rd_str)

        '*入力興津ケーソン.KNT
        Call OpenDataFile_CJ3_KNT(rd_str)


        ' A second marker search discards whatever OpenDataFile_CJ3_KNT left unread, so the GAI
        ' reader starts right after the marker.
        Do
            StrLine = rd_str.ReadLine
        Loop Until StrLine.Equals("#他外力")

        '*調査外力ファイル.GAI
        Call OpenDataFile_CJ3_GAI(rd_str)

        ' The .CJ3 reader is closed before derivation, so the L4 handler below no longer applies
        ' to it.
        rd_str.Close()


        '*glinf.BLK(ｹｰｿﾝ外形)を生成
        For i = 0 To M_BLK - 1
            ' blk_point runs for each index from 0 to M_BLK - 1 after all block records are in
            ' place.
            Call blk_point(i)
        Next i

        ' From here any error, whether from the .SIN open, a parse or an index, shows the .SIN
        ' message at L4.
        On Error GoTo L4
        cinf.wtl(0) = minf.wtl(0)
        cinf.wtl(1) = minf.wtl(1)
        cinf.wtl(2) = minf.wtl(2)
        cinf.wtl(3) = minf.wtl(3)

        ' Each ks is one minus its swg switch, so a switch of 1 gives ks 0, the value the .SIN
        ' loops treat as a present case. A switch of 0 gives 1 (the form's unchecked box), and that
        ' case is skipped. ks columns 0 and 1 take the L pair, and columns 2 and 3 take the B pair.
        cinf.ks(0, 0) = 1 - minf.swg(0, 0, 0)
        cinf.ks(0, 1) = 1 - minf.swg(0, 0, 1)
        cinf.ks(0, 2) = 1 - minf.swg(0, 1, 0)
        cinf.ks(0, 3) = 1 - minf.swg(0, 1, 1)
        cinf.ks(1, 0) = 1 - minf.swg(1, 0, 0)
        cinf.ks(1, 1) = 1 - minf.swg(1, 0, 1)
        cinf.ks(1, 2) = 1 - minf.swg(1, 1, 0)
        cinf.ks(1, 3) = 1 - minf.swg(1, 1, 1)
        cinf.ks(2, 0) = 1 - minf.swg(2, 0, 0)
        cinf.ks(2, 1) = 1 - minf.swg(2, 0, 1)
        cinf.ks(2, 2) = 1 - minf.swg(2, 1, 0)
        cinf.ks(2, 3) = 1 - minf.swg(2, 1, 1)
        cinf.ks(3, 0) = 1 - minf.swg(3, 0, 0)
        cinf.ks(3, 1) = 1 - minf.swg(3, 0, 1)
        cinf.ks(3, 2) = 1 - minf.swg(3, 1, 0)
        cinf.ks(3, 3) = 1 - minf.swg(3, 1, 1)

        ' kt(i) is 0 when any of the four L/B switches in row i is 1, else 1. For example, row 2
        ' with L1 0, L2 0, B1 1 and B2 0 sets sw to 1, giving kt(2) = 0; the j = 2 fields are
        ' never consulted.
        For i = 0 To 3
            sw = 0
            For j = 0 To 1
                For k = 0 To 1
                    If minf.swg(i, j, k) = 1 Then
                        sw = 1
                    End If
                Next k
            Next j
            If sw = 1 Then
                cinf.kt(i) = 0
            Else
                cinf.kt(i) = 1
            End If
        Next i

        ' kj(j) is 0 when any row has a 1 in pair j (j 0 for L, 1 for B), otherwise 1. This is the
        ' same 0-means-present convention as ks.
        For j = 0 To 1
            sw = 0
            For i = 0 To 3
                If minf.swg(i, j, 0) = 1 Then
                    sw = 1
                End If
                If minf.swg(i, j, 1) = 1 Then
                    sw = 1
                End If
            Next i
            If sw = 1 Then
                cinf.kj(j) = 0
            Else
                cinf.kj(j) = 1
            End If
        Next j

        ' The .SIN file shares the base path, so it must come from the same calculation as the
        ' .CJ3 file just read.
        sinFile = FileName & ".SIN"
        On Error GoTo L4
        rd_str = My.Computer.FileSystem.OpenTextFileReader(sinFile, System.Text.Encoding.GetEncoding("shift_jis"))

        'バージョン3000以前は2行目がタイトル行
        'なし(3000から)　タイトル行　float_press
        'あり(2993以前)　タイトル行　float_press*afa
        If WHB_VER >= 3000 Then
            mstr = rd_str.ReadLine
        End If


        ' Records are read in k-then-i order only for cases where ks(k, i) = 0, so the number of
        ' lines consumed depends on the switches. A switch set differently from when the file was
        ' written shifts every later record.
        For k = 0 To 3
            For i = 0 To 3
                If cinf.ks(k, i) = 0 Then
                    If i < 2 Then
                        ' In the 3000+ layout each case in columns 0 and 1 takes three lines, with
                        ' the two values always in fields 3 and 4.
                        If WHB_VER >= 3000 Then
                            mstr = rd_str.ReadLine
                            StrSpl = mstr.Split(",")
                            nami(k, i).haatu(0) = Val(StrSpl(3))
                            nami(k, i).hy(0) = Val(StrSpl(4))

                            mstr = rd_str.ReadLine
                            StrSpl = mstr.Split(",")
                            nami(k, i).e_haatu = Val(StrSpl(3))
                            nami(k, i).e_hx = Val(StrSpl(4))

                            mstr = rd_str.ReadLine
                            StrSpl = mstr.Split(",")
                            nami(k, i).youatu = Val(StrSpl(3))
                            nami(k, i).yx = Val(StrSpl(4))
                        Else
                            ' The legacy layout per case is a title line, eight haatu values,
                            ' eight hy values, an optional line, and one more line read from
                            ' fields 3 and 4. The eight-value arrays are collapsed into slot 0
                            ' further down.
                            mstr = rd_str.ReadLine '波荷重タイトル
                            mstr = rd_str.ReadLine
                            StrSpl = mstr.Split(",")
                            nami(k, i).haatu(0) = Val(StrSpl(0))
                            nami(k, i).haatu(1) = Val(StrSpl(1))
                            nami(k, i).haatu(2) = Val(StrSpl(2))
                            nami(k, i).haatu(3) = Val(StrSpl(3))
                            nami(k, i).haatu(4) = Val(StrSpl(4))
                            nami(k, i).haatu(5) = Val(StrSpl(5))
                            nami(k, i).haatu(6) = Val(StrSpl(6))
                            nami(k, i).haatu(7) = Val(StrSpl(7))
                            mstr = rd_str.ReadLine
                            StrSpl = mstr.Split(",")
                            nami(k, i).hy(0) = Val(StrSpl(0))
                            nami(k, i).hy(1) = Val(StrSpl(1))
                            nami(k, i).hy(2) = Val(StrSpl(2))
                            nami(k, i).hy(3) = Val(StrSpl(3))
                            nami(k, i).hy(4) = Val(StrSpl(4))
                            nami(k, i).hy(5) = Val(StrSpl(5))
                            nami(k, i).hy(6) = Val(StrSpl(6))
                            nami(k, i).hy(7) = Val(StrSpl(7))
                            ' minf.SwSha was set by OpenDataFile_CJ3_NAM; the extra line exists
                            ' only when it is 1, so this read keeps the stream aligned.
                            If minf.SwSha = 1 Then
                                mstr = rd_str.ReadLine
                                StrSpl = mstr.Split(",")
                                nami(k, i).e_haatu = Val(StrSpl(0))
                                nami(k, i).e_hx = Val(StrSpl(1))
                            End If
                            mstr = rd_str.ReadLine
                            StrSpl = mstr.Split(",")
                            nami(k, i).youatu = Val(StrSpl(3))
                            nami(k, i).yx = Val(StrSpl(4))
                        End If
                    Else
                        ' Columns 2 and 3 take one line. The 3000+ layout holds one value pair;
                        ' the legacy layout holds two pairs, which are combined further down.
                        If WHB_VER >= 3000 Then
                            mstr = rd_str.ReadLine
                            StrSpl = mstr.Split(",")
                            nami(k, i).dousui(0) = Val(StrSpl(3))
                            nami(k, i).dy(0) = Val(StrSpl(4))

                        Else
                            mstr = rd_str.ReadLine
                            StrSpl = mstr.Split(",")
                            nami(k, i).dousui(0) = Val(StrSpl(3))
                            nami(k, i).dousui(1) = Val(StrSpl(4))
                            nami(k, i).dy(0) = Val(StrSpl(5))
                            nami(k, i).dy(1) = Val(StrSpl(6))
                        End If
                    End If
                End If
            Next i
        Next k
        ' This block is always 16 lines of six fields, one per k and i, whatever the switches are,
        ' and it follows the variable-length part directly.
        For k = 0 To 3
            For i = 0 To 3
                mstr = rd_str.ReadLine
                StrSpl = mstr.Split(",")
                csin(k, i).x = Val(StrSpl(0))
                csin(k, i).y = Val(StrSpl(1))
                csin(k, i).haba = Val(StrSpl(2))
                csin(k, i).bunsan = Val(StrSpl(3))
                csin(k, i).hanryoku = Val(StrSpl(4))
                csin(k, i).m_tani = Val(StrSpl(5))

            Next i
        Next k
        rd_str.Close()


        ' Picks the two reference points from present cases: columns 0 and 2 feed smax and jmin,
        ' and columns 1 and 3 feed ssmax and jjmin. Each match overwrites the last, so with
        ' ks(0,0) = 0 and ks(3,2) = 0 the first point ends as csin(3,2). With no present case both
        ' stay 0.
        smax = 0 : jmin = 0
        ssmax = 0 : jjmin = 0
        For k = 0 To 3
            For i = 0 To 3
                If cinf.ks(k, i) = 0 Then
                    'フレームブロック
                    Select Case i
                        Case 0, 2
                            smax = csin(k, i).x
                            jmin = csin(k, i).y
                        Case 1, 3
                            ssmax = csin(k, i).x
                            jjmin = csin(k, i).y
                    End Select
                End If
            Next i
        Next k
        ' Only x and y are replaced; haba, bunsan, hanryoku and m_tani keep the values read from
        ' the .SIN file.
        csin(0, 0).x = smax
        csin(0, 0).y = jmin
        csin(0, 1).x = ssmax
        csin(0, 1).y = jjmin

        ' Every row gets the same points: columns 0 and 2 take the first reference point and
        ' columns 1 and 3 the second.
        For k = 0 To 3  '後面位置
            csin(k, 0).x = csin(0, 0).x
            csin(k, 0).y = csin(0, 0).y
            csin(k, 1).x = csin(0, 1).x
            csin(k, 1).y = csin(0, 1).y

            csin(k, 2).x = csin(0, 0).x '引き渡し上端
            csin(k, 2).y = csin(0, 0).y '　同上
            csin(k, 3).x = csin(0, 1).x '引き渡し下端
            csin(k, 3).y = csin(0, 1).y '　同上
        Next k

        ' This runs for every k and i, present or not. hy(0) and dy(0) are shifted by the
        ' reference y. yx and e_hx are mirrored about the first reference x for column 0 and
        ' offset from the second for column 1. For example, a reference x of 12 and yx of 3 give 9
        ' in column 0, and a reference x of 2 with the same yx gives 5 in column 1.
        If WHB_VER >= 3000 Then
            For k = 0 To 3
                For i = 0 To 3
                    If i < 2 Then
                        Select Case i
                            Case 0, 2 '法線の基点0側からの距離


                                nami(k, i).hy(0) += csin(0, 0).y

                                nami(k, i).yx = csin(0, 0).x - nami(k, i).yx '法線の基点1側(ecsin(0,1))からの距離
                                nami(k, i).e_hx = csin(0, 0).x - nami(k, i).e_hx

                            Case 1, 3
                                nami(k, i).hy(0) += csin(0, 1).y

                                nami(k, i).yx = csin(0, 1).x + nami(k, i).yx '法線の基点0側(ecsin(0,0))からの距離
                                nami(k, i).e_hx = csin(0, 1).x + nami(k, i).e_hx
                        End Select
                    Else        '動水圧
                        Select Case i
                            Case 0, 2
                                nami(k, i).dy(0) += csin(0, 0).y
                            Case 1, 3
                                nami(k, i).dy(0) += csin(0, 1).y
                        End Select

                    End If

                Next i
            Next k
        Else
            ' The legacy branch reduces the eight-slot data to the single-slot form the 3000+
            ' branch reads directly. yx and e_hx are shifted only when the total is nonzero, so a
            ' zero-total case keeps them unchanged.
            For k = 0 To 3
                For i = 0 To 3
                    If i < 2 Then

                        ' Locals declared inside a loop body keep their value between passes in
                        ' VB, so the explicit zeroing below is what resets them for each i.
                        Dim skei, duke, mmu As Double
                        skei = 0
                        duke = 0
                        mmu = 0
                        For j = 0 To 7
                            skei += nami(k, i).haatu(j)                             '合計面積
                            duke += nami(k, i).haatu(j) * nami(k, i).hy(j) '合計モーメント
                        Next
                        '０割り算はおきない
                        If skei <> 0 Then
                            ' The resultant height is the moment sum divided by the total. For
                            ' example, haatu of 2 and 2 at hy of 1 and 3 gives skei 4 and duke 8,
                            ' so 2.0 is passed to funMarume with 0.001 and 0 and then offset by
                            ' the reference y.
                            mmu = funMarume(duke / skei, 0.001, 0) '四捨五入処理

                            Select Case i
                                Case 0, 2 '法線の基点0側からの距離

                                    mmu += csin(0, 0).y

                                    nami(k, i).yx = csin(0, 0).x - nami(k, i).yx '法線の基点1側(ecsin(0,1))からの距離
                                    nami(k, i).e_hx = csin(0, 0).x - nami(k, i).e_hx
                                Case 1, 3
                                    mmu += csin(0, 1).y


                                    nami(k, i).yx = csin(0, 1).x + nami(k, i).yx '法線の基点0側(ecsin(0,0))からの距離
                                    nami(k, i).e_hx = csin(0, 1).x + nami(k, i).e_hx

                            End Select

                            ' All eight slots are cleared and the totals are placed in slot 0,
                            ' matching the 3000+ layout that later consumers read.
                            For j = 0 To 7
                                nami(k, i).haatu(j) = 0
                                nami(k, i).hy(j) = 0
                            Next
                            nami(k, i).haatu(0) = skei
                            nami(k, i).hy(0) = mmu
                        End If

                    Else        '動水圧
                        ' These locals are reset for the same reason as skei and its partners
                        ' above.
                        Dim sbai, dmt, msb As Double
                        sbai = 0
                        dmt = 0
                        msb = 0

                        ' The second pair is subtracted from the first. For example, dousui 6 and
                        ' 2 with dy 3 and 1 gives dmt 4 and sbai 18 - 2 = 16, so the height is 4.0
                        ' before the reference y is added. The result then sits in index 0, with
                        ' index 1 cleared.
                        dmt = nami(k, i).dousui(0) - nami(k, i).dousui(1) '面積
                        sbai = nami(k, i).dousui(0) * nami(k, i).dy(0) - nami(k, i).dousui(1) * nami(k, i).dy(1)  'モーメント


                        '０割り算はおきない
                        If dmt <> 0 Then

                            msb = funMarume(sbai / dmt, 0.001, 0) '四捨五入処理

                            Select Case i
                                Case 0, 2
                                    msb += csin(0, 0).y
                                Case 1, 3
                                    msb += csin(0, 1).y
                            End Select
                            nami(k, i).dousui(0) = dmt
                            nami(k, i).dy(0) = msb
                            nami(k, i).dousui(1) = 0
                            nami(k, i).dy(1) = 0
                        End If


                    End If

                Next i
            Next k

        End If

        ' Only the first three entries of groups 0 and 2 are copied; OpenDataFile_CJ3_GAI parses
        ' only those and skips the rest.
        For i = 0 To 2
            '反力記録開始位置
            cgai(0).no(i).meisyou = mga(i, 0).nm '合成外力名称
            cgai(0).no(i).entyoku = mga(i, 0).v '法線延長 m
            cgai(0).no(i).suihei = mga(i, 0).h ' 位置からの距離 m
            cgai(0).no(i).xx = mga(i, 0).x '外力作用 中心位置 X
            cgai(0).no(i).yy = mga(i, 0).y '  法線 Z

            cgai(1).no(i).meisyou = mga(i, 2).nm '合成外力名称
            cgai(1).no(i).entyoku = mga(i, 2).v '法線延長 m
            cgai(1).no(i).suihei = mga(i, 2).h ' 位置からの距離 m
            cgai(1).no(i).xx = mga(i, 2).x '外力作用 中心位置 X
            cgai(1).no(i).yy = mga(i, 2).y '  法線 Z

        Next
        ' These are the raw header counts, which can exceed 3 even though only three entries were
        ' stored.
        ccnt.gjy = mcnt.gai(0) '読み込む反力数
        ccnt.gji = mcnt.gai(1) '読み込む反力数

        ' mcnt.knt comes from OpenDataFile_CJ3_KNT, so a count of 3 selects mken(2). A count of 0
        ' gives index -1, which raises an error handled at L4.
        cken.nk = mken(mcnt.knt - 1).nk '興津ケーソン配置点
        cken.cx(0) = mken(mcnt.knt - 1).cx(0)                'ケーソン配置左下位置 x m
        cken.cy(0) = mken(mcnt.knt - 1).cy(0)                'ケーソン配置左下位置 z m
        cken.cx(1) = mken(mcnt.knt - 1).cx(1)               'ケーソン配置右下位置 x m
        cken.cy(1) = mken(mcnt.knt - 1).cy(1)               '路肩下がり
        ' Corners 2 and 3 reuse the values of corners 0 and 1.
        cken.cx(2) = mken(mcnt.knt - 1).cx(0)                'ケーソン配置左上位置 x m
        cken.cy(2) = mken(mcnt.knt - 1).cy(0)                '路肩下がり
        cken.cx(3) = mken(mcnt.knt - 1).cx(1)               'ケーソン配置右上位置 x m
        cken.cy(3) = mken(mcnt.knt - 1).cy(1)                '路肩下がり

        cken.mk = mken(mcnt.knt - 1).mk '浮上面の勾配
        cken.nt = mken(mcnt.knt - 1).nt 'ブロック数

        For i = 0 To M_BLK 'ブロック番号
            cken.bl(i) = mken(mcnt.knt - 1).bl(i)
        Next i


        ' Exit Sub keeps the normal path from running into the error handlers below.
        Exit Sub
L2:
        MsgBox("条件ﾌｧｲﾙ(.CJ3)が読み込み出来ません。", MsgBoxStyle.Exclamation, "エラー")
        Exit Sub
' Reached for any error while reading the .CJ3 file, after it has been opened.
L3:

        MsgBox("条件ﾌｧｲﾙ(.CJ3)の読み込み途中でエラーが発生しました。", MsgBoxStyle.Exclamation, "エラー")
        rd_str.Close()

        Exit Sub
L4:
        MsgBox("深層引き渡し用の計算結果ﾌｧｲﾙ(.SIN)が読み込み出来ません。重力式システムで再計算を行って下さい", MsgBoxStyle.Exclamation, "エラー")
        rd_str.Close()

    End Sub
    ''' <summary>
    ''' Consumes exactly 30 lines: 19 are skipped, the first field of the 20th sets minf.SwSha, and
    ''' 10 more are skipped. The caller's next marker search relies on the stream ending up at this
    ''' point.
    ''' </summary>
    Public Sub OpenDataFile_CJ3_NAM(ByRef rd_str As StreamReader)
        Dim StrLine As String
        Dim StrSpl() As String

        StrLine = rd_str.ReadLine()
        StrLine = rd_str.ReadLine
        StrLine = rd_str.ReadLine
        StrLine = rd_str.ReadLine
        StrLine = rd_str.ReadLine
        StrLine = rd_str.ReadLine
        StrLine = rd_str.ReadLine

        StrLine = rd_str.ReadLine()
        StrLine = rd_str.ReadLine
        StrLine = rd_str.ReadLine
        StrLine = rd_str.ReadLine
        StrLine = rd_str.ReadLine
        StrLine = rd_str.ReadLine
        StrLine = rd_str.ReadLine

        StrLine = rd_str.ReadLine()
        StrLine = rd_str.ReadLine
        StrLine = rd_str.ReadLine
        StrLine = rd_str.ReadLine
        StrLine = rd_str.ReadLine

        ' This switch decides whether the legacy .SIN layout has an extra line per case, so it
        ' must be read before the .SIN file is parsed.
        StrLine = rd_str.ReadLine
        StrSpl = StrLine.Split(",")
        minf.SwSha = Val(StrSpl(0))                 '船舶接触 1;有り 0;無し

        StrLine = rd_str.ReadLine
        StrLine = rd_str.ReadLine
        StrLine = rd_str.ReadLine
        StrLine = rd_str.ReadLine
        StrLine = rd_str.ReadLine
        StrLine = rd_str.ReadLine
        StrLine = rd_str.ReadLine
        StrLine = rd_str.ReadLine
        StrLine = rd_str.ReadLine
        StrLine = rd_str.ReadLine

    End Sub
    ''' <summary>
    ''' Reads block records into cbdy.bl and then the Sh_Blk list. Each type has its own line
    ''' layout, and any mismatch with the file misaligns everything that follows.
    ''' </summary>
    Public Sub OpenDataFile_CJ3_BLK(ByRef rd_str As StreamReader)
        Dim i, j, k As Integer
        Dim StrLine, mss As String
        Dim StrSpl() As String
        Dim wg, ws As Boolean
        Dim wk1, wk2 As String


        ' mcnt.blk is stored but does not bound the loop; exactly M_BLK records are read whatever
        ' this count says.
        StrLine = rd_str.ReadLine
        mcnt.blk = Val(StrLine) '*'ﾌｧｲﾙに書かれているブロック数"
        i = 0 'ﾌｧｲﾙ入力ブロック数Count
        j = 0 '計算対象ブロック数Count
        ' j counts records read, and i counts slots kept. A type of -1 consumes only its type line
        ' and leaves i unchanged, so the next record overwrites that slot.
        Do Until j > M_BLK - 1
            StrLine = rd_str.ReadLine 'タイプ
            cbdy.bl(i).a.Tp = Val(StrLine)

            ' Type 0 reads a name, six weights, a six-field line, two values, the color line, two
            ' values, a point count Np, and then Np coordinate lines.
            If cbdy.bl(i).a.Tp = 0 Then
                StrLine = rd_str.ReadLine
                cbdy.bl(i).b.Nm = Trim(StrLine)                 'ブロック　名称
                Call OpenDataFile_sub_dblA(cbdy.bl(i).b.wt, 6, rd_str) '単位 m2 当たりの重量 (記) 0:Concrete,1:Water,2:Mud,3:Clay ,4:sand_d,5:sand_s
                StrLine = rd_str.ReadLine
                StrSpl = StrLine.Split(",")
                cbdy.bl(i).b.Gx = Val(StrSpl(0))                  '平均質量重心 x m
                cbdy.bl(i).b.Gy = Val(StrSpl(1))                  '平均質量重心 y m
                cbdy.bl(i).b.bx = Val(StrSpl(2))
                cbdy.bl(i).b.by = Val(StrSpl(3))
                cbdy.bl(i).b.Cx = Val(StrSpl(4))
                cbdy.bl(i).b.Cy = Val(StrSpl(5))
                StrLine = rd_str.ReadLine
                StrSpl = StrLine.Split(",")
                cbdy.bl(i).b.lla = Val(StrSpl(0))
                cbdy.bl(i).b.llb = Val(StrSpl(1))
                ' The color line is consumed for alignment; Blk_Name(i) ends holding the slot
                ' index i, since the next assignment replaces the value read from field 1.
                StrLine = rd_str.ReadLine 'ﾌﾞﾛｯｸ色
                StrSpl = StrLine.Split(",")
                Blk_Name(i) = Val(StrSpl(1))

                Blk_Name(i) = i
                StrLine = rd_str.ReadLine
                StrSpl = StrLine.Split(",")
                cbdy.bl(i).b.vl = Val(StrSpl(0))
                cbdy.bl(i).b.nt = Val(StrSpl(1))
                StrLine = rd_str.ReadLine
                cbdy.bl(i).b.Np = Val(StrLine)                 '外形点数
                For k = 0 To cbdy.bl(i).b.Np - 1
                    StrLine = rd_str.ReadLine
                    StrSpl = StrLine.Split(",")                    'ブロック外形座標データ
                    cbdy.bl(i).b.x(k) = Val(StrSpl(0))
                    cbdy.bl(i).b.y(k) = Val(StrSpl(1))
                Next k
            ElseIf cbdy.bl(i).a.Tp = 1 Then
                StrLine = rd_str.ReadLine
                cbdy.bl(i).b.Nm = Trim(StrLine)                 'ブロック　名称
                Call OpenDataFile_sub_dblA(cbdy.bl(i).b.wt, 6, rd_str) '単位 m2 当たりの重量 (記) 0:Concrete,1:Water,2:Mud,3:Clay ,4:sand_d,5:sand_s
                StrLine = rd_str.ReadLine
                StrSpl = StrLine.Split(",")
                cbdy.bl(i).b.Gx = Val(StrSpl(0))                  '平均質量重心 x m
                cbdy.bl(i).b.Gy = Val(StrSpl(1))                  '平均質量重心 y m
                cbdy.bl(i).b.bx = Val(StrSpl(2))
                cbdy.bl(i).b.by = Val(StrSpl(3))
                cbdy.bl(i).b.Cx = Val(StrSpl(4))
                cbdy.bl(i).b.Cy = Val(StrSpl(5))
                StrLine = rd_str.ReadLine
                StrSpl = StrLine.Split(",")
                cbdy.bl(i).b.lla = Val(StrSpl(0))
                cbdy.bl(i).b.llb = Val(StrSpl(1))
                StrLine = rd_str.ReadLine 'ﾌﾞﾛｯｸ色
                StrSpl = StrLine.Split(",")
                Blk_Name(i) = Val(StrSpl(1))
                Blk_Name(i) = i
                StrLine = rd_str.ReadLine
                StrSpl = StrLine.Split(",")
                cbdy.bl(i).b.vl = Val(StrSpl(0))
                cbdy.bl(i).b.nt = Val(StrSpl(1))
                StrLine = rd_str.ReadLine
                cbdy.bl(i).b.Np = Val(StrLine)                 '外形点数
                ' Only one coordinate line follows, whatever Np says, so the file must hold
                ' exactly one here.
                StrLine = rd_str.ReadLine
                StrSpl = StrLine.Split(",")                    'ブロック外形座標データ
                cbdy.bl(i).b.x(0) = Val(StrSpl(0))
                cbdy.bl(i).b.y(0) = Val(StrSpl(1))
            ElseIf (cbdy.bl(i).a.Tp = 2 Or cbdy.bl(i).a.Tp = 3) Then
                StrLine = rd_str.ReadLine
                cbdy.bl(i).a.Nm = Trim(StrLine)                 'ブロック　名称
                StrLine = rd_str.ReadLine
                cbdy.bl(i).a.Swa = Val(StrLine)
                Call OpenDataFile_sub_dblA(cbdy.bl(i).a.wt, 6, rd_str) '単位 m2 当たりの重量 (記) 0:Concrete,1:Water,2:Mud,3:Clay ,4:sand_d,5:sand_s
                StrLine = rd_str.ReadLine
                StrSpl = StrLine.Split(",")
                cbdy.bl(i).a.Gx = Val(StrSpl(0))                  '平均質量重心 x m
                cbdy.bl(i).a.Gy = Val(StrSpl(1))                  '平均質量重心 y m
                cbdy.bl(i).a.bx = Val(StrSpl(2))
                cbdy.bl(i).a.by = Val(StrSpl(3))
                cbdy.bl(i).a.Cx = Val(StrSpl(4))
                cbdy.bl(i).a.Cy = Val(StrSpl(5))
                StrLine = rd_str.ReadLine
                StrSpl = StrLine.Split(",")
                Blk_Name(i) = Val(StrSpl(1))

                Blk_Name(i) = i
                Call OpenDataFile_sub_dblA(cbdy.bl(i).a.h, 4, rd_str) 'フランジ幅
                Call OpenDataFile_sub_dblA(cbdy.bl(i).a.b, 4, rd_str) 'ウェブ高さ
                Call OpenDataFile_sub_dblA(cbdy.bl(i).a.l, 4, rd_str) 'フランジ厚
                Call OpenDataFile_sub_dblA(cbdy.bl(i).a.S, 4, rd_str) 'ウェブ厚

                StrLine = rd_str.ReadLine

                StrSpl = StrLine.Split(",")
                cbdy.bl(i).a.nb = Val(StrSpl(0))                 '幅 断面数
                cbdy.bl(i).a.nl = Val(StrSpl(1))                 '長さ 断面数

                Call OpenDataFile_sub_dblA(cbdy.bl(i).a.bs, 8, rd_str) '幅 断面間隔
                Call OpenDataFile_sub_dblA(cbdy.bl(i).a.ls, 8, rd_str) '長さ 断面間隔

                StrLine = rd_str.ReadLine 'タイトル行
                StrLine = rd_str.ReadLine
                cbdy.bl(i).a.nnp = Val(StrLine)
                For k = 0 To cbdy.bl(i).a.nnp - 1
                    StrLine = rd_str.ReadLine
                    cbdy.bl(i).a.Nnm(k) = StrLine                       '鋼材名称
                    StrLine = rd_str.ReadLine
                    StrSpl = StrLine.Split(",")
                    cbdy.bl(i).a.Nst(k) = Val(StrSpl(0))
                    StrLine = rd_str.ReadLine
                    StrSpl = StrLine.Split(",")
                    cbdy.bl(i).a.ng3(k) = Val(StrSpl(0))                   ' bar_C mm^2
                    cbdy.bl(i).a.ng1(k) = Val(StrSpl(1))
                    cbdy.bl(i).a.ng2(k) = Val(StrSpl(2))

                    wk1 = Val(StrSpl(3))
                    wk2 = Val(StrSpl(4)) 'fai

                Next
                ' Fifteen trailing lines of this record are skipped so the next type line is read
                ' at the right place.
                StrLine = rd_str.ReadLine
                StrLine = rd_str.ReadLine
                StrLine = rd_str.ReadLine
                StrLine = rd_str.ReadLine
                StrLine = rd_str.ReadLine
                StrLine = rd_str.ReadLine
                StrLine = rd_str.ReadLine
                StrLine = rd_str.ReadLine
                StrLine = rd_str.ReadLine
                StrLine = rd_str.ReadLine
                StrLine = rd_str.ReadLine
                StrLine = rd_str.ReadLine
                StrLine = rd_str.ReadLine
                StrLine = rd_str.ReadLine
                StrLine = rd_str.ReadLine
            ElseIf cbdy.bl(i).a.Tp = 4 Then
                ' Type 4 has a fixed length: name, weights, the six-field line, two values, four
                ' dimension values and the color line.
                StrLine = rd_str.ReadLine
                cbdy.bl(i).c.Nm = Trim(StrLine)                 'ブロック　名称
                Call OpenDataFile_sub_dblA(cbdy.bl(i).c.wt, 6, rd_str)     '単位 m2 当たりの重量 (記) 0:Concrete,1:Water,2:Mud,3:Clay ,4:sand_d,5:sand_s
                StrLine = rd_str.ReadLine
                StrSpl = StrLine.Split(",")
                cbdy.bl(i).c.Gx = Val(StrSpl(0))                  '平均質量重心 x m
                cbdy.bl(i).c.Gy = Val(StrSpl(1))                  '平均質量重心 y m
                cbdy.bl(i).c.bx = Val(StrSpl(2))
                cbdy.bl(i).c.by = Val(StrSpl(3))
                cbdy.bl(i).c.Cx = Val(StrSpl(4))
                cbdy.bl(i).c.Cy = Val(StrSpl(5))
                StrLine = rd_str.ReadLine
                StrSpl = StrLine.Split(",")
                cbdy.bl(i).c.ww = Val(StrSpl(0))
                cbdy.bl(i).c.vl = Val(StrSpl(1))

                StrLine = rd_str.ReadLine
                StrSpl = StrLine.Split(",")
                cbdy.bl(i).c.Bb = Val(StrSpl(0))                      '幅
                cbdy.bl(i).c.Hh = Val(StrSpl(1))                      '高さ
                cbdy.bl(i).c.ll = Val(StrSpl(2))                      '長さ
                cbdy.bl(i).c.kb = Val(StrSpl(3))                      '個数

                StrLine = rd_str.ReadLine 'ﾌﾞﾛｯｸ色
                StrSpl = StrLine.Split(",")
                Blk_Name(i) = Val(StrSpl(1))

                Blk_Name(i) = i
            ElseIf cbdy.bl(i).a.Tp = 5 Then
                ' Type 5 differs from types 2 and 3: nf comes after the color line, there is no
                ' section-count line or title line, and each of the nnp items takes two lines,
                ' with five fields on the second.
                StrLine = rd_str.ReadLine
                cbdy.bl(i).d.Nm = Trim(StrLine)                 'ブロック　名称
                StrLine = rd_str.ReadLine
                cbdy.bl(i).d.Swa = Val(StrLine)
                Call OpenDataFile_sub_dblA(cbdy.bl(i).d.wt, 6, rd_str) '単位 m2 当たりの重量 (記) 0:Concrete,1:Water,2:Mud,3:Clay ,4:sand_d,5:sand_s
                StrLine = rd_str.ReadLine
                StrSpl = StrLine.Split(",")
                cbdy.bl(i).d.Gx = Val(StrSpl(0))                  '平均質量重心 x m
                cbdy.bl(i).d.Gy = Val(StrSpl(1))                  '平均質量重心 y m
                cbdy.bl(i).d.bx = Val(StrSpl(2))
                cbdy.bl(i).d.by = Val(StrSpl(3))
                cbdy.bl(i).d.Cx = Val(StrSpl(4))
                cbdy.bl(i).d.Cy = Val(StrSpl(5))
                StrLine = rd_str.ReadLine 'ﾌﾞﾛｯｸ色
                StrSpl = StrLine.Split(",")
                Blk_Name(i) = Val(StrSpl(1))
                Blk_Name(i) = i
                StrLine = rd_str.ReadLine
                cbdy.bl(i).d.nf = Val(StrLine)
                Call OpenDataFile_sub_dblA(cbdy.bl(i).d.h, 4, rd_str) 'フランジ幅
                Call OpenDataFile_sub_dblA(cbdy.bl(i).d.b, 4, rd_str) 'ウェブ高さ
                Call OpenDataFile_sub_dblA(cbdy.bl(i).d.l, 4, rd_str) 'フランジ厚
                Call OpenDataFile_sub_dblA(cbdy.bl(i).d.S, 4, rd_str) 'ウェブ厚
                '幅 断面間隔
                Call OpenDataFile_sub_dblA(cbdy.bl(i).d.bs, 8, rd_str)
                '長さ 断面間隔
                Call OpenDataFile_sub_dblA(cbdy.bl(i).d.ls, 8, rd_str)

                StrLine = rd_str.ReadLine
                cbdy.bl(i).d.nnp = Val(StrLine)
                For k = 0 To cbdy.bl(i).d.nnp - 1
                    StrLine = rd_str.ReadLine
                    cbdy.bl(i).d.Nnm(k) = Trim(StrLine)                       '鋼材名称

                    StrLine = rd_str.ReadLine
                    StrSpl = StrLine.Split(",")
                    cbdy.bl(i).d.Nst(k) = Val(StrSpl(0))
                    cbdy.bl(i).d.ng3(k) = Val(StrSpl(1))                   ' bar_C mm^2
                    cbdy.bl(i).d.ng1(k) = Val(StrSpl(2))
                    cbdy.bl(i).d.ng2(k) = Val(StrSpl(3))


                    wk1 = Val(StrSpl(4))

                Next k
            ElseIf cbdy.bl(i).a.Tp = 8 Then                             'バックヤード

                ' Type 8 has the type 4 layout plus a final line holding RLSw and ShbNo. Any other
                ' type value reads nothing beyond its type line but still takes a slot.
                StrLine = rd_str.ReadLine
                cbdy.bl(i).e.Nm = Trim(StrLine)                 'ブロック　名称
                Call OpenDataFile_sub_dblA(cbdy.bl(i).e.wt, 6, rd_str) '単位 m2 当たりの重量 (記) 0:Concrete,1:Water,2:Mud,3:Clay ,4:sand_d,5:sand_s
                StrLine = rd_str.ReadLine
                StrSpl = StrLine.Split(",")
                cbdy.bl(i).e.Gx = Val(StrSpl(0))                  '平均質量重心 x m
                cbdy.bl(i).e.Gy = Val(StrSpl(1))                  '平均質量重心 y m
                cbdy.bl(i).e.bx = Val(StrSpl(2))
                cbdy.bl(i).e.by = Val(StrSpl(3))
                cbdy.bl(i).e.Cx = Val(StrSpl(4))
                cbdy.bl(i).e.Cy = Val(StrSpl(5))
                StrLine = rd_str.ReadLine
                StrSpl = StrLine.Split(",")
                cbdy.bl(i).e.ww = Val(StrSpl(0))
                cbdy.bl(i).e.vl = Val(StrSpl(1))
                StrLine = rd_str.ReadLine '底辺・高さ・長さ
                StrSpl = StrLine.Split(",")
                cbdy.bl(i).e.Bb = Val(StrSpl(0))                      '幅
                cbdy.bl(i).e.Hh = Val(StrSpl(1))                      '高さ
                cbdy.bl(i).e.ll = Val(StrSpl(2))                      '長さ
                cbdy.bl(i).e.kb = Val(StrSpl(3))                      '小壁　個数
                StrLine = rd_str.ReadLine
                StrSpl = StrLine.Split(",")
                Blk_Name(i) = Val(StrSpl(1))

                Blk_Name(i) = i
                StrLine = rd_str.ReadLine
                StrSpl = StrLine.Split(",")
                cbdy.bl(i).e.RLSw = Val(StrSpl(0))
                cbdy.bl(i).e.ShbNo = Val(StrSpl(1))

            End If

            ' Checks the type field on the .a part, which holds the type for every record kind.
            If cbdy.bl(i).a.Tp <> -1 Then
                i += 1
            End If
            j += 1
        Loop
        ' wg records whether any Sh_Blk entry requested per-layer X, so the warning below appears
        ' once rather than once per block.
        wg = False
        StrLine = rd_str.ReadLine
        ' The count comes from the line right after the last block record.
        N_Sh_Blk = Val(StrLine) '// 直立消波ブロック数

        For i = 0 To N_Sh_Blk - 1
            StrLine = rd_str.ReadLine
            Sh_Blk(i).Bn = StrLine
            StrLine = rd_str.ReadLine
            Sh_Blk(i).Tp = StrLine
            StrLine = rd_str.ReadLine

            StrSpl = StrLine.Split(",")
            Sh_Blk(i).Bb = Val(StrSpl(0))
            Sh_Blk(i).Hh = Val(StrSpl(1))
            Sh_Blk(i).ll = Val(StrSpl(2))
            Sh_Blk(i).Vv = Val(StrSpl(3))
            Sh_Blk(i).Gx = Val(StrSpl(4))
            Sh_Blk(i).Gy = Val(StrSpl(5))
            Sh_Blk(i).SGxSw = Val(StrSpl(6))
            '-------------------------------

            StrLine = rd_str.ReadLine
            ' The Nh layer rows fill indices 0 to Nh - 1, while the point and line lists below
            ' fill indices 1 to Np and 1 to nl. Code reading these arrays must respect the
            ' different bases.
            Sh_Blk(i).Nh = Val(StrLine)

            For j = 0 To Sh_Blk(i).Nh - 1
                StrLine = rd_str.ReadLine

                StrSpl = StrLine.Split(",")
                Sh_Blk(i).shh(j) = Val(StrSpl(0))
                Sh_Blk(i).sdv(j) = Val(StrSpl(1))
                Sh_Blk(i).svv(j) = Val(StrSpl(2))
                Sh_Blk(i).sgx(j) = Val(StrSpl(3))
            Next
            '----------------------------
            StrLine = rd_str.ReadLine
            Sh_Blk(i).Np = Val(StrLine)

            For j = 1 To Sh_Blk(i).Np
                StrLine = rd_str.ReadLine

                StrSpl = StrLine.Split(",")
                Sh_Blk(i).px(j) = Val(StrSpl(0))
                Sh_Blk(i).py(j) = Val(StrSpl(1))
            Next
            StrLine = rd_str.ReadLine
            Sh_Blk(i).nl = Val(StrLine)

            For j = 1 To Sh_Blk(i).nl
                StrLine = rd_str.ReadLine

                StrSpl = StrLine.Split(",")
                Sh_Blk(i).Ps(j) = Val(StrSpl(0))
                Sh_Blk(i).pe(j) = Val(StrSpl(1))
                Sh_Blk(i).pk(j) = Val(StrSpl(2))
            Next
            If Sh_Blk(i).SGxSw = 1 Then
                wg = True
            End If
        Next i
        If wg Then
            MsgBox("直立消波ブロック設定において『重心X：層毎に設定』を選択しております。" & vbCrLf & _
                   "深層システムでは現在未対応の為、各層で一定として計算します。", MsgBoxStyle.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Parses the first wkn comma-separated fields of one line into WkVal(0) to WkVal(wkn - 1);
    ''' extra fields are ignored and non-numeric ones become 0. WkVal must hold at least wkn
    ''' elements, and a line with fewer than wkn fields raises an error in the caller's handler.
    ''' </summary>
    Public Sub OpenDataFile_sub_dblA(ByRef WkVal() As Double, ByVal wkn As Integer, ByRef rd_str As StreamReader)
        Dim i As Integer
        Dim StrLine As String
        Dim StrSpl() As String
        StrLine = rd_str.ReadLine
        StrSpl = StrLine.Split(",")
        For i = 0 To wkn - 1
            WkVal(i) = Val(StrSpl(i))
        Next
    End Sub
    ''' <summary>
    ''' Same as OpenDataFile_sub_dblA but for Integer targets. Under Option Strict Off the Double
    ''' from Val converts with round-half-to-even, so 2.5 becomes 2 and 3.5 becomes 4.
    ''' </summary>
    Public Sub OpenDataFile_sub_intA(ByRef WkVal() As Integer, ByVal wkn As Integer, ByRef rd_str As StreamReader)
        Dim i As Integer
        Dim StrLine As String
        Dim StrSpl() As String
        StrLine = rd_str.ReadLine
        StrSpl = StrLine.Split(",")
        For i = 0 To wkn - 1
            WkVal(i) = Val(StrSpl(i))
        Next
    End Sub
    ''' <summary>
    ''' Reads one skipped line and the count mcnt.knt, then always 15 entries whatever the count is.
    ''' An entry whose first value is negative takes one line; any other takes seven.
    ''' </summary>
    Public Sub OpenDataFile_CJ3_KNT(ByRef rd_str As StreamReader)
        Dim i As Integer
        Dim StrLine As String
        Dim StrSpl() As String
        Dim mstr As String

        StrLine = rd_str.ReadLine()
        StrLine = rd_str.ReadLine
        mcnt.knt = Val(StrLine)
        For i = 0 To 14

            StrLine = rd_str.ReadLine
            mken(i).nk = Val(StrLine) '興津ケーソン配置点

            ' The six lines below follow only for a non-negative value: the corner and slope line,
            ' the count, one line of M_BLK integers, a four-field line, an eight-field line and a
            ' four-field line.
            If mken(i).nk >= 0 Then
                StrLine = rd_str.ReadLine
                StrSpl = StrLine.Split(",")
                mken(i).cx(0) = Val(StrSpl(0))                'ケーソン配置左下位置 x m
                mken(i).cy(0) = Val(StrSpl(1))                'ケーソン配置左下位置 z m
                mken(i).cx(1) = Val(StrSpl(2))               'ケーソン配置右下位置 x m
                mken(i).cy(1) = Val(StrSpl(3))              '路肩下がり
                mken(i).mk = Val(StrSpl(4))                      '浮上面の勾配
                StrLine = rd_str.ReadLine
                mken(i).nt = Val(StrLine)                      'ブロック数
                Call OpenDataFile_sub_intA(mken(i).bl, M_BLK, rd_str)                         'ブロック番号
                StrLine = rd_str.ReadLine
                StrSpl = StrLine.Split(",")
                mken(i).dx1 = Val(StrSpl(0))                    '　 不使用
                mken(i).dy1 = Val(StrSpl(1))
                mken(i).dx2 = Val(StrSpl(2))
                mken(i).dy2 = Val(StrSpl(3))
                StrLine = rd_str.ReadLine
                StrSpl = StrLine.Split(",")
                mken(i).zu = Val(StrSpl(0))

                mken(i).zh = Val(StrSpl(1))
                mken(i).zd1 = Val(StrSpl(2))                       '大壁奥行①
                mken(i).zd2 = Val(StrSpl(3))                    '大壁奥行②
                mken(i).zg1 = Val(StrSpl(4))                   '大壁幅①
                mken(i).zg2 = Val(StrSpl(5))                   '大壁幅②
                mken(i).zfi = Val(StrSpl(6))                       '小壁幅①
                mken(i).zdt = Val(StrSpl(7))                      '小壁奥行
                StrLine = rd_str.ReadLine
                StrSpl = StrLine.Split(",")
                mken(i).zd3 = Val(StrSpl(0))                       '小壁奥行②
                mken(i).zh2 = Val(StrSpl(1))                       '小壁幅②
                mken(i).ztp = Val(StrSpl(2))                       '小壁枚数　連続・分割　0;連続 1;分割


                mstr = Val(StrSpl(3)) '小壁個数

            End If
        Next i

    End Sub


    ''' <summary>
    ''' Reads 24 groups, each a count line followed by four lines per entry. Only the first three
    ''' entries of groups 0 and 2 are parsed into mga; every other entry is skipped line for line.
    ''' </summary>
    Public Sub OpenDataFile_CJ3_GAI(ByRef rd_str As StreamReader)
        Dim StrLine, mstr As String
        Dim StrSpl() As String
        Dim ikai As Integer
        Dim i, j As Integer

        ' The reset covers entries 0 to 3 of groups 0 to 2, so slots not written below, such as
        ' entry 3, stay empty after a reread.
        mcnt.gai(0) = 0
        mcnt.gai(1) = 0
        '読み込み外力数初期化
        For ikai = 0 To 2
            For i = 0 To 3
                mga(i, ikai).nm = ""
                mga(i, ikai).v = 0
                mga(i, ikai).h = 0
                mga(i, ikai).x = 0
                mga(i, ikai).y = 0
            Next i
        Next

        ' Only the counts of groups 0 and 2 are kept; the other groups are consumed only to keep
        ' the stream aligned.
        For ikai = 0 To 23
            StrLine = rd_str.ReadLine
            mstr = StrLine
            i = Val(mstr)


            If ikai = 0 Then mcnt.gai(0) = i   '読み込む外力数

            If ikai = 2 Then mcnt.gai(1) = i   '読み込む外力数

            ' For example, a count of 5 in group 0 stores three entries and skips two, consuming
            ' 20 lines; a count of 0 consumes no lines.
            For j = 0 To i - 1


                ' A stored entry is a name line, a line of four values, and two skipped lines,
                ' four lines in total like a skipped entry.
                If (ikai = 0 Or ikai = 2) And j < 3 Then
                    mga(j, ikai).nm = rd_str.ReadLine    '外力名

                    StrLine = rd_str.ReadLine
                    StrSpl = StrLine.Split(",")
                    mga(j, ikai).v = Val(StrSpl(0))                     '外力作用幅 m
                    mga(j, ikai).h = Val(StrSpl(1))                      '位置からの距離
                    mga(j, ikai).x = Val(StrSpl(2))                     '外力作用 中心座標x
                    mga(j, ikai).y = Val(StrSpl(3))                      '外力作用 中心座標y

                    StrLine = rd_str.ReadLine
                    StrLine = rd_str.ReadLine

                Else
                    StrLine = rd_str.ReadLine
                    StrLine = rd_str.ReadLine
                    StrLine = rd_str.ReadLine
                    StrLine = rd_str.ReadLine

                End If

            Next
        Next
    End Sub

End Module
