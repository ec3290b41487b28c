' Updates the bullet and particle pools tied to entry 54 of the ch_Teki1_1 arrays, plus a
' two-dimensional bullet grid, once per call. Each pool follows the same cycle. Init parks every
' slot far off screen and marks it inactive. Set counts calls and periodically asks Put to launch
' slots. Put places a slot relative to ch_Teki1_1_Px(54)/Py(54) and gives it a speed and heading.
' Move advances active slots, parks those that leave the widened screen bounds, and sets
' ch_Jiki1_1_BonBon when a bullet point falls inside a fixed box around ch_Jiki1_1_Px/Py. All
' state lives in shared class fields, so Init must run before the other calls, and entry 54's
' position must be current when Put runs.
Partial Public Class Form1
    Inherits Form

    ''' <summary>
    ''' Walks every cell (i from 0 to ch_Teki1_1_MAX, j from 0 to 71) of the grid pool and moves,
    ''' culls and hit-tests only the cells whose active flag is 1; both array dimensions must cover
    ''' those ranges.
    ''' </summary>
    Sub MoveTeki1_1_V36_En_Val0_0_1()

        Dim i As Integer
        Dim j As Integer

        For i = 0 To ch_Teki1_1_MAX

            For j = 0 To 71

                If ch_Teki1_1_V36_En_Val0_0_1_active(i, j) = 1 Then

                    ' Each axis uses its own speed (dx with cos, dy with sin) and CInt rounds
                    ' every step to an integer, so fractions are lost per frame: dx=9 at dr=π/4
                    ' gives 6.36, which becomes a 6-pixel step.
                    ch_Teki1_1_V36_En_Val0_0_1_x(i, j) += CInt(ch_Teki1_1_V36_En_Val0_0_1_dx(i, j) * Math.Cos(ch_Teki1_1_V36_En_Val0_0_1_dr(i, j)))
                    ch_Teki1_1_V36_En_Val0_0_1_y(i, j) += CInt(ch_Teki1_1_V36_En_Val0_0_1_dy(i, j) * Math.Sin(ch_Teki1_1_V36_En_Val0_0_1_dr(i, j)))

                    ' A cell is culled once it passes 60 pixels beyond any edge of the B270 by
                    ' B480 area; it is parked at the same far-right spot that Init-style routines
                    ' use, with zero speed.
                    If ch_Teki1_1_V36_En_Val0_0_1_x(i, j) <= -60 Or ch_Teki1_1_V36_En_Val0_0_1_x(i, j) >= B270 + 60 Or ch_Teki1_1_V36_En_Val0_0_1_y(i, j) <= -60 Or ch_Teki1_1_V36_En_Val0_0_1_y(i, j) >= B480 + 60 Then
                        ch_Teki1_1_V36_En_Val0_0_1_x(i, j) = B270 + 2550
                        ch_Teki1_1_V36_En_Val0_0_1_y(i, j) = CInt(((B480 - 10) / 2))
                        ch_Teki1_1_V36_En_Val0_0_1_dx(i, j) = 0
                        ch_Teki1_1_V36_En_Val0_0_1_dy(i, j) = 0
                        ch_Teki1_1_V36_En_Val0_0_1_active(i, j) = 0
                    End If

                    ' The hit test runs only for positive x, so cells with x of 0 or less never
                    ' set the flag.
                    If ch_Teki1_1_V36_En_Val0_0_1_x(i, j) > 0 Then
                        ' The test runs when the active flag is 1 or the hit flag is still 0.
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            ' The bullet's test point is (x+5, y+5), and it must land in a box 10
                            ' wide (Px+20 to Px+30) and 40 tall (Py+30 to Py+70). With Px=100, a
                            ' bullet at x=117 gives 122, which is inside 120..130.
                            If ch_Teki1_1_V36_En_Val0_0_1_x(i, j) + 5 >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_V36_En_Val0_0_1_x(i, j) + 5 <= ch_Jiki1_1_Px + 30 Then
                                If ch_Teki1_1_V36_En_Val0_0_1_y(i, j) + 5 >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_V36_En_Val0_0_1_y(i, j) + 5 <= ch_Jiki1_1_Py + 70 Then
                                    ' Only the flag is set; the bullet stays active and can set it
                                    ' again on later frames.
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If

                End If

            Next

        Next

    End Sub

    ''' <summary>
    ''' Parks every particle slot at (-2550, -3550) with zero velocity and clears the pool counter;
    ''' Move relies on inactive slots holding these values.
    ''' </summary>
    Sub InitTeki1_1_54_Bakuhatuen1_1_0()

        Dim i As Integer

        For i = 0 To ch_Teki1_1_54_Bakuhatuen1_1_0_MAX

            ch_Teki1_1_54_Bakuhatuen1_1_0_x(i) = -2550
            ch_Teki1_1_54_Bakuhatuen1_1_0_y(i) = -3550
            ch_Teki1_1_54_Bakuhatuen1_1_0_dx(i) = 0
            ch_Teki1_1_54_Bakuhatuen1_1_0_dy(i) = 0
            ch_Teki1_1_54_Bakuhatuen1_1_0_active(i) = 0

        Next

        ch_Teki1_1_54_Bakuhatuen1_1_0_cnt = 0

    End Sub

    ''' <summary>
    ''' Spawns and animates the particle burst for entry 54; each call uses a fresh Random for both
    ''' spawn velocities and per-frame jitter.
    ''' </summary>
    Sub MoveTeki1_1_54_Bakuhatuen1_1_0()

        Dim i As Integer
        Dim c As New Random()

        For i = 0 To ch_Teki1_1_54_Bakuhatuen1_1_0_MAX

            ' Spawning happens only while ch_Teki1_1_BonBon_Cnt(54) is between 18 and 20
            ' inclusive, so there are at most three spawn frames per burst. On each of those
            ' frames every free slot launches, provided Active(54) is 1.
            If ch_Teki1_1_BonBon_Cnt(54) >= 18 And ch_Teki1_1_BonBon_Cnt(54) <= 20 Then
                If ch_Teki1_1_54_Bakuhatuen1_1_0_active(i) = 0 And ch_Teki1_1_Active(54) = 1 Then
                    ' Particles start 15 pixels right of and below entry 54's position.
                    ch_Teki1_1_54_Bakuhatuen1_1_0_x(i) = ch_Teki1_1_Px(54) + 15
                    ch_Teki1_1_54_Bakuhatuen1_1_0_y(i) = ch_Teki1_1_Py(54) + 15
                    ' Each Next(128) returns 0..127, so the difference minus 8 lies in -135..119.
                    ' Values near -8 are most likely, which gives a slight bias toward negative x.
                    ch_Teki1_1_54_Bakuhatuen1_1_0_dx(i) = c.Next(128) - c.Next(128) - 8
                    ch_Teki1_1_54_Bakuhatuen1_1_0_dy(i) = c.Next(128) - c.Next(128) - 8
                    ch_Teki1_1_54_Bakuhatuen1_1_0_active(i) = 1
                End If
            End If
            If ch_Teki1_1_54_Bakuhatuen1_1_0_active(i) = 1 Then
                ' Each frame adds a jitter of Next(20)-Next(20), which lies in -19..19, on top of
                ' the stored velocity, so paths wobble even when dx and dy stay constant.
                ch_Teki1_1_54_Bakuhatuen1_1_0_x(i) += ch_Teki1_1_54_Bakuhatuen1_1_0_dx(i) + c.Next(20) - c.Next(20)
                ch_Teki1_1_54_Bakuhatuen1_1_0_y(i) += ch_Teki1_1_54_Bakuhatuen1_1_0_dy(i) + c.Next(20) - c.Next(20)
                If ch_Teki1_1_54_Bakuhatuen1_1_0_dx(i) = 0 Then ch_Teki1_1_54_Bakuhatuen1_1_0_dx(i) = 0
                ' A particle whose vertical speed came out exactly 0 is given -20, so it keeps
                ' drifting toward negative y instead of only jittering in place.
                If ch_Teki1_1_54_Bakuhatuen1_1_0_dy(i) = 0 Then ch_Teki1_1_54_Bakuhatuen1_1_0_dy(i) = -20
                ' Particles are culled with a 100-pixel margin and returned to Init's parking
                ' spot, which frees the slot for the next spawn window.
                If ch_Teki1_1_54_Bakuhatuen1_1_0_x(i) <= -100 Or ch_Teki1_1_54_Bakuhatuen1_1_0_x(i) >= B270 + 100 Or ch_Teki1_1_54_Bakuhatuen1_1_0_y(i) <= -100 Or ch_Teki1_1_54_Bakuhatuen1_1_0_y(i) >= B480 + 100 Then
                    ch_Teki1_1_54_Bakuhatuen1_1_0_x(i) = -2550
                    ch_Teki1_1_54_Bakuhatuen1_1_0_y(i) = -3550
                    ch_Teki1_1_54_Bakuhatuen1_1_0_active(i) = 0
                End If
            End If

        Next

    End Sub

    ''' <summary>
    ''' Resets the 40 fixed slots (0 to 39) of the first lane pool to the parked state and clears
    ''' its launch counter; every array must hold at least 40 elements.
    ''' </summary>
    Sub InitTeki1_1_54_St1_V4_Val0_0_0()

        Dim i As Integer

        For i = 0 To 40 - 1
            ch_Teki1_1_54_St1_V4_Val0_0_0_x(i) = B270 + 2550
            ch_Teki1_1_54_St1_V4_Val0_0_0_y(i) = CInt(((B480 - 10) / 2))
            ch_Teki1_1_54_St1_V4_Val0_0_0_dx(i) = 0
            ch_Teki1_1_54_St1_V4_Val0_0_0_dy(i) = 0
            ch_Teki1_1_54_St1_V4_Val0_0_0_dr(i) = 0
            ch_Teki1_1_54_St1_V4_Val0_0_0_drt(i) = 0
            ch_Teki1_1_54_St1_V4_Val0_0_0_acnt(i) = 0
            ch_Teki1_1_54_St1_V4_Val0_0_0_bonbon(i) = 0
            ch_Teki1_1_54_St1_V4_Val0_0_0_bonbon_cnt(i) = 0
            ch_Teki1_1_54_St1_V4_Val0_0_0_active(i) = 0
        Next

        ch_Teki1_1_54_St1_V4_Val0_0_0_cnt = 0

    End Sub

    ''' <summary>
    ''' Does nothing if the slot is still active. Otherwise the slot number picks one of four lanes
    ''' of ten. Offsets from entry 54's position plus 10 are (-58,+40) for slots 0-9, (+58,+40) for
    ''' 10-19, (-97,+73) for 20-29 and (+97,+73) for 30-39. For example, Px=100, Py=50 and Kazu1=12
    ''' give x=168 and y=100.
    ''' </summary>
    Sub PutTeki1_1_54_St1_V4_Val0_0_0(Kazu1 As Integer)

        If ch_Teki1_1_54_St1_V4_Val0_0_0_active(Kazu1) = 0 Then

            If Kazu1 >= 0 And Kazu1 <= 9 Then ch_Teki1_1_54_St1_V4_Val0_0_0_x(Kazu1) = ch_Teki1_1_Px(54) + 10 - 58 * 1 : ch_Teki1_1_54_St1_V4_Val0_0_0_y(Kazu1) = ch_Teki1_1_Py(54) + 10 + 40 * 1
            If Kazu1 >= 10 And Kazu1 <= 19 Then ch_Teki1_1_54_St1_V4_Val0_0_0_x(Kazu1) = ch_Teki1_1_Px(54) + 10 + 58 * 1 : ch_Teki1_1_54_St1_V4_Val0_0_0_y(Kazu1) = ch_Teki1_1_Py(54) + 10 + 40 * 1
            If Kazu1 >= 20 And Kazu1 <= 29 Then ch_Teki1_1_54_St1_V4_Val0_0_0_x(Kazu1) = ch_Teki1_1_Px(54) + 10 - 97 * 1 : ch_Teki1_1_54_St1_V4_Val0_0_0_y(Kazu1) = ch_Teki1_1_Py(54) + 10 + 73 * 1
            If Kazu1 >= 30 And Kazu1 <= 39 Then ch_Teki1_1_54_St1_V4_Val0_0_0_x(Kazu1) = ch_Teki1_1_Px(54) + 10 + 97 * 1 : ch_Teki1_1_54_St1_V4_Val0_0_0_y(Kazu1) = ch_Teki1_1_Py(54) + 10 + 73 * 1

            If Kazu1 >= 0 And Kazu1 <= 39 Then ch_Teki1_1_54_St1_V4_Val0_0_0_dx(Kazu1) = 9
            If Kazu1 >= 0 And Kazu1 <= 39 Then ch_Teki1_1_54_St1_V4_Val0_0_0_dy(Kazu1) = 9

            ' Every lane starts at heading π/2, so the first step is (CInt(9·cos π/2), CInt(9·sin
            ' π/2)) = (0, 9), straight toward positive y.
            If Kazu1 >= 0 And Kazu1 <= 9 Then ch_Teki1_1_54_St1_V4_Val0_0_0_dr(Kazu1) = Math.PI * 0.5
            If Kazu1 >= 10 And Kazu1 <= 19 Then ch_Teki1_1_54_St1_V4_Val0_0_0_dr(Kazu1) = Math.PI * 0.5
            If Kazu1 >= 20 And Kazu1 <= 29 Then ch_Teki1_1_54_St1_V4_Val0_0_0_dr(Kazu1) = Math.PI * 0.5
            If Kazu1 >= 30 And Kazu1 <= 39 Then ch_Teki1_1_54_St1_V4_Val0_0_0_dr(Kazu1) = Math.PI * 0.5

            ' Clearing drt restarts Move's turning schedule for this slot at frame 1.
            ch_Teki1_1_54_St1_V4_Val0_0_0_drt(Kazu1) = 0
            ch_Teki1_1_54_St1_V4_Val0_0_0_acnt(Kazu1) = 0
            ch_Teki1_1_54_St1_V4_Val0_0_0_bonbon(Kazu1) = 0
            ch_Teki1_1_54_St1_V4_Val0_0_0_bonbon_cnt(Kazu1) = 0
            ch_Teki1_1_54_St1_V4_Val0_0_0_active(Kazu1) = 1

        End If

    End Sub

    ''' <summary>
    ''' Runs only while m_Back_No is 1. The counter rises once per call, and at 10, 20, … 100 it
    ''' launches slot cnt/10−1 from each of the four lanes. At 200 it wraps, so each 200-call cycle
    ''' holds ten volleys of four followed by 100 quiet calls. A slot still in flight when its turn
    ''' comes again is skipped by Put.
    ''' </summary>
    Sub SetTeki1_1_54_St1_V4_Val0_0_0()

        If m_Back_No = 1 Then
            ch_Teki1_1_54_St1_V4_Val0_0_0_cnt += 1 : If ch_Teki1_1_54_St1_V4_Val0_0_0_cnt = 1 * 10 Then PutTeki1_1_54_St1_V4_Val0_0_0(0) : PutTeki1_1_54_St1_V4_Val0_0_0(10) : PutTeki1_1_54_St1_V4_Val0_0_0(20) : PutTeki1_1_54_St1_V4_Val0_0_0(30)
            If ch_Teki1_1_54_St1_V4_Val0_0_0_cnt = 2 * 10 Then PutTeki1_1_54_St1_V4_Val0_0_0(1) : PutTeki1_1_54_St1_V4_Val0_0_0(11) : PutTeki1_1_54_St1_V4_Val0_0_0(21) : PutTeki1_1_54_St1_V4_Val0_0_0(31)
            If ch_Teki1_1_54_St1_V4_Val0_0_0_cnt = 3 * 10 Then PutTeki1_1_54_St1_V4_Val0_0_0(2) : PutTeki1_1_54_St1_V4_Val0_0_0(12) : PutTeki1_1_54_St1_V4_Val0_0_0(22) : PutTeki1_1_54_St1_V4_Val0_0_0(32)
            If ch_Teki1_1_54_St1_V4_Val0_0_0_cnt = 4 * 10 Then PutTeki1_1_54_St1_V4_Val0_0_0(3) : PutTeki1_1_54_St1_V4_Val0_0_0(13) : PutTeki1_1_54_St1_V4_Val0_0_0(23) : PutTeki1_1_54_St1_V4_Val0_0_0(33)
            If ch_Teki1_1_54_St1_V4_Val0_0_0_cnt = 5 * 10 Then PutTeki1_1_54_St1_V4_Val0_0_0(4) : PutTeki1_1_54_St1_V4_Val0_0_0(14) : PutTeki1_1_54_St1_V4_Val0_0_0(24) : PutTeki1_1_54_St1_V4_Val0_0_0(34)
            If ch_Teki1_1_54_St1_V4_Val0_0_0_cnt = 6 * 10 Then PutTeki1_1_54_St1_V4_Val0_0_0(5) : PutTeki1_1_54_St1_V4_Val0_0_0(15) : PutTeki1_1_54_St1_V4_Val0_0_0(25) : PutTeki1_1_54_St1_V4_Val0_0_0(35)
            If ch_Teki1_1_54_St1_V4_Val0_0_0_cnt = 7 * 10 Then PutTeki1_1_54_St1_V4_Val0_0_0(6) : PutTeki1_1_54_St1_V4_Val0_0_0(16) : PutTeki1_1_54_St1_V4_Val0_0_0(26) : PutTeki1_1_54_St1_V4_Val0_0_0(36)
            If ch_Teki1_1_54_St1_V4_Val0_0_0_cnt = 8 * 10 Then PutTeki1_1_54_St1_V4_Val0_0_0(7) : PutTeki1_1_54_St1_V4_Val0_0_0(17) : PutTeki1_1_54_St1_V4_Val0_0_0(27) : PutTeki1_1_54_St1_V4_Val0_0_0(37)
            If ch_Teki1_1_54_St1_V4_Val0_0_0_cnt = 9 * 10 Then PutTeki1_1_54_St1_V4_Val0_0_0(8) : PutTeki1_1_54_St1_V4_Val0_0_0(18) : PutTeki1_1_54_St1_V4_Val0_0_0(28) : PutTeki1_1_54_St1_V4_Val0_0_0(38)
            If ch_Teki1_1_54_St1_V4_Val0_0_0_cnt = 10 * 10 Then PutTeki1_1_54_St1_V4_Val0_0_0(9) : PutTeki1_1_54_St1_V4_Val0_0_0(19) : PutTeki1_1_54_St1_V4_Val0_0_0(29) : PutTeki1_1_54_St1_V4_Val0_0_0(39)
            ' After the wrap the next call raises the counter to 1, so the first volley of the new
            ' cycle comes 10 calls later.
            If ch_Teki1_1_54_St1_V4_Val0_0_0_cnt >= 10 * 20 Then ch_Teki1_1_54_St1_V4_Val0_0_0_cnt = 0
        End If

    End Sub


    ''' <summary>
    ''' Moves the 40 first-lane slots along curving paths, culls them, and runs the same
    ''' point-in-box hit test as the grid routine.
    ''' </summary>
    Sub MoveTeki1_1_54_St1_V4_Val0_0_0()

        Dim i As Integer

        For i = 0 To 40 - 1

            If ch_Teki1_1_54_St1_V4_Val0_0_0_active(i) = 1 Then

                ' drt counts frames since launch or since the last reset and drives the turning
                ' schedule below.
                ch_Teki1_1_54_St1_V4_Val0_0_0_drt(i) += 1
                ' Lanes 0-9 work as follows. On frames 1-2 the heading is held at π/2. Frames
                ' 3-200 add π/150 per frame, 198 steps turning about 1.32π, which curls toward
                ' negative x first. At 201 drt resets, so the next frame snaps the heading back to
                ' π/2.
                If i >= 0 And i <= 9 Then If ch_Teki1_1_54_St1_V4_Val0_0_0_drt(i) >= 1 And ch_Teki1_1_54_St1_V4_Val0_0_0_drt(i) <= 2 Then ch_Teki1_1_54_St1_V4_Val0_0_0_dr(i) = Math.PI * 0.5
                If i >= 0 And i <= 9 Then If ch_Teki1_1_54_St1_V4_Val0_0_0_drt(i) >= 3 And ch_Teki1_1_54_St1_V4_Val0_0_0_drt(i) < 200 + 1 Then ch_Teki1_1_54_St1_V4_Val0_0_0_dr(i) += Math.PI / 3 / 50
                If i >= 0 And i <= 9 Then If ch_Teki1_1_54_St1_V4_Val0_0_0_drt(i) >= 200 + 1 Then ch_Teki1_1_54_St1_V4_Val0_0_0_drt(i) = 0
                ' Lanes 10-19 mirror lanes 0-9 by subtracting the same step, so they curl toward
                ' positive x.
                If i >= 10 And i <= 19 Then If ch_Teki1_1_54_St1_V4_Val0_0_0_drt(i) >= 1 And ch_Teki1_1_54_St1_V4_Val0_0_0_drt(i) <= 2 Then ch_Teki1_1_54_St1_V4_Val0_0_0_dr(i) = Math.PI * 0.5
                If i >= 10 And i <= 19 Then If ch_Teki1_1_54_St1_V4_Val0_0_0_drt(i) >= 3 And ch_Teki1_1_54_St1_V4_Val0_0_0_drt(i) < 200 + 1 Then ch_Teki1_1_54_St1_V4_Val0_0_0_dr(i) -= Math.PI / 3 / 50
                If i >= 10 And i <= 19 Then If ch_Teki1_1_54_St1_V4_Val0_0_0_drt(i) >= 200 + 1 Then ch_Teki1_1_54_St1_V4_Val0_0_0_drt(i) = 0
                ' Lanes 20-29 turn at π/90 per frame, which over 198 frames comes to 2.2π, more
                ' than a full loop before the reset.
                If i >= 20 And i <= 29 Then If ch_Teki1_1_54_St1_V4_Val0_0_0_drt(i) >= 1 And ch_Teki1_1_54_St1_V4_Val0_0_0_drt(i) <= 2 Then ch_Teki1_1_54_St1_V4_Val0_0_0_dr(i) = Math.PI * 0.5
                If i >= 20 And i <= 29 Then If ch_Teki1_1_54_St1_V4_Val0_0_0_drt(i) >= 3 And ch_Teki1_1_54_St1_V4_Val0_0_0_drt(i) < 200 + 1 Then ch_Teki1_1_54_St1_V4_Val0_0_0_dr(i) += Math.PI / 3 / 30
                If i >= 20 And i <= 29 Then If ch_Teki1_1_54_St1_V4_Val0_0_0_drt(i) >= 200 + 1 Then ch_Teki1_1_54_St1_V4_Val0_0_0_drt(i) = 0
                ' Lanes 30-39 mirror lanes 20-29 with the opposite turn direction.
                If i >= 30 And i <= 39 Then If ch_Teki1_1_54_St1_V4_Val0_0_0_drt(i) >= 1 And ch_Teki1_1_54_St1_V4_Val0_0_0_drt(i) <= 2 Then ch_Teki1_1_54_St1_V4_Val0_0_0_dr(i) = Math.PI * 0.5
                If i >= 30 And i <= 39 Then If ch_Teki1_1_54_St1_V4_Val0_0_0_drt(i) >= 3 And ch_Teki1_1_54_St1_V4_Val0_0_0_drt(i) < 200 + 1 Then ch_Teki1_1_54_St1_V4_Val0_0_0_dr(i) -= Math.PI / 3 / 30
                If i >= 30 And i <= 39 Then If ch_Teki1_1_54_St1_V4_Val0_0_0_drt(i) >= 200 + 1 Then ch_Teki1_1_54_St1_V4_Val0_0_0_drt(i) = 0

                ' Position changes use the heading set above in this same frame, and rounding
                ' applies as in the grid routine.
                ch_Teki1_1_54_St1_V4_Val0_0_0_x(i) += CInt(ch_Teki1_1_54_St1_V4_Val0_0_0_dx(i) * Math.Cos(ch_Teki1_1_54_St1_V4_Val0_0_0_dr(i)))
                ch_Teki1_1_54_St1_V4_Val0_0_0_y(i) += CInt(ch_Teki1_1_54_St1_V4_Val0_0_0_dy(i) * Math.Sin(ch_Teki1_1_54_St1_V4_Val0_0_0_dr(i)))

                ' The bounds here are asymmetric: 130 pixels past the left edge, only 30 past the
                ' right, and 60 above or below.
                If ch_Teki1_1_54_St1_V4_Val0_0_0_x(i) <= -130 Or ch_Teki1_1_54_St1_V4_Val0_0_0_x(i) >= B270 + 30 Or ch_Teki1_1_54_St1_V4_Val0_0_0_y(i) <= -60 Or ch_Teki1_1_54_St1_V4_Val0_0_0_y(i) >= B480 + 60 Then
                    ch_Teki1_1_54_St1_V4_Val0_0_0_x(i) = B270 + 2550
                    ch_Teki1_1_54_St1_V4_Val0_0_0_y(i) = CInt(((B480 - 10) / 2))
                    ch_Teki1_1_54_St1_V4_Val0_0_0_dx(i) = 0
                    ch_Teki1_1_54_St1_V4_Val0_0_0_dy(i) = 0
                    ch_Teki1_1_54_St1_V4_Val0_0_0_active(i) = 0
                End If
                ' This uses the same test point (x+5, y+5) and the same 10 by 40 box relative to
                ' the player position as the grid routine.
                If ch_Teki1_1_54_St1_V4_Val0_0_0_x(i) > 0 Then
                    If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                        If ch_Teki1_1_54_St1_V4_Val0_0_0_x(i) + 5 >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_54_St1_V4_Val0_0_0_x(i) + 5 <= ch_Jiki1_1_Px + 30 Then
                            If ch_Teki1_1_54_St1_V4_Val0_0_0_y(i) + 5 >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_54_St1_V4_Val0_0_0_y(i) + 5 <= ch_Jiki1_1_Py + 70 Then
                                ch_Jiki1_1_BonBon = 1
                            End If
                        End If
                    End If
                End If

            End If

        Next

    End Sub

    ''' <summary>
    ''' Resets the second lane pool exactly as the first is reset, using its own arrays and counter.
    ''' </summary>
    Sub InitTeki1_1_54_St2_V4_Val0_0_0()

        Dim i As Integer

        For i = 0 To 40 - 1
            ch_Teki1_1_54_St2_V4_Val0_0_0_x(i) = B270 + 2550
            ch_Teki1_1_54_St2_V4_Val0_0_0_y(i) = CInt(((B480 - 10) / 2))
            ch_Teki1_1_54_St2_V4_Val0_0_0_dx(i) = 0
            ch_Teki1_1_54_St2_V4_Val0_0_0_dy(i) = 0
            ch_Teki1_1_54_St2_V4_Val0_0_0_dr(i) = 0
            ch_Teki1_1_54_St2_V4_Val0_0_0_drt(i) = 0
            ch_Teki1_1_54_St2_V4_Val0_0_0_acnt(i) = 0
            ch_Teki1_1_54_St2_V4_Val0_0_0_bonbon(i) = 0
            ch_Teki1_1_54_St2_V4_Val0_0_0_bonbon_cnt(i) = 0
            ch_Teki1_1_54_St2_V4_Val0_0_0_active(i) = 0
        Next

        ch_Teki1_1_54_St2_V4_Val0_0_0_cnt = 0

    End Sub

    ''' <summary>
    ''' Works like the first pool's Put but starts lower. Offsets are (-54,+186), (+54,+186),
    ''' (-74,+178) and (+74,+178), plus 10, from entry 54's position; all slots use speed 9 and
    ''' heading π/2.
    ''' </summary>
    Sub PutTeki1_1_54_St2_V4_Val0_0_0(Kazu1 As Integer)

        If ch_Teki1_1_54_St2_V4_Val0_0_0_active(Kazu1) = 0 Then

            If Kazu1 >= 0 And Kazu1 <= 9 Then ch_Teki1_1_54_St2_V4_Val0_0_0_x(Kazu1) = ch_Teki1_1_Px(54) + 10 - 54 * 1 : ch_Teki1_1_54_St2_V4_Val0_0_0_y(Kazu1) = ch_Teki1_1_Py(54) + 10 + 186 * 1
            If Kazu1 >= 10 And Kazu1 <= 19 Then ch_Teki1_1_54_St2_V4_Val0_0_0_x(Kazu1) = ch_Teki1_1_Px(54) + 10 + 54 * 1 : ch_Teki1_1_54_St2_V4_Val0_0_0_y(Kazu1) = ch_Teki1_1_Py(54) + 10 + 186 * 1
            If Kazu1 >= 20 And Kazu1 <= 29 Then ch_Teki1_1_54_St2_V4_Val0_0_0_x(Kazu1) = ch_Teki1_1_Px(54) + 10 - 74 * 1 : ch_Teki1_1_54_St2_V4_Val0_0_0_y(Kazu1) = ch_Teki1_1_Py(54) + 10 + 178 * 1
            If Kazu1 >= 30 And Kazu1 <= 39 Then ch_Teki1_1_54_St2_V4_Val0_0_0_x(Kazu1) = ch_Teki1_1_Px(54) + 10 + 74 * 1 : ch_Teki1_1_54_St2_V4_Val0_0_0_y(Kazu1) = ch_Teki1_1_Py(54) + 10 + 178 * 1

            If Kazu1 >= 0 And Kazu1 <= 39 Then ch_Teki1_1_54_St2_V4_Val0_0_0_dx(Kazu1) = 9
            If Kazu1 >= 0 And Kazu1 <= 39 Then ch_Teki1_1_54_St2_V4_Val0_0_0_dy(Kazu1) = 9

            If Kazu1 >= 0 And Kazu1 <= 9 Then ch_Teki1_1_54_St2_V4_Val0_0_0_dr(Kazu1) = Math.PI * 0.5
            If Kazu1 >= 10 And Kazu1 <= 19 Then ch_Teki1_1_54_St2_V4_Val0_0_0_dr(Kazu1) = Math.PI * 0.5
            If Kazu1 >= 20 And Kazu1 <= 29 Then ch_Teki1_1_54_St2_V4_Val0_0_0_dr(Kazu1) = Math.PI * 0.5
            If Kazu1 >= 30 And Kazu1 <= 39 Then ch_Teki1_1_54_St2_V4_Val0_0_0_dr(Kazu1) = Math.PI * 0.5

            ch_Teki1_1_54_St2_V4_Val0_0_0_drt(Kazu1) = 0
            ch_Teki1_1_54_St2_V4_Val0_0_0_acnt(Kazu1) = 0
            ch_Teki1_1_54_St2_V4_Val0_0_0_bonbon(Kazu1) = 0
            ch_Teki1_1_54_St2_V4_Val0_0_0_bonbon_cnt(Kazu1) = 0
            ch_Teki1_1_54_St2_V4_Val0_0_0_active(Kazu1) = 1

        End If

    End Sub

    ''' <summary>
    ''' Runs only while m_Back_No is 2 and follows the same 200-call volley cycle. Each pool's
    ''' counter advances only under its own m_Back_No value, so it keeps its count while the other
    ''' value holds and resumes from there.
    ''' </summary>
    Sub SetTeki1_1_54_St2_V4_Val0_0_0()

        If m_Back_No = 2 Then
            ch_Teki1_1_54_St2_V4_Val0_0_0_cnt += 1 : If ch_Teki1_1_54_St2_V4_Val0_0_0_cnt = 1 * 10 Then PutTeki1_1_54_St2_V4_Val0_0_0(0) : PutTeki1_1_54_St2_V4_Val0_0_0(10) : PutTeki1_1_54_St2_V4_Val0_0_0(20) : PutTeki1_1_54_St2_V4_Val0_0_0(30)
            If ch_Teki1_1_54_St2_V4_Val0_0_0_cnt = 2 * 10 Then PutTeki1_1_54_St2_V4_Val0_0_0(1) : PutTeki1_1_54_St2_V4_Val0_0_0(11) : PutTeki1_1_54_St2_V4_Val0_0_0(21) : PutTeki1_1_54_St2_V4_Val0_0_0(31)
            If ch_Teki1_1_54_St2_V4_Val0_0_0_cnt = 3 * 10 Then PutTeki1_1_54_St2_V4_Val0_0_0(2) : PutTeki1_1_54_St2_V4_Val0_0_0(12) : PutTeki1_1_54_St2_V4_Val0_0_0(22) : PutTeki1_1_54_St2_V4_Val0_0_0(32)
            If ch_Teki1_1_54_St2_V4_Val0_0_0_cnt = 4 * 10 Then PutTeki1_1_54_St2_V4_Val0_0_0(3) : PutTeki1_1_54_St2_V4_Val0_0_0(13) : PutTeki1_1_54_St2_V4_Val0_0_0(23) : PutTeki1_1_54_St2_V4_Val0_0_0(33)
            If ch_Teki1_1_54_St2_V4_Val0_0_0_cnt = 5 * 10 Then PutTeki1_1_54_St2_V4_Val0_0_0(4) : PutTeki1_1_54_St2_V4_Val0_0_0(14) : PutTeki1_1_54_St2_V4_Val0_0_0(24) : PutTeki1_1_54_St2_V4_Val0_0_0(34)
            If ch_Teki1_1_54_St2_V4_Val0_0_0_cnt = 6 * 10 Then PutTeki1_1_54_St2_V4_Val0_0_0(5) : PutTeki1_1_54_St2_V4_Val0_0_0(15) : PutTeki1_1_54_St2_V4_Val0_0_0(25) : PutTeki1_1_54_St2_V4_Val0_0_0(35)
            If ch_Teki1_1_54_St2_V4_Val0_0_0_cnt = 7 * 10 Then PutTeki1_1_54_St2_V4_Val0_0_0(6) : PutTeki1_1_54_St2_V4_Val0_0_0(16) : PutTeki1_1_54_St2_V4_Val0_0_0(26) : PutTeki1_1_54_St2_V4_Val0_0_0(36)
            If ch_Teki1_1_54_St2_V4_Val0_0_0_cnt = 8 * 10 Then PutTeki1_1_54_St2_V4_Val0_0_0(7) : PutTeki1_1_54_St2_V4_Val0_0_0(17) : PutTeki1_1_54_St2_V4_Val0_0_0(27) : PutTeki1_1_54_St2_V4_Val0_0_0(37)
            If ch_Teki1_1_54_St2_V4_Val0_0_0_cnt = 9 * 10 Then PutTeki1_1_54_St2_V4_Val0_0_0(8) : PutTeki1_1_54_St2_V4_Val0_0_0(18) : PutTeki1_1_54_St2_V4_Val0_0_0(28) : PutTeki1_1_54_St2_V4_Val0_0_0(38)
            If ch_Teki1_1_54_St2_V4_Val0_0_0_cnt = 10 * 10 Then PutTeki1_1_54_St2_V4_Val0_0_0(9) : PutTeki1_1_54_St2_V4_Val0_0_0(19) : PutTeki1_1_54_St2_V4_Val0_0_0(29) : PutTeki1_1_54_St2_V4_Val0_0_0(39)
            If ch_Teki1_1_54_St2_V4_Val0_0_0_cnt >= 10 * 20 Then ch_Teki1_1_54_St2_V4_Val0_0_0_cnt = 0
        End If

    End Sub

End Class
