''' <summary>
''' Computes, scales and draws the blocks held in cbdy.bl on a System.Drawing surface, together with
''' level lines, point markers and letter labels. blk_point turns each block's parameters into
''' vertex arrays for most a.Tp values, blk_mid_pnt sets the point where its letter goes, and
''' blk_check gathers the extents of all points and calls blk_scl, which fixes D_scl and the window
''' x_min..x_max, y_min..y_max. Each drawing routine then maps a world point to pixels as Fix or Int
''' of (wx - x_min) * D_scl and (y_max - wy) * D_scl, so world y grows upward while screen y grows
''' downward. sel_pnt, sel_kpt and sel_spt search in the same world coordinates for the nearest
''' label point, vertex or csp point within a tolerance. The funCal_ helpers and funMarume supply
''' the line geometry and rounding that blk_point needs.
''' </summary>
Module Module2
    Public Structure point_xy
        Dim x As Double
        Dim y As Double
    End Structure
    Public Structure tihyoumen
        Dim No As Integer
        Dim tihyo_x As Double
        Dim tihyo_y As Double

    End Structure
    ''' <summary>
    ''' The view window in world units. blk_check first fills these with the data extents, and
    ''' blk_scl then replaces them with a window that fills the drawing area, so every drawing
    ''' routine depends on blk_check having run first.
    ''' </summary>
    Public x_min As Double, y_min As Double, x_max As Double, y_max As Double
    ''' <summary>
    ''' oldx and oldy are the world point that point_mark marks. D_scl is pixels per world unit, set
    ''' by blk_scl and never below 1. Example: with x_min = -5 and D_scl = 10, a world x of 2.37
    ''' maps to Fix(73.7) = 73 pixels.
    ''' </summary>
    Public oldx As Double, oldy As Double, D_scl As Double
    ''' <summary>
    ''' Unpadded extents saved by blk_check: the leftmost data x and the highest and lowest data y.
    ''' rwl_disp anchors its labels on dx_min and prints dy_max and dy_min. When no block supplies a
    ''' point, dx_min and dy_min keep 9999.9 and dy_max keeps -9999.9.
    ''' </summary>
    Public dx_min As Double, dy_max As Double, dy_min As Double
    ''' <summary>
    ''' Size in pixels of the area blk_scl fits the drawing into; both must be set before blk_check
    ''' runs.
    ''' </summary>
    Public zx_bas As Integer, zy_bas As Integer
    ''' <summary>
    ''' pnt holds 101 entries, indices 0 to 100, because a VB array bound names the last index; Tkj
    ''' below likewise holds 81.
    ''' </summary>
    Public body_no As Integer, pnt(100) As point_xy
    Public pnts As Integer, Select_Mode As Boolean
    Public Tkj(80) As tihyoumen, Tkjs As Integer

    ''' <summary>
    ''' Draws a dotted, open-topped outline beside the blocks whose a.Tp is 6 or 7. Over all such
    ''' blocks it takes the largest screen x and smallest screen y of one reference point each, so
    ''' the two extremes may come from different blocks. The outline starts ckjb.Bl1 right of that
    ''' x, is ckjb.bs wide and reaches ckjb.ds below that y. Nothing is drawn unless ds exceeds
    ''' 0.0001 and at least one such block exists.
    ''' </summary>
    Public Sub heki_dsp(g As System.Drawing.Graphics)

        Dim dx As Long, dy As Long, dx1 As Long, dy1 As Long, dy2 As Long
        Dim wux As Long, wuy As Long
        ' These locals shadow the module's dy_min, so the module field is not changed here. The
        ' start values -99999 and 99999 are replaced by the first matching block.
        Dim dx_max As Long, dy_min As Long, dptw As Boolean
        dx_max = -99999
        dy_min = 99999
        dptw = False
        For ii = 0 To M_BLK - 1
            If cbdy.bl(ii).a.Tp = 6 Then
                ' For a.Tp 6 the reference is vertex 0 plus the offset Gx, Gy, as blk_dsp draws
                ' it; for 7 it is corner 11, which blk_point sets to (Gx, Gy + y(0)).
                dx = Fix((cbdy.bl(ii).b.x(0) + cbdy.bl(ii).b.Gx - x_min) * D_scl)
                dy = Fix((y_max - cbdy.bl(ii).b.y(0) - cbdy.bl(ii).b.Gy) * D_scl)
                If dx_max < dx Then dx_max = dx
                If dy_min > dy Then dy_min = dy
                dptw = True
            ElseIf cbdy.bl(ii).a.Tp = 7 Then
                dx = Fix((cbdy.bl(ii).b.x(11) - x_min) * D_scl)
                dy = Fix((y_max - cbdy.bl(ii).b.y(11)) * D_scl)
                If dx_max < dx Then dx_max = dx
                If dy_min > dy Then dy_min = dy
                dptw = True
            End If
        Next ii
        ' Example: Bl1 = 2, bs = 3, ds = 1.5 and D_scl = 10 give wux = 20, wuy = 50 and dy1 = 15,
        ' so the bottom edge runs from 20 to 50 pixels right of dx_max, 15 pixels below dy_min,
        ' and the two sides rise back to dy_min.
        If ckjb.ds > 0.0001 And dptw Then
            wux = Fix(ckjb.Bl1 * D_scl)
            wuy = Fix((ckjb.Bl1 + ckjb.bs) * D_scl)
            dy1 = Fix(ckjb.ds * D_scl)
            Dim p As Pen
            p = New Pen(Color.White, 1)
            p.DashStyle = Drawing2D.DashStyle.Dot
            g.DrawLine(p, dx_max + wux, dy_min + dy1, dx_max + wuy, dy_min + dy1)
            g.DrawLine(p, dx_max + wux, dy_min + dy1, dx_max + wux, dy_min)
            g.DrawLine(p, dx_max + wuy, dy_min + dy1, dx_max + wuy, dy_min)
            p.Dispose()
        End If

    End Sub
    ''' <summary>
    ''' Draws block No as line segments in white for sw = 0 or yellow for sw = 1, after its letter
    ''' from blkno_dsp. The vertices come from arrays chosen by a.Tp: 0 and 6 read b.x/b.y plus the
    ''' offset Gx, Gy; 1 and 7 the absolute corners 10 to 13; 2 and 3 a.xdmy/a.ydmy; 4 c.x/c.y; 5
    ''' d.xdmy/d.ydmy; 8 the segment list of Sh_Blk(e.ShbNo). A negative a.Tp draws nothing.
    ''' </summary>
    Public Sub blk_dsp(g As System.Drawing.Graphics, No As Integer, sw As Integer) 'sw=0 ﾉｰﾏﾙ  sw=1  ｲｴﾛｰ
        If cbdy.bl(No).a.Tp < 0 Then Exit Sub
        Dim ip As Integer, dx As Long, dy As Long, dx1 As Long, dy1 As Long, dx2 As Long, dy2 As Long
        If cbdy.bl(No).a.Tp = 0 Or cbdy.bl(No).a.Tp = 1 _
            Or cbdy.bl(No).a.Tp = 6 Or cbdy.bl(No).a.Tp = 7 Then
            dx2 = Fix((cbdy.bl(No).b.Gx - x_min) * D_scl)
            dy2 = Fix((y_max - cbdy.bl(No).b.Gy) * D_scl)
        ElseIf cbdy.bl(No).a.Tp = 2 Or cbdy.bl(No).a.Tp = 3 Then
            dx2 = Fix((cbdy.bl(No).a.Gx - x_min) * D_scl)
            dy2 = Fix((y_max - cbdy.bl(No).a.Gy) * D_scl)
        ElseIf cbdy.bl(No).a.Tp = 4 Then
            dx2 = Fix((cbdy.bl(No).c.Gx - x_min) * D_scl)
            dy2 = Fix((y_max - cbdy.bl(No).c.Gy) * D_scl)
        ElseIf cbdy.bl(No).a.Tp = 8 Then
            dx2 = Fix((cbdy.bl(No).e.Gx - x_min) * D_scl)
            dy2 = Fix((y_max - cbdy.bl(No).e.Gy) * D_scl)
        End If

        ' The label is drawn first, so outline lines are painted over it.
        blkno_dsp(g, No, sw)
        Dim p As Pen
        If sw = 0 Then
            p = New Pen(Color.White, 1)
        ElseIf sw = 1 Then
            p = New Pen(Color.Yellow, 1)
        End If

        ' A closed polygon through the points 0 to b.Np - 1 that are set. A point with 9999 in
        ' either coordinate is skipped and the line runs from the last drawn point straight to the
        ' next set one; the final DrawLine closes back to point 0. If point 0 itself is unset the
        ' pen is released and only the label remains.
        If cbdy.bl(No).a.Tp = 0 _
            Or cbdy.bl(No).a.Tp = 6 Then
            If cbdy.bl(No).b.x(0) = 9999 Or cbdy.bl(No).b.y(0) = 9999 Then p.Dispose() : Exit Sub
            dx2 = Fix((cbdy.bl(No).b.x(0) + cbdy.bl(No).b.Gx - x_min) * D_scl)
            dy2 = Fix((y_max - cbdy.bl(No).b.y(0) - cbdy.bl(No).b.Gy) * D_scl)
            dx = dx2
            dy = dy2
            ' The loop starts at 1 because point 0 is both the starting point and the closing
            ' target.
            For ip = 1 To cbdy.bl(No).b.Np - 1
                If cbdy.bl(No).b.x(ip) <> 9999 And cbdy.bl(No).b.y(ip) <> 9999 Then
                    dx1 = Fix((cbdy.bl(No).b.x(ip) + cbdy.bl(No).b.Gx - x_min) * D_scl)
                    dy1 = Fix((y_max - cbdy.bl(No).b.y(ip) - cbdy.bl(No).b.Gy) * D_scl)
                    g.DrawLine(p, dx2, dy2, dx1, dy1)
                    dx2 = dx1
                    dy2 = dy1
                End If
            Next
            g.DrawLine(p, dx2, dy2, dx, dy)
        ElseIf cbdy.bl(No).a.Tp = 1 _
            Or cbdy.bl(No).a.Tp = 7 Then
            ' Corners 10 to 13 hold absolute world points written by blk_point, so no Gx, Gy
            ' offset is added, unlike the a.Tp 0 and 6 branch.
            If cbdy.bl(No).b.x(10) = 9999 Or cbdy.bl(No).b.y(10) = 9999 Then p.Dispose() : Exit Sub
            dx2 = Fix((cbdy.bl(No).b.x(10) - x_min) * D_scl)
            dy2 = Fix((y_max - cbdy.bl(No).b.y(10)) * D_scl)
            dx = dx2
            dy = dy2
            For ip = 11 To 13
                If cbdy.bl(No).b.x(ip) <> 9999 And cbdy.bl(No).b.y(ip) <> 9999 Then
                    dx1 = Fix((cbdy.bl(No).b.x(ip) - x_min) * D_scl)
                    dy1 = Fix((y_max - cbdy.bl(No).b.y(ip)) * D_scl)
                    g.DrawLine(p, dx2, dy2, dx1, dy1)
                    dx2 = dx1
                    dy2 = dy1
                End If
            Next
            g.DrawLine(p, dx2, dy2, dx, dy)
        ElseIf cbdy.bl(No).a.Tp = 2 Then
            ' a.Tp 2 reads the layout blk_point writes: the closed outline in 0 to npdmy - 1, then
            ' nb groups of six points each drawn as an open five-segment path, then nb more groups
            ' of six whose points are drawn pairwise as dotted segments up to nhdmy.
            dx2 = Fix((cbdy.bl(No).a.xdmy(0) - x_min) * D_scl)
            dy2 = Fix((y_max - cbdy.bl(No).a.ydmy(0)) * D_scl)
            dx = dx2
            dy = dy2

            For ip = 1 To cbdy.bl(No).a.npdmy - 1
                dx1 = Fix((cbdy.bl(No).a.xdmy(ip) - x_min) * D_scl)
                dy1 = Fix((y_max - cbdy.bl(No).a.ydmy(ip)) * D_scl)
                g.DrawLine(p, dx2, dy2, dx1, dy1)
                dx2 = dx1
                dy2 = dy1
            Next
            g.DrawLine(p, dx2, dy2, dx, dy)
            ' After the For loop above, ip is one past its last value, i.e. npdmy, the first index
            ' after the outline; if npdmy is below 2 the loop never runs and ip stays 1.
            ip = ip
            ' Group j occupies ip + 6j to ip + 6j + 5 and its six points are joined in order
            ' without closing. Example: npdmy = 9 and nb = 2 put the groups at 9..14 and 15..20.
            For j = 0 To cbdy.bl(No).a.nb - 1
                dx2 = Fix((cbdy.bl(No).a.xdmy(ip + j * 6) - x_min) * D_scl)
                dy2 = Fix((y_max - cbdy.bl(No).a.ydmy(ip + j * 6)) * D_scl)
                For ix = 1 To 5
                    dx1 = Fix((cbdy.bl(No).a.xdmy(ip + j * 6 + ix) - x_min) * D_scl)
                    dy1 = Fix((y_max - cbdy.bl(No).a.ydmy(ip + j * 6 + ix)) * D_scl)
                    g.DrawLine(p, dx2, dy2, dx1, dy1)
                    dx2 = dx1
                    dy2 = dy1
                Next ix
            Next j
            Dim p1 As Pen
            p1 = New Pen(Color.White, 1)
            p1.DashStyle = Drawing2D.DashStyle.Dot
            ' The dotted points follow the 6 * nb group points. Step 2 takes them as (start, end)
            ' pairs; blk_point makes their count 6 * nb, giving three dotted segments per group.
            ip = ip + cbdy.bl(No).a.nb * 6
            For ix = ip To cbdy.bl(No).a.nhdmy - 1 Step 2
                dx2 = Fix((cbdy.bl(No).a.xdmy(ix) - x_min) * D_scl)
                dy2 = Fix((y_max - cbdy.bl(No).a.ydmy(ix)) * D_scl)
                dx1 = Fix((cbdy.bl(No).a.xdmy(ix + 1) - x_min) * D_scl)
                dy1 = Fix((y_max - cbdy.bl(No).a.ydmy(ix + 1)) * D_scl)
                g.DrawLine(p1, dx2, dy2, dx1, dy1)
            Next ix
            p1.Dispose()

        ElseIf cbdy.bl(No).a.Tp = 3 Then
            ' a.Tp 3 shares the outline layout of 2, but each group holds four points drawn as two
            ' separate segments, (0,1) and (2,3), and its dotted part also holds four points, two
            ' dotted segments, per group.
            dx2 = Fix((cbdy.bl(No).a.xdmy(0) - x_min) * D_scl)
            dy2 = Fix((y_max - cbdy.bl(No).a.ydmy(0)) * D_scl)
            dx = dx2
            dy = dy2
            For ip = 1 To cbdy.bl(No).a.npdmy - 1
                dx1 = Fix((cbdy.bl(No).a.xdmy(ip) - x_min) * D_scl)
                dy1 = Fix((y_max - cbdy.bl(No).a.ydmy(ip)) * D_scl)
                g.DrawLine(p, dx2, dy2, dx1, dy1)
                dx2 = dx1
                dy2 = dy1
            Next
            g.DrawLine(p, dx2, dy2, dx, dy)
            ' As for a.Tp 2, ip now equals npdmy, the first index after the outline.
            ip = ip
            For j = 0 To cbdy.bl(No).a.nb - 1
                dx2 = Fix((cbdy.bl(No).a.xdmy(ip + j * 4) - x_min) * D_scl)
                dy2 = Fix((y_max - cbdy.bl(No).a.ydmy(ip + j * 4)) * D_scl)
                dx1 = Fix((cbdy.bl(No).a.xdmy(ip + j * 4 + 1) - x_min) * D_scl)
                dy1 = Fix((y_max - cbdy.bl(No).a.ydmy(ip + j * 4 + 1)) * D_scl)
                g.DrawLine(p, dx2, dy2, dx1, dy1)
                dx2 = Fix((cbdy.bl(No).a.xdmy(ip + j * 4 + 2) - x_min) * D_scl)
                dy2 = Fix((y_max - cbdy.bl(No).a.ydmy(ip + j * 4 + 2)) * D_scl)
                dx1 = Fix((cbdy.bl(No).a.xdmy(ip + j * 4 + 3) - x_min) * D_scl)
                dy1 = Fix((y_max - cbdy.bl(No).a.ydmy(ip + j * 4 + 3)) * D_scl)
                g.DrawLine(p, dx2, dy2, dx1, dy1)
            Next j
            Dim p1 As Pen
            p1 = New Pen(Color.White, 1)
            p1.DashStyle = Drawing2D.DashStyle.Dot
            ' Skips the 4 * nb group points to reach the dotted pairs, which run up to nhdmy =
            ' npdmy + 8 * nb.
            ip = ip + cbdy.bl(No).a.nb * 4
            For ix = ip To cbdy.bl(No).a.nhdmy - 1 Step 2
                dx2 = Fix((cbdy.bl(No).a.xdmy(ix) - x_min) * D_scl)
                dy2 = Fix((y_max - cbdy.bl(No).a.ydmy(ix)) * D_scl)
                dx1 = Fix((cbdy.bl(No).a.xdmy(ix + 1) - x_min) * D_scl)
                dy1 = Fix((y_max - cbdy.bl(No).a.ydmy(ix + 1)) * D_scl)
                g.DrawLine(p1, dx2, dy2, dx1, dy1)
            Next ix
            p1.Dispose()

        ElseIf cbdy.bl(No).a.Tp = 4 Then
            ' The closed quadrilateral c.x/c.y 0 to 3 built by blk_point.
            dx2 = Fix((cbdy.bl(No).c.x(0) - x_min) * D_scl)
            dy2 = Fix((y_max - cbdy.bl(No).c.y(0)) * D_scl)
            dx = dx2
            dy = dy2
            For ip = 1 To 3
                dx1 = Fix((cbdy.bl(No).c.x(ip) - x_min) * D_scl)
                dy1 = Fix((y_max - cbdy.bl(No).c.y(ip)) * D_scl)
                g.DrawLine(p, dx2, dy2, dx1, dy1)
                dx2 = dx1
                dy2 = dy1
            Next
            g.DrawLine(p, dx2, dy2, dx, dy)

        ElseIf cbdy.bl(No).a.Tp = 5 Then
            ' The closed outline 0 to npdmy - 1 comes first; the inner lines that follow depend on
            ' d.Swa.
            dx2 = Fix((cbdy.bl(No).d.xdmy(0) - x_min) * D_scl)
            dy2 = Fix((y_max - cbdy.bl(No).d.ydmy(0)) * D_scl)
            dx = dx2
            dy = dy2
            For ip = 1 To cbdy.bl(No).d.npdmy - 1
                dx1 = Fix((cbdy.bl(No).d.xdmy(ip) - x_min) * D_scl)
                dy1 = Fix((y_max - cbdy.bl(No).d.ydmy(ip)) * D_scl)
                g.DrawLine(p, dx2, dy2, dx1, dy1)
                dx2 = dx1
                dy2 = dy1
            Next
            g.DrawLine(p, dx2, dy2, dx, dy)
            ' With Swa = 3 the inner lines join points blk_point computes: 3-9, 9-10 and 10-7 as
            ' one path, then the separate segments 4-10 and 6-9.
            If cbdy.bl(No).d.Swa = 3 Then
                ip = ip
                dx2 = Fix((cbdy.bl(No).d.xdmy(3) - x_min) * D_scl)
                dy2 = Fix((y_max - cbdy.bl(No).d.ydmy(3)) * D_scl)
                dx1 = Fix((cbdy.bl(No).d.xdmy(9) - x_min) * D_scl)
                dy1 = Fix((y_max - cbdy.bl(No).d.ydmy(9)) * D_scl)
                g.DrawLine(p, dx2, dy2, dx1, dy1)
                dx2 = Fix((cbdy.bl(No).d.xdmy(9) - x_min) * D_scl)
                dy2 = Fix((y_max - cbdy.bl(No).d.ydmy(9)) * D_scl)
                dx1 = Fix((cbdy.bl(No).d.xdmy(10) - x_min) * D_scl)
                dy1 = Fix((y_max - cbdy.bl(No).d.ydmy(10)) * D_scl)
                g.DrawLine(p, dx2, dy2, dx1, dy1)
                dx2 = Fix((cbdy.bl(No).d.xdmy(10) - x_min) * D_scl)
                dy2 = Fix((y_max - cbdy.bl(No).d.ydmy(10)) * D_scl)
                dx1 = Fix((cbdy.bl(No).d.xdmy(7) - x_min) * D_scl)
                dy1 = Fix((y_max - cbdy.bl(No).d.ydmy(7)) * D_scl)
                g.DrawLine(p, dx2, dy2, dx1, dy1)
                dx2 = Fix((cbdy.bl(No).d.xdmy(4) - x_min) * D_scl)
                dy2 = Fix((y_max - cbdy.bl(No).d.ydmy(4)) * D_scl)
                dx1 = Fix((cbdy.bl(No).d.xdmy(10) - x_min) * D_scl)
                dy1 = Fix((y_max - cbdy.bl(No).d.ydmy(10)) * D_scl)
                g.DrawLine(p, dx2, dy2, dx1, dy1)
                dx2 = Fix((cbdy.bl(No).d.xdmy(6) - x_min) * D_scl)
                dy2 = Fix((y_max - cbdy.bl(No).d.ydmy(6)) * D_scl)
                dx1 = Fix((cbdy.bl(No).d.xdmy(9) - x_min) * D_scl)
                dy1 = Fix((y_max - cbdy.bl(No).d.ydmy(9)) * D_scl)
                g.DrawLine(p, dx2, dy2, dx1, dy1)
            Else
                ' Here ip equals npdmy after the outline loop. blk_point places four points there,
                ' drawn as a three-segment path from ip to ip + 3, and two more at nhdmy = npdmy +
                ' 4, drawn as the single segment ip + 4 to ip + 5.
                ip = ip
                dx2 = Fix((cbdy.bl(No).d.xdmy(ip) - x_min) * D_scl)
                dy2 = Fix((y_max - cbdy.bl(No).d.ydmy(ip)) * D_scl)
                dx1 = Fix((cbdy.bl(No).d.xdmy(ip + 1) - x_min) * D_scl)
                dy1 = Fix((y_max - cbdy.bl(No).d.ydmy(ip + 1)) * D_scl)
                g.DrawLine(p, dx2, dy2, dx1, dy1)
                dx2 = Fix((cbdy.bl(No).d.xdmy(ip + 1) - x_min) * D_scl)
                dy2 = Fix((y_max - cbdy.bl(No).d.ydmy(ip + 1)) * D_scl)
                dx1 = Fix((cbdy.bl(No).d.xdmy(ip + 2) - x_min) * D_scl)
                dy1 = Fix((y_max - cbdy.bl(No).d.ydmy(ip + 2)) * D_scl)
                g.DrawLine(p, dx2, dy2, dx1, dy1)
                dx2 = Fix((cbdy.bl(No).d.xdmy(ip + 2) - x_min) * D_scl)
                dy2 = Fix((y_max - cbdy.bl(No).d.ydmy(ip + 2)) * D_scl)
                dx1 = Fix((cbdy.bl(No).d.xdmy(ip + 3) - x_min) * D_scl)
                dy1 = Fix((y_max - cbdy.bl(No).d.ydmy(ip + 3)) * D_scl)
                g.DrawLine(p, dx2, dy2, dx1, dy1)
                dx2 = Fix((cbdy.bl(No).d.xdmy(ip + 4) - x_min) * D_scl)
                dy2 = Fix((y_max - cbdy.bl(No).d.ydmy(ip + 4)) * D_scl)
                dx1 = Fix((cbdy.bl(No).d.xdmy(ip + 5) - x_min) * D_scl)
                dy1 = Fix((y_max - cbdy.bl(No).d.ydmy(ip + 5)) * D_scl)
                g.DrawLine(p, dx2, dy2, dx1, dy1)
            End If
        ElseIf cbdy.bl(No).a.Tp = 8 Then
            ' a.Tp 8 draws Sh_Blk(ShbNo).nl segments, each joining the points whose indices are
            ' Ps(ip) and pe(ip), counted from 1, shifted by e.Gx, e.Gy. When RLSw is not 0 every x
            ' is mirrored as Bi - px, with Bi taken from Sh_Blk(ShbNo).Bb.
            Dim ShbNo As Integer, Gx As Double, Gy As Double, Bi As Double
            ShbNo = cbdy.bl(No).e.ShbNo
            Gx = cbdy.bl(No).e.Gx
            Gy = cbdy.bl(No).e.Gy
            Bi = Sh_Blk(ShbNo).Bb
            If cbdy.bl(No).e.RLSw = 0 Then
                For ip = 1 To Sh_Blk(ShbNo).nl
                    ' Int rounds down where Fix in the other branches rounds toward zero; they
                    ' differ only for negative values, e.g. Int(-0.5) = -1 but Fix(-0.5) = 0.
                    dx2 = Int((Sh_Blk(ShbNo).px(Sh_Blk(ShbNo).Ps(ip)) + Gx - x_min) * D_scl)
                    dy2 = Int((y_max - Sh_Blk(ShbNo).py(Sh_Blk(ShbNo).Ps(ip)) - Gy) * D_scl)
                    dx1 = Int((Sh_Blk(ShbNo).px(Sh_Blk(ShbNo).pe(ip)) + Gx - x_min) * D_scl)
                    dy1 = Int((y_max - Sh_Blk(ShbNo).py(Sh_Blk(ShbNo).pe(ip)) - Gy) * D_scl)
                    g.DrawLine(p, dx2, dy2, dx1, dy1)
                Next ip
            Else
                For ip = 1 To Sh_Blk(ShbNo).nl
                    dx2 = Int((Bi - Sh_Blk(ShbNo).px(Sh_Blk(ShbNo).Ps(ip)) + Gx - x_min) * D_scl)
                    dy2 = Int((y_max - Sh_Blk(ShbNo).py(Sh_Blk(ShbNo).Ps(ip)) - Gy) * D_scl)
                    dx1 = Int((Bi - Sh_Blk(ShbNo).px(Sh_Blk(ShbNo).pe(ip)) + Gx - x_min) * D_scl)
                    dy1 = Int((y_max - Sh_Blk(ShbNo).py(Sh_Blk(ShbNo).pe(ip)) - Gy) * D_scl)
                    g.DrawLine(p, dx2, dy2, dx1, dy1)
                Next ip
            End If
        End If
        p.Dispose()

    End Sub
    ''' <summary>
    ''' Writes block No's letter in 9-point Arial at its label point, the bx, by that blk_mid_pnt
    ''' sets on the part a.Tp selects, 7 pixels left of and above it. The letter is Chr(65 +
    ''' Blk_Name(No) Mod 26), so 2 gives C. With sw = 0 the text is lime for a.Tp 6 and 7 and
    ''' magenta otherwise; any other sw gives yellow.
    ''' </summary>
    Public Sub blkno_dsp(g As System.Drawing.Graphics, No As Integer, sw As Integer) 'sw=0 ﾉｰﾏﾙ  sw=1  ｲｴﾛｰ
        If cbdy.bl(No).a.Tp < 0 Then Exit Sub
        Dim dx As Long, dy As Long
        Dim Blk_No As String
        Blk_No = Chr(65 + Blk_Name(No) Mod 26)
        ' A Blk_Name past Z gets a prime mark, so 26 gives "A'".
        If Blk_Name(No) > 25 Then Blk_No = Blk_No & "'"
        If cbdy.bl(No).a.Tp = 0 Or cbdy.bl(No).a.Tp = 1 _
            Or cbdy.bl(No).a.Tp = 6 Or cbdy.bl(No).a.Tp = 7 Then
            dx = Fix((cbdy.bl(No).b.bx - x_min) * D_scl)
            dy = Fix((y_max - cbdy.bl(No).b.by) * D_scl)
        ElseIf cbdy.bl(No).a.Tp = 2 Or cbdy.bl(No).a.Tp = 3 Then
            dx = Fix((cbdy.bl(No).a.bx - x_min) * D_scl)
            dy = Fix((y_max - cbdy.bl(No).a.by) * D_scl)
        ElseIf cbdy.bl(No).a.Tp = 4 Then
            dx = Fix((cbdy.bl(No).c.bx - x_min) * D_scl)
            dy = Fix((y_max - cbdy.bl(No).c.by) * D_scl)
        ElseIf cbdy.bl(No).a.Tp = 5 Then
            dx = Fix((cbdy.bl(No).d.bx - x_min) * D_scl)
            dy = Fix((y_max - cbdy.bl(No).d.by) * D_scl)
        ElseIf cbdy.bl(No).a.Tp = 8 Then
            dx = Fix((cbdy.bl(No).e.bx - x_min) * D_scl)
            dy = Fix((y_max - cbdy.bl(No).e.by) * D_scl)
        End If

        Dim sb As SolidBrush = New SolidBrush(Color.Red)
        Dim f As Font = New Font("Arial", 9)
        If sw = 0 Then
            If cbdy.bl(No).a.Tp = 6 Or cbdy.bl(No).a.Tp = 7 Then
                sb.Color = Color.Lime
            Else
                sb.Color = Color.Magenta
            End If
        Else
            sb.Color = Color.Yellow
        End If

        g.DrawString(Blk_No, f, sb, dx - 7, dy - 7)
        sb.Dispose()
        f.Dispose()
    End Sub
    ''' <summary>
    ''' Marks the world point (oldx, oldy) with three horizontal strokes 2 pixels apart, each from 2
    ''' pixels left to 2 pixels right of it, blue when ssw = 1 and black for any other value.
    ''' </summary>
    Public Sub point_mark(g As System.Drawing.Graphics, ssw As Integer)
        Dim dx As Long, dy As Long
        dx = Fix((oldx - x_min) * D_scl)
        dy = Fix((y_max - oldy) * D_scl)
        If ssw = 1 Then
            g.DrawLine(System.Drawing.Pens.Blue, dx - 2, dy - 2, dx + 2, dy - 2)
            g.DrawLine(System.Drawing.Pens.Blue, dx - 2, dy, dx + 2, dy)
            g.DrawLine(System.Drawing.Pens.Blue, dx - 2, dy + 2, dx + 2, dy + 2)
        Else
            g.DrawLine(System.Drawing.Pens.Black, dx - 2, dy - 2, dx + 2, dy - 2)
            g.DrawLine(System.Drawing.Pens.Black, dx - 2, dy, dx + 2, dy)
            g.DrawLine(System.Drawing.Pens.Black, dx - 2, dy + 2, dx + 2, dy + 2)
        End If

    End Sub
    ''' <summary>
    ''' Draws the point lists d_pnt(0) and d_pnt(1) as 8-pixel aqua squares and, with sw = 1,
    ''' numbers each point from 1 except the last. Before drawing it writes into d_pnt when any
    ''' block has a.Tp 6 or 7: every xd of list 0 becomes ckjb.x, every xd of list 1 ckjb.x +
    ''' ckjb.b, and the last yd of each list ckjb.d. So this routine changes shared data as well as
    ''' the screen.
    ''' </summary>
    Public Sub knt_dtpnt_disp(g As System.Drawing.Graphics, sw As Integer) 'sw=0 ﾉｰﾏﾙ  sw=1  ｲｴﾛｰ
        Dim dx As Long, dy As Long, ipsw As Integer, ip As Integer
        Dim myStr As String
        Dim sb As SolidBrush = New SolidBrush(Color.Aqua)
        Dim f As Font = New Font("Arial", 9)
        For ibn = 0 To M_BLK - 1
            If cbdy.bl(ibn).a.Tp = 6 Or cbdy.bl(ibn).a.Tp = 7 Then
                ' The Nd > 0 guard keeps Nd - 1 from indexing -1 on an empty list.
                If d_pnt(0).Nd > 0 Then
                    For ix = 0 To d_pnt(0).Nd - 1
                        d_pnt(0).xd(ix) = ckjb.x
                    Next ix
                    d_pnt(0).yd(d_pnt(0).Nd - 1) = ckjb.d
                End If
                If d_pnt(1).Nd > 0 Then
                    For ix = 0 To d_pnt(1).Nd - 1
                        d_pnt(1).xd(ix) = ckjb.x + ckjb.b
                    Next ix
                    d_pnt(1).yd(d_pnt(1).Nd - 1) = ckjb.d
                End If
                ' One matching block is enough, since the values written come from ckjb and not
                ' from the block.
                Exit For
            End If
        Next ibn
        For ipsw = 0 To 1
            For ip = 0 To d_pnt(ipsw).Nd - 1
                ' A point is drawn only when neither coordinate is 9999 and yd is above -9900.
                If d_pnt(ipsw).xd(ip) <> 9999 And (d_pnt(ipsw).yd(ip) <> 9999 And d_pnt(ipsw).yd(ip) > -9900) Then
                    dx = Fix((d_pnt(ipsw).xd(ip) - x_min) * D_scl)
                    dy = Fix((y_max - d_pnt(ipsw).yd(ip)) * D_scl)
                    g.FillRectangle(sb, dx - 4, dy - 4, 8, 8)
                    ' Format(ip + 1, "###0") prints the plain number, e.g. 12; the last point of a
                    ' list is never numbered.
                    If sw = 1 And ip < d_pnt(ipsw).Nd - 1 Then
                        myStr = Format(ip + 1, "###0")
                        g.DrawString(myStr, f, sb, dx + 6, dy - 7)
                    End If
                End If
            Next ip
        Next ipsw
        sb.Dispose()
        f.Dispose()
    End Sub
    ''' <summary>
    ''' Marks the points csin(i, j) for i and j from 0 to 3, each only where cinf.ks(i, j) is 0, as
    ''' 6-pixel squares: magenta for j = 0 and 2, yellow for j = 1 and 3. Nothing is drawn unless
    ''' some block has a.Tp other than -1; this test treats only -1 as empty, while blk_dsp and the
    ''' selectors skip any negative a.Tp.
    ''' </summary>
    Public Sub knt_disp(g As System.Drawing.Graphics) 'ﾉｰﾏﾙ
        Dim Blk_Tp As Integer = 0, dx As Long, dy As Long
        For i = 0 To M_BLK - 1
            If cbdy.bl(i).a.Tp <> -1 Then Blk_Tp = 1
        Next i
        If Blk_Tp = 0 Then Exit Sub
        For i = 0 To 3
            For j = 0 To 3
                If cinf.ks(i, j) = 0 Then
                    dx = Fix((csin(i, j).x - x_min) * D_scl)
                    dy = Fix((y_max - csin(i, j).y) * D_scl)
                    If j = 0 Or j = 2 Then
                        Dim B As SolidBrush
                        B = New SolidBrush(Color.Magenta)
                        g.FillRectangle(B, dx - 3, dy - 3, 6, 6)
                        B.Dispose()
                    Else
                        Dim B As SolidBrush
                        B = New SolidBrush(Color.Yellow)
                        g.FillRectangle(B, dx - 3, dy - 3, 6, 6)
                        B.Dispose()
                    End If
                End If
            Next j
        Next i
    End Sub
    ''' <summary>
    ''' Draws up to four level lines, cinf.wtl(0) to wtl(3), each only where the matching cinf.kt
    ''' entry is 0, then always the two lines at dy_max and dy_min from blk_check. Each red line
    ''' spans from 100 to 10 pixels left of the leftmost data x at its height, with its text
    ''' starting 100 pixels left and 14 pixels above. As in knt_disp, nothing is drawn when every
    ''' block has a.Tp = -1.
    ''' </summary>
    Public Sub rwl_disp(g As System.Drawing.Graphics) 'ﾉｰﾏﾙ
        Dim Blk_Tp As Integer = 0, dx As Long, dy As Long, str_Renamed As String, i As Integer
        For i = 0 To M_BLK - 1
            If cbdy.bl(i).a.Tp <> -1 Then Blk_Tp = 1
        Next i
        If Blk_Tp = 0 Then Exit Sub
        Dim sb As SolidBrush = New SolidBrush(Color.Lime)
        Dim f As Font = New Font("Arial", 9)
        If cinf.kt(0) = 0 Then
            ' The three magnitude bands choose padding and a format so every case gives 14
            ' characters while the value stays under 1000: 150.25 gives H.W.L.+150.250, 12.5 gives
            ' H.W.L. +12.500, 5 gives H.W.L.  +5.000 and -3.2 gives H.W.L.  -3.200. Zero gets its
            ' own fixed text because neither sign test matches it.
            If Math.Abs(cinf.wtl(0)) >= 100 Then
                If cinf.wtl(0) > 0 Then
                    str_Renamed = "H.W.L.+" & Format(cinf.wtl(0), "##0.000")
                Else
                    str_Renamed = "H.W.L." & Format(cinf.wtl(0), "###0.000")
                End If
            ElseIf Math.Abs(cinf.wtl(0)) >= 10 Then
                If cinf.wtl(0) > 0 Then
                    str_Renamed = "H.W.L. +" & Format(cinf.wtl(0), "#0.000")
                Else
                    str_Renamed = "H.W.L. " & Format(cinf.wtl(0), "##0.000")
                End If
            Else
                If cinf.wtl(0) > 0 Then
                    str_Renamed = "H.W.L.  +" & Format(cinf.wtl(0), "0.000")
                ElseIf cinf.wtl(0) < 0 Then
                    str_Renamed = "H.W.L.  " & Format(cinf.wtl(0), "#0.000")
                Else
                    str_Renamed = "H.W.L.   0.000"
                End If
            End If
            dx = Fix((dx_min - x_min) * D_scl)
            dy = Fix((y_max - cinf.wtl(0)) * D_scl)
            g.DrawString(str_Renamed, f, sb, dx - 100, dy - 14)
            g.DrawLine(Pens.Red, dx - 100, dy, dx - 10, dy)
        End If
        ' The L.W.L., H.H.W.L. and fourth levels repeat these steps with index 1, 2 and 3.
        If cinf.kt(1) = 0 Then
            If Math.Abs(cinf.wtl(1)) >= 100 Then
                If cinf.wtl(1) > 0 Then
                    str_Renamed = "L.W.L.+" & Format(cinf.wtl(1), "##0.000")
                Else
                    str_Renamed = "L.W.L." & Format(cinf.wtl(1), "###0.000")
                End If
            ElseIf Math.Abs(cinf.wtl(1)) >= 10 Then
                If cinf.wtl(1) > 0 Then
                    str_Renamed = "L.W.L. +" & Format(cinf.wtl(1), "#0.000")
                Else
                    str_Renamed = "L.W.L. " & Format(cinf.wtl(1), "##0.000")
                End If
            Else
                If cinf.wtl(1) > 0 Then
                    str_Renamed = "L.W.L.  +" & Format(cinf.wtl(1), "0.000")
                ElseIf cinf.wtl(1) < 0 Then
                    str_Renamed = "L.W.L.  " & Format(cinf.wtl(1), "#0.000")
                Else
                    str_Renamed = "L.W.L.   0.000"
                End If
            End If
            dx = Fix((dx_min - x_min) * D_scl)
            dy = Fix((y_max - cinf.wtl(1)) * D_scl)
            g.DrawString(str_Renamed, f, sb, dx - 100, dy - 14)
            g.DrawLine(Pens.Red, dx - 100, dy, dx - 10, dy)
        End If
        If cinf.kt(2) = 0 Then
            If Math.Abs(cinf.wtl(2)) >= 100 Then
                If cinf.wtl(2) > 0 Then
                    str_Renamed = "H.H.W.L.+" & Format(cinf.wtl(2), "##0.000")
                Else
                    str_Renamed = "H.H.W.L." & Format(cinf.wtl(2), "###0.000")
                End If
            ElseIf Math.Abs(cinf.wtl(2)) >= 10 Then
                If cinf.wtl(2) > 0 Then
                    str_Renamed = "H.H.W.L. +" & Format(cinf.wtl(2), "#0.000")
                Else
                    str_Renamed = "H.H.W.L. " & Format(cinf.wtl(2), "##0.000")
                End If
            Else
                If cinf.wtl(2) > 0 Then
                    str_Renamed = "H.H.W.L.  +" & Format(cinf.wtl(2), "0.000")
                ElseIf cinf.wtl(2) < 0 Then
                    str_Renamed = "H.H.W.L.  " & Format(cinf.wtl(2), "#0.000")
                Else
                    str_Renamed = "H.H.W.L.   0.000"
                End If
            End If

            dx = Fix((dx_min - x_min) * D_scl)
            dy = Fix((y_max - cinf.wtl(2)) * D_scl)
            g.DrawString(str_Renamed, f, sb, dx - 100, dy - 14)
            g.DrawLine(Pens.Red, dx - 100, dy, dx - 10, dy)
        End If
        ' The fourth label keeps the same prefix in every band, so its length varies with the
        ' value instead of staying at a fixed width.
        If cinf.kt(3) = 0 Then
            If Math.Abs(cinf.wtl(3)) >= 100 Then
                If cinf.wtl(3) > 0 Then
                    str_Renamed = "任意  +" & Format(cinf.wtl(3), "##0.000")
                Else
                    str_Renamed = "任意  " & Format(cinf.wtl(3), "###0.000")
                End If
            ElseIf Math.Abs(cinf.wtl(3)) >= 10 Then
                If cinf.wtl(3) > 0 Then
                    str_Renamed = "任意  +" & Format(cinf.wtl(3), "#0.000")
                Else
                    str_Renamed = "任意  " & Format(cinf.wtl(3), "##0.000")
                End If
            Else
                If cinf.wtl(3) > 0 Then
                    str_Renamed = "任意  +" & Format(cinf.wtl(3), "0.000")
                ElseIf cinf.wtl(3) < 0 Then
                    str_Renamed = "任意  " & Format(cinf.wtl(3), "#0.000")
                Else
                    str_Renamed = "任意     0.000"
                End If
            End If
            dx = Fix((dx_min - x_min) * D_scl)
            dy = Fix((y_max - cinf.wtl(3)) * D_scl)
            g.DrawString(str_Renamed, f, sb, dx - 100, dy - 14)
            g.DrawLine(Pens.Red, dx - 100, dy, dx - 10, dy)
        End If
        ' The last two labels are always drawn, in aqua: dy_max and dy_min are the highest and
        ' lowest data y found by blk_check, printed with three decimals.
        sb.Color = Color.Aqua
        dx = Fix((dx_min - x_min) * D_scl)
        dy = Fix((y_max - dy_max) * D_scl)
        str_Renamed = "天端高 " & Format(dy_max, "0.000")
        g.DrawString(str_Renamed, f, sb, dx - 100, dy - 14)
        g.DrawLine(Pens.Red, dx - 100, dy, dx - 10, dy)

        dx = Fix((dx_min - x_min) * D_scl)
        dy = Fix((y_max - dy_min) * D_scl)
        str_Renamed = "下限高 " & Format(dy_min, "0.000")
        g.DrawString(str_Renamed, f, sb, dx - 100, dy - 14)
        g.DrawLine(Pens.Red, dx - 100, dy, dx - 10, dy)
        f.Dispose()
        sb.Dispose()
    End Sub
    ''' <summary>
    ''' Finds the world extents of all block points and then fits the view to them. For each a.Tp it
    ''' visits the same points the drawing code uses, skipping 9999 markers for a.Tp 0, 1, 6 and 7.
    ''' It reads the vertex arrays blk_point fills, so it belongs after blk_point, and it ends with
    ''' blk_scl(0), so drawing belongs after it.
    ''' </summary>
    Public Sub blk_check()
        Dim ix As Integer, ip As Integer
        ' A start value that survives the loop means no block supplied a point on that side; the
        ' defaults below then apply.
        x_min = 9999.9 : x_max = -9999.9 : y_min = 9999.9 : y_max = -9999.9

        ' a.Tp 2 and 3 contribute only the outline 0 to npdmy - 1, not the group points, and a.Tp
        ' 4 and 8 their four corners.
        For ix = 0 To M_BLK - 1
            If cbdy.bl(ix).a.Tp = 0 Or cbdy.bl(ix).a.Tp = 6 Then
                For ip = 0 To cbdy.bl(ix).b.Np - 1
                    If cbdy.bl(ix).b.x(ip) <> 9999 And cbdy.bl(ix).b.y(ip) <> 9999 Then
                        ' a.Tp 0 and 6 points are relative, so Gx, Gy are added as blk_dsp does;
                        ' the a.Tp 1 and 7 corners below are already absolute.
                        If cbdy.bl(ix).b.x(ip) + cbdy.bl(ix).b.Gx < x_min Then x_min = cbdy.bl(ix).b.x(ip) + cbdy.bl(ix).b.Gx
                        If cbdy.bl(ix).b.x(ip) + cbdy.bl(ix).b.Gx > x_max Then x_max = cbdy.bl(ix).b.x(ip) + cbdy.bl(ix).b.Gx

                        If cbdy.bl(ix).b.y(ip) + cbdy.bl(ix).b.Gy < y_min Then y_min = cbdy.bl(ix).b.y(ip) + cbdy.bl(ix).b.Gy
                        If cbdy.bl(ix).b.y(ip) + cbdy.bl(ix).b.Gy > y_max Then y_max = cbdy.bl(ix).b.y(ip) + cbdy.bl(ix).b.Gy
                    End If
                Next ip
            ElseIf cbdy.bl(ix).a.Tp = 1 Or cbdy.bl(ix).a.Tp = 7 Then
                For ip = 10 To 13
                    If cbdy.bl(ix).b.x(ip) <> 9999 And cbdy.bl(ix).b.y(ip) <> 9999 Then
                        If cbdy.bl(ix).b.x(ip) < x_min Then x_min = cbdy.bl(ix).b.x(ip)
                        If cbdy.bl(ix).b.x(ip) > x_max Then x_max = cbdy.bl(ix).b.x(ip)
                        If cbdy.bl(ix).b.y(ip) < y_min Then y_min = cbdy.bl(ix).b.y(ip)
                        If cbdy.bl(ix).b.y(ip) > y_max Then y_max = cbdy.bl(ix).b.y(ip)
                    End If
                Next ip
            ElseIf cbdy.bl(ix).a.Tp = 2 Or cbdy.bl(ix).a.Tp = 3 Then
                For ip = 0 To cbdy.bl(ix).a.npdmy - 1
                    If cbdy.bl(ix).a.xdmy(ip) < x_min Then x_min = cbdy.bl(ix).a.xdmy(ip)
                    If cbdy.bl(ix).a.xdmy(ip) > x_max Then x_max = cbdy.bl(ix).a.xdmy(ip)
                    If cbdy.bl(ix).a.ydmy(ip) < y_min Then y_min = cbdy.bl(ix).a.ydmy(ip)
                    If cbdy.bl(ix).a.ydmy(ip) > y_max Then y_max = cbdy.bl(ix).a.ydmy(ip)
                Next ip
            ElseIf cbdy.bl(ix).a.Tp = 4 Then
                For ip = 0 To 3
                    If cbdy.bl(ix).c.x(ip) < x_min Then x_min = cbdy.bl(ix).c.x(ip)
                    If cbdy.bl(ix).c.x(ip) > x_max Then x_max = cbdy.bl(ix).c.x(ip)
                    If cbdy.bl(ix).c.y(ip) < y_min Then y_min = cbdy.bl(ix).c.y(ip)
                    If cbdy.bl(ix).c.y(ip) > y_max Then y_max = cbdy.bl(ix).c.y(ip)
                Next ip
            ElseIf cbdy.bl(ix).a.Tp = 5 Then
                For ip = 0 To cbdy.bl(ix).d.npdmy - 1
                    If cbdy.bl(ix).d.xdmy(ip) < x_min Then x_min = cbdy.bl(ix).d.xdmy(ip)
                    If cbdy.bl(ix).d.xdmy(ip) > x_max Then x_max = cbdy.bl(ix).d.xdmy(ip)
                    If cbdy.bl(ix).d.ydmy(ip) < y_min Then y_min = cbdy.bl(ix).d.ydmy(ip)
                    If cbdy.bl(ix).d.ydmy(ip) > y_max Then y_max = cbdy.bl(ix).d.ydmy(ip)
                Next ip
            ElseIf cbdy.bl(ix).a.Tp = 8 Then
                For ip = 0 To 3
                    If cbdy.bl(ix).e.x(ip) < x_min Then x_min = cbdy.bl(ix).e.x(ip)
                    If cbdy.bl(ix).e.x(ip) > x_max Then x_max = cbdy.bl(ix).e.x(ip)
                    If cbdy.bl(ix).e.y(ip) < y_min Then y_min = cbdy.bl(ix).e.y(ip)
                    If cbdy.bl(ix).e.y(ip) > y_max Then y_max = cbdy.bl(ix).e.y(ip)
                Next ip
            End If
        Next ix
        ' These keep the unpadded extents for rwl_disp before the defaults and margins below
        ' change x_min..y_max.
        dx_min = x_min
        dy_max = y_max
        dy_min = y_min
        ' With no points at all, both axes default to 0..10.
        If x_min = 9999.9 Then x_min = 0
        If x_max = -9999.9 Then x_max = 10
        If y_min = 9999.9 Then y_min = 0
        If y_max = -9999.9 Then y_max = 10

        ' Spans under 10 get 1 unit on each side; wider spans get a tenth. x_max is widened first,
        ' so the lower margin uses the widened span: data from 0 to 100 ends as -11 to 110.
        If x_max - x_min < 10 Then
            x_max = x_max + 1
            x_min = x_min - 1
        Else
            x_max = x_max + (x_max - x_min) * 0.1
            x_min = x_min - (x_max - x_min) * 0.1
        End If

        If y_max - y_min < 10 Then
            y_max = y_max + 1
            y_min = y_min - 1
        Else
            y_max = y_max + (y_max - y_min) * 0.1
            y_min = y_min - (y_max - y_min) * 0.1
        End If
        ' blk_scl(0) turns these padded extents into the final window.
        blk_scl(0)
    End Sub
    ''' <summary>
    ''' Sets D_scl to the smaller of zx_bas / width and zy_bas / height so the whole extent fits
    ''' both ways, then recenters x_min..y_max so the window is exactly zx_bas by zy_bas pixels at
    ''' that scale. Example: zx_bas = 800, zy_bas = 600 and extents 200 by 100 give 4 and 6, so
    ''' D_scl = 4; the x window keeps its 200 units and the y window grows to 150 around the same
    ''' center.
    ''' </summary>
    Public Sub blk_scl(sw As Integer) ' (sw=0:全図  sw=1:画面移動)
        Dim fullx As Double, fully As Double
        Dim fullcx As Double, fullcy As Double
        Dim xxc As Double, yyc As Double, dkkx As Double, dkky As Double
        fullx = x_max - x_min
        fully = y_max - y_min
        fullcx = x_min + fullx / 2
        fullcy = y_min + fully / 2
        xxc = zx_bas
        yyc = zy_bas
        dkkx = xxc / fullx
        dkky = yyc / fully
        If dkkx < dkky Then
            D_scl = dkkx
        Else
            D_scl = dkky
        End If
        ' sw = 1 adds fullp, the world length of 100 pixels at the first scale, to the width and
        ' moves the center left by fullp / 2. When the width limits the scale, the left edge then
        ' lands fullp left of the old x_min, leaving that much free room left of the data.
        If sw = 1 Then
            Dim fullp As Double
            fullp = 100 / D_scl
            fullx = fullx + fullp
            fullcx = x_min + fullx / 2 - fullp
            dkkx = xxc / fullx
            If dkkx < dkky Then
                D_scl = dkkx
            Else
                D_scl = dkky
            End If
        End If
        ' D_scl never drops below 1 pixel per unit, so a very wide extent is shown at scale 1 and
        ' only the part around its center fits; with zx_bas = 800 the x window is then 800 units
        ' wide.
        If D_scl < 1 Then D_scl = 1
        x_min = fullcx - (xxc * 0.5) / D_scl
        y_min = fullcy - (yyc * 0.5) / D_scl
        x_max = fullcx + (xxc * 0.5) / D_scl
        y_max = fullcy + (yyc * 0.5) / D_scl
    End Sub
    ''' <summary>
    ''' Returns the index of the block whose label point lies nearest to (gmx, gmy) within distance
    ''' gosa, or -1 if none does. Each candidate first passes a box test on the x and y gaps, then
    ''' its squared distance is compared; ritu and cpp shrink to the best match so far. Because the
    ''' comparison is &lt;=, an equal distance later in cbdy.bl wins.
    ''' </summary>
    Public Function sel_pnt(gmx As Double, gmy As Double, gosa As Double)
        Dim i As Integer, sno As Integer, ritu As Double, cpp As Double, kp As Double, hkks As Double
        Dim gmxx As Double, gmyy As Double
        sno = -1
        ritu = gosa
        cpp = gosa * gosa
        For i = 0 To M_BLK - 1
            If cbdy.bl(i).a.Tp >= 0 Then
                If cbdy.bl(i).a.Tp = 0 Or cbdy.bl(i).a.Tp = 1 _
                    Or cbdy.bl(i).a.Tp = 6 Or cbdy.bl(i).a.Tp = 7 Then
                    gmxx = cbdy.bl(i).b.bx
                    gmyy = cbdy.bl(i).b.by
                ElseIf cbdy.bl(i).a.Tp = 2 Or cbdy.bl(i).a.Tp = 3 Then
                    gmxx = cbdy.bl(i).a.bx
                    gmyy = cbdy.bl(i).a.by
                ElseIf cbdy.bl(i).a.Tp = 4 Then
                    gmxx = cbdy.bl(i).c.bx
                    gmyy = cbdy.bl(i).c.by
                ElseIf cbdy.bl(i).a.Tp = 8 Then
                    gmxx = cbdy.bl(i).e.bx
                    gmyy = cbdy.bl(i).e.by
                Else
                    ' Every a.Tp not listed above, 5 included, reads the label point from d.
                    gmxx = cbdy.bl(i).d.bx
                    gmyy = cbdy.bl(i).d.by
                End If
                kp = Math.Abs(gmxx - gmx)
                If kp <= ritu Then
                    hkks = Math.Abs(gmyy - gmy)
                    If hkks <= ritu Then
                        ' gmxx is reused to hold the squared distance. Example: gosa = 1 and gaps
                        ' 0.3 and 0.4 give 0.25 <= 1, so this block becomes the best and the limit
                        ' drops to 0.5.
                        gmxx = kp * kp + hkks * hkks
                        If gmxx <= cpp Then
                            sno = i
                            ritu = Math.Sqrt(gmxx)
                            cpp = gmxx
                        End If
                    End If
                End If
            End If
        Next i
        Return sno
    End Function
    ''' <summary>
    ''' Finds the vertex nearest to (gmx, gmy) within gosa, over all blocks or, when Bn is 0 or
    ''' more, over block Bn alone. It walks each block's index range from cal_blk_sted and gets
    ''' world points from cal_blk_zahyo, skipping 9999. On a hit it returns 1 and writes the point
    ''' to xx, yy; otherwise it returns -1 and leaves xx, yy as they were.
    ''' </summary>
    Public Function sel_kpt(gmx As Double, gmy As Double, gosa As Double, ByRef xx As Double, ByRef yy As Double, Bn As Integer)
        Dim isw As Integer, ij As Integer, i As Integer, j As Double
        Dim ritu As Double, cpp As Double, kp As Double, hkks As Double
        Dim xxx As Double, yyy As Double, pst As Integer, ped As Integer
        isw = -1
        ritu = gosa
        cpp = gosa * gosa
        For ij = 0 To M_BLK - 1
            If cbdy.bl(ij).a.Tp >= 0 And (Bn < 0 Or ij = Bn) Then
                cal_blk_sted(ij, pst, ped)
                For i = pst To ped - 1
                    cal_blk_zahyo(ij, i, xxx, yyy)
                    If xxx <> 9999 And yyy <> 9999 Then
                        kp = Math.Abs(xxx - gmx)
                        If kp <= ritu Then
                            hkks = Math.Abs(yyy - gmy)
                            If hkks <= ritu Then
                                j = kp * kp + hkks * hkks
                                If j <= cpp Then
                                    isw = 1
                                    xx = xxx
                                    yy = yyy
                                    ritu = Math.Sqrt(j)
                                    cpp = j
                                End If
                            End If
                        End If
                    End If
                Next i
            End If
        Next ij
        Return isw
    End Function
    ''' <summary>
    ''' Gives the half-open vertex range [pst, ped) of block bno as cal_blk_zahyo reads it: a.Tp 0
    ''' and 6 use 0 to Np, 1 and 7 the corners 10 to 14, 2 and 3 0 to nhdmy (outline and group
    ''' points together), 4 0 to 4, 8 1 to the Np of its Sh_Blk entry, and 5 0 to npdmy. For any
    ''' other a.Tp, pst and ped are not written.
    ''' </summary>
    Public Sub cal_blk_sted(bno As Integer, ByRef pst As Integer, ByRef ped As Integer)
        If cbdy.bl(bno).a.Tp = 0 Or cbdy.bl(bno).a.Tp = 6 Then
            pst = 0 : ped = cbdy.bl(bno).b.Np
        ElseIf cbdy.bl(bno).a.Tp = 1 Or cbdy.bl(bno).a.Tp = 7 Then
            pst = 10 : ped = 14
        ElseIf cbdy.bl(bno).a.Tp = 2 Or cbdy.bl(bno).a.Tp = 3 Then
            pst = 0 : ped = cbdy.bl(bno).a.nhdmy
        ElseIf cbdy.bl(bno).a.Tp = 4 Then
            pst = 0 : ped = 4
        ElseIf cbdy.bl(bno).a.Tp = 8 Then
            pst = 1 : ped = Sh_Blk(cbdy.bl(bno).e.ShbNo).Np
        ElseIf cbdy.bl(bno).a.Tp = 5 Then
            pst = 0 : ped = cbdy.bl(bno).d.npdmy
        End If
    End Sub
    ''' <summary>
    ''' Returns in wx, wy the world position of vertex zno of block bno, matching what blk_dsp
    ''' draws: a.Tp 0 and 6 add the offset Gx, Gy; 1 and 7 are already absolute; 8 adds e.Gx, e.Gy
    ''' to the Sh_Blk point; 5 reads d; every other a.Tp reads a.xdmy. For a.Tp 0, 1, 6 and 7 an
    ''' unset point comes back as 9999, 9999.
    ''' </summary>
    Public Sub cal_blk_zahyo(bno As Integer, zno As Integer, ByRef wx As Double, ByRef wy As Double)
        Dim Shb As Integer
        If cbdy.bl(bno).a.Tp = 0 Or cbdy.bl(bno).a.Tp = 6 Then
            If cbdy.bl(bno).b.x(zno) <> 9999 And cbdy.bl(bno).b.y(zno) <> 9999 Then
                wx = cbdy.bl(bno).b.x(zno) + cbdy.bl(bno).b.Gx
                wy = cbdy.bl(bno).b.y(zno) + cbdy.bl(bno).b.Gy
            Else
                wx = 9999 : wy = 9999
            End If
        ElseIf cbdy.bl(bno).a.Tp = 1 Or cbdy.bl(bno).a.Tp = 7 Then
            If cbdy.bl(bno).b.x(zno) <> 9999 And cbdy.bl(bno).b.y(zno) <> 9999 Then
                wx = cbdy.bl(bno).b.x(zno)
                wy = cbdy.bl(bno).b.y(zno)
            Else
                wx = 9999 : wy = 9999
            End If
        ElseIf cbdy.bl(bno).a.Tp = 4 Then
            wx = cbdy.bl(bno).c.x(zno)
            wy = cbdy.bl(bno).c.y(zno)
        ElseIf cbdy.bl(bno).a.Tp = 8 Then
            Shb = cbdy.bl(bno).e.ShbNo
            If cbdy.bl(bno).e.RLSw = 0 Then
                wx = cbdy.bl(bno).e.Gx + Sh_Blk(Shb).px(zno)
                wy = cbdy.bl(bno).e.Gy + Sh_Blk(Shb).py(zno)
            Else
                ' Mirroring measures px back from Bb: Bb = 4 and px = 1 give e.Gx + 3.
                wx = cbdy.bl(bno).e.Gx + (Sh_Blk(Shb).Bb - Sh_Blk(Shb).px(zno))
                wy = cbdy.bl(bno).e.Gy + Sh_Blk(Shb).py(zno)
            End If
        ElseIf cbdy.bl(bno).a.Tp = 5 Then
            wx = cbdy.bl(bno).d.xdmy(zno)
            wy = cbdy.bl(bno).d.ydmy(zno)
        Else
            wx = cbdy.bl(bno).a.xdmy(zno)
            wy = cbdy.bl(bno).a.ydmy(zno)
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the vertex arrays of block No from its parameters, so it must run after they change
    ''' and before blk_check, blk_dsp or the selectors read the points. a.Tp 1 and 7 get four
    ''' corners, 2 and 3 an outline plus groups of points, 4 a quadrilateral, 5 one of two layouts
    ''' chosen by d.Swa, and 8 four corners from its Sh_Blk entry. a.Tp 0 and 6 are not touched
    ''' here.
    ''' </summary>
    Public Sub blk_point(No As Integer)
        Dim i As Integer, j As Integer, d As Double, ip As Integer
        ' Corners run up, across and down from (Gx, Gy), with x(0) and y(0) as width and height:
        ' Gx = 2, Gy = 1, x(0) = 3 and y(0) = 4 give (2,1), (2,5), (5,5), (5,1).
        If cbdy.bl(No).a.Tp = 1 Or cbdy.bl(No).a.Tp = 7 Then
            cbdy.bl(No).b.x(10) = cbdy.bl(No).b.Gx
            cbdy.bl(No).b.y(10) = cbdy.bl(No).b.Gy
            cbdy.bl(No).b.x(11) = cbdy.bl(No).b.Gx
            cbdy.bl(No).b.y(11) = cbdy.bl(No).b.Gy + cbdy.bl(No).b.y(0)
            cbdy.bl(No).b.x(12) = cbdy.bl(No).b.Gx + cbdy.bl(No).b.x(0)
            cbdy.bl(No).b.y(12) = cbdy.bl(No).b.Gy + cbdy.bl(No).b.y(0)
            cbdy.bl(No).b.x(13) = cbdy.bl(No).b.Gx + cbdy.bl(No).b.x(0)
            cbdy.bl(No).b.y(13) = cbdy.bl(No).b.Gy
        ElseIf cbdy.bl(No).a.Tp = 2 Then
            ' With nb = 0 nothing is rebuilt and npdmy and nhdmy keep their earlier values.
            If cbdy.bl(No).a.nb <> 0 Then
                ' Swa = 5 writes 0 into h(2), b(1) and S(2) of the block itself, so those values
                ' stay 0 for later calls.
                If cbdy.bl(No).a.Swa = 5 Then
                    cbdy.bl(No).a.h(2) = 0
                    cbdy.bl(No).a.b(1) = 0
                    cbdy.bl(No).a.S(2) = 0
                End If
                cbdy.bl(No).a.xdmy(0) = cbdy.bl(No).a.Gx
                cbdy.bl(No).a.ydmy(0) = cbdy.bl(No).a.Gy
                ' Swa 1 and 3 add three left points, rising to h(2), running across to b(1) - S(2)
                ' and sloping up to h(2) + S(2) at Gx + b(1); Swa 2 and 4 reach that last point
                ' with two; any other Swa adds none and leaves ip = 1.
                If cbdy.bl(No).a.Swa = 1 Or cbdy.bl(No).a.Swa = 3 Then
                    cbdy.bl(No).a.xdmy(1) = cbdy.bl(No).a.Gx
                    cbdy.bl(No).a.ydmy(1) = cbdy.bl(No).a.Gy + cbdy.bl(No).a.h(2)
                    cbdy.bl(No).a.xdmy(2) = cbdy.bl(No).a.Gx + cbdy.bl(No).a.b(1) - cbdy.bl(No).a.S(2)
                    cbdy.bl(No).a.ydmy(2) = cbdy.bl(No).a.Gy + cbdy.bl(No).a.h(2)
                    cbdy.bl(No).a.xdmy(3) = cbdy.bl(No).a.Gx + cbdy.bl(No).a.b(1)
                    cbdy.bl(No).a.ydmy(3) = cbdy.bl(No).a.Gy + cbdy.bl(No).a.h(2) + cbdy.bl(No).a.S(2)
                    ip = 4
                ElseIf cbdy.bl(No).a.Swa = 2 Or cbdy.bl(No).a.Swa = 4 Then
                    cbdy.bl(No).a.xdmy(1) = cbdy.bl(No).a.Gx
                    cbdy.bl(No).a.ydmy(1) = cbdy.bl(No).a.Gy + cbdy.bl(No).a.h(2)
                    cbdy.bl(No).a.xdmy(2) = cbdy.bl(No).a.Gx + cbdy.bl(No).a.b(1)
                    cbdy.bl(No).a.ydmy(2) = cbdy.bl(No).a.Gy + cbdy.bl(No).a.h(2) + cbdy.bl(No).a.S(2)
                    ip = 3
                Else
                    ip = 1
                End If
                ' Swa up to 4 starts the top edge at Gx + b(1), higher values at Gx; the top is
                ' b(0) wide at height h(0).
                If cbdy.bl(No).a.Swa <= 4 Then
                    cbdy.bl(No).a.xdmy(ip) = cbdy.bl(No).a.Gx + cbdy.bl(No).a.b(1)
                Else
                    cbdy.bl(No).a.xdmy(ip) = cbdy.bl(No).a.Gx
                End If
                cbdy.bl(No).a.ydmy(ip) = cbdy.bl(No).a.Gy + cbdy.bl(No).a.h(0)
                cbdy.bl(No).a.xdmy(ip + 1) = cbdy.bl(No).a.xdmy(ip) + cbdy.bl(No).a.b(0)
                cbdy.bl(No).a.ydmy(ip + 1) = cbdy.bl(No).a.ydmy(ip)
                ip = ip + 2
                ' The right side adds five points for Swa 1 and 6, four for Swa 2 and 7, and for
                ' other values one point straight below the top corner at Gy.
                If cbdy.bl(No).a.Swa = 1 Or cbdy.bl(No).a.Swa = 6 Then
                    cbdy.bl(No).a.xdmy(ip) = cbdy.bl(No).a.xdmy(ip - 1)
                    cbdy.bl(No).a.ydmy(ip) = cbdy.bl(No).a.Gy + cbdy.bl(No).a.h(2) + cbdy.bl(No).a.S(2)
                    cbdy.bl(No).a.xdmy(ip + 1) = cbdy.bl(No).a.xdmy(ip) + cbdy.bl(No).a.S(2)
                    cbdy.bl(No).a.ydmy(ip + 1) = cbdy.bl(No).a.Gy + cbdy.bl(No).a.h(2)
                    cbdy.bl(No).a.xdmy(ip + 2) = cbdy.bl(No).a.xdmy(ip) + cbdy.bl(No).a.b(1)
                    cbdy.bl(No).a.ydmy(ip + 2) = cbdy.bl(No).a.Gy + cbdy.bl(No).a.h(2)
                    cbdy.bl(No).a.xdmy(ip + 3) = cbdy.bl(No).a.xdmy(ip + 2)
                    cbdy.bl(No).a.ydmy(ip + 3) = cbdy.bl(No).a.Gy
                    cbdy.bl(No).a.xdmy(ip + 4) = cbdy.bl(No).a.xdmy(ip)
                    cbdy.bl(No).a.ydmy(ip + 4) = cbdy.bl(No).a.Gy
                    ip = ip + 5
                ElseIf cbdy.bl(No).a.Swa = 2 Or cbdy.bl(No).a.Swa = 7 Then
                    cbdy.bl(No).a.xdmy(ip) = cbdy.bl(No).a.xdmy(ip - 1)
                    cbdy.bl(No).a.ydmy(ip) = cbdy.bl(No).a.Gy + cbdy.bl(No).a.h(2) + cbdy.bl(No).a.S(2)
                    cbdy.bl(No).a.xdmy(ip + 1) = cbdy.bl(No).a.xdmy(ip) + cbdy.bl(No).a.b(1)
                    cbdy.bl(No).a.ydmy(ip + 1) = cbdy.bl(No).a.Gy + cbdy.bl(No).a.h(2)
                    cbdy.bl(No).a.xdmy(ip + 2) = cbdy.bl(No).a.xdmy(ip + 1)
                    cbdy.bl(No).a.ydmy(ip + 2) = cbdy.bl(No).a.Gy
                    cbdy.bl(No).a.xdmy(ip + 3) = cbdy.bl(No).a.xdmy(ip)
                    cbdy.bl(No).a.ydmy(ip + 3) = cbdy.bl(No).a.Gy
                    ip = ip + 4
                Else
                    cbdy.bl(No).a.xdmy(ip) = cbdy.bl(No).a.xdmy(ip - 1)
                    cbdy.bl(No).a.ydmy(ip) = cbdy.bl(No).a.Gy
                    ip = ip + 1
                End If
                ' Swa up to 4 adds a base point at Gx + b(1), and npdmy then counts the outline.
                ' Example: Swa = 1 gives 4 left points, 2 top, 5 right and 1 base, so npdmy = 12.
                If cbdy.bl(No).a.Swa <= 4 Then
                    cbdy.bl(No).a.xdmy(ip) = cbdy.bl(No).a.Gx + cbdy.bl(No).a.b(1)
                    cbdy.bl(No).a.ydmy(ip) = cbdy.bl(No).a.Gy
                    ip = ip + 1
                End If
                cbdy.bl(No).a.npdmy = ip
                ' Group i starts d further right, where d sums bs(k) + b(3) over all earlier
                ' groups k. Example: bs = (2, 3) and b(3) = 1 give d = 0 for the first group and 3
                ' for the second.
                For i = 0 To cbdy.bl(No).a.nb - 1
                    j = ip + i * 6
                    If i = 0 Then
                        d = 0
                    Else
                        d = d + cbdy.bl(No).a.bs(i - 1) + cbdy.bl(No).a.b(3)
                    End If
                    If cbdy.bl(No).a.Swa <= 4 Then
                        cbdy.bl(No).a.xdmy(j) = cbdy.bl(No).a.Gx + cbdy.bl(No).a.b(1) + cbdy.bl(No).a.b(2) + d
                    Else
                        cbdy.bl(No).a.xdmy(j) = cbdy.bl(No).a.Gx + cbdy.bl(No).a.b(2) + d
                    End If
                    cbdy.bl(No).a.ydmy(j) = cbdy.bl(No).a.Gy + cbdy.bl(No).a.h(0)
                    cbdy.bl(No).a.xdmy(j + 1) = cbdy.bl(No).a.xdmy(j)
                    cbdy.bl(No).a.ydmy(j + 1) = cbdy.bl(No).a.Gy + cbdy.bl(No).a.h(1) + cbdy.bl(No).a.S(1)
                    cbdy.bl(No).a.xdmy(j + 2) = cbdy.bl(No).a.xdmy(j + 1) + cbdy.bl(No).a.S(0)
                    cbdy.bl(No).a.ydmy(j + 2) = cbdy.bl(No).a.Gy + cbdy.bl(No).a.h(1)
                    cbdy.bl(No).a.xdmy(j + 3) = cbdy.bl(No).a.xdmy(j + 1) + cbdy.bl(No).a.bs(i) - cbdy.bl(No).a.S(0)
                    cbdy.bl(No).a.ydmy(j + 3) = cbdy.bl(No).a.Gy + cbdy.bl(No).a.h(1)
                    cbdy.bl(No).a.xdmy(j + 4) = cbdy.bl(No).a.xdmy(j + 1) + cbdy.bl(No).a.bs(i)
                    cbdy.bl(No).a.ydmy(j + 4) = cbdy.bl(No).a.Gy + cbdy.bl(No).a.h(1) + cbdy.bl(No).a.S(1)
                    cbdy.bl(No).a.xdmy(j + 5) = cbdy.bl(No).a.xdmy(j + 4)
                    cbdy.bl(No).a.ydmy(j + 5) = cbdy.bl(No).a.Gy + cbdy.bl(No).a.h(0)
                Next i
                ' A second set of nb six-point groups follows, which blk_dsp draws as three dotted
                ' pairs per group; nhdmy ends at npdmy + 12 * nb.
                ip = ip + cbdy.bl(No).a.nb * 6
                For i = 0 To cbdy.bl(No).a.nb - 1
                    j = ip + i * 6
                    If i = 0 Then
                        d = 0
                    Else
                        d = d + cbdy.bl(No).a.bs(i - 1) + cbdy.bl(No).a.b(3)
                    End If
                    If cbdy.bl(No).a.Swa <= 4 Then
                        cbdy.bl(No).a.xdmy(j) = cbdy.bl(No).a.Gx + cbdy.bl(No).a.b(1) + cbdy.bl(No).a.b(2) + d + cbdy.bl(No).a.S(0)
                    Else
                        cbdy.bl(No).a.xdmy(j) = cbdy.bl(No).a.Gx + cbdy.bl(No).a.b(2) + d + cbdy.bl(No).a.S(0)
                    End If
                    cbdy.bl(No).a.ydmy(j) = cbdy.bl(No).a.Gy + cbdy.bl(No).a.h(0)
                    cbdy.bl(No).a.xdmy(j + 1) = cbdy.bl(No).a.xdmy(j)
                    cbdy.bl(No).a.ydmy(j + 1) = cbdy.bl(No).a.Gy + cbdy.bl(No).a.h(1)
                    If cbdy.bl(No).a.Swa <= 4 Then
                        cbdy.bl(No).a.xdmy(j + 2) = cbdy.bl(No).a.Gx + cbdy.bl(No).a.b(1) + cbdy.bl(No).a.b(2) + d + cbdy.bl(No).a.bs(i) - cbdy.bl(No).a.S(0)
                    Else
                        cbdy.bl(No).a.xdmy(j + 2) = cbdy.bl(No).a.Gx + cbdy.bl(No).a.b(2) + d + cbdy.bl(No).a.bs(i) - cbdy.bl(No).a.S(0)
                    End If
                    cbdy.bl(No).a.ydmy(j + 2) = cbdy.bl(No).a.Gy + cbdy.bl(No).a.h(0)
                    cbdy.bl(No).a.xdmy(j + 3) = cbdy.bl(No).a.xdmy(j + 2)
                    cbdy.bl(No).a.ydmy(j + 3) = cbdy.bl(No).a.Gy + cbdy.bl(No).a.h(1)
                    If cbdy.bl(No).a.Swa <= 4 Then
                        cbdy.bl(No).a.xdmy(j + 4) = cbdy.bl(No).a.Gx + cbdy.bl(No).a.b(1) + cbdy.bl(No).a.b(2) + d
                    Else
                        cbdy.bl(No).a.xdmy(j + 4) = cbdy.bl(No).a.Gx + cbdy.bl(No).a.b(2) + d
                    End If
                    cbdy.bl(No).a.ydmy(j + 4) = cbdy.bl(No).a.Gy + cbdy.bl(No).a.h(1) + cbdy.bl(No).a.S(1)
                    cbdy.bl(No).a.xdmy(j + 5) = cbdy.bl(No).a.xdmy(j + 4) + cbdy.bl(No).a.bs(i)
                    cbdy.bl(No).a.ydmy(j + 5) = cbdy.bl(No).a.Gy + cbdy.bl(No).a.h(1) + cbdy.bl(No).a.S(1)
                Next i
                ip = ip + cbdy.bl(No).a.nb * 6
                cbdy.bl(No).a.nhdmy = ip
            End If
        ElseIf cbdy.bl(No).a.Tp = 3 Then

            ' a.Tp 3 builds the same outline as a.Tp 2 but uses four points per group.
            If cbdy.bl(No).a.nb <> 0 Then
                If cbdy.bl(No).a.Swa = 5 Then
                    cbdy.bl(No).a.h(2) = 0
                    cbdy.bl(No).a.b(1) = 0
                    cbdy.bl(No).a.S(2) = 0
                End If
                cbdy.bl(No).a.xdmy(0) = cbdy.bl(No).a.Gx
                cbdy.bl(No).a.ydmy(0) = cbdy.bl(No).a.Gy
                If cbdy.bl(No).a.Swa = 1 Or cbdy.bl(No).a.Swa = 3 Then
                    cbdy.bl(No).a.xdmy(1) = cbdy.bl(No).a.Gx
                    cbdy.bl(No).a.ydmy(1) = cbdy.bl(No).a.Gy + cbdy.bl(No).a.h(2)
                    cbdy.bl(No).a.xdmy(2) = cbdy.bl(No).a.Gx + cbdy.bl(No).a.b(1) - cbdy.bl(No).a.S(2)
                    cbdy.bl(No).a.ydmy(2) = cbdy.bl(No).a.Gy + cbdy.bl(No).a.h(2)
                    cbdy.bl(No).a.xdmy(3) = cbdy.bl(No).a.Gx + cbdy.bl(No).a.b(1)
                    cbdy.bl(No).a.ydmy(3) = cbdy.bl(No).a.Gy + cbdy.bl(No).a.h(2) + cbdy.bl(No).a.S(2)
                    ip = 4
                ElseIf cbdy.bl(No).a.Swa = 2 Or cbdy.bl(No).a.Swa = 4 Then
                    cbdy.bl(No).a.xdmy(1) = cbdy.bl(No).a.Gx
                    cbdy.bl(No).a.ydmy(1) = cbdy.bl(No).a.Gy + cbdy.bl(No).a.h(2)
                    cbdy.bl(No).a.xdmy(2) = cbdy.bl(No).a.Gx + cbdy.bl(No).a.b(1)
                    cbdy.bl(No).a.ydmy(2) = cbdy.bl(No).a.Gy + cbdy.bl(No).a.h(2) + cbdy.bl(No).a.S(2)
                    ip = 3
                Else
                    ip = 1
                End If
                If cbdy.bl(No).a.Swa <= 4 Then
                    cbdy.bl(No).a.xdmy(ip) = cbdy.bl(No).a.Gx + cbdy.bl(No).a.b(1)
                Else
                    cbdy.bl(No).a.xdmy(ip) = cbdy.bl(No).a.Gx
                End If
                cbdy.bl(No).a.ydmy(ip) = cbdy.bl(No).a.Gy + cbdy.bl(No).a.h(0)
                cbdy.bl(No).a.xdmy(ip + 1) = cbdy.bl(No).a.xdmy(ip) + cbdy.bl(No).a.b(0)
                cbdy.bl(No).a.ydmy(ip + 1) = cbdy.bl(No).a.ydmy(ip)
                ip = ip + 2
                If cbdy.bl(No).a.Swa = 1 Or cbdy.bl(No).a.Swa = 6 Then
                    cbdy.bl(No).a.xdmy(ip) = cbdy.bl(No).a.xdmy(ip - 1)
                    cbdy.bl(No).a.ydmy(ip) = cbdy.bl(No).a.Gy + cbdy.bl(No).a.h(2) + cbdy.bl(No).a.S(2)
                    cbdy.bl(No).a.xdmy(ip + 1) = cbdy.bl(No).a.xdmy(ip) + cbdy.bl(No).a.S(2)
                    cbdy.bl(No).a.ydmy(ip + 1) = cbdy.bl(No).a.Gy + cbdy.bl(No).a.h(2)
                    cbdy.bl(No).a.xdmy(ip + 2) = cbdy.bl(No).a.xdmy(ip) + cbdy.bl(No).a.b(1)
                    cbdy.bl(No).a.ydmy(ip + 2) = cbdy.bl(No).a.Gy + cbdy.bl(No).a.h(2)
                    cbdy.bl(No).a.xdmy(ip + 3) = cbdy.bl(No).a.xdmy(ip + 2)
                    cbdy.bl(No).a.ydmy(ip + 3) = cbdy.bl(No).a.Gy
                    cbdy.bl(No).a.xdmy(ip + 4) = cbdy.bl(No).a.xdmy(ip)
                    cbdy.bl(No).a.ydmy(ip + 4) = cbdy.bl(No).a.Gy
                    ip = ip + 5
                ElseIf cbdy.bl(No).a.Swa = 2 Or cbdy.bl(No).a.Swa = 7 Then
                    cbdy.bl(No).a.xdmy(ip) = cbdy.bl(No).a.xdmy(ip - 1)
                    cbdy.bl(No).a.ydmy(ip) = cbdy.bl(No).a.Gy + cbdy.bl(No).a.h(2) + cbdy.bl(No).a.S(2)
                    cbdy.bl(No).a.xdmy(ip + 1) = cbdy.bl(No).a.xdmy(ip) + cbdy.bl(No).a.b(1)
                    cbdy.bl(No).a.ydmy(ip + 1) = cbdy.bl(No).a.Gy + cbdy.bl(No).a.h(2)
                    cbdy.bl(No).a.xdmy(ip + 2) = cbdy.bl(No).a.xdmy(ip + 1)
                    cbdy.bl(No).a.ydmy(ip + 2) = cbdy.bl(No).a.Gy
                    cbdy.bl(No).a.xdmy(ip + 3) = cbdy.bl(No).a.xdmy(ip)
                    cbdy.bl(No).a.ydmy(ip + 3) = cbdy.bl(No).a.Gy
                    ip = ip + 4
                Else
                    cbdy.bl(No).a.xdmy(ip) = cbdy.bl(No).a.xdmy(ip - 1)
                    cbdy.bl(No).a.ydmy(ip) = cbdy.bl(No).a.Gy
                    ip = ip + 1
                End If
                ' Unlike a.Tp 2, the base point is added for every Swa except 5, so Swa 6 and 7
                ' get it here.
                If cbdy.bl(No).a.Swa <> 5 Then
                    cbdy.bl(No).a.xdmy(ip) = cbdy.bl(No).a.Gx + cbdy.bl(No).a.b(1)
                    cbdy.bl(No).a.ydmy(ip) = cbdy.bl(No).a.Gy
                    ip = ip + 1
                End If
                cbdy.bl(No).a.npdmy = ip
                ' Each group holds its left top and base points and its right top and base points,
                ' bs(i) apart; the second set is inset by S(0) on both sides, and nhdmy ends at
                ' npdmy + 8 * nb.
                For i = 0 To cbdy.bl(No).a.nb - 1
                    j = ip + i * 4
                    If i = 0 Then
                        d = 0
                    Else
                        d = d + cbdy.bl(No).a.bs(i - 1) + cbdy.bl(No).a.b(3)
                    End If
                    If cbdy.bl(No).a.Swa <= 4 Then
                        cbdy.bl(No).a.xdmy(j) = cbdy.bl(No).a.Gx + cbdy.bl(No).a.b(1) + cbdy.bl(No).a.b(2) + d
                    Else
                        cbdy.bl(No).a.xdmy(j) = cbdy.bl(No).a.Gx + cbdy.bl(No).a.b(2) + d
                    End If
                    cbdy.bl(No).a.ydmy(j) = cbdy.bl(No).a.Gy + cbdy.bl(No).a.h(0)
                    cbdy.bl(No).a.xdmy(j + 1) = cbdy.bl(No).a.xdmy(j)
                    cbdy.bl(No).a.ydmy(j + 1) = cbdy.bl(No).a.Gy
                    cbdy.bl(No).a.xdmy(j + 2) = cbdy.bl(No).a.xdmy(j + 1) + cbdy.bl(No).a.bs(i)
                    cbdy.bl(No).a.ydmy(j + 2) = cbdy.bl(No).a.Gy + cbdy.bl(No).a.h(0)
                    cbdy.bl(No).a.xdmy(j + 3) = cbdy.bl(No).a.xdmy(j + 2)
                    cbdy.bl(No).a.ydmy(j + 3) = cbdy.bl(No).a.Gy
                Next i
                ip = ip + cbdy.bl(No).a.nb * 4
                For i = 0 To cbdy.bl(No).a.nb - 1
                    j = ip + i * 4
                    If i = 0 Then
                        d = 0
                    Else
                        d = d + cbdy.bl(No).a.bs(i - 1) + cbdy.bl(No).a.b(3)
                    End If
                    If cbdy.bl(No).a.Swa <= 4 Then
                        cbdy.bl(No).a.xdmy(j) = cbdy.bl(No).a.Gx + cbdy.bl(No).a.b(1) + cbdy.bl(No).a.b(2) + d + cbdy.bl(No).a.S(0)
                    Else
                        cbdy.bl(No).a.xdmy(j) = cbdy.bl(No).a.Gx + cbdy.bl(No).a.b(2) + d + cbdy.bl(No).a.S(0)
                    End If
                    cbdy.bl(No).a.ydmy(j) = cbdy.bl(No).a.Gy + cbdy.bl(No).a.h(0)
                    cbdy.bl(No).a.xdmy(j + 1) = cbdy.bl(No).a.xdmy(j)
                    cbdy.bl(No).a.ydmy(j + 1) = cbdy.bl(No).a.Gy
                    If cbdy.bl(No).a.Swa <= 4 Then
                        cbdy.bl(No).a.xdmy(j + 2) = cbdy.bl(No).a.Gx + cbdy.bl(No).a.b(1) + cbdy.bl(No).a.b(2) + d + cbdy.bl(No).a.bs(i) - cbdy.bl(No).a.S(0)
                    Else
                        cbdy.bl(No).a.xdmy(j + 2) = cbdy.bl(No).a.Gx + cbdy.bl(No).a.b(2) + d + cbdy.bl(No).a.bs(i) - cbdy.bl(No).a.S(0)
                    End If
                    cbdy.bl(No).a.ydmy(j + 2) = cbdy.bl(No).a.Gy + cbdy.bl(No).a.h(0)
                    cbdy.bl(No).a.xdmy(j + 3) = cbdy.bl(No).a.xdmy(j + 2)
                    cbdy.bl(No).a.ydmy(j + 3) = cbdy.bl(No).a.Gy
                Next i
                ip = ip + cbdy.bl(No).a.nb * 4
                cbdy.bl(No).a.nhdmy = ip
            End If
        ElseIf cbdy.bl(No).a.Tp = 4 Then
            ' Example: Gx = Gy = 0, Hh = 2, kb = 0.5 and Bb = 3 give (0,0), (1,2), (4,2), (3,0);
            ' the top edge is shifted Hh * kb to the right of the base.
            cbdy.bl(No).c.x(0) = cbdy.bl(No).c.Gx
            cbdy.bl(No).c.y(0) = cbdy.bl(No).c.Gy
            cbdy.bl(No).c.x(1) = cbdy.bl(No).c.Gx + cbdy.bl(No).c.Hh * cbdy.bl(No).c.kb
            cbdy.bl(No).c.y(1) = cbdy.bl(No).c.Gy + cbdy.bl(No).c.Hh
            cbdy.bl(No).c.x(2) = cbdy.bl(No).c.x(1) + cbdy.bl(No).c.Bb
            cbdy.bl(No).c.y(2) = cbdy.bl(No).c.Gy + cbdy.bl(No).c.Hh
            cbdy.bl(No).c.x(3) = cbdy.bl(No).c.Gx + cbdy.bl(No).c.Bb
            cbdy.bl(No).c.y(3) = cbdy.bl(No).c.Gy
        ElseIf cbdy.bl(No).a.Tp = 5 Then
            cbdy.bl(No).d.xdmy(0) = cbdy.bl(No).d.Gx
            cbdy.bl(No).d.ydmy(0) = cbdy.bl(No).d.Gy
            ' Swa = 3 builds a nine-point outline, npdmy = 9, followed by points 9 to 14 found by
            ' line intersections, each rounded to 0.001 by funMarume.
            If cbdy.bl(No).d.Swa = 3 Then
                cbdy.bl(No).d.xdmy(1) = cbdy.bl(No).d.xdmy(0)
                cbdy.bl(No).d.ydmy(1) = cbdy.bl(No).d.ydmy(0) + cbdy.bl(No).d.h(2)
                cbdy.bl(No).d.xdmy(2) = cbdy.bl(No).d.xdmy(1) + cbdy.bl(No).d.b(2)
                cbdy.bl(No).d.ydmy(2) = cbdy.bl(No).d.ydmy(0) + cbdy.bl(No).d.h(0)
                Dim Th As Double
                Th = Math.Atan(cbdy.bl(No).d.b(2) / (cbdy.bl(No).d.h(0) - cbdy.bl(No).d.h(2)))
                ' 空欄 (b(2) = 0, h(0) = h(2)) の 0/0 で NaN の点を描くと落ちるので 0 とする
                If Double.IsNaN(Th) Then Th = 0
                ' Points 3 and 4 step b(1) and then S(0) from point 2 along (cos Th, -sin Th),
                ' which is perpendicular to edge 1-2, whose direction is (b(2), h(0) - h(2)). When
                ' h(0) equals h(2) but b(2) is not 0, the division yields infinity and Math.Atan
                ' returns plus or minus pi/2.
                cbdy.bl(No).d.xdmy(3) = cbdy.bl(No).d.xdmy(2) + cbdy.bl(No).d.b(1) * Math.Cos(Th)
                cbdy.bl(No).d.ydmy(3) = cbdy.bl(No).d.ydmy(2) - cbdy.bl(No).d.b(1) * Math.Sin(Th)
                cbdy.bl(No).d.xdmy(3) = funMarume(cbdy.bl(No).d.xdmy(3), 0.001, 0)
                cbdy.bl(No).d.ydmy(3) = funMarume(cbdy.bl(No).d.ydmy(3), 0.001, 0)
                cbdy.bl(No).d.xdmy(4) = cbdy.bl(No).d.xdmy(3) + cbdy.bl(No).d.S(0) * Math.Cos(Th)
                cbdy.bl(No).d.ydmy(4) = cbdy.bl(No).d.ydmy(3) - cbdy.bl(No).d.S(0) * Math.Sin(Th)
                cbdy.bl(No).d.xdmy(4) = funMarume(cbdy.bl(No).d.xdmy(4), 0.001, 0)
                cbdy.bl(No).d.ydmy(4) = funMarume(cbdy.bl(No).d.ydmy(4), 0.001, 0)
                cbdy.bl(No).d.xdmy(5) = cbdy.bl(No).d.xdmy(0) + cbdy.bl(No).d.b(0)
                cbdy.bl(No).d.ydmy(5) = cbdy.bl(No).d.ydmy(4)
                cbdy.bl(No).d.xdmy(6) = cbdy.bl(No).d.xdmy(5)
                cbdy.bl(No).d.ydmy(6) = cbdy.bl(No).d.ydmy(0) + cbdy.bl(No).d.h(1) + cbdy.bl(No).d.S(0)
                cbdy.bl(No).d.xdmy(7) = cbdy.bl(No).d.xdmy(6)
                cbdy.bl(No).d.ydmy(7) = cbdy.bl(No).d.ydmy(6) - cbdy.bl(No).d.S(0)
                cbdy.bl(No).d.xdmy(8) = cbdy.bl(No).d.xdmy(7)
                cbdy.bl(No).d.ydmy(8) = cbdy.bl(No).d.ydmy(0)
                ' Only points 0 to 8 form the closed outline; points 9 to 14 are stored past
                ' npdmy.
                cbdy.bl(No).d.npdmy = 9
                Dim Bk1x As Double, Bk1y As Double, Bk2x As Double, Bk2y As Double
                ' Bk1 is point 1 moved b(1) perpendicular to edge 1-2, so when h(0) > h(2) the
                ' line from point 3 through Bk1 runs parallel to that edge. funCal_hrz gives a
                ' second point on it one unit past Bk1, and point 9 is where this line meets the
                ' horizontal at the height of point 6; -100 and 100 only supply two points on that
                ' horizontal.
                funCal_vrt(cbdy.bl(No).d.xdmy(2), cbdy.bl(No).d.ydmy(2), cbdy.bl(No).d.xdmy(1), cbdy.bl(No).d.ydmy(1), cbdy.bl(No).d.b(1), Bk1x, Bk1y)
                funCal_hrz(cbdy.bl(No).d.xdmy(3), cbdy.bl(No).d.ydmy(3), Bk1x, Bk1y, 1, Bk2x, Bk2y)
                funCal_ktn(-100, cbdy.bl(No).d.ydmy(6), 100, cbdy.bl(No).d.ydmy(6), cbdy.bl(No).d.xdmy(3), cbdy.bl(No).d.ydmy(3), Bk2x, Bk2y, Bk1x, Bk1y)
                cbdy.bl(No).d.xdmy(9) = funMarume(Bk1x, 0.001, 0)
                cbdy.bl(No).d.ydmy(9) = funMarume(Bk1y, 0.001, 0)
                ' The same three steps with S(0), starting from points 9 and 4, give point 10 on
                ' the height of point 7.
                funCal_vrt(cbdy.bl(No).d.xdmy(3), cbdy.bl(No).d.ydmy(3), cbdy.bl(No).d.xdmy(9), cbdy.bl(No).d.ydmy(9), cbdy.bl(No).d.S(0), Bk1x, Bk1y)
                funCal_hrz(cbdy.bl(No).d.xdmy(4), cbdy.bl(No).d.ydmy(4), Bk1x, Bk1y, 1, Bk2x, Bk2y)
                funCal_ktn(-100, cbdy.bl(No).d.ydmy(7), 100, cbdy.bl(No).d.ydmy(7), cbdy.bl(No).d.xdmy(4), cbdy.bl(No).d.ydmy(4), Bk2x, Bk2y, Bk1x, Bk1y)
                cbdy.bl(No).d.xdmy(10) = funMarume(Bk1x, 0.001, 0)
                cbdy.bl(No).d.ydmy(10) = funMarume(Bk1y, 0.001, 0)

                funCal_ktn(cbdy.bl(No).d.xdmy(3), cbdy.bl(No).d.ydmy(3), cbdy.bl(No).d.xdmy(9), cbdy.bl(No).d.ydmy(9), cbdy.bl(No).d.xdmy(7), cbdy.bl(No).d.ydmy(7), cbdy.bl(No).d.xdmy(10), cbdy.bl(No).d.ydmy(10), Bk1x, Bk1y)
                cbdy.bl(No).d.xdmy(11) = funMarume(Bk1x, 0.001, 0)
                cbdy.bl(No).d.ydmy(11) = funMarume(Bk1y, 0.001, 0)
                funCal_ktn(cbdy.bl(No).d.xdmy(6), cbdy.bl(No).d.ydmy(6), cbdy.bl(No).d.xdmy(9), cbdy.bl(No).d.ydmy(9), cbdy.bl(No).d.xdmy(4), cbdy.bl(No).d.ydmy(4), cbdy.bl(No).d.xdmy(10), cbdy.bl(No).d.ydmy(10), Bk1x, Bk1y)
                cbdy.bl(No).d.xdmy(12) = funMarume(Bk1x, 0.001, 0)
                cbdy.bl(No).d.ydmy(12) = funMarume(Bk1y, 0.001, 0)

                funCal_ktn(cbdy.bl(No).d.xdmy(1), cbdy.bl(No).d.ydmy(1), cbdy.bl(No).d.xdmy(2), cbdy.bl(No).d.ydmy(2), cbdy.bl(No).d.xdmy(3), cbdy.bl(No).d.ydmy(3), cbdy.bl(No).d.xdmy(0), cbdy.bl(No).d.ydmy(3), Bk1x, Bk1y)
                cbdy.bl(No).d.xdmy(13) = funMarume(Bk1x, 0.001, 0)
                cbdy.bl(No).d.ydmy(13) = funMarume(Bk1y, 0.001, 0)

                funCal_ktn(cbdy.bl(No).d.xdmy(3), cbdy.bl(No).d.ydmy(3), cbdy.bl(No).d.xdmy(11), cbdy.bl(No).d.ydmy(11), cbdy.bl(No).d.xdmy(4), cbdy.bl(No).d.ydmy(4), cbdy.bl(No).d.xdmy(0), cbdy.bl(No).d.ydmy(4), Bk1x, Bk1y)
                cbdy.bl(No).d.xdmy(14) = funMarume(Bk1x, 0.001, 0)
                cbdy.bl(No).d.ydmy(14) = funMarume(Bk1y, 0.001, 0)

            Else
                ' Other Swa values start with the same three left points as a.Tp 2 when Swa = 1,
                ' using h(3), b(3) and S(1), and with two for any other Swa.
                If cbdy.bl(No).d.Swa = 1 Then
                    cbdy.bl(No).d.xdmy(1) = cbdy.bl(No).d.Gx
                    cbdy.bl(No).d.ydmy(1) = cbdy.bl(No).d.Gy + cbdy.bl(No).d.h(3)
                    cbdy.bl(No).d.xdmy(2) = cbdy.bl(No).d.Gx + cbdy.bl(No).d.b(3) - cbdy.bl(No).d.S(1)
                    cbdy.bl(No).d.ydmy(2) = cbdy.bl(No).d.Gy + cbdy.bl(No).d.h(3)
                    cbdy.bl(No).d.xdmy(3) = cbdy.bl(No).d.Gx + cbdy.bl(No).d.b(3)
                    cbdy.bl(No).d.ydmy(3) = cbdy.bl(No).d.Gy + cbdy.bl(No).d.h(3) + cbdy.bl(No).d.S(1)
                    ip = 4
                Else
                    cbdy.bl(No).d.xdmy(1) = cbdy.bl(No).d.Gx
                    cbdy.bl(No).d.ydmy(1) = cbdy.bl(No).d.Gy + cbdy.bl(No).d.h(3)
                    cbdy.bl(No).d.xdmy(2) = cbdy.bl(No).d.Gx + cbdy.bl(No).d.b(3)
                    cbdy.bl(No).d.ydmy(2) = cbdy.bl(No).d.Gy + cbdy.bl(No).d.h(3) + cbdy.bl(No).d.S(1)
                    ip = 3
                End If
                cbdy.bl(No).d.xdmy(ip) = cbdy.bl(No).d.Gx + cbdy.bl(No).d.b(3)
                cbdy.bl(No).d.ydmy(ip) = cbdy.bl(No).d.Gy + cbdy.bl(No).d.h(0)
                cbdy.bl(No).d.xdmy(ip + 1) = cbdy.bl(No).d.xdmy(ip) + cbdy.bl(No).d.b(0)
                cbdy.bl(No).d.ydmy(ip + 1) = cbdy.bl(No).d.ydmy(ip)
                cbdy.bl(No).d.xdmy(ip + 2) = cbdy.bl(No).d.xdmy(ip + 1)
                cbdy.bl(No).d.ydmy(ip + 2) = cbdy.bl(No).d.ydmy(0)
                cbdy.bl(No).d.xdmy(ip + 3) = cbdy.bl(No).d.xdmy(0) + cbdy.bl(No).d.b(3)
                cbdy.bl(No).d.ydmy(ip + 3) = cbdy.bl(No).d.ydmy(0)
                ip = ip + 4
                ' npdmy counts the outline; four more points follow for blk_dsp's three-segment
                ' path, then nhdmy marks two last points drawn as one segment. Example: Swa = 1
                ' gives npdmy = 8, points 8 to 11, and nhdmy = 12 with points 12 and 13.
                cbdy.bl(No).d.npdmy = ip
                cbdy.bl(No).d.xdmy(ip) = cbdy.bl(No).d.Gx + cbdy.bl(No).d.b(3) + cbdy.bl(No).d.b(1)
                cbdy.bl(No).d.ydmy(ip) = cbdy.bl(No).d.Gy + cbdy.bl(No).d.h(0)
                cbdy.bl(No).d.xdmy(ip + 1) = cbdy.bl(No).d.Gx + cbdy.bl(No).d.b(3) + cbdy.bl(No).d.b(1)
                cbdy.bl(No).d.ydmy(ip + 1) = cbdy.bl(No).d.Gy + cbdy.bl(No).d.h(1) + cbdy.bl(No).d.S(0)
                cbdy.bl(No).d.xdmy(ip + 2) = cbdy.bl(No).d.Gx + cbdy.bl(No).d.b(3) + cbdy.bl(No).d.b(1) + cbdy.bl(No).d.S(0)
                cbdy.bl(No).d.ydmy(ip + 2) = cbdy.bl(No).d.Gy + cbdy.bl(No).d.h(1)
                cbdy.bl(No).d.xdmy(ip + 3) = cbdy.bl(No).d.Gx + cbdy.bl(No).d.b(3) + cbdy.bl(No).d.b(0)
                cbdy.bl(No).d.ydmy(ip + 3) = cbdy.bl(No).d.Gy + cbdy.bl(No).d.h(1)
                ip = ip + 4
                cbdy.bl(No).d.nhdmy = ip
                cbdy.bl(No).d.xdmy(ip) = cbdy.bl(No).d.Gx + cbdy.bl(No).d.b(3) + cbdy.bl(No).d.b(1) + cbdy.bl(No).d.b(2)
                cbdy.bl(No).d.ydmy(ip) = cbdy.bl(No).d.Gy + cbdy.bl(No).d.h(0)
                cbdy.bl(No).d.xdmy(ip + 1) = cbdy.bl(No).d.Gx + cbdy.bl(No).d.b(3) + cbdy.bl(No).d.b(0)
                cbdy.bl(No).d.ydmy(ip + 1) = cbdy.bl(No).d.Gy + cbdy.bl(No).d.h(1) + cbdy.bl(No).d.h(2)
            End If
        ElseIf cbdy.bl(No).a.Tp = 8 Then
            ' a.Tp 8 copies Sh_Blk points 1 to 4 shifted by e.Gx, e.Gy. When RLSw is not 0 each x
            ' becomes e.Gx + e.Bb - px and the points are stored in reverse order, px(1) going to
            ' index 3.
            If cbdy.bl(No).e.RLSw = 0 Then
                cbdy.bl(No).e.x(0) = cbdy.bl(No).e.Gx + Sh_Blk(cbdy.bl(No).e.ShbNo).px(1)
                cbdy.bl(No).e.y(0) = cbdy.bl(No).e.Gy + Sh_Blk(cbdy.bl(No).e.ShbNo).py(1)
                cbdy.bl(No).e.x(1) = cbdy.bl(No).e.Gx + Sh_Blk(cbdy.bl(No).e.ShbNo).px(2)
                cbdy.bl(No).e.y(1) = cbdy.bl(No).e.Gy + Sh_Blk(cbdy.bl(No).e.ShbNo).py(2)
                cbdy.bl(No).e.x(2) = cbdy.bl(No).e.Gx + Sh_Blk(cbdy.bl(No).e.ShbNo).px(3)
                cbdy.bl(No).e.y(2) = cbdy.bl(No).e.Gy + Sh_Blk(cbdy.bl(No).e.ShbNo).py(3)
                cbdy.bl(No).e.x(3) = cbdy.bl(No).e.Gx + Sh_Blk(cbdy.bl(No).e.ShbNo).px(4)
                cbdy.bl(No).e.y(3) = cbdy.bl(No).e.Gy + Sh_Blk(cbdy.bl(No).e.ShbNo).py(4)
            Else
                cbdy.bl(No).e.x(3) = cbdy.bl(No).e.Gx + (cbdy.bl(No).e.Bb - Sh_Blk(cbdy.bl(No).e.ShbNo).px(1))
                cbdy.bl(No).e.y(3) = cbdy.bl(No).e.Gy + Sh_Blk(cbdy.bl(No).e.ShbNo).py(1)
                cbdy.bl(No).e.x(2) = cbdy.bl(No).e.Gx + (cbdy.bl(No).e.Bb - Sh_Blk(cbdy.bl(No).e.ShbNo).px(2))
                cbdy.bl(No).e.y(2) = cbdy.bl(No).e.Gy + Sh_Blk(cbdy.bl(No).e.ShbNo).py(2)
                cbdy.bl(No).e.x(1) = cbdy.bl(No).e.Gx + (cbdy.bl(No).e.Bb - Sh_Blk(cbdy.bl(No).e.ShbNo).px(3))
                cbdy.bl(No).e.y(1) = cbdy.bl(No).e.Gy + Sh_Blk(cbdy.bl(No).e.ShbNo).py(3)
                cbdy.bl(No).e.x(0) = cbdy.bl(No).e.Gx + (cbdy.bl(No).e.Bb - Sh_Blk(cbdy.bl(No).e.ShbNo).px(4))
                cbdy.bl(No).e.y(0) = cbdy.bl(No).e.Gy + Sh_Blk(cbdy.bl(No).e.ShbNo).py(4)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Rounds Value to a multiple of Mr. Hh = 0 rounds the magnitude up from a 0.501 bias and
    ''' restores the sign, so halves go away from zero; Hh = 1 truncates toward zero after adding
    ''' 0.001 of a step; Hh = 9 returns Value unchanged; any other Hh leaves Int_num at 0 and
    ''' returns 0. Example with Mr = 0.001: 1.2345 gives 1234.5 + 0.501 = 1235.001, Int 1235, result
    ''' 1.235; -1.2344 gives -1.234.
    ''' </summary>
    Public Function funMarume(Value As Double, Mr As Double, Hh As Integer) As Double
        funMarume = 0
        Dim Int_pr As Double, Int_num As Double
        If Hh = 9 Then
            funMarume = Value
        Else
            ' Value is now counted in steps of Mr, and the sign is held in Int_pr so the rounding
            ' below works on the magnitude only.
            Value = Value / Mr
            If Value < 0 Then
                Int_pr = -1
                Value = -Value
            Else
                Int_pr = 1
            End If
            If Hh = 0 Then
                Int_num = Int(Value + 0.501)
            ElseIf Hh = 1 Then
                Int_num = Fix(Value + 0.001)
            End If
            funMarume = Int_num * Int_pr * Mr
        End If
    End Function
    ''' <summary>
    ''' Returns in (xk, yk) the point rl away from B, perpendicular to line A-B: B + (rl / |AB|) *
    ''' (ya - yb, xb - xa), a quarter turn counterclockwise from the direction A to B. Example: A =
    ''' (0,0), B = (0,2) and rl = 1 give (-1, 2). Returns 0, or -1 when A and B are within 1e-10,
    ''' leaving xk, yk unchanged.
    ''' </summary>
    Public Function funCal_vrt(xa As Double, ya As Double, xb As Double, yb As Double, rl As Double, ByRef xk As Double, ByRef yk As Double) As Integer
        Dim Aab As Double
        Aab = Math.Sqrt((xa - xb) * (xa - xb) + (ya - yb) * (ya - yb))
        If Math.Abs(Aab) < 0.0000000001 Then
            funCal_vrt = -1
        Else
            Dim rl_r As Double
            rl_r = rl / Aab
            xk = xb * (1 - rl_r) + rl_r * (xb - yb + ya)
            yk = yb * (1 - rl_r) + rl_r * (yb - xa + xb)
            funCal_vrt = 0
        End If
    End Function
    ''' <summary>
    ''' Returns in (xk, yk) the point on line A-B lying rl beyond B, away from A: A + ((|AB| + rl) /
    ''' |AB|) * (B - A). Example: A = (0,0), B = (3,4) and rl = 1 give |AB| = 5, ratio 1.2 and (3.6,
    ''' 4.8); a negative rl steps back toward A. Returns -1 and leaves xk, yk when A and B coincide
    ''' within 1e-10.
    ''' </summary>
    Public Function funCal_hrz(xa As Double, ya As Double, xb As Double, yb As Double, rl As Double, ByRef xk As Double, ByRef yk As Double) As Integer
        Dim Aab As Double
        Aab = Math.Sqrt((xa - xb) * (xa - xb) + (ya - yb) * (ya - yb))
        If Math.Abs(Aab) < 0.0000000001 Then
            funCal_hrz = -1
        Else
            Dim rl_r As Double
            rl_r = (Aab + rl) / Aab
            xk = xa * (1 - rl_r) + rl_r * xb
            yk = ya * (1 - rl_r) + rl_r * yb
            funCal_hrz = 0
        End If
    End Function
    ''' <summary>
    ''' Intersects the unbounded lines A-B and C-D. t places the crossing on A-B and S1 on C-D, both
    ''' as ratios of cross products from funCal_vec2. Returns -1 for parallel lines, leaving xk, yk
    ''' unchanged; otherwise 0, plus 1 when the crossing lies outside segment A-B and plus 2 when
    ''' outside C-D. Example: A = (0,0), B = (2,0), C = (1,-1), D = (1,1) give tst = 4, tst1 = 2, t
    ''' = 0.5, point (1,0) and result 0.
    ''' </summary>
    Public Function funCal_ktn(xa As Double, ya As Double, xb As Double, yb As Double, _
 xc As Double, yc As Double, xd As Double, yd As Double, ByRef xk As Double, ByRef yk As Double) As Integer
        Dim tst As Double, snk As Double, ksw As Integer
        Dim tst1 As Double, snk1 As Double
        tst = funCal_vec2(xa, ya, xb, yb, xc, yc, xd, yd)
        snk = funCal_vec2(xc, yc, xd, yd, xa, ya, xb, yb)
        tst1 = funCal_vec2(xa, ya, xc, yc, xc, yc, xd, yd)
        snk1 = funCal_vec2(xc, yc, xa, ya, xa, ya, xb, yb)
        If Math.Abs(tst) < 0.0000000001 Then
            ksw = -1
        Else
            Dim t As Double, S1 As Double
            ' Only tst is tested for zero: snk is the same cross product with its factors swapped,
            ' i.e. -tst, so it is nonzero too.
            t = tst1 / tst
            S1 = snk1 / snk
            ' Both parameters give the same point in exact arithmetic; the one smaller in
            ' magnitude is used.
            If Math.Abs(t) <= Math.Abs(S1) Then
                xk = xa * (1 - t) + t * xb
                yk = ya * (1 - t) + t * yb
            Else
                xk = xc * (1 - S1) + S1 * xd
                yk = yc * (1 - S1) + S1 * yd
            End If
            ksw = 0
            If t < 0 Or t > 1 Then ksw = ksw + 1
            If S1 < 0 Or S1 > 1 Then ksw = ksw + 2
        End If
        Return ksw
    End Function
    ''' <summary>
    ''' The 2D cross product of B - A and D - C: positive when D - C turns counterclockwise from B -
    ''' A, zero when they are parallel.
    ''' </summary>
    Public Function funCal_vec2(xa As Double, ya As Double, xb As Double, yb As Double, xc As Double, yc As Double, xd As Double, yd As Double) As Double
        Return (xb - xa) * (yd - yc) - (yb - ya) * (xd - xc)
    End Function
    ''' <summary>
    ''' Sets the label point (bx, by) that blkno_dsp and sel_pnt read, by a.Tp: the mean of the set
    ''' points for 0 and 6, the rectangle center for 1 and 7, the middle of b(0) at half of h(0) for
    ''' 2, 3 and 5, the middle of the quadrilateral's mid-height line for 4, and e.Cx, e.Cy for 8,
    ''' mirrored when RLSw is not 0.
    ''' </summary>
    Public Sub blk_mid_pnt(No As Integer)
        If cbdy.bl(No).a.Tp = 0 Or cbdy.bl(No).a.Tp = 6 Then
            ' The label point is the mean of the set points. With none set, bx and by stay
            ' unchanged.
            If cbdy.bl(No).b.Np > 0 Then
                Dim pdm As Integer, pdmx As Double, pdmy As Double, pdmn As Integer
                pdmx = 0 : pdmy = 0 : pdmn = 0
                For pdm = 0 To cbdy.bl(No).b.Np - 1
                    If cbdy.bl(No).b.x(pdm) <> 9999 And cbdy.bl(No).b.y(pdm) <> 9999 Then
                        pdmx = pdmx + cbdy.bl(No).b.x(pdm) + cbdy.bl(No).b.Gx
                        pdmy = pdmy + cbdy.bl(No).b.y(pdm) + cbdy.bl(No).b.Gy
                        pdmn = pdmn + 1
                    End If
                Next pdm
                If pdmn > 0 Then
                    cbdy.bl(No).b.bx = pdmx / pdmn
                    cbdy.bl(No).b.by = pdmy / pdmn
                End If
            End If
        ElseIf cbdy.bl(No).a.Tp = 1 Or cbdy.bl(No).a.Tp = 7 Then
            ' With Gx = 2, Gy = 1, x(0) = 3 and y(0) = 4 this gives (3.5, 3), the center of the
            ' corners blk_point builds.
            cbdy.bl(No).b.bx = cbdy.bl(No).b.x(0) * 0.5 + cbdy.bl(No).b.Gx
            cbdy.bl(No).b.by = cbdy.bl(No).b.y(0) * 0.5 + cbdy.bl(No).b.Gy
        ElseIf cbdy.bl(No).a.Tp = 2 Or cbdy.bl(No).a.Tp = 3 Then
            ' Both branches take the middle of the top width b(0). As in blk_point, only Swa up to
            ' 4 shifts it right by b(1).
            If cbdy.bl(No).a.Swa >= 5 Then
                cbdy.bl(No).a.bx = cbdy.bl(No).a.b(0) * 0.5 + cbdy.bl(No).a.Gx
                cbdy.bl(No).a.by = cbdy.bl(No).a.h(0) * 0.5 + cbdy.bl(No).a.Gy
            Else
                cbdy.bl(No).a.bx = cbdy.bl(No).a.b(0) * 0.5 + cbdy.bl(No).a.b(1) + cbdy.bl(No).a.Gx
                cbdy.bl(No).a.by = cbdy.bl(No).a.h(0) * 0.5 + cbdy.bl(No).a.Gy
            End If
        ElseIf cbdy.bl(No).a.Tp = 4 Then
            ' At half of Hh the left edge sits at Gx + Hh * kb / 2 and the right edge Bb further
            ' right, so this is their midpoint.
            cbdy.bl(No).c.bx = cbdy.bl(No).c.Gx + (cbdy.bl(No).c.Bb + cbdy.bl(No).c.Hh * cbdy.bl(No).c.kb) * 0.5
            cbdy.bl(No).c.by = cbdy.bl(No).c.Gy + cbdy.bl(No).c.Hh * 0.5
        ElseIf cbdy.bl(No).a.Tp = 5 Then
            cbdy.bl(No).d.bx = cbdy.bl(No).d.b(0) * 0.5 + cbdy.bl(No).d.b(3) + cbdy.bl(No).d.Gx
            cbdy.bl(No).d.by = cbdy.bl(No).d.h(0) * 0.5 + cbdy.bl(No).d.Gy
        ElseIf cbdy.bl(No).a.Tp = 8 Then
            If cbdy.bl(No).e.RLSw = 0 Then
                cbdy.bl(No).e.bx = cbdy.bl(No).e.Cx
                cbdy.bl(No).e.by = cbdy.bl(No).e.Cy
            Else
                ' The offset of Cx from Gx is measured back from Gx + Bb: Gx = 10, Bb = 4 and Cx =
                ' 11 give 13.
                cbdy.bl(No).e.bx = cbdy.bl(No).e.Gx + cbdy.bl(No).e.Bb - (cbdy.bl(No).e.Cx - cbdy.bl(No).e.Gx)
                cbdy.bl(No).e.by = cbdy.bl(No).e.Cy
            End If
        End If
    End Sub
    ''' <summary>
    ''' Draws the points of csp set 0 in aqua and set 1 in lime, each as a 3-by-3 pixel mark with
    ''' its 1-based number 14 pixels to the left. Str puts a leading space before a positive number,
    ''' so point 1 prints with a space in front.
    ''' </summary>
    Public Sub line_p_disp(g As System.Drawing.Graphics)

        Dim ip As Integer, ix As Integer, dx As Long, dy As Long
        Dim myStr As String

        Dim sb As SolidBrush = New SolidBrush(Color.Aqua)
        Dim f As Font = New Font("Arial", 9)
        Dim sp As Pen = New Pen(Color.Aqua, 1)
        For ix = 0 To 1
            If ix = 1 Then
                sb.Color = Color.Lime
                ' The aqua pen is disposed before it is replaced; the lime one is disposed after
                ' the loops.
                sp.Dispose()
                sp = New Pen(Color.Lime, 1)
            End If
            For ip = 0 To csp.Np(ix) - 1
                dx = Fix((csp.xx(ix, ip) - x_min) * D_scl)
                dy = Fix((y_max - csp.yy(ix, ip)) * D_scl)
                g.DrawLine(sp, dx - 1, dy - 1, dx + 1, dy - 1)
                g.DrawLine(sp, dx - 1, dy, dx + 1, dy)
                g.DrawLine(sp, dx - 1, dy + 1, dx + 1, dy + 1)
                myStr = Str(ip + 1)
                g.DrawString(myStr, f, sb, dx - 14, dy - 7)
            Next ip
        Next ix
        sb.Dispose()
        f.Dispose()
        sp.Dispose()
    End Sub
    ''' <summary>
    ''' Returns the index of the csp point in set Tp nearest to (gmx, gmy) within gosa, or -1, using
    ''' the same box-then-distance test as sel_pnt; on equal distances the later index wins.
    ''' </summary>
    Public Function sel_spt(gmx As Double, gmy As Double, gosa As Double, Tp As Integer)
        Dim sno As Integer, ip As Integer
        Dim ritu As Double, cpp As Double
        Dim gmxx As Double, gmyy As Double
        sno = -1
        ritu = gosa
        cpp = gosa * gosa
        Dim i As Double
        For ip = 0 To csp.Np(Tp) - 1
            gmxx = Math.Abs(csp.xx(Tp, ip) - gmx)
            If gmxx <= ritu Then
                gmyy = Math.Abs(csp.yy(Tp, ip) - gmy)
                If gmyy <= ritu Then
                    i = gmxx * gmxx + gmyy * gmyy
                    If i <= cpp Then
                        sno = ip
                        ritu = Math.Sqrt(i)
                        cpp = i
                    End If
                End If
            End If
        Next ip
        Return sno
    End Function

End Module
