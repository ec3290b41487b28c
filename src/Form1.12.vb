' Spawns, moves and hit-tests enemy bullet patterns, with each pattern kept in its own family of
' two-dimensional arrays indexed by enemy (Kazu0) and bullet slot (Kazu1). Each family follows the
' same cycle: a Set routine is called per enemy and advances that enemy's counter, a Put routine
' fills an inactive slot with a start point, speed and heading when the counter reaches a wave
' value, and a Move routine steps every active slot of every enemy and parks any bullet that
' leaves the screen. The V8 family fires narrowing fans of 36 bullets, and the two V36 families
' fire two full 36-bullet rings from points mirrored left and right of the enemy. The Init
' routines reset all slots and counters and must run before the Set routines, which rely on
' counters starting at zero. All families share the player position (ch_Jiki1_1_Px/Py) for aiming
' and hit tests, and the enemy origins ch_Teki1_1_Px/Py.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Launches one bullet of the fan pattern. It does nothing while the slot is active, so a
    ''' bullet still in flight from an earlier wave is never restarted.
    ''' </summary>
    Public Sub PutTeki1_1_V8_1_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        If (ch_Teki1_1_V8_1_Val0_0_0_active(Kazu0, Kazu1) = 0) Then
            ' A start point is only written on background 2, which is also the only background on
            ' which SetTeki1_1_V8_1_Val0_0_0 calls this. Enemy 54 fires from 130 px below its Py
            ' and every other enemy from 30 px below, both 10 px right of its Px.
            If (Kazu0 = 54) Then
                If (m_Back_No = 2) Then
                    ch_Teki1_1_V8_1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 10
                    ch_Teki1_1_V8_1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 10 + 120
                End If
            Else
                If (m_Back_No = 2) Then
                    ch_Teki1_1_V8_1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 10
                    ch_Teki1_1_V8_1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 10 + 20
                End If
            End If
            ' Speed in pixels per step on each axis; MoveTeki1_1_V8_1_Val0_0_0 multiplies these by
            ' cos and sin of dr.
            If (Kazu1 >= 0 And Kazu1 <= 35) Then
                ch_Teki1_1_V8_1_Val0_0_0_dx(Kazu0, Kazu1) = 12
                ch_Teki1_1_V8_1_Val0_0_0_dy(Kazu0, Kazu1) = 12
            End If
            ' Fixed case: the fan is centred on pi/2, which points straight down because screen y
            ' grows downward. For example, Kazu1 = 3 gives 30° - 35° + 90° = 85°.
            If (Kazu0 = 56 And (m_Back_No = 5 Or m_Back_No = 6)) Then
                If (Kazu1 >= 0 And Kazu1 <= 7) Then
                    ch_Teki1_1_V8_1_Val0_0_0_dr(Kazu0, Kazu1) = ((10 * (Kazu1 - 0)) * Math.PI / 180 + (-0.6108652381980153) + 1.5707963267948966)
                End If
                If (Kazu1 >= 8 And Kazu1 <= 14) Then
                    ch_Teki1_1_V8_1_Val0_0_0_dr(Kazu0, Kazu1) = ((10 * (Kazu1 - 8)) * Math.PI / 180 + (-0.5235987755982988) + 1.5707963267948966)
                End If
                If (Kazu1 >= 15 And Kazu1 <= 20) Then
                    ch_Teki1_1_V8_1_Val0_0_0_dr(Kazu0, Kazu1) = ((10 * (Kazu1 - 15)) * Math.PI / 180 + (-0.4363323129985824) + 1.5707963267948966)
                End If
                If (Kazu1 >= 21 And Kazu1 <= 25) Then
                    ch_Teki1_1_V8_1_Val0_0_0_dr(Kazu0, Kazu1) = ((10 * (Kazu1 - 21)) * Math.PI / 180 + (-0.3490658503988659) + 1.5707963267948966)
                End If
                If (Kazu1 >= 26 And Kazu1 <= 29) Then
                    ch_Teki1_1_V8_1_Val0_0_0_dr(Kazu0, Kazu1) = ((10 * (Kazu1 - 26)) * Math.PI / 180 + (-0.2617993877991494) + 1.5707963267948966)
                End If
                If (Kazu1 >= 30 And Kazu1 <= 32) Then
                    ch_Teki1_1_V8_1_Val0_0_0_dr(Kazu0, Kazu1) = ((10 * (Kazu1 - 30)) * Math.PI / 180 + (-0.17453292519943295) + 1.5707963267948966)
                End If
                If (Kazu1 >= 33 And Kazu1 <= 34) Then
                    ch_Teki1_1_V8_1_Val0_0_0_dr(Kazu0, Kazu1) = ((10 * (Kazu1 - 33)) * Math.PI / 180 + (-0.08726646259971647) + 1.5707963267948966)
                End If
                If (Kazu1 >= 35) Then
                    ch_Teki1_1_V8_1_Val0_0_0_dr(Kazu0, Kazu1) = ((10 * (Kazu1 - 35)) * Math.PI / 180 + (-0.0) + 1.5707963267948966)
                End If
            Else
                ' Aimed case: Atan2 of bullet centre (x+5, y+5) minus player target (Px+25, Py+30)
                ' points away from the player, and adding pi turns it toward the player. x and y
                ' must already be set above, because Atan2 reads them. Slots not repositioned keep
                ' their old coordinates.
                If (Kazu1 >= 0 And Kazu1 <= 7) Then
                    ' Slots 0-7 add 0°..70° to a -35° offset (0.6108... rad = 35°), giving a fan
                    ' of 8 bullets from -35° to +35° around the aim.
                    ch_Teki1_1_V8_1_Val0_0_0_dr(Kazu0, Kazu1) = ((10 * (Kazu1 - 0)) * Math.PI / 180 + (-0.6108652381980153) + Math.PI + Math.Atan2((ch_Teki1_1_V8_1_Val0_0_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30), (ch_Teki1_1_V8_1_Val0_0_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 25)))
                End If
                ' Slots 8-14 form a 7-bullet fan from -30° to +30°. Each later group has one
                ' bullet fewer and 5° less on each side: 6 over ±25°, 5 over ±20°, 4 over ±15°, 3
                ' over ±10°, and 2 over ±5°.
                If (Kazu1 >= 8 And Kazu1 <= 14) Then
                    ch_Teki1_1_V8_1_Val0_0_0_dr(Kazu0, Kazu1) = ((10 * (Kazu1 - 8)) * Math.PI / 180 + (-0.5235987755982988) + Math.PI + Math.Atan2((ch_Teki1_1_V8_1_Val0_0_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30), (ch_Teki1_1_V8_1_Val0_0_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 25)))
                End If
                If (Kazu1 >= 15 And Kazu1 <= 20) Then
                    ch_Teki1_1_V8_1_Val0_0_0_dr(Kazu0, Kazu1) = ((10 * (Kazu1 - 15)) * Math.PI / 180 + (-0.4363323129985824) + Math.PI + Math.Atan2((ch_Teki1_1_V8_1_Val0_0_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30), (ch_Teki1_1_V8_1_Val0_0_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 25)))
                End If
                If (Kazu1 >= 21 And Kazu1 <= 25) Then
                    ch_Teki1_1_V8_1_Val0_0_0_dr(Kazu0, Kazu1) = ((10 * (Kazu1 - 21)) * Math.PI / 180 + (-0.3490658503988659) + Math.PI + Math.Atan2((ch_Teki1_1_V8_1_Val0_0_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30), (ch_Teki1_1_V8_1_Val0_0_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 25)))
                End If
                If (Kazu1 >= 26 And Kazu1 <= 29) Then
                    ch_Teki1_1_V8_1_Val0_0_0_dr(Kazu0, Kazu1) = ((10 * (Kazu1 - 26)) * Math.PI / 180 + (-0.2617993877991494) + Math.PI + Math.Atan2((ch_Teki1_1_V8_1_Val0_0_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30), (ch_Teki1_1_V8_1_Val0_0_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 25)))
                End If
                If (Kazu1 >= 30 And Kazu1 <= 32) Then
                    ch_Teki1_1_V8_1_Val0_0_0_dr(Kazu0, Kazu1) = ((10 * (Kazu1 - 30)) * Math.PI / 180 + (-0.17453292519943295) + Math.PI + Math.Atan2((ch_Teki1_1_V8_1_Val0_0_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30), (ch_Teki1_1_V8_1_Val0_0_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 25)))
                End If
                If (Kazu1 >= 33 And Kazu1 <= 34) Then
                    ch_Teki1_1_V8_1_Val0_0_0_dr(Kazu0, Kazu1) = ((10 * (Kazu1 - 33)) * Math.PI / 180 + (-0.08726646259971647) + Math.PI + Math.Atan2((ch_Teki1_1_V8_1_Val0_0_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30), (ch_Teki1_1_V8_1_Val0_0_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 25)))
                End If
                ' Slot 35 is the single bullet of the last wave, aimed straight at the player.
                If (Kazu1 >= 35) Then
                    ch_Teki1_1_V8_1_Val0_0_0_dr(Kazu0, Kazu1) = ((10 * (Kazu1 - 35)) * Math.PI / 180 + (-0.0) + Math.PI + Math.Atan2((ch_Teki1_1_V8_1_Val0_0_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30), (ch_Teki1_1_V8_1_Val0_0_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 25)))
                End If
            End If
            ' Per-bullet counters and flags are cleared before the slot is marked active, so Move
            ' sees a fully initialised bullet.
            ch_Teki1_1_V8_1_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V8_1_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V8_1_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_V8_1_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V8_1_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub

    ''' <summary>
    ''' Drives the fan pattern for one enemy, and only on background 2. Each call adds 1 to the
    ''' enemy's counter. At counts 4, 8, 12, 16, 20, 24, 28 and 32 it releases slot groups of 8, 7,
    ''' 6, 5, 4, 3, 2 and 1 bullets, 36 in all, with each fan narrower than the one before.
    ''' </summary>
    Public Sub SetTeki1_1_V8_1_Val0_0_0(ByVal Kazu0 As Integer)

        If (m_Back_No = 2) Then
            ch_Teki1_1_V8_1_Val0_0_0_cnt(Kazu0) += 1
            If (m_Back_No >= 2) Then
                If (ch_Teki1_1_V8_1_Val0_0_0_cnt(Kazu0) = 4) Then
                    Call PutTeki1_1_V8_1_Val0_0_0(Kazu0, 0)
                    Call PutTeki1_1_V8_1_Val0_0_0(Kazu0, 1)
                    Call PutTeki1_1_V8_1_Val0_0_0(Kazu0, 2)
                    Call PutTeki1_1_V8_1_Val0_0_0(Kazu0, 3)
                    Call PutTeki1_1_V8_1_Val0_0_0(Kazu0, 4)
                    Call PutTeki1_1_V8_1_Val0_0_0(Kazu0, 5)
                    Call PutTeki1_1_V8_1_Val0_0_0(Kazu0, 6)
                    Call PutTeki1_1_V8_1_Val0_0_0(Kazu0, 7)
                End If
            End If
            If (m_Back_No >= 2) Then
                If (ch_Teki1_1_V8_1_Val0_0_0_cnt(Kazu0) = 8) Then
                    Call PutTeki1_1_V8_1_Val0_0_0(Kazu0, 8)
                    Call PutTeki1_1_V8_1_Val0_0_0(Kazu0, 9)
                    Call PutTeki1_1_V8_1_Val0_0_0(Kazu0, 10)
                    Call PutTeki1_1_V8_1_Val0_0_0(Kazu0, 11)
                    Call PutTeki1_1_V8_1_Val0_0_0(Kazu0, 12)
                    Call PutTeki1_1_V8_1_Val0_0_0(Kazu0, 13)
                    Call PutTeki1_1_V8_1_Val0_0_0(Kazu0, 14)
                End If
            End If
            If (m_Back_No >= 2) Then
                If (ch_Teki1_1_V8_1_Val0_0_0_cnt(Kazu0) = 12) Then
                    Call PutTeki1_1_V8_1_Val0_0_0(Kazu0, 15)
                    Call PutTeki1_1_V8_1_Val0_0_0(Kazu0, 16)
                    Call PutTeki1_1_V8_1_Val0_0_0(Kazu0, 17)
                    Call PutTeki1_1_V8_1_Val0_0_0(Kazu0, 18)
                    Call PutTeki1_1_V8_1_Val0_0_0(Kazu0, 19)
                    Call PutTeki1_1_V8_1_Val0_0_0(Kazu0, 20)
                End If
            End If
            If (m_Back_No >= 2) Then
                If (ch_Teki1_1_V8_1_Val0_0_0_cnt(Kazu0) = 16) Then
                    Call PutTeki1_1_V8_1_Val0_0_0(Kazu0, 21)
                    Call PutTeki1_1_V8_1_Val0_0_0(Kazu0, 22)
                    Call PutTeki1_1_V8_1_Val0_0_0(Kazu0, 23)
                    Call PutTeki1_1_V8_1_Val0_0_0(Kazu0, 24)
                    Call PutTeki1_1_V8_1_Val0_0_0(Kazu0, 25)
                End If
            End If
            If (m_Back_No >= 2) Then
                If (ch_Teki1_1_V8_1_Val0_0_0_cnt(Kazu0) = 20) Then
                    Call PutTeki1_1_V8_1_Val0_0_0(Kazu0, 26)
                    Call PutTeki1_1_V8_1_Val0_0_0(Kazu0, 27)
                    Call PutTeki1_1_V8_1_Val0_0_0(Kazu0, 28)
                    Call PutTeki1_1_V8_1_Val0_0_0(Kazu0, 29)
                End If
            End If
            If (m_Back_No >= 2) Then
                If (ch_Teki1_1_V8_1_Val0_0_0_cnt(Kazu0) = 24) Then
                    Call PutTeki1_1_V8_1_Val0_0_0(Kazu0, 30)
                    Call PutTeki1_1_V8_1_Val0_0_0(Kazu0, 31)
                    Call PutTeki1_1_V8_1_Val0_0_0(Kazu0, 32)
                End If
            End If
            If (m_Back_No >= 2) Then
                If (ch_Teki1_1_V8_1_Val0_0_0_cnt(Kazu0) = 28) Then
                    Call PutTeki1_1_V8_1_Val0_0_0(Kazu0, 33)
                    Call PutTeki1_1_V8_1_Val0_0_0(Kazu0, 34)
                End If
            End If
            If (m_Back_No >= 2) Then
                If (ch_Teki1_1_V8_1_Val0_0_0_cnt(Kazu0) = 32) Then
                    Call PutTeki1_1_V8_1_Val0_0_0(Kazu0, 35)
                End If
            End If
            ' Enemies 54-56 loop: the counter returns to 0 at 80, so the eight waves repeat every
            ' 80 calls, followed by a 48-call pause. Other enemies go past 32 once and never fire
            ' again. At 2080 the counter jumps to 2090, and every later call makes it 2091, which
            ' is at least 2080, so it is set back to 2090 and never reaches a wave value.
            If (Kazu0 = 54 Or Kazu0 = 55 Or Kazu0 = 56) Then
                If (ch_Teki1_1_V8_1_Val0_0_0_cnt(Kazu0) >= 80) Then
                    ch_Teki1_1_V8_1_Val0_0_0_cnt(Kazu0) = 0
                End If
            Else
                If (ch_Teki1_1_V8_1_Val0_0_0_cnt(Kazu0) >= 2080) Then
                    ch_Teki1_1_V8_1_Val0_0_0_cnt(Kazu0) = 0 + 2090
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Advances every active fan bullet of every enemy by one step, parks bullets that have left
    ''' the playfield, and flags a player hit.
    ''' </summary>
    Public Sub MoveTeki1_1_V8_1_Val0_0_0()
        For Kazu0 = 0 To ch_Teki1_1_MAX
            For Kazu1 = 0 To 35

                If (ch_Teki1_1_V8_1_Val0_0_0_active(Kazu0, Kazu1) = 1) Then

                    ' CInt rounds each step to the nearest whole pixel, with ties going to even,
                    ' so headings are quantised. For example, with speed 12 at 100°, cos gives
                    ' -2.08, which rounds to -2, and sin gives 11.82, which rounds to 12.
                    ch_Teki1_1_V8_1_Val0_0_0_x(Kazu0, Kazu1) += (CInt(ch_Teki1_1_V8_1_Val0_0_0_dx(Kazu0, Kazu1) * Math.Cos(ch_Teki1_1_V8_1_Val0_0_0_dr(Kazu0, Kazu1))))
                    ch_Teki1_1_V8_1_Val0_0_0_y(Kazu0, Kazu1) += (CInt(ch_Teki1_1_V8_1_Val0_0_0_dy(Kazu0, Kazu1) * Math.Sin(ch_Teki1_1_V8_1_Val0_0_0_dr(Kazu0, Kazu1))))

                    ' The playfield is 0..B270 by 0..B480. A bullet is only dropped once it is 60
                    ' px beyond any edge, so it can leave the screen fully before it disappears.
                    If (ch_Teki1_1_V8_1_Val0_0_0_x(Kazu0, Kazu1) <= -60 Or ch_Teki1_1_V8_1_Val0_0_0_x(Kazu0, Kazu1) >= B270 + 60 Or ch_Teki1_1_V8_1_Val0_0_0_y(Kazu0, Kazu1) <= -60 Or ch_Teki1_1_V8_1_Val0_0_0_y(Kazu0, Kazu1) >= B480 + 60) Then

                        ' A parked slot sits far right of the playfield at mid-height with zero
                        ' speed and is inactive, which is the same state the Init routines give
                        ' it. This makes it available to Put again.
                        ch_Teki1_1_V8_1_Val0_0_0_x(Kazu0, Kazu1) = B270 + 2550
                        ch_Teki1_1_V8_1_Val0_0_0_y(Kazu0, Kazu1) = (CInt((B480 - 10) / 2))
                        ch_Teki1_1_V8_1_Val0_0_0_dx(Kazu0, Kazu1) = 0
                        ch_Teki1_1_V8_1_Val0_0_0_dy(Kazu0, Kazu1) = 0
                        ch_Teki1_1_V8_1_Val0_0_0_active(Kazu0, Kazu1) = 0

                    End If

                    ' Hit test: the bullet centre (x+5, y+5) must lie inside a 10 × 40 box from
                    ' Px+20..Px+30 and Py+30..Py+70. A hit only sets ch_Jiki1_1_BonBon; the bullet
                    ' stays active and keeps moving.
                    If (ch_Teki1_1_V8_1_Val0_0_0_x(Kazu0, Kazu1) > 0) Then
                        If (ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0) Then
                            If (ch_Teki1_1_V8_1_Val0_0_0_x(Kazu0, Kazu1) + 5 >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_V8_1_Val0_0_0_x(Kazu0, Kazu1) + 5 <= ch_Jiki1_1_Px + 30) Then
                                If (ch_Teki1_1_V8_1_Val0_0_0_y(Kazu0, Kazu1) + 5 >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_V8_1_Val0_0_0_y(Kazu0, Kazu1) + 5 <= ch_Jiki1_1_Py + 70) Then
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If

                End If
            Next Kazu1
        Next Kazu0

        Return

    End Sub

    ''' <summary>
    ''' Resets all 72 slots of each enemy for the left-hand ring pattern to the parked, motionless,
    ''' inactive state, and sets the enemy's wave counter to 0 so SetTeki1_1_V36_En_Val0_0_0 starts
    ''' its timing from the beginning.
    ''' </summary>
    Public Sub InitTeki1_1_V36_En_Val0_0_0()
        For Kazu0 = 0 To ch_Teki1_1_MAX
            For Kazu1 = 0 To 71
                ch_Teki1_1_V36_En_Val0_0_0_x(Kazu0, Kazu1) = B270 + 2550
                ch_Teki1_1_V36_En_Val0_0_0_y(Kazu0, Kazu1) = (CInt((B480 - 10) / 2))
                ch_Teki1_1_V36_En_Val0_0_0_dx(Kazu0, Kazu1) = 0
                ch_Teki1_1_V36_En_Val0_0_0_dy(Kazu0, Kazu1) = 0
                ch_Teki1_1_V36_En_Val0_0_0_dr(Kazu0, Kazu1) = 0.0#
                ch_Teki1_1_V36_En_Val0_0_0_drt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V36_En_Val0_0_0_acnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V36_En_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
                ch_Teki1_1_V36_En_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V36_En_Val0_0_0_active(Kazu0, Kazu1) = 0
            Next Kazu1
            ch_Teki1_1_V36_En_Val0_0_0_cnt(Kazu0) = 0
        Next Kazu0
    End Sub

    ''' <summary>
    ''' Launches one bullet of the left-hand ring pattern if the slot is free. Slots 0-35 make up
    ''' the first ring and slots 36-71 the second.
    ''' </summary>
    Public Sub PutTeki1_1_V36_En_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        If (ch_Teki1_1_V36_En_Val0_0_0_active(Kazu0, Kazu1) = 0) Then

            ' The start point is only written on backgrounds 1-3. An enemy outside 28-55 leaves
            ' the slot at its previous coordinates, and the heading below is then aimed from
            ' there.
            If ((m_Back_No = 1) Or (m_Back_No = 2) Or (m_Back_No = 3)) Then

                ' This enemy fires from 120 px left of its Px+10 point, and enemies 28-53 and 55
                ' fire from 30 px left. The _0_1 routines use the same offsets to the right.
                If (Kazu0 = 54) Then

                    ch_Teki1_1_V36_En_Val0_0_0_x(Kazu0, Kazu1) = (ch_Teki1_1_Px(Kazu0) + 10 - 120)
                    ch_Teki1_1_V36_En_Val0_0_0_y(Kazu0, Kazu1) = (ch_Teki1_1_Py(Kazu0) + 10)


                ElseIf (Kazu0 >= 28 And Kazu0 <= 55) Then
                    ch_Teki1_1_V36_En_Val0_0_0_x(Kazu0, Kazu1) = (ch_Teki1_1_Px(Kazu0) + 10 - 30)
                    ch_Teki1_1_V36_En_Val0_0_0_y(Kazu0, Kazu1) = (ch_Teki1_1_Py(Kazu0) + 10)
                End If

            End If

            ' Ring bullets move 10 px per step on each axis, slower than the fan's 12.
            If (Kazu1 >= 0 And Kazu1 <= 71) Then
                ch_Teki1_1_V36_En_Val0_0_0_dx(Kazu0, Kazu1) = 10
                ch_Teki1_1_V36_En_Val0_0_0_dy(Kazu0, Kazu1) = 10
            End If


            ' Slot k adds 10k° to the heading toward the player, so 36 slots cover the full 360°.
            ' Slot 0 flies at the player, and slot 18 flies directly away.
            If (Kazu1 >= 0 And Kazu1 <= 35) Then
                ch_Teki1_1_V36_En_Val0_0_0_dr(Kazu0, Kazu1) = ((10 * (Kazu1 - 0) * Math.PI / 180) + Math.PI + Math.Atan2((ch_Teki1_1_V36_En_Val0_0_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30), (ch_Teki1_1_V36_En_Val0_0_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 25)))
            End If

            ' The second ring repeats the same 36 headings. The aim is recomputed from the
            ' player's position at the moment this wave fires, so the ring can be rotated relative
            ' to the first.
            If (Kazu1 >= 36 And Kazu1 <= 71) Then
                ch_Teki1_1_V36_En_Val0_0_0_dr(Kazu0, Kazu1) = ((10 * (Kazu1 - 36) * Math.PI / 180) + Math.PI + Math.Atan2((ch_Teki1_1_V36_En_Val0_0_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30), (ch_Teki1_1_V36_En_Val0_0_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 25)))
            End If

            ' Clears the per-bullet counters and flags, and marks the slot active last.
            ch_Teki1_1_V36_En_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V36_En_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V36_En_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_V36_En_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V36_En_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub


    ''' <summary>
    ''' Times the left-hand rings for one enemy on backgrounds 1-3. The first ring is fired at count
    ''' 10 and the second at count 20. Put skips busy slots, so a slot from the previous cycle that
    ''' is still flying is left out of the new ring.
    ''' </summary>
    Public Sub SetTeki1_1_V36_En_Val0_0_0(ByVal Kazu0 As Integer)

        If ((m_Back_No = 1) Or (m_Back_No = 2) Or (m_Back_No = 3)) Then
            ch_Teki1_1_V36_En_Val0_0_0_cnt(Kazu0) += 1

            If (ch_Teki1_1_V36_En_Val0_0_0_cnt(Kazu0) = 10) Then
                For Kazu1 = 0 To 35
                    Call PutTeki1_1_V36_En_Val0_0_0(Kazu0, Kazu1)
                Next Kazu1
            End If

            If (ch_Teki1_1_V36_En_Val0_0_0_cnt(Kazu0) = 20) Then
                For Kazu1 = 36 To 71
                    Call PutTeki1_1_V36_En_Val0_0_0(Kazu0, Kazu1)
                Next Kazu1
            End If

            ' Enemies 54 and 55 repeat the two rings every 80 calls. Any other enemy fires them
            ' once, then its counter is held at 2090 so it never matches 10 or 20 again.
            If (Kazu0 = 54 Or Kazu0 = 55) Then
                If (ch_Teki1_1_V36_En_Val0_0_0_cnt(Kazu0) >= 80) Then
                    ch_Teki1_1_V36_En_Val0_0_0_cnt(Kazu0) = 0
                End If

            Else
                If (ch_Teki1_1_V36_En_Val0_0_0_cnt(Kazu0) >= 2080) Then
                    ch_Teki1_1_V36_En_Val0_0_0_cnt(Kazu0) = 0 + 2090
                End If
            End If

        End If

    End Sub

    ''' <summary>
    ''' Steps all 72 left-ring slots of every enemy, using the same rounding, 60 px off-screen
    ''' margin, parking and hit box as the fan's move routine.
    ''' </summary>
    Public Sub MoveTeki1_1_V36_En_Val0_0_0()

        For Kazu0 = 0 To ch_Teki1_1_MAX
            For Kazu1 = 0 To 71

                If (ch_Teki1_1_V36_En_Val0_0_0_active(Kazu0, Kazu1) = 1) Then

                    ch_Teki1_1_V36_En_Val0_0_0_x(Kazu0, Kazu1) += (CInt(ch_Teki1_1_V36_En_Val0_0_0_dx(Kazu0, Kazu1) * Math.Cos(ch_Teki1_1_V36_En_Val0_0_0_dr(Kazu0, Kazu1))))
                    ch_Teki1_1_V36_En_Val0_0_0_y(Kazu0, Kazu1) += (CInt(ch_Teki1_1_V36_En_Val0_0_0_dy(Kazu0, Kazu1) * Math.Sin(ch_Teki1_1_V36_En_Val0_0_0_dr(Kazu0, Kazu1))))

                    ' A slot is parked once it is 60 px outside the 0..B270 by 0..B480 playfield.
                    If (ch_Teki1_1_V36_En_Val0_0_0_x(Kazu0, Kazu1) <= -60 Or ch_Teki1_1_V36_En_Val0_0_0_x(Kazu0, Kazu1) >= B270 + 60 Or ch_Teki1_1_V36_En_Val0_0_0_y(Kazu0, Kazu1) <= -60 Or ch_Teki1_1_V36_En_Val0_0_0_y(Kazu0, Kazu1) >= B480 + 60) Then

                        ch_Teki1_1_V36_En_Val0_0_0_x(Kazu0, Kazu1) = B270 + 2550
                        ch_Teki1_1_V36_En_Val0_0_0_y(Kazu0, Kazu1) = (CInt((B480 - 10) / 2))
                        ch_Teki1_1_V36_En_Val0_0_0_dx(Kazu0, Kazu1) = 0
                        ch_Teki1_1_V36_En_Val0_0_0_dy(Kazu0, Kazu1) = 0
                        ch_Teki1_1_V36_En_Val0_0_0_active(Kazu0, Kazu1) = 0

                    End If

                    ' Same 10 × 40 hit box on the player. A hit only sets the flag and does not
                    ' remove the bullet.
                    If (ch_Teki1_1_V36_En_Val0_0_0_x(Kazu0, Kazu1) > 0) Then
                        If (ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0) Then
                            If (ch_Teki1_1_V36_En_Val0_0_0_x(Kazu0, Kazu1) + 5 >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_V36_En_Val0_0_0_x(Kazu0, Kazu1) + 5 <= ch_Jiki1_1_Px + 30) Then
                                If (ch_Teki1_1_V36_En_Val0_0_0_y(Kazu0, Kazu1) + 5 >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_V36_En_Val0_0_0_y(Kazu0, Kazu1) + 5 <= ch_Jiki1_1_Py + 70) Then
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If

                End If
            Next Kazu1
        Next Kazu0

        Return

    End Sub

    ''' <summary>
    ''' Resets the right-hand ring pattern's slots and counters in the same way as
    ''' InitTeki1_1_V36_En_Val0_0_0, and must likewise run before its Set routine.
    ''' </summary>
    Public Sub InitTeki1_1_V36_En_Val0_0_1()
        For Kazu0 = 0 To ch_Teki1_1_MAX
            For Kazu1 = 0 To 71
                ch_Teki1_1_V36_En_Val0_0_1_x(Kazu0, Kazu1) = B270 + 2550
                ch_Teki1_1_V36_En_Val0_0_1_y(Kazu0, Kazu1) = (CInt((B480 - 10) / 2))
                ch_Teki1_1_V36_En_Val0_0_1_dx(Kazu0, Kazu1) = 0
                ch_Teki1_1_V36_En_Val0_0_1_dy(Kazu0, Kazu1) = 0
                ch_Teki1_1_V36_En_Val0_0_1_dr(Kazu0, Kazu1) = 0.0#
                ch_Teki1_1_V36_En_Val0_0_1_drt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V36_En_Val0_0_1_acnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V36_En_Val0_0_1_bonbon(Kazu0, Kazu1) = 0
                ch_Teki1_1_V36_En_Val0_0_1_bonbon_cnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V36_En_Val0_0_1_active(Kazu0, Kazu1) = 0
            Next Kazu1
            ch_Teki1_1_V36_En_Val0_0_1_cnt(Kazu0) = 0
        Next Kazu0
    End Sub

    ''' <summary>
    ''' Mirror of PutTeki1_1_V36_En_Val0_0_0: same speed, same ring headings and same active-slot
    ''' guard, but the start point is to the right of the enemy.
    ''' </summary>
    Public Sub PutTeki1_1_V36_En_Val0_0_1(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        If (ch_Teki1_1_V36_En_Val0_0_1_active(Kazu0, Kazu1) = 0) Then

            If ((m_Back_No = 1) Or (m_Back_No = 2) Or (m_Back_No = 3)) Then

                ' Enemy 54 fires from 120 px right of its Px+10 point, and enemies 28-53 and 55
                ' fire from 30 px right, at the same height as the left-hand version.
                If (Kazu0 = 54) Then

                    ch_Teki1_1_V36_En_Val0_0_1_x(Kazu0, Kazu1) = (ch_Teki1_1_Px(Kazu0) + 10 + 120)
                    ch_Teki1_1_V36_En_Val0_0_1_y(Kazu0, Kazu1) = (ch_Teki1_1_Py(Kazu0) + 10)


                ElseIf (Kazu0 >= 28 And Kazu0 <= 55) Then
                    ch_Teki1_1_V36_En_Val0_0_1_x(Kazu0, Kazu1) = (ch_Teki1_1_Px(Kazu0) + 10 + 30)
                    ch_Teki1_1_V36_En_Val0_0_1_y(Kazu0, Kazu1) = (ch_Teki1_1_Py(Kazu0) + 10)
                End If

            End If

            If (Kazu1 >= 0 And Kazu1 <= 71) Then
                ch_Teki1_1_V36_En_Val0_0_1_dx(Kazu0, Kazu1) = 10
                ch_Teki1_1_V36_En_Val0_0_1_dy(Kazu0, Kazu1) = 10
            End If


            ' The aim is taken from this bullet's own right-hand start point, so its heading
            ' toward the player differs from that of the matching left-hand slot.
            If (Kazu1 >= 0 And Kazu1 <= 35) Then
                ch_Teki1_1_V36_En_Val0_0_1_dr(Kazu0, Kazu1) = ((10 * (Kazu1 - 0) * Math.PI / 180) + Math.PI + Math.Atan2((ch_Teki1_1_V36_En_Val0_0_1_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30), (ch_Teki1_1_V36_En_Val0_0_1_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 25)))
            End If

            If (Kazu1 >= 36 And Kazu1 <= 71) Then
                ch_Teki1_1_V36_En_Val0_0_1_dr(Kazu0, Kazu1) = ((10 * (Kazu1 - 36) * Math.PI / 180) + Math.PI + Math.Atan2((ch_Teki1_1_V36_En_Val0_0_1_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30), (ch_Teki1_1_V36_En_Val0_0_1_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 25)))
            End If

            ch_Teki1_1_V36_En_Val0_0_1_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V36_En_Val0_0_1_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V36_En_Val0_0_1_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_V36_En_Val0_0_1_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V36_En_Val0_0_1_active(Kazu0, Kazu1) = 1
        End If
    End Sub


    ''' <summary>
    ''' Same counter timing as SetTeki1_1_V36_En_Val0_0_0: rings at counts 10 and 20, an 80-call
    ''' loop for enemies 54 and 55, and a single firing for all other enemies.
    ''' </summary>
    Public Sub SetTeki1_1_V36_En_Val0_0_1(ByVal Kazu0 As Integer)

        If ((m_Back_No = 1) Or (m_Back_No = 2) Or (m_Back_No = 3)) Then
            ch_Teki1_1_V36_En_Val0_0_1_cnt(Kazu0) += 1

            If (ch_Teki1_1_V36_En_Val0_0_1_cnt(Kazu0) = 10) Then
                For Kazu1 = 0 To 35
                    Call PutTeki1_1_V36_En_Val0_0_1(Kazu0, Kazu1)
                Next Kazu1
            End If

            If (ch_Teki1_1_V36_En_Val0_0_1_cnt(Kazu0) = 20) Then
                For Kazu1 = 36 To 71
                    Call PutTeki1_1_V36_En_Val0_0_1(Kazu0, Kazu1)
                Next Kazu1
            End If

            If (Kazu0 = 54 Or Kazu0 = 55) Then
                If (ch_Teki1_1_V36_En_Val0_0_1_cnt(Kazu0) >= 80) Then
                    ch_Teki1_1_V36_En_Val0_0_1_cnt(Kazu0) = 0
                End If

            Else
                If (ch_Teki1_1_V36_En_Val0_0_1_cnt(Kazu0) >= 2080) Then
                    ch_Teki1_1_V36_En_Val0_0_1_cnt(Kazu0) = 0 + 2090
                End If
            End If

        End If

    End Sub

End Class
