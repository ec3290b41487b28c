' Drives two pools of enemy bullets kept in parallel per-slot arrays on the form, where each
' slot's active flag decides whether it takes part. MoveTeki1_1_54_St3_V4_Val1_0_0 steps the
' 40-slot V4 pool once per call. For each slot it advances a turn timer, steers the heading, moves
' the slot, parks it once it leaves the bounds, and raises ch_Jiki1_1_BonBon when it touches the
' player box. For the 100-slot V100 pool, InitTeki1_1_54_St3_V100_En_Val0_0_0 parks and clears
' every slot and zeros the spawn counter. SetTeki1_1_54_St3_V100_En_Val0_0_0 counts its own calls
' and fires rings of ten through PutTeki1_1_54_St3_V100_En_Val0_0_0, which fills a slot only while
' that slot is inactive.
Partial Public Class Form1
    Inherits Form

    'Define Jiki 自機-----------------------------------------------------------------------------------------------------------------------------------

    'Define Teki 敵-----------------------------------------------------------------------------------------------------------------------------------

    Public Sub MoveTeki1_1_54_St3_V4_Val1_0_0()

        ' Slots are split into four groups of ten. The group decides the turn direction and turn
        ' rate.
        For i As Integer = 0 To 39
            ' Inactive slots are skipped entirely, so their turn timer drt does not advance while
            ' they are parked.
            If ch_Teki1_1_54_St3_V4_Val1_0_0_active(i) = 1 Then
                '移動処理-----------------------------------

                '方向-----------------------------------------------------
                ch_Teki1_1_54_St3_V4_Val1_0_0_drt(i) += 1
                ' Each group runs a 201-call cycle on drt. At counts 1–2 the heading snaps to π/2.
                ' From 3 to 200 it turns by a fixed step. At 201 the timer resets, so the next
                ' call gives drt = 1 and the heading snaps back.
                If (i >= 0 And i <= 9) Then
                    If (ch_Teki1_1_54_St3_V4_Val1_0_0_drt(i) >= 1 And ch_Teki1_1_54_St3_V4_Val1_0_0_drt(i) <= 2) Then
                        ch_Teki1_1_54_St3_V4_Val1_0_0_dr(i) = Math.PI / 2
                    End If
                    ' Slots 0–9 add 1.2° per call. Over the 198 calls from 3 to 200 that is 198 ×
                    ' 1.2 = 237.6° of turn before the heading snaps back.
                    If (ch_Teki1_1_54_St3_V4_Val1_0_0_drt(i) >= 3 And ch_Teki1_1_54_St3_V4_Val1_0_0_drt(i) <= 200) Then
                        ch_Teki1_1_54_St3_V4_Val1_0_0_dr(i) += ((Math.PI * 2) / 360) * 1.2  '旋回1.2
                    End If
                    ' On the call that reaches 201, no turn is applied. The timer is only zeroed
                    ' here, so the next increment restarts the cycle at 1.
                    If ch_Teki1_1_54_St3_V4_Val1_0_0_drt(i) >= 201 Then
                        ch_Teki1_1_54_St3_V4_Val1_0_0_drt(i) = 0
                    End If
                End If

                ' Slots 10–19 mirror slots 0–9, turning the other way by 1.2° per call.
                If (i >= 10 And i <= 19) Then
                    If (ch_Teki1_1_54_St3_V4_Val1_0_0_drt(i) >= 1 And ch_Teki1_1_54_St3_V4_Val1_0_0_drt(i) <= 2) Then
                        ch_Teki1_1_54_St3_V4_Val1_0_0_dr(i) = Math.PI / 2
                    End If
                    If (ch_Teki1_1_54_St3_V4_Val1_0_0_drt(i) >= 3 And ch_Teki1_1_54_St3_V4_Val1_0_0_drt(i) <= 200) Then
                        ch_Teki1_1_54_St3_V4_Val1_0_0_dr(i) -= ((Math.PI * 2) / 360) * 1.2  '旋回1.2
                    End If
                    If ch_Teki1_1_54_St3_V4_Val1_0_0_drt(i) >= 201 Then
                        ch_Teki1_1_54_St3_V4_Val1_0_0_drt(i) = 0
                    End If
                End If

                ' Slots 20–29 turn 2° per call. That is 198 × 2 = 396° per cycle, more than a full
                ' circle before the snap.
                If (i >= 20 And i <= 29) Then
                    If (ch_Teki1_1_54_St3_V4_Val1_0_0_drt(i) >= 1 And ch_Teki1_1_54_St3_V4_Val1_0_0_drt(i) <= 2) Then
                        ch_Teki1_1_54_St3_V4_Val1_0_0_dr(i) = Math.PI / 2
                    End If
                    If (ch_Teki1_1_54_St3_V4_Val1_0_0_drt(i) >= 3 And ch_Teki1_1_54_St3_V4_Val1_0_0_drt(i) <= 200) Then
                        ch_Teki1_1_54_St3_V4_Val1_0_0_dr(i) += ((Math.PI * 2) / 360) * 2  '旋回2
                    End If
                    If ch_Teki1_1_54_St3_V4_Val1_0_0_drt(i) >= 201 Then
                        ch_Teki1_1_54_St3_V4_Val1_0_0_drt(i) = 0
                    End If
                End If

                ' Slots 30–39 mirror slots 20–29, turning the other way by 2° per call.
                If (i >= 30 And i <= 39) Then
                    If (ch_Teki1_1_54_St3_V4_Val1_0_0_drt(i) >= 1 And ch_Teki1_1_54_St3_V4_Val1_0_0_drt(i) <= 2) Then
                        ch_Teki1_1_54_St3_V4_Val1_0_0_dr(i) = Math.PI / 2
                    End If
                    If (ch_Teki1_1_54_St3_V4_Val1_0_0_drt(i) >= 3 And ch_Teki1_1_54_St3_V4_Val1_0_0_drt(i) <= 200) Then
                        ch_Teki1_1_54_St3_V4_Val1_0_0_dr(i) -= ((Math.PI * 2) / 360) * 2  '旋回2
                    End If
                    If ch_Teki1_1_54_St3_V4_Val1_0_0_drt(i) >= 201 Then
                        ch_Teki1_1_54_St3_V4_Val1_0_0_drt(i) = 0
                    End If
                End If

                ' dx and dy scale the cosine and sine of the heading separately, and CInt rounds
                ' each product to the nearest integer, with ties to even. For example, with dx = 8
                ' and dr = π/2, the cosine is about 6e-17, so x gains 0 and y gains 8. A component
                ' under 0.5 in size is lost for that call.
                ch_Teki1_1_54_St3_V4_Val1_0_0_x(i) += CInt(ch_Teki1_1_54_St3_V4_Val1_0_0_dx(i) * Math.Cos(ch_Teki1_1_54_St3_V4_Val1_0_0_dr(i)))            'スピードX = スピードX * MATH.COS(方向)
                ch_Teki1_1_54_St3_V4_Val1_0_0_y(i) += CInt(ch_Teki1_1_54_St3_V4_Val1_0_0_dy(i) * Math.Sin(ch_Teki1_1_54_St3_V4_Val1_0_0_dr(i)))            'スピードY = スピードY * MATH.SIN(方向)

                'コリジョン0-----------------------------------------------------------------------------------
                If ch_Teki1_1_54_St3_V4_Val1_0_0_x(i) <= -130 Or ch_Teki1_1_54_St3_V4_Val1_0_0_x(i) >= B270 + 30 Or ch_Teki1_1_54_St3_V4_Val1_0_0_y(i) <= -60 Or ch_Teki1_1_54_St3_V4_Val1_0_0_y(i) >= B480 + 60 Then
                    ' A slot that passes any of the four limits is parked far beyond the right
                    ' limit, B270 + 2550, and vertically at the middle of B480 - 10. Its speeds
                    ' are zeroed too, so any later move would leave it in place.
                    ch_Teki1_1_54_St3_V4_Val1_0_0_x(i) = B270 + 2550
                    ch_Teki1_1_54_St3_V4_Val1_0_0_y(i) = CInt((B480 - 10) / 2)
                    ch_Teki1_1_54_St3_V4_Val1_0_0_dx(i) = 0
                    ch_Teki1_1_54_St3_V4_Val1_0_0_dy(i) = 0
                    ' Clearing the flag stops this loop from touching the slot again until
                    ' something sets it back to 1.
                    ch_Teki1_1_54_St3_V4_Val1_0_0_active(i) = 0
                End If

                'コリジョン2-----------------------------------------------------------------------------------
                If ch_Teki1_1_54_St3_V4_Val1_0_0_x(i) > 0 Then
                    ' The hit test runs only when x is above 0, and only while the player is
                    ' flagged active or BonBon is still 0.
                    If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                        ' The test point is the slot position offset by (5, 5). It must fall
                        ' inside the inclusive box from Px + 20 to Px + 30 and from Py + 30 to Py
                        ' + 70, an 11 by 41 area. For example, with Px = 100 and Py = 200, x + 5
                        ' must lie in 120..130 and y + 5 must lie in 230..270.
                        If ch_Teki1_1_54_St3_V4_Val1_0_0_x(i) + 5 >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_54_St3_V4_Val1_0_0_x(i) + 5 <= ch_Jiki1_1_Px + 30 Then
                            If ch_Teki1_1_54_St3_V4_Val1_0_0_y(i) + 5 >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_54_St3_V4_Val1_0_0_y(i) + 5 <= ch_Jiki1_1_Py + 70 Then
                                ' Only the player flag is set here. The bullet stays active and
                                ' keeps moving after the hit.
                                ch_Jiki1_1_BonBon = 1
                            End If
                        End If
                    End If
                End If

            End If
        Next

    End Sub

    ''' <summary>
    ''' Puts all 100 slots in the same parked state that the move loop uses for off-bounds slots,
    ''' with every timer and flag cleared.
    ''' </summary>
    Public Sub InitTeki1_1_54_St3_V100_En_Val0_0_0()
        For i As Integer = 0 To 99
            ch_Teki1_1_54_St3_V100_En_Val0_0_0_x(i) = B270 + 2550
            ch_Teki1_1_54_St3_V100_En_Val0_0_0_y(i) = CInt((B480 - 10) / 2)
            ch_Teki1_1_54_St3_V100_En_Val0_0_0_dx(i) = 0
            ch_Teki1_1_54_St3_V100_En_Val0_0_0_dy(i) = 0
            ch_Teki1_1_54_St3_V100_En_Val0_0_0_dr(i) = 0
            ch_Teki1_1_54_St3_V100_En_Val0_0_0_drt(i) = 0
            ch_Teki1_1_54_St3_V100_En_Val0_0_0_acnt(i) = 0
            ch_Teki1_1_54_St3_V100_En_Val0_0_0_bonbon(i) = 0
            ch_Teki1_1_54_St3_V100_En_Val0_0_0_bonbon_cnt(i) = 0
            ch_Teki1_1_54_St3_V100_En_Val0_0_0_active(i) = 0
        Next
        ' With the counter zeroed, the first ring comes on the tenth call of the scheduler.
        ch_Teki1_1_54_St3_V100_En_Val0_0_0_cnt = 0
    End Sub

    ''' <summary>
    ''' Kazu1 is the slot index. Its tens digit chooses the launch direction.
    ''' </summary>
    Public Sub PutTeki1_1_54_St3_V100_En_Val0_0_0(Kazu1 As Integer)

        ' A slot that is still active is left alone, so a repeated spawn request for a live bullet
        ' does nothing.
        If ch_Teki1_1_54_St3_V100_En_Val0_0_0_active(Kazu1) = 0 Then
            ' The spawn point is taken from the shared arrays at index 54, shifted by 10 - 120 in
            ' x and 10 - 60 in y. For example, Px(54) = 300 and Py(54) = 200 give x = 190 and y =
            ' 150.
            ch_Teki1_1_54_St3_V100_En_Val0_0_0_x(Kazu1) = CInt(ch_Teki1_1_Px(54) + 10.0 - 120.0)
            ch_Teki1_1_54_St3_V100_En_Val0_0_0_y(Kazu1) = CInt(ch_Teki1_1_Py(54) + 10.0 - 60.0)

            ' Every slot from 0 to 99 launches at 8 on both axes, so the path shape comes from the
            ' heading alone.
            If Kazu1 >= 0 And Kazu1 <= 99 Then
                ch_Teki1_1_54_St3_V100_En_Val0_0_0_dx(Kazu1) = 8
                ch_Teki1_1_54_St3_V100_En_Val0_0_0_dy(Kazu1) = 8
            End If

            ' Each group of ten gets 36° times its tens digit as the heading, which spreads ten
            ' bullets evenly around a circle. For example, slot 37 gets 36 × 3 = 108°, about 1.885
            ' radians.
            If Kazu1 >= 0 And Kazu1 <= 9 Then
                ch_Teki1_1_54_St3_V100_En_Val0_0_0_dr(Kazu1) = 0
            End If
            If Kazu1 >= 10 And Kazu1 <= 19 Then
                ch_Teki1_1_54_St3_V100_En_Val0_0_0_dr(Kazu1) = ((Math.PI * 2) / 360) * (36 * 1)
            End If
            If Kazu1 >= 20 And Kazu1 <= 29 Then
                ch_Teki1_1_54_St3_V100_En_Val0_0_0_dr(Kazu1) = ((Math.PI * 2) / 360) * (36 * 2)
            End If
            If Kazu1 >= 30 And Kazu1 <= 39 Then
                ch_Teki1_1_54_St3_V100_En_Val0_0_0_dr(Kazu1) = ((Math.PI * 2) / 360) * (36 * 3)
            End If
            If Kazu1 >= 40 And Kazu1 <= 49 Then
                ch_Teki1_1_54_St3_V100_En_Val0_0_0_dr(Kazu1) = ((Math.PI * 2) / 360) * (36 * 4)
            End If
            If Kazu1 >= 50 And Kazu1 <= 59 Then
                ch_Teki1_1_54_St3_V100_En_Val0_0_0_dr(Kazu1) = ((Math.PI * 2) / 360) * (36 * 5)
            End If
            If Kazu1 >= 60 And Kazu1 <= ch_Jiki1_1_Shot1_1_MAX Then
                ch_Teki1_1_54_St3_V100_En_Val0_0_0_dr(Kazu1) = ((Math.PI * 2) / 360) * (36 * 6)
            End If
            If Kazu1 >= 70 And Kazu1 <= ch_Jiki1_1_Shot1_7_MAX Then
                ch_Teki1_1_54_St3_V100_En_Val0_0_0_dr(Kazu1) = ((Math.PI * 2) / 360) * (36 * 7)
            End If
            If Kazu1 >= 80 And Kazu1 <= 89 Then
                ch_Teki1_1_54_St3_V100_En_Val0_0_0_dr(Kazu1) = ((Math.PI * 2) / 360) * (36 * 8)
            End If
            If Kazu1 >= 90 And Kazu1 <= 99 Then
                ch_Teki1_1_54_St3_V100_En_Val0_0_0_dr(Kazu1) = ((Math.PI * 2) / 360) * (36 * 9)
            End If

            ' Turn timer, extra counter and hit state all start from zero, so a reused slot
            ' carries nothing over from its last flight.
            ch_Teki1_1_54_St3_V100_En_Val0_0_0_drt(Kazu1) = 0
            ch_Teki1_1_54_St3_V100_En_Val0_0_0_acnt(Kazu1) = 0
            ch_Teki1_1_54_St3_V100_En_Val0_0_0_bonbon(Kazu1) = 0
            ch_Teki1_1_54_St3_V100_En_Val0_0_0_bonbon_cnt(Kazu1) = 0
            ' Setting the flag last means the slot only counts as active once all its fields are
            ' filled.
            ch_Teki1_1_54_St3_V100_En_Val0_0_0_active(Kazu1) = 1
        End If

    End Sub

    ''' <summary>
    ''' Each call advances a frame counter and fires rings at set counts. The counter only moves
    ''' while m_Back_No is 3, so it freezes at its value otherwise.
    ''' </summary>
    Public Sub SetTeki1_1_54_St3_V100_En_Val0_0_0()

        If m_Back_No = 3 Then
            ch_Teki1_1_54_St3_V100_En_Val0_0_0_cnt += 1
            ' Rings go out every 5 counts, from 10 to 55. At count 10 + 5k, the slot with units
            ' digit k is fired from each group of ten, giving ten rings of ten.
            If ch_Teki1_1_54_St3_V100_En_Val0_0_0_cnt = 10 Then
                PutTeki1_1_54_St3_V100_En_Val0_0_0(00)
                PutTeki1_1_54_St3_V100_En_Val0_0_0(10)
                PutTeki1_1_54_St3_V100_En_Val0_0_0(20)
                PutTeki1_1_54_St3_V100_En_Val0_0_0(30)
                PutTeki1_1_54_St3_V100_En_Val0_0_0(40)
                PutTeki1_1_54_St3_V100_En_Val0_0_0(50)
                PutTeki1_1_54_St3_V100_En_Val0_0_0(60)
                PutTeki1_1_54_St3_V100_En_Val0_0_0(70)
                PutTeki1_1_54_St3_V100_En_Val0_0_0(80)
                PutTeki1_1_54_St3_V100_En_Val0_0_0(90)
            End If

            If ch_Teki1_1_54_St3_V100_En_Val0_0_0_cnt = 15 Then
                PutTeki1_1_54_St3_V100_En_Val0_0_0(01)
                PutTeki1_1_54_St3_V100_En_Val0_0_0(11)
                PutTeki1_1_54_St3_V100_En_Val0_0_0(21)
                PutTeki1_1_54_St3_V100_En_Val0_0_0(31)
                PutTeki1_1_54_St3_V100_En_Val0_0_0(41)
                PutTeki1_1_54_St3_V100_En_Val0_0_0(51)
                PutTeki1_1_54_St3_V100_En_Val0_0_0(61)
                PutTeki1_1_54_St3_V100_En_Val0_0_0(71)
                PutTeki1_1_54_St3_V100_En_Val0_0_0(81)
                PutTeki1_1_54_St3_V100_En_Val0_0_0(91)
            End If

            If ch_Teki1_1_54_St3_V100_En_Val0_0_0_cnt = 20 Then
                PutTeki1_1_54_St3_V100_En_Val0_0_0(02)
                PutTeki1_1_54_St3_V100_En_Val0_0_0(12)
                PutTeki1_1_54_St3_V100_En_Val0_0_0(22)
                PutTeki1_1_54_St3_V100_En_Val0_0_0(32)
                PutTeki1_1_54_St3_V100_En_Val0_0_0(42)
                PutTeki1_1_54_St3_V100_En_Val0_0_0(52)
                PutTeki1_1_54_St3_V100_En_Val0_0_0(62)
                PutTeki1_1_54_St3_V100_En_Val0_0_0(72)
                PutTeki1_1_54_St3_V100_En_Val0_0_0(82)
                PutTeki1_1_54_St3_V100_En_Val0_0_0(92)
            End If

            If ch_Teki1_1_54_St3_V100_En_Val0_0_0_cnt = 25 Then
                PutTeki1_1_54_St3_V100_En_Val0_0_0(03)
                PutTeki1_1_54_St3_V100_En_Val0_0_0(13)
                PutTeki1_1_54_St3_V100_En_Val0_0_0(23)
                PutTeki1_1_54_St3_V100_En_Val0_0_0(33)
                PutTeki1_1_54_St3_V100_En_Val0_0_0(43)
                PutTeki1_1_54_St3_V100_En_Val0_0_0(53)
                PutTeki1_1_54_St3_V100_En_Val0_0_0(63)
                PutTeki1_1_54_St3_V100_En_Val0_0_0(73)
                PutTeki1_1_54_St3_V100_En_Val0_0_0(83)
                PutTeki1_1_54_St3_V100_En_Val0_0_0(93)
            End If

            If ch_Teki1_1_54_St3_V100_En_Val0_0_0_cnt = 30 Then
                PutTeki1_1_54_St3_V100_En_Val0_0_0(04)
                PutTeki1_1_54_St3_V100_En_Val0_0_0(14)
                PutTeki1_1_54_St3_V100_En_Val0_0_0(24)
                PutTeki1_1_54_St3_V100_En_Val0_0_0(34)
                PutTeki1_1_54_St3_V100_En_Val0_0_0(44)
                PutTeki1_1_54_St3_V100_En_Val0_0_0(54)
                PutTeki1_1_54_St3_V100_En_Val0_0_0(64)
                PutTeki1_1_54_St3_V100_En_Val0_0_0(74)
                PutTeki1_1_54_St3_V100_En_Val0_0_0(84)
                PutTeki1_1_54_St3_V100_En_Val0_0_0(94)
            End If

            If ch_Teki1_1_54_St3_V100_En_Val0_0_0_cnt = 35 Then
                PutTeki1_1_54_St3_V100_En_Val0_0_0(05)
                PutTeki1_1_54_St3_V100_En_Val0_0_0(15)
                PutTeki1_1_54_St3_V100_En_Val0_0_0(25)
                PutTeki1_1_54_St3_V100_En_Val0_0_0(35)
                PutTeki1_1_54_St3_V100_En_Val0_0_0(45)
                PutTeki1_1_54_St3_V100_En_Val0_0_0(55)
                PutTeki1_1_54_St3_V100_En_Val0_0_0(65)
                PutTeki1_1_54_St3_V100_En_Val0_0_0(75)
                PutTeki1_1_54_St3_V100_En_Val0_0_0(85)
                PutTeki1_1_54_St3_V100_En_Val0_0_0(95)
            End If

            If ch_Teki1_1_54_St3_V100_En_Val0_0_0_cnt = 40 Then
                PutTeki1_1_54_St3_V100_En_Val0_0_0(06)
                PutTeki1_1_54_St3_V100_En_Val0_0_0(16)
                PutTeki1_1_54_St3_V100_En_Val0_0_0(26)
                PutTeki1_1_54_St3_V100_En_Val0_0_0(36)
                PutTeki1_1_54_St3_V100_En_Val0_0_0(46)
                PutTeki1_1_54_St3_V100_En_Val0_0_0(56)
                PutTeki1_1_54_St3_V100_En_Val0_0_0(66)
                PutTeki1_1_54_St3_V100_En_Val0_0_0(76)
                PutTeki1_1_54_St3_V100_En_Val0_0_0(86)
                PutTeki1_1_54_St3_V100_En_Val0_0_0(96)
            End If

            If ch_Teki1_1_54_St3_V100_En_Val0_0_0_cnt = 45 Then
                PutTeki1_1_54_St3_V100_En_Val0_0_0(07)
                PutTeki1_1_54_St3_V100_En_Val0_0_0(17)
                PutTeki1_1_54_St3_V100_En_Val0_0_0(27)
                PutTeki1_1_54_St3_V100_En_Val0_0_0(37)
                PutTeki1_1_54_St3_V100_En_Val0_0_0(47)
                PutTeki1_1_54_St3_V100_En_Val0_0_0(57)
                PutTeki1_1_54_St3_V100_En_Val0_0_0(67)
                PutTeki1_1_54_St3_V100_En_Val0_0_0(77)
                PutTeki1_1_54_St3_V100_En_Val0_0_0(87)
                PutTeki1_1_54_St3_V100_En_Val0_0_0(97)
            End If

            If ch_Teki1_1_54_St3_V100_En_Val0_0_0_cnt = 50 Then
                PutTeki1_1_54_St3_V100_En_Val0_0_0(08)
                PutTeki1_1_54_St3_V100_En_Val0_0_0(18)
                PutTeki1_1_54_St3_V100_En_Val0_0_0(28)
                PutTeki1_1_54_St3_V100_En_Val0_0_0(38)
                PutTeki1_1_54_St3_V100_En_Val0_0_0(48)
                PutTeki1_1_54_St3_V100_En_Val0_0_0(58)
                PutTeki1_1_54_St3_V100_En_Val0_0_0(68)
                PutTeki1_1_54_St3_V100_En_Val0_0_0(78)
                PutTeki1_1_54_St3_V100_En_Val0_0_0(88)
                PutTeki1_1_54_St3_V100_En_Val0_0_0(98)
            End If

            If ch_Teki1_1_54_St3_V100_En_Val0_0_0_cnt = 55 Then
                PutTeki1_1_54_St3_V100_En_Val0_0_0(09)
                PutTeki1_1_54_St3_V100_En_Val0_0_0(19)
                PutTeki1_1_54_St3_V100_En_Val0_0_0(29)
                PutTeki1_1_54_St3_V100_En_Val0_0_0(39)
                PutTeki1_1_54_St3_V100_En_Val0_0_0(49)
                PutTeki1_1_54_St3_V100_En_Val0_0_0(59)
                PutTeki1_1_54_St3_V100_En_Val0_0_0(ch_Jiki1_1_Shot1_1_MAX)
                PutTeki1_1_54_St3_V100_En_Val0_0_0(ch_Jiki1_1_Shot1_7_MAX)
                PutTeki1_1_54_St3_V100_En_Val0_0_0(89)
                PutTeki1_1_54_St3_V100_En_Val0_0_0(99)
            End If

            ' The counter wraps to 0 after reaching 120, so the whole burst repeats every 120
            ' counts. Any slot still in flight when its turn returns is skipped by the active
            ' check in the spawn routine.
            If ch_Teki1_1_54_St3_V100_En_Val0_0_0_cnt >= 120 Then
                ch_Teki1_1_54_St3_V100_En_Val0_0_0_cnt = 0
            End If
        End If

    End Sub

End Class
