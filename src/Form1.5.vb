' Runs the per-frame movement, collision and spawning for three kinds of player shot, all kept in
' the form's shared arrays. MoveJiki1_1Shot1_1 steers each active shot by pattern and slot and
' tests it against enemies and the M_Val point grids. On a hit it sets
' ch_Jiki1_1_Shot1_1_Stb(shot, enemy). MoveJiki1_1_Stb1_1_Shot1_1 reads that flag to burst seven
' fragments from the enemy and clears it once a fragment leaves the screen.
' InitJiki1_1_Stb1_1_Shot1_1 must park every fragment before that runs. SetJiki1_1Shot1_7 is a
' wave timer that calls PutJiki1_1Shot1_7 to arm eight slots at a time.
Partial Public Class Form1
    Inherits Form

    '共通変数
    '----------10.Jiki1_1
    '10.自機ショット（Shot1_1）

    Public ch_Jiki1_1_Shot1_7_Py_Ft As Integer
    ''' <summary>
    ''' Wave counter for SetJiki1_1Shot1_7, cycling 0 to 27 with -1 as its restart value. At the
    ''' Integer default of 0, the first call raises it to 1, so the first wave fires at 3 (slots
    ''' 8–15), not at 0.
    ''' </summary>
    Public ch_Jiki1_1_Shot1_7_Py_St As Integer
    '----------20.Teki1_1
    'Ⅰ.Teki1_1_M_Val
    '１－１．敵機

    Public Sub MoveJiki1_1Shot1_1()
        ' Each call moves every active shot one step, then tests it against every enemy and both
        ' point grids. A shot that hits can still flag further enemies in the same call, because
        ' the loops go on after Active is cleared.
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        Dim l As Integer
        For i = 0 To ch_Jiki1_1_Shot1_1_MAX
            If ch_Jiki1_1_Shot1_1_Active(i) = 1 Then
                '-----------------------------
                ch_Jiki1_1_Shot1_1_Dx(i) = 30
                ch_Jiki1_1_Shot1_1_Dy(i) = 30
                ' Dr is in radians with Sin added to Py, so 1.5π (270°) moves straight up the
                ' screen. Example: pattern 1, slot 12 gives 270° − 15° = 255°, so each step is Px
                ' += 30·cos 255° ≈ −7.8 and Py += 30·sin 255° ≈ −29.0. Slots outside the listed
                ' ranges keep the Dr they already hold.
                If ch_Jiki1_1_Shot1_1_No = 1 Then
                    If i >= 0 And i <= 9 Then ch_Jiki1_1_Shot1_1_Dr(i) = 1.5 * Math.PI
                    If i >= 10 And i <= 19 Then ch_Jiki1_1_Shot1_1_Dr(i) = 1.5 * Math.PI - (15 * Math.PI / 180)
                    If i >= 20 And i <= 29 Then ch_Jiki1_1_Shot1_1_Dr(i) = 1.5 * Math.PI + (15 * Math.PI / 180)
                End If
                If ch_Jiki1_1_Shot1_1_No = 2 Then
                    If i >= 0 And i <= 9 Then ch_Jiki1_1_Shot1_1_Dr(i) = 1.5 * Math.PI
                    If i >= 10 And i <= 19 Then ch_Jiki1_1_Shot1_1_Dr(i) = 1.5 * Math.PI - (25 * Math.PI / 180)
                    If i >= 20 And i <= 29 Then ch_Jiki1_1_Shot1_1_Dr(i) = 1.5 * Math.PI + (25 * Math.PI / 180)
                End If
                ' Pattern 3 spreads five groups of ten slots at 0°, ±10° and ±25° around straight
                ' up.
                If ch_Jiki1_1_Shot1_1_No = 3 Then
                    If i >= 0 And i <= 9 Then ch_Jiki1_1_Shot1_1_Dr(i) = 1.5 * Math.PI

                    If i >= 10 And i <= 19 Then ch_Jiki1_1_Shot1_1_Dr(i) = 1.5 * Math.PI - (10 * Math.PI / 180)
                    If i >= 20 And i <= 29 Then ch_Jiki1_1_Shot1_1_Dr(i) = 1.5 * Math.PI + (10 * Math.PI / 180)

                    If i >= 30 And i <= 39 Then ch_Jiki1_1_Shot1_1_Dr(i) = 1.5 * Math.PI - (25 * Math.PI / 180)
                    If i >= 40 And i <= 49 Then ch_Jiki1_1_Shot1_1_Dr(i) = 1.5 * Math.PI + (25 * Math.PI / 180)
                End If
                ' These angles lie near 90°, where Sin is positive, so slots 10–49 in patterns 4
                ' and 5 travel downward in a spread of ±6° and ±18°.
                If ch_Jiki1_1_Shot1_1_No = 4 Or ch_Jiki1_1_Shot1_1_No = 5 Then
                    If i >= 0 And i <= 9 Then ch_Jiki1_1_Shot1_1_Dr(i) = 1.5 * Math.PI

                    If i >= 10 And i <= 19 Then ch_Jiki1_1_Shot1_1_Dr(i) = Math.PI / 180 * 96
                    If i >= 20 And i <= 29 Then ch_Jiki1_1_Shot1_1_Dr(i) = Math.PI / 180 * 84
                    If i >= 30 And i <= 39 Then ch_Jiki1_1_Shot1_1_Dr(i) = Math.PI / 180 * 108
                    If i >= 40 And i <= 49 Then ch_Jiki1_1_Shot1_1_Dr(i) = Math.PI / 180 * 72
                End If
                ' In pattern 5, slots 50–59 turn by Drt's count: 23° on each of counts 1–6 and 1°
                ' on each of counts 7–30. At 31 they do not turn and the count resets, so one
                ' 31-call cycle turns 6·23 + 24·1 = 162°. Slots 60 and up turn the same amount the
                ' other way. No base angle is set here, so the turn starts from whatever Dr holds.
                If ch_Jiki1_1_Shot1_1_No = 5 Then
                    If i >= 50 And i <= 59 Then
                        ch_Jiki1_1_Shot1_1_Drt(i) += 1
                        If ch_Jiki1_1_Shot1_1_Drt(i) >= 1 And ch_Jiki1_1_Shot1_1_Drt(i) <= 6 Then ch_Jiki1_1_Shot1_1_Dr(i) += Math.PI / 180 * 23
                        If ch_Jiki1_1_Shot1_1_Drt(i) >= 7 And ch_Jiki1_1_Shot1_1_Drt(i) <= 30 Then ch_Jiki1_1_Shot1_1_Dr(i) += Math.PI / 180 * 1
                        If ch_Jiki1_1_Shot1_1_Drt(i) >= 31 Then ch_Jiki1_1_Shot1_1_Drt(i) = 0
                    End If
                    If i >= 60 And i <= ch_Jiki1_1_Shot1_1_MAX Then
                        ch_Jiki1_1_Shot1_1_Drt(i) += 1
                        If ch_Jiki1_1_Shot1_1_Drt(i) >= 1 And ch_Jiki1_1_Shot1_1_Drt(i) <= 6 Then ch_Jiki1_1_Shot1_1_Dr(i) -= Math.PI / 180 * 23
                        If ch_Jiki1_1_Shot1_1_Drt(i) >= 7 And ch_Jiki1_1_Shot1_1_Drt(i) <= 30 Then ch_Jiki1_1_Shot1_1_Dr(i) -= Math.PI / 180 * 1
                        If ch_Jiki1_1_Shot1_1_Drt(i) >= 31 Then ch_Jiki1_1_Shot1_1_Drt(i) = 0
                    End If


                End If

                ' Position advances by speed times cos/sin of Dr; at 270° the x change is zero and
                ' y drops by 30.
                ch_Jiki1_1_Shot1_1_Px(i) += ch_Jiki1_1_Shot1_1_Dx(i) * Math.Cos(ch_Jiki1_1_Shot1_1_Dr(i))
                ch_Jiki1_1_Shot1_1_Py(i) += ch_Jiki1_1_Shot1_1_Dy(i) * Math.Sin(ch_Jiki1_1_Shot1_1_Dr(i))
                ' Beyond a 100-pixel margin around the WG1366 × HG768 area the shot is parked at
                ' −5550 and freed. The rest of this body still runs, using the parked position.
                If ch_Jiki1_1_Shot1_1_Px(i) <= -100 Or ch_Jiki1_1_Shot1_1_Px(i) >= WG1366 + 100 Or ch_Jiki1_1_Shot1_1_Py(i) <= -100 Or ch_Jiki1_1_Shot1_1_Py(i) >= HG768 + 100 Then
                    ch_Jiki1_1_Shot1_1_Px(i) = -5550
                    ch_Jiki1_1_Shot1_1_Py(i) = -5550
                    ch_Jiki1_1_Shot1_1_Active(i) = 0
                End If

                ' Each hit test is a box overlap: the shot's 30×30 box against an enemy box 30
                ' wide and 60 tall, both anchored at top-left. A test counts only once the enemy's
                ' Py has reached the band's threshold. Enemies 0–53 need Py ≥ 190, and their
                ' destruction flag is set only while m_Laser_On is 0.
                For j = 0 To ch_Teki1_1_MAX
                    If j >= 0 And j <= 53 Then
                        If ch_Teki1_1_Py(j) >= 190 And
                            ch_Jiki1_1_Shot1_1_Px(i) + 30 >= ch_Teki1_1_Px(j) And ch_Jiki1_1_Shot1_1_Px(i) <= ch_Teki1_1_Px(j) + 30 And
                            ch_Jiki1_1_Shot1_1_Py(i) + 30 >= ch_Teki1_1_Py(j) And ch_Jiki1_1_Shot1_1_Py(i) <= ch_Teki1_1_Py(j) + 60 Then
                            ' A hit frees the shot but does not park it, and sets the fragment
                            ' flag for this shot/enemy pair.
                            If m_Laser_On = 0 Then ch_Teki1_1_BonBon(j) = 1
                            ch_Jiki1_1_Shot1_1_Active(i) = 0
                            'Jiki1_1_Shot1_1に対応したJiki1_1_Stb1_1_Shot1_1への転送
                            ch_Jiki1_1_Shot1_1_Stb(i, j) = 1
                        End If
                    End If
                    ' Enemy 54 becomes hittable from Py 160. It is marked destroyed only when
                    ' m_Laser_On is 0 and m_GameTime has reached 3200; before that a hit still
                    ' absorbs the shot and starts fragments.
                    If j = 54 Then
                        If ch_Teki1_1_Py(j) >= 160 And
                            ch_Jiki1_1_Shot1_1_Px(i) + 30 >= ch_Teki1_1_Px(j) And ch_Jiki1_1_Shot1_1_Px(i) <= ch_Teki1_1_Px(j) + 30 And
                            ch_Jiki1_1_Shot1_1_Py(i) + 30 >= ch_Teki1_1_Py(j) And ch_Jiki1_1_Shot1_1_Py(i) <= ch_Teki1_1_Py(j) + 60 Then
                            If m_Laser_On = 0 Then
                                If m_GameTime >= 3200 Then
                                    ch_Teki1_1_BonBon(j) = 1
                                End If
                            End If
                            ch_Jiki1_1_Shot1_1_Active(i) = 0
                            'Jiki1_1_Shot1_1に対応したJiki1_1_Stb1_1_Shot1_1への転送
                            ch_Jiki1_1_Shot1_1_Stb(i, j) = 1
                        End If
                    End If
                    ' Enemy 55 is hittable only from Py 360.
                    If j = 55 Then
                        If ch_Teki1_1_Py(j) >= 360 And
                            ch_Jiki1_1_Shot1_1_Px(i) + 30 >= ch_Teki1_1_Px(j) And ch_Jiki1_1_Shot1_1_Px(i) <= ch_Teki1_1_Px(j) + 30 And
                            ch_Jiki1_1_Shot1_1_Py(i) + 30 >= ch_Teki1_1_Py(j) And ch_Jiki1_1_Shot1_1_Py(i) <= ch_Teki1_1_Py(j) + 60 Then
                            If m_Laser_On = 0 Then ch_Teki1_1_BonBon(j) = 1
                            ch_Jiki1_1_Shot1_1_Active(i) = 0
                            'Jiki1_1_Shot1_1に対応したJiki1_1_Stb1_1_Shot1_1への転送
                            ch_Jiki1_1_Shot1_1_Stb(i, j) = 1
                        End If
                    End If
                    ' Enemies from 56 on are marked destroyed whatever m_Laser_On holds.
                    If j >= 56 And j <= ch_Teki1_1_MAX Then
                        If ch_Teki1_1_Py(j) >= 190 And
                            ch_Jiki1_1_Shot1_1_Px(i) + 30 >= ch_Teki1_1_Px(j) And ch_Jiki1_1_Shot1_1_Px(i) <= ch_Teki1_1_Px(j) + 30 And
                            ch_Jiki1_1_Shot1_1_Py(i) + 30 >= ch_Teki1_1_Py(j) And ch_Jiki1_1_Shot1_1_Py(i) <= ch_Teki1_1_Py(j) + 60 Then
                            ch_Teki1_1_BonBon(j) = 1
                            ch_Jiki1_1_Shot1_1_Active(i) = 0
                            'Jiki1_1_Shot1_1に対応したJiki1_1_Stb1_1_Shot1_1への転送
                            ch_Jiki1_1_Shot1_1_Stb(i, j) = 1
                        End If
                    End If

                    '可変変身
                    If j >= 0 And j <= ch_Teki1_1_MAX Then
                        ' At or above Py 190 an overlap only sets the fragment flag; the shot
                        ' stays active and nothing is destroyed. At exactly 190 the band tests
                        ' above also match, so both flags are set.
                        If ch_Teki1_1_Py(j) <= 190 And
                        ch_Jiki1_1_Shot1_1_Px(i) + 30 >= ch_Teki1_1_Px(j) And ch_Jiki1_1_Shot1_1_Px(i) <= ch_Teki1_1_Px(j) + 30 And
                        ch_Jiki1_1_Shot1_1_Py(i) + 30 >= ch_Teki1_1_Py(j) And ch_Jiki1_1_Shot1_1_Py(i) <= ch_Teki1_1_Py(j) + 60 Then
                            'Jiki1_1_Shot1_1に対応したJiki1_1_Stb1_1_Shot1_1への転送
                            ch_Jiki1_1_Shot1_1_Stb(i, j) = 1
                        End If
                    End If
                Next

                ' Each enemy carries 17 points in each of two grids. A point is hit when it sits
                ' at or below B480 − 500 and overlaps the shot: a box from x − 10 to x + 30 and
                ' from y to y + 40. Grid hits only set that point's bonbon flag and never free the
                ' shot.
                For k = 0 To ch_Teki1_1_MAX
                    For l = 0 To 16
                        'AreLine
                        If ch_Teki1_1_M_Val1_1_0_y(k, l) >= B480 - 500 And
                        ch_Jiki1_1_Shot1_1_Px(i) + 30 >= ch_Teki1_1_M_Val1_1_0_x(k, l) - 10 And ch_Jiki1_1_Shot1_1_Px(i) <= ch_Teki1_1_M_Val1_1_0_x(k, l) + 30 And
                        ch_Jiki1_1_Shot1_1_Py(i) + 30 >= ch_Teki1_1_M_Val1_1_0_y(k, l) And ch_Jiki1_1_Shot1_1_Py(i) <= ch_Teki1_1_M_Val1_1_0_y(k, l) + 40 Then
                            ch_Teki1_1_M_Val1_1_0_bonbon(k, l) = 1
                        End If
                    Next
                Next

                For k = 0 To ch_Teki1_1_MAX
                    For l = 0 To 16
                        'AreLine
                        If ch_Teki1_1_M_Val1_1_1_y(k, l) >= B480 - 500 And
                        ch_Jiki1_1_Shot1_1_Px(i) + 30 >= ch_Teki1_1_M_Val1_1_1_x(k, l) - 10 And ch_Jiki1_1_Shot1_1_Px(i) <= ch_Teki1_1_M_Val1_1_1_x(k, l) + 30 And
                        ch_Jiki1_1_Shot1_1_Py(i) + 30 >= ch_Teki1_1_M_Val1_1_1_y(k, l) And ch_Jiki1_1_Shot1_1_Py(i) <= ch_Teki1_1_M_Val1_1_1_y(k, l) + 40 Then
                            ch_Teki1_1_M_Val1_1_1_bonbon(k, l) = 1
                        End If
                    Next
                Next

                '-----------------------------
            End If
        Next


    End Sub

    ''' <summary>
    ''' Parks every fragment slot (enemy × shot × 7) at −2550, −3550, inactive and still. All three
    ''' array dimensions must cover these loop bounds, and this must run before
    ''' MoveJiki1_1_Stb1_1_Shot1_1 first reads Active.
    ''' </summary>
    Public Sub InitJiki1_1_Stb1_1_Shot1_1()
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer

        For i = 0 To ch_Teki1_1_MAX
            For j = 0 To ch_Jiki1_1_Shot1_1_MAX
                For k = 0 To 6
                    ch_Jiki1_1_Stb1_1_Shot1_1_Px(i, j, k) = -2550
                    ch_Jiki1_1_Stb1_1_Shot1_1_Py(i, j, k) = -3550
                    ch_Jiki1_1_Stb1_1_Shot1_1_Dx(i, j, k) = 0
                    ch_Jiki1_1_Stb1_1_Shot1_1_Dy(i, j, k) = 0
                    ch_Jiki1_1_Stb1_1_Shot1_1_Active(i, j, k) = 0
                    ch_Jiki1_1_Stb1_1_Shot1_1_Sxyct(i, j, k) = 0
                Next
            Next
        Next
    End Sub

    Public Sub MoveJiki1_1_Stb1_1_Shot1_1()
        ' A fresh Random is built on each call and shared by every fragment spawned in that call.
        Dim rndA As New Random()
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer

        For i = 0 To ch_Teki1_1_MAX
            For j = 0 To ch_Jiki1_1_Shot1_1_MAX
                For k = 0 To 6
                    ' The flag array is indexed (shot, enemy), the reverse of this loop's (enemy,
                    ' shot). When the flag is set, every inactive fragment of the pair spawns in
                    ' the same call.
                    If ch_Jiki1_1_Stb1_1_Shot1_1_Active(i, j, k) = 0 And
                     ch_Jiki1_1_Shot1_1_Stb(j, i) = 1 Then

                        ' Fragments start 15 pixels into the enemy's box, at the centre of a
                        ' 30-pixel square.
                        ch_Jiki1_1_Stb1_1_Shot1_1_Px(i, j, k) = ch_Teki1_1_Px(i) + 15
                        ch_Jiki1_1_Stb1_1_Shot1_1_Py(i, j, k) = ch_Teki1_1_Py(i) + 15

                        ' Next(20) returns 0–19, so each axis speed lies in −23..15, leaning
                        ' toward up and left. Example: 12 − 5 − 4 = 3.
                        ch_Jiki1_1_Stb1_1_Shot1_1_Dx(i, j, k) = rndA.Next(20) - rndA.Next(20) - 4
                        ch_Jiki1_1_Stb1_1_Shot1_1_Dy(i, j, k) = rndA.Next(20) - rndA.Next(20) - 4
                        ch_Jiki1_1_Stb1_1_Shot1_1_Active(i, j, k) = 1
                        ch_Jiki1_1_Stb1_1_Shot1_1_Sxyct(i, j, k) = 0
                    End If

                    ' A fragment spawned this call also moves this call.
                    If ch_Jiki1_1_Stb1_1_Shot1_1_Active(i, j, k) = 1 Then
                        ch_Jiki1_1_Stb1_1_Shot1_1_Px(i, j, k) += ch_Jiki1_1_Stb1_1_Shot1_1_Dx(i, j, k)
                        ch_Jiki1_1_Stb1_1_Shot1_1_Py(i, j, k) += ch_Jiki1_1_Stb1_1_Shot1_1_Dy(i, j, k)
                        If ch_Jiki1_1_Stb1_1_Shot1_1_Dx(i, j, k) = 0 Then ch_Jiki1_1_Stb1_1_Shot1_1_Dx(i, j, k) = 0
                        ' A zero vertical speed is replaced by −20 for later steps, so a fragment
                        ' never stays on one row; the move above has already used the zero.
                        If ch_Jiki1_1_Stb1_1_Shot1_1_Dy(i, j, k) = 0 Then ch_Jiki1_1_Stb1_1_Shot1_1_Dy(i, j, k) = -20

                        ' The first fragment to leave clears the pair's flag. Fragments that leave
                        ' later simply go inactive and do not respawn until a new hit sets the
                        ' flag again.
                        If ch_Jiki1_1_Stb1_1_Shot1_1_Px(i, j, k) <= -100 Or
                           ch_Jiki1_1_Stb1_1_Shot1_1_Px(i, j, k) >= WG1366 + 100 Or
                           ch_Jiki1_1_Stb1_1_Shot1_1_Py(i, j, k) <= -100 Or
                           ch_Jiki1_1_Stb1_1_Shot1_1_Py(i, j, k) >= HG768 + 100 Then
                            ch_Jiki1_1_Stb1_1_Shot1_1_Px(i, j, k) = -2550
                            ch_Jiki1_1_Stb1_1_Shot1_1_Py(i, j, k) = -3550
                            'Jiki1_1_Shot1_1に対応したJiki1_1_Stb1_1_Shot1_1への転送
                            ch_Jiki1_1_Shot1_1_Stb(j, i) = 0
                            '比較のため表示オフへ
                            ch_Jiki1_1_Stb1_1_Shot1_1_Active(i, j, k) = 0
                        End If
                    End If
                Next
            Next
        Next
    End Sub

    ''' <summary>
    ''' Arms slot m_Suu only if it is inactive, so a wave never restarts a shot still in flight. The
    ''' shot starts at the player's position offset by (10, 15) with zero speed and a zero turn
    ''' counter.
    ''' </summary>
    Public Sub PutJiki1_1Shot1_7(m_Suu As Integer)
        If ch_Jiki1_1_Shot1_7_Active(m_Suu) = 0 Then
            ch_Jiki1_1_Shot1_7_Px(m_Suu) = ch_Jiki1_1_Px + 10
            ch_Jiki1_1_Shot1_7_Py(m_Suu) = ch_Jiki1_1_Py + 15
            ch_Jiki1_1_Shot1_7_Dx(m_Suu) = 0
            ch_Jiki1_1_Shot1_7_Dy(m_Suu) = 0
            ch_Jiki1_1_Shot1_7_Drt(m_Suu) = 0
            ' Pattern 1 takes the slot's place in its group of eight times 45°, plus 10° for each
            ' earlier group. Example: slot 19 is in group 2 at place 3, giving 135° + 20° = 155°.
            ' Each wave is a full eight-way ring turned 10° past the one before.
            If ch_Jiki1_1_Shot1_7_No = 1 Then
                '方向制御
                If (m_Suu >= 0 And m_Suu <= 7) Then ch_Jiki1_1_Shot1_7_Dr(m_Suu) = (45 * (m_Suu - 0)) * Math.PI / 180
                If (m_Suu >= 8 And m_Suu <= 15) Then ch_Jiki1_1_Shot1_7_Dr(m_Suu) = (45 * (m_Suu - 8)) * Math.PI / 180 + (10 * Math.PI / 180)
                If (m_Suu >= 16 And m_Suu <= 23) Then ch_Jiki1_1_Shot1_7_Dr(m_Suu) = (45 * (m_Suu - 16)) * Math.PI / 180 + (20 * Math.PI / 180)
                If (m_Suu >= 24 And m_Suu <= 31) Then ch_Jiki1_1_Shot1_7_Dr(m_Suu) = (45 * (m_Suu - 24)) * Math.PI / 180 + (30 * Math.PI / 180)
                If (m_Suu >= 32 And m_Suu <= 39) Then ch_Jiki1_1_Shot1_7_Dr(m_Suu) = (45 * (m_Suu - 32)) * Math.PI / 180 + (40 * Math.PI / 180)
                If (m_Suu >= 40 And m_Suu <= 47) Then ch_Jiki1_1_Shot1_7_Dr(m_Suu) = (45 * (m_Suu - 40)) * Math.PI / 180 + (50 * Math.PI / 180)
                If (m_Suu >= 48 And m_Suu <= 55) Then ch_Jiki1_1_Shot1_7_Dr(m_Suu) = (45 * (m_Suu - 48)) * Math.PI / 180 + (60 * Math.PI / 180)
                If (m_Suu >= 56 And m_Suu <= 63) Then ch_Jiki1_1_Shot1_7_Dr(m_Suu) = (45 * (m_Suu - 56)) * Math.PI / 180 + (70 * Math.PI / 180)
                If (m_Suu >= 64 And m_Suu <= 71) Then ch_Jiki1_1_Shot1_7_Dr(m_Suu) = (45 * (m_Suu - 64)) * Math.PI / 180 + (80 * Math.PI / 180)
                If (m_Suu >= 72 And m_Suu <= ch_Jiki1_1_Shot1_7_MAX) Then ch_Jiki1_1_Shot1_7_Dr(m_Suu) = (45 * (m_Suu - 72)) * Math.PI / 180 + (90 * Math.PI / 180)
            End If

            ' Stf and Acnt are reset here, then Active is set, so the slot is fully prepared
            ' before it can be moved.
            ch_Jiki1_1_Shot1_7_Stf(m_Suu) = 1
            ch_Jiki1_1_Shot1_7_Acnt(m_Suu) = 0
            ch_Jiki1_1_Shot1_7_Active(m_Suu) = 1
        End If
    End Sub

    Public Sub SetJiki1_1Shot1_7()
        If ch_Jiki1_1_Shot1_7_Py_Ft = 1 Then
            ' The counter is raised before the checks, so the waves at 0, 3, ..., 27 repeat every
            ' 28 calls. Shots 0–7 fire when the count enters at -1, which the reset leaves it at.
            ch_Jiki1_1_Shot1_7_Py_St += 1
            ' Each wave passes eight consecutive slots, from 0–7 at count 0 up to 72–79 at count
            ' 27. Slots still active from the previous cycle are skipped by PutJiki1_1Shot1_7.
            If ch_Jiki1_1_Shot1_7_Py_St = 0 Then
                PutJiki1_1Shot1_7(0)
                PutJiki1_1Shot1_7(1)
                PutJiki1_1Shot1_7(2)
                PutJiki1_1Shot1_7(3)
                PutJiki1_1Shot1_7(4)
                PutJiki1_1Shot1_7(5)
                PutJiki1_1Shot1_7(6)
                PutJiki1_1Shot1_7(7)
            End If
            If ch_Jiki1_1_Shot1_7_Py_St = 3 Then
                PutJiki1_1Shot1_7(8)
                PutJiki1_1Shot1_7(9)
                PutJiki1_1Shot1_7(10)
                PutJiki1_1Shot1_7(11)
                PutJiki1_1Shot1_7(12)
                PutJiki1_1Shot1_7(13)
                PutJiki1_1Shot1_7(14)
                PutJiki1_1Shot1_7(15)
            End If
            If ch_Jiki1_1_Shot1_7_Py_St = 6 Then
                PutJiki1_1Shot1_7(16)
                PutJiki1_1Shot1_7(17)
                PutJiki1_1Shot1_7(18)
                PutJiki1_1Shot1_7(19)
                PutJiki1_1Shot1_7(20)
                PutJiki1_1Shot1_7(21)
                PutJiki1_1Shot1_7(22)
                PutJiki1_1Shot1_7(23)
            End If
            If ch_Jiki1_1_Shot1_7_Py_St = 9 Then
                PutJiki1_1Shot1_7(24)
                PutJiki1_1Shot1_7(25)
                PutJiki1_1Shot1_7(26)
                PutJiki1_1Shot1_7(27)
                PutJiki1_1Shot1_7(28)
                PutJiki1_1Shot1_7(29)
                PutJiki1_1Shot1_7(30)
                PutJiki1_1Shot1_7(31)
            End If
            If ch_Jiki1_1_Shot1_7_Py_St = 12 Then
                PutJiki1_1Shot1_7(32)
                PutJiki1_1Shot1_7(33)
                PutJiki1_1Shot1_7(34)
                PutJiki1_1Shot1_7(35)
                PutJiki1_1Shot1_7(36)
                PutJiki1_1Shot1_7(37)
                PutJiki1_1Shot1_7(38)
                PutJiki1_1Shot1_7(39)
            End If
            If ch_Jiki1_1_Shot1_7_Py_St = 15 Then
                PutJiki1_1Shot1_7(40)
                PutJiki1_1Shot1_7(41)
                PutJiki1_1Shot1_7(42)
                PutJiki1_1Shot1_7(43)
                PutJiki1_1Shot1_7(44)
                PutJiki1_1Shot1_7(45)
                PutJiki1_1Shot1_7(46)
                PutJiki1_1Shot1_7(47)
            End If
            If ch_Jiki1_1_Shot1_7_Py_St = 18 Then
                PutJiki1_1Shot1_7(48)
                PutJiki1_1Shot1_7(49)
                PutJiki1_1Shot1_7(50)
                PutJiki1_1Shot1_7(51)
                PutJiki1_1Shot1_7(52)
                PutJiki1_1Shot1_7(53)
                PutJiki1_1Shot1_7(54)
                PutJiki1_1Shot1_7(55)
            End If
            If ch_Jiki1_1_Shot1_7_Py_St = 21 Then
                PutJiki1_1Shot1_7(56)
                PutJiki1_1Shot1_7(57)
                PutJiki1_1Shot1_7(58)
                PutJiki1_1Shot1_7(59)
                PutJiki1_1Shot1_7(60)
                PutJiki1_1Shot1_7(61)
                PutJiki1_1Shot1_7(62)
                PutJiki1_1Shot1_7(63)
            End If
            If ch_Jiki1_1_Shot1_7_Py_St = 24 Then
                PutJiki1_1Shot1_7(64)
                PutJiki1_1Shot1_7(65)
                PutJiki1_1Shot1_7(66)
                PutJiki1_1Shot1_7(67)
                PutJiki1_1Shot1_7(68)
                PutJiki1_1Shot1_7(69)
                PutJiki1_1Shot1_7(70)
                PutJiki1_1Shot1_7(71)
            End If
            If ch_Jiki1_1_Shot1_7_Py_St = 27 Then
                PutJiki1_1Shot1_7(72)
                PutJiki1_1Shot1_7(73)
                PutJiki1_1Shot1_7(74)
                PutJiki1_1Shot1_7(75)
                PutJiki1_1Shot1_7(76)
                PutJiki1_1Shot1_7(77)
                PutJiki1_1Shot1_7(78)
                PutJiki1_1Shot1_7(79)
            End If
            ' Setting −1 after count 27 makes the next call's increment land on 0, so that wave's
            ' slots 72–79 fire before the restart.
            If ch_Jiki1_1_Shot1_7_Py_St >= 27 Then ch_Jiki1_1_Shot1_7_Py_St = -1
        End If
    End Sub
End Class
