' Runs the per-frame update for the player's shot type 7, the fragments it throws off on contact,
' the lock-on markers and the homing laser. All of their state lives in parallel arrays indexed by
' enemy, shot and sub-part, which the form's other partial files also use. MoveJiki1_1Shot1_7
' moves each live shot, flags the enemies (BonBon) and enemy projectiles it overlaps, and records
' each shot–enemy contact in Stb(shot, enemy). MoveJiki1_1_Stb1_1_Shot1_7 reads that flag to spawn
' seven fragments at the enemy, and clears it when one of them leaves the area. PutJiki1_1_Lock1_1
' follows enemies inside the play area and adds score, while MoveJiki1_1_LockLaser1_1, only with
' m_Laser_On = 1, launches segmented beams that curve out from the player and home on enemies
' 0–55; the Init methods reset these arrays to off-screen, inactive values.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Advances every active shot 7 by one frame, then tests it against all enemies and both enemy
    ''' projectile sets. A shot is a 30×30 box at (Px, Py), and an enemy box is 30 wide and 60 tall.
    ''' Deactivating the shot does not end the j loop, so one shot can flag several overlapping
    ''' enemies in the same frame.
    ''' </summary>
    Public Sub MoveJiki1_1Shot1_7()
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer

        For i = 0 To ch_Jiki1_1_Shot1_7_MAX
            If ch_Jiki1_1_Shot1_7_Active(i) = 1 Then
                ' Speed is reset to 30 every frame, so only the angle Dr steers the shot. With Dr
                ' = 0 this gives Px += 30 and Py += 0. With Dr = -π/2 it gives Px += CInt(30·cos)
                ' = 0 and Py += -30, since CInt rounds to the nearest integer rather than down.
                ch_Jiki1_1_Shot1_7_Dx(i) = 30
                ch_Jiki1_1_Shot1_7_Dy(i) = 30
                ch_Jiki1_1_Shot1_7_Px(i) += CInt(ch_Jiki1_1_Shot1_7_Dx(i) * System.Math.Cos(ch_Jiki1_1_Shot1_7_Dr(i)))
                ch_Jiki1_1_Shot1_7_Py(i) += CInt(ch_Jiki1_1_Shot1_7_Dy(i) * System.Math.Sin(ch_Jiki1_1_Shot1_7_Dr(i)))

                ' Going more than 100 pixels past any edge of the B270 × B480 area parks the shot
                ' at -5550 and marks it inactive. The hit tests below still run this frame,
                ' against the parked coordinates.
                If ch_Jiki1_1_Shot1_7_Px(i) <= (-100) Or ch_Jiki1_1_Shot1_7_Px(i) >= (B270 + 100) Or ch_Jiki1_1_Shot1_7_Py(i) <= (-100) Or ch_Jiki1_1_Shot1_7_Py(i) >= (B480 + 100) Then
                    ch_Jiki1_1_Shot1_7_Px(i) = -5550
                    ch_Jiki1_1_Shot1_7_Py(i) = -5550
                    ch_Jiki1_1_Shot1_7_Active(i) = 0
                End If

                'check for hit
                For j = 0 To ch_Teki1_1_MAX
                    ' Enemies 0–53 take a hit only at Py of 190 or more. The shot is always used
                    ' up and Stb(i, j) is set so fragments appear, but BonBon is set only while
                    ' the laser is off.
                    If j >= 0 And j <= 53 Then
                        If ch_Teki1_1_Py(j) >= 190 And (ch_Jiki1_1_Shot1_7_Px(i) + 30) >= ch_Teki1_1_Px(j) And ch_Jiki1_1_Shot1_7_Px(i) <= (ch_Teki1_1_Px(j) + 30) And (ch_Jiki1_1_Shot1_7_Py(i) + 30) >= ch_Teki1_1_Py(j) And ch_Jiki1_1_Shot1_7_Py(i) <= (ch_Teki1_1_Py(j) + 60) Then
                            If m_Laser_On = 0 Then
                                ch_Teki1_1_BonBon(j) = 1
                            End If
                            ch_Jiki1_1_Shot1_7_Active(i) = 0
                            ch_Jiki1_1_Shot1_7_Stb(i, j) = 1
                        End If
                    End If
                    If j = 54 Then
                        ' Enemy 54 takes shot hits from y 160, enemy 55 only from y 360.
                        If ch_Teki1_1_Py(j) >= 160 And (ch_Jiki1_1_Shot1_7_Px(i) + 30) >= ch_Teki1_1_Px(j) And ch_Jiki1_1_Shot1_7_Px(i) <= (ch_Teki1_1_Px(j) + 30) And (ch_Jiki1_1_Shot1_7_Py(i) + 30) >= ch_Teki1_1_Py(j) And ch_Jiki1_1_Shot1_7_Py(i) <= (ch_Teki1_1_Py(j) + 60) Then
                            ' For enemy 54, BonBon also needs m_GameTime of at least 3200. Before
                            ' that the shot is still used up and Stb still triggers fragments.
                            If m_Laser_On = 0 Then
                                If m_GameTime >= 3200 Then
                                    ch_Teki1_1_BonBon(j) = 1
                                End If
                            End If
                            ch_Jiki1_1_Shot1_7_Active(i) = 0

                            ch_Jiki1_1_Shot1_7_Stb(i, j) = 1
                        End If
                    End If
                    If j = 55 Then
                        If ch_Teki1_1_Py(j) >= 360 And (ch_Jiki1_1_Shot1_7_Px(i) + 30) >= ch_Teki1_1_Px(j) And ch_Jiki1_1_Shot1_7_Px(i) <= (ch_Teki1_1_Px(j) + 30) And (ch_Jiki1_1_Shot1_7_Py(i) + 30) >= ch_Teki1_1_Py(j) And ch_Jiki1_1_Shot1_7_Py(i) <= (ch_Teki1_1_Py(j) + 60) Then
                            If m_Laser_On = 0 Then

                                ch_Teki1_1_BonBon(j) = 1
                            End If
                            ch_Jiki1_1_Shot1_7_Active(i) = 0

                            ch_Jiki1_1_Shot1_7_Stb(i, j) = 1
                        End If
                    End If

                    ' From enemy 56 up, BonBon is set whether or not the laser is on.
                    If j >= 56 And j <= ch_Teki1_1_MAX Then
                        If ch_Teki1_1_Py(j) >= 190 And (ch_Jiki1_1_Shot1_7_Px(i) + 30) >= ch_Teki1_1_Px(j) And ch_Jiki1_1_Shot1_7_Px(i) <= (ch_Teki1_1_Px(j) + 30) And (ch_Jiki1_1_Shot1_7_Py(i) + 30) >= ch_Teki1_1_Py(j) And ch_Jiki1_1_Shot1_7_Py(i) <= (ch_Teki1_1_Py(j) + 60) Then
                            ch_Teki1_1_BonBon(j) = 1
                            ch_Jiki1_1_Shot1_7_Active(i) = 0

                            ch_Jiki1_1_Shot1_7_Stb(i, j) = 1
                        End If
                    End If

                    If j >= 0 And j <= ch_Teki1_1_MAX Then
                        ' An enemy at Py 190 or less only gets Stb set: fragments appear, but the
                        ' shot keeps flying and the enemy is not flagged. At exactly Py = 190 this
                        ' test and the earlier range test both match.
                        If ch_Teki1_1_Py(j) <= 190 And (ch_Jiki1_1_Shot1_7_Px(i) + 30) >= ch_Teki1_1_Px(j) And ch_Jiki1_1_Shot1_7_Px(i) <= (ch_Teki1_1_Px(j) + 30) And (ch_Jiki1_1_Shot1_7_Py(i) + 30) >= ch_Teki1_1_Py(j) And ch_Jiki1_1_Shot1_7_Py(i) <= (ch_Teki1_1_Py(j) + 60) Then
                            ch_Jiki1_1_Shot1_7_Stb(i, j) = 1
                        End If
                    End If
                Next j

                'check for hit start
                For j = 0 To ch_Teki1_1_MAX
                    For k = 0 To 16


                        ' Each enemy owns 17 projectiles (k 0–16) in this set. One whose y is at
                        ' least B480 - 500 and whose box (x - 10 to x + 30, y to y + 40) overlaps
                        ' the shot gets bonbon = 1. The shot stays active, so it can clear several
                        ' projectiles.
                        If ch_Teki1_1_M_Val1_1_0_y(j, k) >= B480 - 500 And (ch_Jiki1_1_Shot1_7_Px(i) + 30) >= (ch_Teki1_1_M_Val1_1_0_x(j, k) - 10) And ch_Jiki1_1_Shot1_7_Px(i) <= (ch_Teki1_1_M_Val1_1_0_x(j, k) + 30) And (ch_Jiki1_1_Shot1_7_Py(i) + 30) >= ch_Teki1_1_M_Val1_1_0_y(j, k) And ch_Jiki1_1_Shot1_7_Py(i) <= (ch_Teki1_1_M_Val1_1_0_y(j, k) + 40) Then
                            ch_Teki1_1_M_Val1_1_0_bonbon(j, k) = 1
                        End If
                    Next k
                Next j
                'check for hit end
                'check for hit start
                For j = 0 To ch_Teki1_1_MAX
                    For k = 0 To 16


                        If ch_Teki1_1_M_Val1_1_1_y(j, k) >= B480 - 500 And (ch_Jiki1_1_Shot1_7_Px(i) + 30) >= (ch_Teki1_1_M_Val1_1_1_x(j, k) - 10) And ch_Jiki1_1_Shot1_7_Px(i) <= (ch_Teki1_1_M_Val1_1_1_x(j, k) + 30) And (ch_Jiki1_1_Shot1_7_Py(i) + 30) >= ch_Teki1_1_M_Val1_1_1_y(j, k) And ch_Jiki1_1_Shot1_7_Py(i) <= (ch_Teki1_1_M_Val1_1_1_y(j, k) + 40) Then
                            ch_Teki1_1_M_Val1_1_1_bonbon(j, k) = 1
                        End If
                    Next k
                Next j
                'check for hit end
            End If

        Next i

    End Sub
    ''' <summary>
    ''' Resets the fragment arrays, indexed (enemy, shot, fragment 0–6), to the parking point
    ''' (-2550, -3550) with zero speed and inactive. MoveJiki1_1_Stb1_1_Shot1_7 checks for this
    ''' inactive state before spawning.
    ''' </summary>
    Public Sub InitJiki1_1_Stb1_1_Shot1_7()
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        For i = 0 To ch_Teki1_1_MAX
            For j = 0 To ch_Jiki1_1_Shot1_7_MAX
                For k = 0 To 6
                    ch_Jiki1_1_Stb1_1_Shot1_7_Px(i, j, k) = (-2550)
                    ch_Jiki1_1_Stb1_1_Shot1_7_Py(i, j, k) = (-3550)
                    ch_Jiki1_1_Stb1_1_Shot1_7_Dx(i, j, k) = 0
                    ch_Jiki1_1_Stb1_1_Shot1_7_Dy(i, j, k) = 0
                    ch_Jiki1_1_Stb1_1_Shot1_7_Active(i, j, k) = 0
                    ch_Jiki1_1_Stb1_1_Shot1_7_Sxyct(i, j, k) = 0

                Next k
            Next j
        Next i
    End Sub
    ''' <summary>
    ''' Spawns and moves the seven fragments thrown off where shot j touched enemy i. The trigger is
    ''' read as Stb(j, i), in (shot, enemy) order, the reverse of these arrays' (enemy, shot,
    ''' fragment) order. A new Random is made on each call.
    ''' </summary>
    Public Sub MoveJiki1_1_Stb1_1_Shot1_7()
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        Dim objXrn As New Random()
        For i = 0 To ch_Teki1_1_MAX
            For j = 0 To ch_Jiki1_1_Shot1_7_MAX
                For k = 0 To 6
                    ' A fragment spawns only while its slot is inactive and the contact flag is
                    ' set. It starts at the enemy position plus 15 on both axes, and already moves
                    ' in this same iteration.
                    If ch_Jiki1_1_Stb1_1_Shot1_7_Active(i, j, k) = 0 And ch_Jiki1_1_Shot1_7_Stb(j, i) = 1 Then
                        ch_Jiki1_1_Stb1_1_Shot1_7_Px(i, j, k) = ch_Teki1_1_Px(i) + 15
                        ch_Jiki1_1_Stb1_1_Shot1_7_Py(i, j, k) = ch_Teki1_1_Py(i) + 15
                        ' Each Next(20) returns 0–19, so a speed runs from 0 - 19 - 4 = -23 up to
                        ' 19 - 0 - 4 = 15. That skews it toward negative values, averaging -4.
                        ch_Jiki1_1_Stb1_1_Shot1_7_Dx(i, j, k) = objXrn.Next(20) - objXrn.Next(20) - 4
                        ch_Jiki1_1_Stb1_1_Shot1_7_Dy(i, j, k) = objXrn.Next(20) - objXrn.Next(20) - 4
                        ch_Jiki1_1_Stb1_1_Shot1_7_Active(i, j, k) = 1
                        ch_Jiki1_1_Stb1_1_Shot1_7_Sxyct(i, j, k) = 0
                    End If
                    If ch_Jiki1_1_Stb1_1_Shot1_7_Active(i, j, k) = 1 Then
                        ch_Jiki1_1_Stb1_1_Shot1_7_Px(i, j, k) += ch_Jiki1_1_Stb1_1_Shot1_7_Dx(i, j, k)
                        ch_Jiki1_1_Stb1_1_Shot1_7_Py(i, j, k) += ch_Jiki1_1_Stb1_1_Shot1_7_Dy(i, j, k)
                        If ch_Jiki1_1_Stb1_1_Shot1_7_Dx(i, j, k) = 0 Then
                            ch_Jiki1_1_Stb1_1_Shot1_7_Dx(i, j, k) = 0
                        End If
                        ' A zero vertical speed becomes -20 only after this frame's move, so the
                        ' change takes effect from the next frame.
                        If ch_Jiki1_1_Stb1_1_Shot1_7_Dy(i, j, k) = 0 Then
                            ch_Jiki1_1_Stb1_1_Shot1_7_Dy(i, j, k) = (-20)
                        End If
                        ' Fragments use the WG1366 × HG768 bounds, not the shot's B270 × B480.
                        ' When a fragment leaves, Stb(j, i) is cleared too, so no new fragments
                        ' spawn for that pair until MoveJiki1_1Shot1_7 sets the flag again. The
                        ' pair's other fragments keep moving until they also leave.
                        If ch_Jiki1_1_Stb1_1_Shot1_7_Px(i, j, k) <= (-100) Or ch_Jiki1_1_Stb1_1_Shot1_7_Px(i, j, k) >= (WG1366 + 100) Or ch_Jiki1_1_Stb1_1_Shot1_7_Py(i, j, k) <= (-100) Or ch_Jiki1_1_Stb1_1_Shot1_7_Py(i, j, k) >= (HG768 + 100) Then
                            ch_Jiki1_1_Stb1_1_Shot1_7_Px(i, j, k) = (-2550)
                            ch_Jiki1_1_Stb1_1_Shot1_7_Py(i, j, k) = (-3550)
                            ch_Jiki1_1_Shot1_7_Stb(j, i) = 0
                            ch_Jiki1_1_Stb1_1_Shot1_7_Active(i, j, k) = 0
                        End If
                    End If
                Next k
            Next j
        Next i

    End Sub
    ''' <summary>
    ''' Parks every lock marker at (-5550, 5550), with both counters at zero and the marker
    ''' inactive.
    ''' </summary>
    Public Sub InitJiki1_1_Lock1_1()
        Dim j As Integer
        For j = 0 To ch_Teki1_1_MAX
            ch_Jiki1_1_Lock1_1_x(j) = -5550
            ch_Jiki1_1_Lock1_1_y(j) = 5550
            ch_Jiki1_1_Lock1_1_cnt(j) = 0
            ch_Jiki1_1_Lock1_1_cn(j) = 0
            ch_Jiki1_1_Lock1_1_Active(j) = 0
        Next j

    End Sub
    ''' <summary>
    ''' While the enemy centre (Px + 15, Py + 15) lies within x 0 to B270 - 30 and y 30 to B480 +
    ''' 72, its marker follows it; otherwise the marker is parked and deactivated. A marker starts
    ''' only for an enemy with BonBon = 0, but once active it stays even after BonBon is set.
    ''' </summary>
    Public Sub PutJiki1_1_Lock1_1()
        Dim j As Integer
        For j = 0 To ch_Teki1_1_MAX
            If ch_Teki1_1_Px(j) + 15 >= 0 And (ch_Teki1_1_Px(j) + 15) <= (B270 - 30) And ch_Teki1_1_Py(j) + 15 >= 30 And (ch_Teki1_1_Py(j) + 15) <= (B480 + 72) Then
                If ch_Jiki1_1_Lock1_1_Active(j) = 0 And ch_Teki1_1_BonBon(j) = 0 Then
                    ch_Jiki1_1_Lock1_1_x(j) = ch_Teki1_1_Px(j) + 15
                    ch_Jiki1_1_Lock1_1_y(j) = ch_Teki1_1_Py(j) + 15
                    ch_Jiki1_1_Lock1_1_cnt(j) = 0
                    ch_Jiki1_1_Lock1_1_cn(j) = 0
                    ch_Jiki1_1_Lock1_1_Active(j) = 1

                End If
                If ch_Jiki1_1_Lock1_1_Active(j) = 1 Then
                    ch_Jiki1_1_Lock1_1_x(j) = ch_Teki1_1_Px(j) + 15
                    ch_Jiki1_1_Lock1_1_y(j) = ch_Teki1_1_Py(j) + 15
                    ' From a fresh lock, cnt goes 0→1 on the first call and reaches 20 on the
                    ' 20th, with cn following it to 20. On that call cnt is pinned at 21, which
                    ' stops both counters. The cnt >= 20 test stays true, though, so each later
                    ' call while locked adds 2 + j again: 5 points per call for j = 3.
                    If ch_Jiki1_1_Lock1_1_cnt(j) >= 0 And ch_Jiki1_1_Lock1_1_cnt(j) <= 20 Then
                        ch_Jiki1_1_Lock1_1_cnt(j) += 1
                    End If
                    If ch_Jiki1_1_Lock1_1_cnt(j) >= 0 And ch_Jiki1_1_Lock1_1_cnt(j) <= 20 Then
                        ch_Jiki1_1_Lock1_1_cn(j) += 1
                    End If
                    If ch_Jiki1_1_Lock1_1_cnt(j) >= 20 Then
                        m_Score += (2 + j)
                        ch_Jiki1_1_Lock1_1_cnt(j) = 21
                    End If
                End If
            Else
                ' The counters are not reset here; they are zeroed when the marker starts again.
                ch_Jiki1_1_Lock1_1_x(j) = -5550
                ch_Jiki1_1_Lock1_1_y(j) = 5550
                ch_Jiki1_1_Lock1_1_Active(j) = 0

            End If
        Next j

    End Sub
    ''' <summary>
    ''' Resets the homing laser. For each enemy, segments 0–20 go to (-2550, -3550) with angles,
    ''' speeds and rotation at zero, and the per-enemy state (Set_Active, St, On, origin, Suugi100
    ''' values) is cleared. Set_Active = 0 is what lets MoveJiki1_1_LockLaser1_1 start a beam for
    ''' that enemy.
    ''' </summary>
    Public Sub InitJiki1_1_LockLaser1_1()
        Dim j As Integer
        Dim k As Integer
        For j = 0 To ch_Teki1_1_MAX
            For k = 0 To 20
                sp_bl_1y_Ray2_ww1_x(j, k) = -2550
                sp_bl_1y_Ray2_ww1_y(j, k) = -3550
                sp_bl_1y_Ray2_ww1_active(j, k) = 0
                bl_Ray2_ww1_Dr(j, k) = 0
                bl_Ray2_ww1_Dr2(j, k) = 0
                bl_Ray2_ww1_D_Mt(j, k) = 0
                bl_Ray2_ww1_dx(j, k) = 0
                bl_Ray2_ww1_dy(j, k) = 0
                sp_bl_1y_Ray2_ww1_rot(j, k) = 0
                bl_Ray2_ww1_D_Mv(j, k) = 0
            Next k
            bl_Ray2_ww1_Set_Active(j) = 0
            bl_Ray2_ww1_St(j) = 0
            bl_Ray2_ww1_On(j) = 0
            ch_jiki1_Ray2_ww1_x(j) = (-2550)
            ch_jiki1_Ray2_ww1_y(j) = (-3550)
            bl_Ray2_ww1_Suugi100(j) = 0
            bl_Ray2_ww1_Suugi100_2(j) = 0
        Next j
    End Sub
    ''' <summary>
    ''' Drives one beam per enemy 0–55 in three passes: start beams, launch one segment per call,
    ''' then steer and test each launched segment. St is the beam's counter: negative values are a
    ''' start delay, St = b launches segment b, St b to b + 20 curves it, and from b + 21 it homes.
    ''' Set_Active is 0 for free, 1 for running and 2 for finished, and nothing in this method sets
    ''' it back to 0.
    ''' </summary>
    Public Sub MoveJiki1_1_LockLaser1_1()
        Dim a As Integer
        Dim b As Integer
        Dim c As Integer

        If m_Laser_On = 1 Then
            For a = 0 To 55
                ' A beam starts only for an enemy whose Py is at least 30. Even enemies fire from
                ' the player's Px + 10 and odd ones from Px + 40, both at Py + 50.
                If ch_Teki1_1_Py(a) >= 30 And bl_Ray2_ww1_Set_Active(a) = 0 Then
                    If a = 0 Or a = 2 Or a = 4 Or a = 6 Or a = 8 Or a = 10 Or a = 12 Or a = 14 Or a = 16 Or a = 18 Or a = 20 Or a = 22 Or a = 24 Or a = 26 Or a = 28 Or a = 30 Or a = 32 Or a = 34 Or a = 36 Or a = 38 Or a = 40 Or a = 42 Or a = 44 Or a = 46 Or a = 48 Or a = 50 Or a = 52 Or a = 54 Then
                        ch_jiki1_Ray2_ww1_x(a) = (ch_Jiki1_1_Px + 10)
                        ch_jiki1_Ray2_ww1_y(a) = (ch_Jiki1_1_Py + 50)
                    End If
                    If a = 1 Or a = 3 Or a = 5 Or a = 7 Or a = 9 Or a = 11 Or a = 13 Or a = 15 Or a = 17 Or a = 19 Or a = 21 Or a = 23 Or a = 25 Or a = 27 Or a = 29 Or a = 31 Or a = 33 Or a = 35 Or a = 37 Or a = 39 Or a = 41 Or a = 43 Or a = 45 Or a = 47 Or a = 49 Or a = 51 Or a = 53 Or a = 55 Then
                        ch_jiki1_Ray2_ww1_x(a) = (ch_Jiki1_1_Px + 40)
                        ch_jiki1_Ray2_ww1_y(a) = (ch_Jiki1_1_Py + 50)
                    End If
                    ' St is incremented later in this same call, so -15 launches the first segment
                    ' on the 15th call, counting the start call, and the last one (St = 20) on the
                    ' 35th. Enemies 40, 41 and 54 wait 140 calls, 51–53 wait 25, and 55 waits 45.
                    If a = 40 Or a = 41 Then
                        bl_Ray2_ww1_St(a) = (-140)
                    ElseIf a >= 51 And a <= 53 Then
                        bl_Ray2_ww1_St(a) = (-25)
                    ElseIf a = 54 Then
                        bl_Ray2_ww1_St(a) = (-140)
                    ElseIf a = 55 Then
                        bl_Ray2_ww1_St(a) = (-45)
                    Else
                        bl_Ray2_ww1_St(a) = (-15)
                    End If
                    bl_Ray2_ww1_Set_Active(a) = 1
                End If
            Next a
            For a = 0 To 55
                If bl_Ray2_ww1_Set_Active(a) = 1 Then
                    bl_Ray2_ww1_St(a) = bl_Ray2_ww1_St(a) + 1
                    ' When the delay runs out, the origin is taken again from the player's current
                    ' position and segments 0–19 are stacked on it, one pixel right and down.
                    If bl_Ray2_ww1_St(a) = 0 Then
                        If a = 0 Or a = 2 Or a = 4 Or a = 6 Or a = 8 Or a = 10 Or a = 12 Or a = 14 Or a = 16 Or a = 18 Or a = 20 Or a = 22 Or a = 24 Or a = 26 Or a = 28 Or a = 30 Or a = 32 Or a = 34 Or a = 36 Or a = 38 Or a = 40 Or a = 42 Or a = 44 Or a = 46 Or a = 48 Or a = 50 Or a = 52 Or a = 54 Then
                            ch_jiki1_Ray2_ww1_x(a) = (ch_Jiki1_1_Px + 10)
                            ch_jiki1_Ray2_ww1_y(a) = (ch_Jiki1_1_Py + 50)
                        End If
                        If a = 1 Or a = 3 Or a = 5 Or a = 7 Or a = 9 Or a = 11 Or a = 13 Or a = 15 Or a = 17 Or a = 19 Or a = 21 Or a = 23 Or a = 25 Or a = 27 Or a = 29 Or a = 31 Or a = 33 Or a = 35 Or a = 37 Or a = 39 Or a = 41 Or a = 43 Or a = 45 Or a = 47 Or a = 49 Or a = 51 Or a = 53 Or a = 55 Then
                            ch_jiki1_Ray2_ww1_x(a) = (ch_Jiki1_1_Px + 40)
                            ch_jiki1_Ray2_ww1_y(a) = (ch_Jiki1_1_Py + 50)
                        End If
                        For b = 0 To 19
                            sp_bl_1y_Ray2_ww1_x(a, b) = ch_jiki1_Ray2_ww1_x(a) + 1
                            sp_bl_1y_Ray2_ww1_y(a, b) = ch_jiki1_Ray2_ww1_y(a) + 1
                        Next b
                    End If
                    ' Launches segment St. Its heading is Dr + Dr2, where Dr2 = Atan2 points from
                    ' the segment to the enemy centre and Dr = π, so each segment starts facing
                    ' straight away from its target. D_Mt turns the heading into degrees for the
                    ' sprite: a target due right gives Dr2 = 0 and a rotation of 180.
                    If bl_Ray2_ww1_St(a) >= 0 And bl_Ray2_ww1_St(a) <= 20 Then
                        sp_bl_1y_Ray2_ww1_x(a, bl_Ray2_ww1_St(a)) = ch_jiki1_Ray2_ww1_x(a) + 1
                        sp_bl_1y_Ray2_ww1_y(a, bl_Ray2_ww1_St(a)) = ch_jiki1_Ray2_ww1_y(a) + 1
                        bl_Ray2_ww1_Dr(a, bl_Ray2_ww1_St(a)) = System.Math.PI
                        bl_Ray2_ww1_Dr2(a, bl_Ray2_ww1_St(a)) = System.Math.Atan2(((ch_Teki1_1_Py(a) + 15) - sp_bl_1y_Ray2_ww1_y(a, bl_Ray2_ww1_St(a))), ((ch_Teki1_1_Px(a) + 15) - sp_bl_1y_Ray2_ww1_x(a, bl_Ray2_ww1_St(a))))
                        bl_Ray2_ww1_D_Mt(a, bl_Ray2_ww1_St(a)) = ((bl_Ray2_ww1_Dr(a, bl_Ray2_ww1_St(a)) + bl_Ray2_ww1_Dr2(a, bl_Ray2_ww1_St(a))) * (180.0 / System.Math.PI))
                        sp_bl_1y_Ray2_ww1_rot(a, bl_Ray2_ww1_St(a)) = bl_Ray2_ww1_D_Mt(a, bl_Ray2_ww1_St(a))
                        bl_Ray2_ww1_dx(a, bl_Ray2_ww1_St(a)) = 0
                        bl_Ray2_ww1_dy(a, bl_Ray2_ww1_St(a)) = 0
                        bl_Ray2_ww1_D_Mv(a, bl_Ray2_ww1_St(a)) = 0
                        sp_bl_1y_Ray2_ww1_active(a, bl_Ray2_ww1_St(a)) = 1
                    End If


                End If
            Next a

            For a = 0 To 55
                For b = 0 To 19
                    ' Only segments 0–19 with active = 1 move. A value of 2 marks a segment that
                    ' hit or left the area, and it is no longer updated.
                    If sp_bl_1y_Ray2_ww1_active(a, b) = 1 Then
                        ' This is the curve phase of 21 calls, starting on the launch call. Dr
                        ' turns 0.1496 rad per call, opposite ways for odd and even enemies, while
                        ' Dr2 re-aims every call. Trace: 21 × 0.14959965… ≈ 3.1416, so Dr ends at
                        ' 2π (even) or 0 (odd), and Dr + Dr2 then points at the target.
                        If bl_Ray2_ww1_St(a) >= (0 + b) And bl_Ray2_ww1_St(a) <= (20 + b) Then

                            If a = 1 Or a = 3 Or a = 5 Or a = 7 Or a = 9 Or a = 11 Or a = 13 Or a = 15 Or a = 17 Or a = 19 Or a = 21 Or a = 23 Or a = 25 Or a = 27 Or a = 29 Or a = 31 Or a = 33 Or a = 35 Or a = 37 Or a = 39 Or a = 41 Or a = 43 Or a = 45 Or a = 47 Or a = 49 Or a = 51 Or a = 53 Or a = 55 Then
                                bl_Ray2_ww1_Dr(a, b) += -0.14959965017094254

                            End If

                            If a = 0 Or a = 2 Or a = 4 Or a = 6 Or a = 8 Or a = 10 Or a = 12 Or a = 14 Or a = 16 Or a = 18 Or a = 20 Or a = 22 Or a = 24 Or a = 26 Or a = 28 Or a = 30 Or a = 32 Or a = 34 Or a = 36 Or a = 38 Or a = 40 Or a = 42 Or a = 44 Or a = 46 Or a = 48 Or a = 50 Or a = 52 Or a = 54 Then
                                bl_Ray2_ww1_Dr(a, b) += 0.14959965017094254

                            End If
                            bl_Ray2_ww1_Dr2(a, b) = System.Math.Atan2(((ch_Teki1_1_Py(a) + 15) - sp_bl_1y_Ray2_ww1_y(a, b)), ((ch_Teki1_1_Px(a) + 15) - sp_bl_1y_Ray2_ww1_x(a, b)))
                            bl_Ray2_ww1_D_Mt(a, b) = ((bl_Ray2_ww1_Dr(a, b) + bl_Ray2_ww1_Dr2(a, b)) * (180.0 / System.Math.PI))


                            sp_bl_1y_Ray2_ww1_rot(a, b) = bl_Ray2_ww1_D_Mt(a, b)
                            ' Speed here is 10 across and 9 down per unit of direction. Both
                            ' m_Back_No branches use the same formulas. For any other m_Back_No,
                            ' dx and dy are not recomputed and keep their earlier values, which
                            ' are zero from launch.
                            If m_Back_No = 1 Or m_Back_No = 3 Or m_Back_No = 5 Or m_Back_No = 7 Then

                                bl_Ray2_ww1_dx(a, b) = 10 * System.Math.Cos(bl_Ray2_ww1_Dr(a, b) + bl_Ray2_ww1_Dr2(a, b))
                                bl_Ray2_ww1_dy(a, b) = 9 * System.Math.Sin(bl_Ray2_ww1_Dr(a, b) + bl_Ray2_ww1_Dr2(a, b))

                            End If
                            If m_Back_No = 2 Or m_Back_No = 4 Or m_Back_No = 6 Or m_Back_No = 8 Then

                                bl_Ray2_ww1_dx(a, b) = 10 * System.Math.Cos(bl_Ray2_ww1_Dr(a, b) + bl_Ray2_ww1_Dr2(a, b))
                                bl_Ray2_ww1_dy(a, b) = 9 * System.Math.Sin(bl_Ray2_ww1_Dr(a, b) + bl_Ray2_ww1_Dr2(a, b))

                            End If
                            sp_bl_1y_Ray2_ww1_x(a, b) += bl_Ray2_ww1_dx(a, b)
                            sp_bl_1y_Ray2_ww1_y(a, b) += bl_Ray2_ww1_dy(a, b)

                        End If
                        ' In the homing phase Dr no longer turns, so the heading tracks the enemy
                        ' centre each call, at speed 30.
                        If bl_Ray2_ww1_St(a) >= (21 + b) Then

                            bl_Ray2_ww1_Dr2(a, b) = System.Math.Atan2(((ch_Teki1_1_Py(a) + 15) - sp_bl_1y_Ray2_ww1_y(a, b)), ((ch_Teki1_1_Px(a) + 15) - sp_bl_1y_Ray2_ww1_x(a, b)))
                            bl_Ray2_ww1_D_Mt(a, b) = ((bl_Ray2_ww1_Dr(a, b) + bl_Ray2_ww1_Dr2(a, b)) * (180.0 / System.Math.PI))


                            sp_bl_1y_Ray2_ww1_rot(a, b) = bl_Ray2_ww1_D_Mt(a, b)
                            If m_Back_No = 1 Or m_Back_No = 3 Or m_Back_No = 5 Or m_Back_No = 7 Then

                                bl_Ray2_ww1_dx(a, b) = 30 * System.Math.Cos(bl_Ray2_ww1_Dr(a, b) + bl_Ray2_ww1_Dr2(a, b))
                                bl_Ray2_ww1_dy(a, b) = 30 * System.Math.Sin(bl_Ray2_ww1_Dr(a, b) + bl_Ray2_ww1_Dr2(a, b))

                            End If
                            If m_Back_No = 2 Or m_Back_No = 4 Or m_Back_No = 6 Or m_Back_No = 8 Then

                                bl_Ray2_ww1_dx(a, b) = 30 * System.Math.Cos(bl_Ray2_ww1_Dr(a, b) + bl_Ray2_ww1_Dr2(a, b))
                                bl_Ray2_ww1_dy(a, b) = 30 * System.Math.Sin(bl_Ray2_ww1_Dr(a, b) + bl_Ray2_ww1_Dr2(a, b))

                            End If
                            sp_bl_1y_Ray2_ww1_x(a, b) += bl_Ray2_ww1_dx(a, b)
                            sp_bl_1y_Ray2_ww1_y(a, b) += bl_Ray2_ww1_dy(a, b)


                        End If

                        ' Only segments 1–16 run the tests below; segments 0 and 17–19 are never
                        ' tested themselves.
                        If b >= 1 And b <= 16 Then
                            ' A segment within 30 pixels of the enemy's Px, Py (not its centre) is
                            ' spent: it is marked 2, its rotation is zeroed and its seven RayShot
                            ' entries are cleared. The beam ends only when segment 16 is also near
                            ' (x within ±40, y from -40 to +30); the enemy then gets BonBon = 1.
                            If sp_bl_1y_Ray2_ww1_x(a, b) > (ch_Teki1_1_Px(a) - 30) And sp_bl_1y_Ray2_ww1_x(a, b) < (ch_Teki1_1_Px(a) + 30) And sp_bl_1y_Ray2_ww1_y(a, b) > (ch_Teki1_1_Py(a) - 30) And sp_bl_1y_Ray2_ww1_y(a, b) < (ch_Teki1_1_Py(a) + 30) Then



                                sp_bl_1y_Ray2_ww1_active(a, b) = 2

                                For c = 0 To 6
                                    ch_Jiki1_1_Stb1_1_RayShot1_1_Active(a, b, c) = 0
                                Next c
                                sp_bl_1y_Ray2_ww1_rot(a, b) = 0
                                If sp_bl_1y_Ray2_ww1_x(a, 16) > (ch_Teki1_1_Px(a) - 40) And sp_bl_1y_Ray2_ww1_x(a, 16) < (ch_Teki1_1_Px(a) + 40) And sp_bl_1y_Ray2_ww1_y(a, 16) > (ch_Teki1_1_Py(a) - 40) And sp_bl_1y_Ray2_ww1_y(a, 16) < (ch_Teki1_1_Py(a) + 30) Then
                                    ch_Teki1_1_BonBon(a) = 1

                                    sp_bl_1y_Ray2_ww1_active(a, 16) = 2
                                    ' Set_Active = 2 skips the launch pass and blocks a restart.
                                    ' St = -1000 lies outside both movement ranges, so any
                                    ' segments still active stop moving.
                                    bl_Ray2_ww1_Set_Active(a) = 2
                                    bl_Ray2_ww1_St(a) = (-1000)
                                    sp_bl_1y_Ray2_ww1_rot(a, 20) = 0
                                End If
                            End If

                            ' A segment more than 800 pixels beyond the B270 × B480 area is also
                            ' spent. If segment 19 is that far out too, the beam ends the same way
                            ' but without flagging the enemy.
                            If sp_bl_1y_Ray2_ww1_x(a, b) > (B270 + 800) Or sp_bl_1y_Ray2_ww1_x(a, b) < (-800) Or sp_bl_1y_Ray2_ww1_y(a, b) > (B480 + 800) Or sp_bl_1y_Ray2_ww1_y(a, b) < (-800) Then

                                sp_bl_1y_Ray2_ww1_active(a, b) = 2
                                sp_bl_1y_Ray2_ww1_rot(a, b) = 0
                                If sp_bl_1y_Ray2_ww1_x(a, 19) > (B270 + 800) Or sp_bl_1y_Ray2_ww1_x(a, 19) < (-800) Or sp_bl_1y_Ray2_ww1_y(a, 19) > (B480 + 800) Or sp_bl_1y_Ray2_ww1_y(a, 19) < (-800) Then

                                    sp_bl_1y_Ray2_ww1_active(a, 19) = 2
                                    bl_Ray2_ww1_Set_Active(a) = 2
                                    bl_Ray2_ww1_St(a) = (-1000)
                                    sp_bl_1y_Ray2_ww1_rot(a, 20) = 0


                                End If


                            End If

                        End If
                    End If

                Next b
            Next a
        End If
    End Sub
    ''' <summary>
    ''' Resets the RayShot arrays, indexed (enemy, 0–21, 0–6), to the parking point with zero speed
    ''' and inactive. The laser's hit test clears these entries by segment index b in the middle
    ''' position.
    ''' </summary>
    Public Sub InitJiki1_1_Stb1_1_RayShot1_1()
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        For i = 0 To ch_Teki1_1_MAX
            For j = 0 To 21
                For k = 0 To 6
                    ch_Jiki1_1_Stb1_1_RayShot1_1_Px(i, j, k) = (-2550)
                    ch_Jiki1_1_Stb1_1_RayShot1_1_Py(i, j, k) = (-3550)
                    ch_Jiki1_1_Stb1_1_RayShot1_1_Dx(i, j, k) = 0
                    ch_Jiki1_1_Stb1_1_RayShot1_1_Dy(i, j, k) = 0
                    ch_Jiki1_1_Stb1_1_RayShot1_1_Active(i, j, k) = 0
                    ch_Jiki1_1_Stb1_1_RayShot1_1_Sxyct(i, j, k) = 0
                Next k
            Next j
        Next i
    End Sub
End Class
