' Drives enemy shots kept in 40-slot groups, each group stored as parallel per-slot arrays of
' position, speed, heading, tick counter and active flag. An Init method parks every slot far to
' the right and clears that group's spawn counter. Each call of a Set method counts up while
' m_Back_No is 3, and on every tenth count up to 100 it hands one slot from each block of ten to
' Put. Put fires an inactive slot from a point offset around ch_Teki1_1_Px(54), ch_Teki1_1_Py(54).
' A Move method steps each active slot, bends its heading, retires it past the bounds and sets
' ch_Jiki1_1_BonBon when a shot lands in the player's hit box.
Partial Public Class Form1
    Inherits Form

    ''' <summary>
    ''' Advances every active slot of the St2 group by one tick; the slot index decides the turn
    ''' rule, so slots 0-9, 10-19, 20-29 and 30-39 behave as four separate streams.
    ''' </summary>
    Public Sub MoveTeki1_1_54_St2_V4_Val0_0_0()

        ' Inactive slots are skipped entirely, so a parked shot neither moves nor can hit the
        ' player.
        For i As Integer = 0 To 39
            If (ch_Teki1_1_54_St2_V4_Val0_0_0_active(i) = 1) Then
                'ëÅÇÂÇ∑
                ch_Teki1_1_54_St2_V4_Val0_0_0_drt(i) += 1
                ' Slots 0-9 curve with a positive heading change of 1.2 degrees (times m_PAI /
                ' 180) per tick; slots 10-19 below mirror them with a negative change of the same
                ' size.
                If (i >= 0 And i <= 9) Then
                    ' On the first two ticks after a spawn or a counter wrap the heading is forced
                    ' back to 90 degrees in m_PAI units, which undoes any turning from the
                    ' previous cycle.
                    If (ch_Teki1_1_54_St2_V4_Val0_0_0_drt(i) >= 1 And ch_Teki1_1_54_St2_V4_Val0_0_0_drt(i) <= 2) Then
                        ch_Teki1_1_54_St2_V4_Val0_0_0_dr(i) = 90 * m_PAI / 180
                    End If
                    ' Ticks 3 to 200 give 198 turning steps, so a 1.2-degree slot turns 237.6
                    ' degrees in total per cycle if it stays on screen that long.
                    If (ch_Teki1_1_54_St2_V4_Val0_0_0_drt(i) >= 3 And ch_Teki1_1_54_St2_V4_Val0_0_0_drt(i) <= 200) Then
                        ch_Teki1_1_54_St2_V4_Val0_0_0_dr(i) += 1.2 * m_PAI / 180
                    End If
                    ' Wrapping to 0 here means the next tick increments drt to 1, so the heading
                    ' snaps back to 90 degrees and the curve starts again.
                    If (ch_Teki1_1_54_St2_V4_Val0_0_0_drt(i) >= 201) Then
                        ch_Teki1_1_54_St2_V4_Val0_0_0_drt(i) = 0
                    End If
                End If

                ' Same timing as slots 0-9 but turning the other way, giving a mirrored path.
                If (i >= 10 And i <= 19) Then
                    If (ch_Teki1_1_54_St2_V4_Val0_0_0_drt(i) >= 1 And ch_Teki1_1_54_St2_V4_Val0_0_0_drt(i) <= 2) Then
                        ch_Teki1_1_54_St2_V4_Val0_0_0_dr(i) = 90 * m_PAI / 180
                    End If
                    If (ch_Teki1_1_54_St2_V4_Val0_0_0_drt(i) >= 3 And ch_Teki1_1_54_St2_V4_Val0_0_0_drt(i) <= 200) Then
                        ch_Teki1_1_54_St2_V4_Val0_0_0_dr(i) -= 1.2 * m_PAI / 180
                    End If
                    If (ch_Teki1_1_54_St2_V4_Val0_0_0_drt(i) >= 201) Then
                        ch_Teki1_1_54_St2_V4_Val0_0_0_drt(i) = 0
                    End If
                End If

                ' Slots 20-29 turn at 2 degrees per tick, so over ticks 3 to 200 they sweep 396
                ' degrees, more than a full circle.
                If (i >= 20 And i <= 29) Then
                    If (ch_Teki1_1_54_St2_V4_Val0_0_0_drt(i) >= 1 And ch_Teki1_1_54_St2_V4_Val0_0_0_drt(i) <= 2) Then
                        ch_Teki1_1_54_St2_V4_Val0_0_0_dr(i) = 90 * m_PAI / 180
                    End If
                    If (ch_Teki1_1_54_St2_V4_Val0_0_0_drt(i) >= 3 And ch_Teki1_1_54_St2_V4_Val0_0_0_drt(i) <= 200) Then
                        ch_Teki1_1_54_St2_V4_Val0_0_0_dr(i) += 2 * m_PAI / 180
                    End If
                    If (ch_Teki1_1_54_St2_V4_Val0_0_0_drt(i) >= 201) Then
                        ch_Teki1_1_54_St2_V4_Val0_0_0_drt(i) = 0
                    End If
                End If

                ' Mirror of slots 20-29: the same 2-degree rate with the opposite sign.
                If (i >= 30 And i <= 39) Then
                    If (ch_Teki1_1_54_St2_V4_Val0_0_0_drt(i) >= 1 And ch_Teki1_1_54_St2_V4_Val0_0_0_drt(i) <= 2) Then
                        ch_Teki1_1_54_St2_V4_Val0_0_0_dr(i) = 90 * m_PAI / 180
                    End If
                    If (ch_Teki1_1_54_St2_V4_Val0_0_0_drt(i) >= 3 And ch_Teki1_1_54_St2_V4_Val0_0_0_drt(i) <= 200) Then
                        ch_Teki1_1_54_St2_V4_Val0_0_0_dr(i) -= 2 * m_PAI / 180
                    End If
                    If (ch_Teki1_1_54_St2_V4_Val0_0_0_drt(i) >= 201) Then
                        ch_Teki1_1_54_St2_V4_Val0_0_0_drt(i) = 0
                    End If
                End If

                ' The step is dx * cos and dy * sin of the heading, rounded by CInt to the nearest
                ' integer, with halves going to the even integer. With speed 9 at 90 degrees the x
                ' step is 0 and the y step is +9. At 91.2 degrees, 9 * cos is about -0.19 and
                ' rounds to 0. At 93.6 degrees it is about -0.57 and rounds to -1, so sideways
                ' drift appears only from the third turning step on.
                ch_Teki1_1_54_St2_V4_Val0_0_0_x(i) += CInt(ch_Teki1_1_54_St2_V4_Val0_0_0_dx(i) * Math.Cos(ch_Teki1_1_54_St2_V4_Val0_0_0_dr(i)))
                ch_Teki1_1_54_St2_V4_Val0_0_0_y(i) += CInt(ch_Teki1_1_54_St2_V4_Val0_0_0_dy(i) * Math.Sin(ch_Teki1_1_54_St2_V4_Val0_0_0_dr(i)))

                ' A shot is retired once it passes x <= -130, x >= B270 + 30, y <= -60 or y >=
                ' B480 + 60; the margins let it leave the visible area fully before it disappears.
                If (ch_Teki1_1_54_St2_V4_Val0_0_0_x(i) <= -130 Or ch_Teki1_1_54_St2_V4_Val0_0_0_x(i) >= B270 + 30 Or
                    ch_Teki1_1_54_St2_V4_Val0_0_0_y(i) <= -60 Or ch_Teki1_1_54_St2_V4_Val0_0_0_y(i) >= B480 + 60) Then
                    ' Retiring parks the slot at the same spot and with the same zero speeds that
                    ' Init uses. Clearing active lets Put reuse the slot.
                    ch_Teki1_1_54_St2_V4_Val0_0_0_x(i) = B270 + 2550
                    ch_Teki1_1_54_St2_V4_Val0_0_0_y(i) = (B480 - 10) / 2
                    ch_Teki1_1_54_St2_V4_Val0_0_0_dx(i) = 0
                    ch_Teki1_1_54_St2_V4_Val0_0_0_dy(i) = 0
                    ch_Teki1_1_54_St2_V4_Val0_0_0_active(i) = 0
                End If

                ' The hit test runs only for shots with positive x, and it still runs on the tick
                ' a shot is parked, using the parked position.
                If (ch_Teki1_1_54_St2_V4_Val0_0_0_x(i) > 0) Then
                    ' The test is skipped only when the player flag ch_Jiki1_1_Active is not 1 and
                    ' ch_Jiki1_1_BonBon is already nonzero.
                    If (ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0) Then

                        '½Ãº∞ël
                        If (ch_Teki1_1_54_St2_V4_Val0_0_0_x(i) + 5 >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_54_St2_V4_Val0_0_0_x(i) + 5 <= ch_Jiki1_1_Px + 30) Then
                            '½Ãº∞ël
                            'ç∂è„ã|ã{ê∂¡ÒÁ¾œÀ
                            If (ch_Teki1_1_54_St2_V4_Val0_0_0_y(i) + 5 >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_54_St2_V4_Val0_0_0_y(i) + 5 <= ch_Jiki1_1_Py + 70) Then
                                ' The shot's point (x + 5, y + 5) must fall in the box Px + 20 to
                                ' Px + 30 across and Py + 30 to Py + 70 down. For example, with Px
                                ' = 100 and Py = 200, a shot at x 115..125 and y 225..265 hits.
                                ' The flag is only ever set here, never cleared.
                                ch_Jiki1_1_BonBon = 1
                            End If
                        End If
                    End If
                End If

            End If
        Next

    End Sub

    ''' <summary>
    ''' Resets all 40 St3 Val0_0_0 slots to the parked, inactive state and restarts the spawn
    ''' counter, so the Set schedule begins again from count 0.
    ''' </summary>
    Public Sub InitTeki1_1_54_St3_V4_Val0_0_0()

        ' The parked x of B270 + 2550 lies far past the retire bound of B270 + 30, and both speeds
        ' are 0, so a parked slot stays put even if it is read.
        For i = 0 To 39
            ch_Teki1_1_54_St3_V4_Val0_0_0_x(i) = B270 + 2550
            ch_Teki1_1_54_St3_V4_Val0_0_0_y(i) = (B480 - 10) / 2
            ch_Teki1_1_54_St3_V4_Val0_0_0_dx(i) = 0
            ch_Teki1_1_54_St3_V4_Val0_0_0_dy(i) = 0
            ch_Teki1_1_54_St3_V4_Val0_0_0_dr(i) = 0
            ch_Teki1_1_54_St3_V4_Val0_0_0_drt(i) = 0
            ch_Teki1_1_54_St3_V4_Val0_0_0_acnt(i) = 0
            ch_Teki1_1_54_St3_V4_Val0_0_0_bonbon(i) = 0
            ch_Teki1_1_54_St3_V4_Val0_0_0_bonbon_cnt(i) = 0
            ch_Teki1_1_54_St3_V4_Val0_0_0_active(i) = 0
        Next

        'óÃÅEÁ
        ch_Teki1_1_54_St3_V4_Val0_0_0_cnt = 0

    End Sub

    ''' <summary>
    ''' Launches slot Kazu1 of the St3 Val0_0_0 group. The spawn point, speed and heading come from
    ''' Kazu1 / 10, and the launch position is measured from ch_Teki1_1_Px(54), ch_Teki1_1_Py(54).
    ''' </summary>
    Public Sub PutTeki1_1_54_St3_V4_Val0_0_0(Kazu1 As Integer)

        ' A slot that is still in flight is left untouched, so a scheduled launch is dropped
        ' rather than restarting a live shot.
        If (ch_Teki1_1_54_St3_V4_Val0_0_0_active(Kazu1) = 0) Then
            'ç∂è„
            If (Kazu1 >= 0 And Kazu1 <= 9) Then
                ' Slots 0-9 start at Px - 33, Py + 190 and slots 10-19 at Px + 53, Py + 190; both
                ' lie 43 to either side of Px + 10.
                ch_Teki1_1_54_St3_V4_Val0_0_0_x(Kazu1) = ch_Teki1_1_Px(54) + 10 - 43
                ch_Teki1_1_54_St3_V4_Val0_0_0_y(Kazu1) = ch_Teki1_1_Py(54) + 10 + 180
            End If

            ' âEè„
            If (Kazu1 >= 10 And Kazu1 <= 19) Then
                ch_Teki1_1_54_St3_V4_Val0_0_0_x(Kazu1) = ch_Teki1_1_Px(54) + 10 + 43
                ch_Teki1_1_54_St3_V4_Val0_0_0_y(Kazu1) = ch_Teki1_1_Py(54) + 10 + 180
            End If

            ' ç∂è„ÇÊÇËè≠Çµñ⁄
            If (Kazu1 >= 20 And Kazu1 <= 29) Then
                ' Slots 20-29 and 30-39 start 82 to either side of Px + 10, at Px - 72 and Px +
                ' 92, and 4 higher than the inner pair (Py + 186).
                ch_Teki1_1_54_St3_V4_Val0_0_0_x(Kazu1) = ch_Teki1_1_Px(54) + 10 - 82
                ch_Teki1_1_54_St3_V4_Val0_0_0_y(Kazu1) = ch_Teki1_1_Py(54) + 10 + 176
            End If

            ' âEè„ÇÊÇËè≠Çµñ⁄
            If (Kazu1 >= 30 And Kazu1 <= 39) Then
                ch_Teki1_1_54_St3_V4_Val0_0_0_x(Kazu1) = ch_Teki1_1_Px(54) + 10 + 82
                ch_Teki1_1_54_St3_V4_Val0_0_0_y(Kazu1) = ch_Teki1_1_Py(54) + 10 + 176
            End If

            ' Every group gets the same speed of 9 in both axes, so at the 90-degree start a shot
            ' moves straight down by 9 per tick.
            If (Kazu1 >= 0 And Kazu1 <= 39) Then
                'ë¨ìx
                ch_Teki1_1_54_St3_V4_Val0_0_0_dx(Kazu1) = 9
                ch_Teki1_1_54_St3_V4_Val0_0_0_dy(Kazu1) = 9
            End If

            ' Each group starts at the same 90-degree heading; the groups differ only in spawn
            ' point and in how Move turns them.
            If (Kazu1 >= 0 And Kazu1 <= 9) Then
                'äpìx
                ch_Teki1_1_54_St3_V4_Val0_0_0_dr(Kazu1) = 90 * m_PAI / 180
            End If

            If (Kazu1 >= 10 And Kazu1 <= 19) Then
                'äpìx
                ch_Teki1_1_54_St3_V4_Val0_0_0_dr(Kazu1) = 90 * m_PAI / 180
            End If

            If (Kazu1 >= 20 And Kazu1 <= 29) Then
                'äpìx
                ch_Teki1_1_54_St3_V4_Val0_0_0_dr(Kazu1) = 90 * m_PAI / 180
            End If

            If (Kazu1 >= 30 And Kazu1 <= 39) Then
                'äpìx
                ch_Teki1_1_54_St3_V4_Val0_0_0_dr(Kazu1) = 90 * m_PAI / 180
            End If

            ' Clearing drt makes the first Move tick count as tick 1, which is what re-applies the
            ' 90-degree heading. The active flag is set last, after every field is ready.
            ch_Teki1_1_54_St3_V4_Val0_0_0_drt(Kazu1) = 0
            ch_Teki1_1_54_St3_V4_Val0_0_0_acnt(Kazu1) = 0
            ch_Teki1_1_54_St3_V4_Val0_0_0_bonbon(Kazu1) = 0
            ch_Teki1_1_54_St3_V4_Val0_0_0_bonbon_cnt(Kazu1) = 0
            ch_Teki1_1_54_St3_V4_Val0_0_0_active(Kazu1) = 1
        End If

    End Sub

    ''' <summary>
    ''' Runs the St3 Val0_0_0 launch schedule. Each call while m_Back_No is 3 adds 1 to the counter;
    ''' at any other m_Back_No value the counter is frozen and nothing is launched.
    ''' </summary>
    Public Sub SetTeki1_1_54_St3_V4_Val0_0_0()

        If (m_Back_No = 3) Then

            ch_Teki1_1_54_St3_V4_Val0_0_0_cnt += 1

            ' At count 10 * k, for k from 1 to 10, slots k - 1, k + 9, k + 19 and k + 29 are
            ' launched. For example, count 30 fires slots 2, 12, 22 and 32, so the ten slots of
            ' each group leave one after another, 10 counts apart.
            If (ch_Teki1_1_54_St3_V4_Val0_0_0_cnt = 10) Then
                'ê›íË
                PutTeki1_1_54_St3_V4_Val0_0_0(0)
                PutTeki1_1_54_St3_V4_Val0_0_0(10)
                PutTeki1_1_54_St3_V4_Val0_0_0(20)
                PutTeki1_1_54_St3_V4_Val0_0_0(30)
            End If

            If (ch_Teki1_1_54_St3_V4_Val0_0_0_cnt = 20) Then
                'ê›íË
                PutTeki1_1_54_St3_V4_Val0_0_0(1)
                PutTeki1_1_54_St3_V4_Val0_0_0(11)
                PutTeki1_1_54_St3_V4_Val0_0_0(21)
                PutTeki1_1_54_St3_V4_Val0_0_0(31)
            End If

            If (ch_Teki1_1_54_St3_V4_Val0_0_0_cnt = 30) Then
                'ê›íË
                PutTeki1_1_54_St3_V4_Val0_0_0(2)
                PutTeki1_1_54_St3_V4_Val0_0_0(12)
                PutTeki1_1_54_St3_V4_Val0_0_0(22)
                PutTeki1_1_54_St3_V4_Val0_0_0(32)
            End If

            If (ch_Teki1_1_54_St3_V4_Val0_0_0_cnt = 40) Then
                'ê›íË
                PutTeki1_1_54_St3_V4_Val0_0_0(3)
                PutTeki1_1_54_St3_V4_Val0_0_0(13)
                PutTeki1_1_54_St3_V4_Val0_0_0(23)
                PutTeki1_1_54_St3_V4_Val0_0_0(33)
            End If

            If (ch_Teki1_1_54_St3_V4_Val0_0_0_cnt = 50) Then
                'ê›íË
                PutTeki1_1_54_St3_V4_Val0_0_0(4)
                PutTeki1_1_54_St3_V4_Val0_0_0(14)
                PutTeki1_1_54_St3_V4_Val0_0_0(24)
                PutTeki1_1_54_St3_V4_Val0_0_0(34)
            End If

            If (ch_Teki1_1_54_St3_V4_Val0_0_0_cnt = 60) Then
                'ê›íË
                PutTeki1_1_54_St3_V4_Val0_0_0(5)
                PutTeki1_1_54_St3_V4_Val0_0_0(15)
                PutTeki1_1_54_St3_V4_Val0_0_0(25)
                PutTeki1_1_54_St3_V4_Val0_0_0(35)
            End If

            If (ch_Teki1_1_54_St3_V4_Val0_0_0_cnt = 70) Then
                'ê›íË
                PutTeki1_1_54_St3_V4_Val0_0_0(6)
                PutTeki1_1_54_St3_V4_Val0_0_0(16)
                PutTeki1_1_54_St3_V4_Val0_0_0(26)
                PutTeki1_1_54_St3_V4_Val0_0_0(36)
            End If

            If (ch_Teki1_1_54_St3_V4_Val0_0_0_cnt = 80) Then
                'ê›íË
                PutTeki1_1_54_St3_V4_Val0_0_0(7)
                PutTeki1_1_54_St3_V4_Val0_0_0(17)
                PutTeki1_1_54_St3_V4_Val0_0_0(27)
                PutTeki1_1_54_St3_V4_Val0_0_0(37)
            End If

            If (ch_Teki1_1_54_St3_V4_Val0_0_0_cnt = 90) Then
                'ê›íË
                PutTeki1_1_54_St3_V4_Val0_0_0(8)
                PutTeki1_1_54_St3_V4_Val0_0_0(18)
                PutTeki1_1_54_St3_V4_Val0_0_0(28)
                PutTeki1_1_54_St3_V4_Val0_0_0(38)
            End If

            If (ch_Teki1_1_54_St3_V4_Val0_0_0_cnt = 100) Then
                'ê›íË
                PutTeki1_1_54_St3_V4_Val0_0_0(9)
                PutTeki1_1_54_St3_V4_Val0_0_0(19)
                PutTeki1_1_54_St3_V4_Val0_0_0(29)
                PutTeki1_1_54_St3_V4_Val0_0_0(39)
            End If

            ' Counts 101 to 199 launch nothing, which leaves a pause; the wrap to 0 repeats the
            ' schedule every 200 counts, and Put's active check skips any slot still in flight.
            If (ch_Teki1_1_54_St3_V4_Val0_0_0_cnt >= 200) Then
                ch_Teki1_1_54_St3_V4_Val0_0_0_cnt = 0
            End If

        End If

    End Sub

    ''' <summary>
    ''' Same per-tick stepping, turning, retiring and hit test as the St2 mover, applied to the St3
    ''' Val0_0_0 arrays with the same four turn rules by index block.
    ''' </summary>
    Public Sub MoveTeki1_1_54_St3_V4_Val0_0_0()

        For i As Integer = 0 To 39
            If (ch_Teki1_1_54_St3_V4_Val0_0_0_active(i) = 1) Then
                'ëÅÇÂÇ∑
                ch_Teki1_1_54_St3_V4_Val0_0_0_drt(i) += 1
                ' Slots 0-9 turn by +1.2 degrees per tick on ticks 3 to 200 after the heading is
                ' reset to 90 degrees on ticks 1 and 2.
                If (i >= 0 And i <= 9) Then
                    If (ch_Teki1_1_54_St3_V4_Val0_0_0_drt(i) >= 1 And ch_Teki1_1_54_St3_V4_Val0_0_0_drt(i) <= 2) Then
                        ch_Teki1_1_54_St3_V4_Val0_0_0_dr(i) = 90 * m_PAI / 180
                    End If
                    If (ch_Teki1_1_54_St3_V4_Val0_0_0_drt(i) >= 3 And ch_Teki1_1_54_St3_V4_Val0_0_0_drt(i) <= 200) Then
                        ch_Teki1_1_54_St3_V4_Val0_0_0_dr(i) += 1.2 * m_PAI / 180
                    End If
                    If (ch_Teki1_1_54_St3_V4_Val0_0_0_drt(i) >= 201) Then
                        ch_Teki1_1_54_St3_V4_Val0_0_0_drt(i) = 0
                    End If
                End If

                If (i >= 10 And i <= 19) Then
                    If (ch_Teki1_1_54_St3_V4_Val0_0_0_drt(i) >= 1 And ch_Teki1_1_54_St3_V4_Val0_0_0_drt(i) <= 2) Then
                        ch_Teki1_1_54_St3_V4_Val0_0_0_dr(i) = 90 * m_PAI / 180
                    End If
                    If (ch_Teki1_1_54_St3_V4_Val0_0_0_drt(i) >= 3 And ch_Teki1_1_54_St3_V4_Val0_0_0_drt(i) <= 200) Then
                        ch_Teki1_1_54_St3_V4_Val0_0_0_dr(i) -= 1.2 * m_PAI / 180
                    End If
                    If (ch_Teki1_1_54_St3_V4_Val0_0_0_drt(i) >= 201) Then
                        ch_Teki1_1_54_St3_V4_Val0_0_0_drt(i) = 0
                    End If
                End If

                ' The outer slots 20-39 turn at 2 degrees per tick, +2 for slots 20-29 and -2 for
                ' slots 30-39, so they curl tighter than the inner ones.
                If (i >= 20 And i <= 29) Then
                    If (ch_Teki1_1_54_St3_V4_Val0_0_0_drt(i) >= 1 And ch_Teki1_1_54_St3_V4_Val0_0_0_drt(i) <= 2) Then
                        ch_Teki1_1_54_St3_V4_Val0_0_0_dr(i) = 90 * m_PAI / 180
                    End If
                    If (ch_Teki1_1_54_St3_V4_Val0_0_0_drt(i) >= 3 And ch_Teki1_1_54_St3_V4_Val0_0_0_drt(i) <= 200) Then
                        ch_Teki1_1_54_St3_V4_Val0_0_0_dr(i) += 2 * m_PAI / 180
                    End If
                    If (ch_Teki1_1_54_St3_V4_Val0_0_0_drt(i) >= 201) Then
                        ch_Teki1_1_54_St3_V4_Val0_0_0_drt(i) = 0
                    End If
                End If

                If (i >= 30 And i <= 39) Then
                    If (ch_Teki1_1_54_St3_V4_Val0_0_0_drt(i) >= 1 And ch_Teki1_1_54_St3_V4_Val0_0_0_drt(i) <= 2) Then
                        ch_Teki1_1_54_St3_V4_Val0_0_0_dr(i) = 90 * m_PAI / 180
                    End If
                    If (ch_Teki1_1_54_St3_V4_Val0_0_0_drt(i) >= 3 And ch_Teki1_1_54_St3_V4_Val0_0_0_drt(i) <= 200) Then
                        ch_Teki1_1_54_St3_V4_Val0_0_0_dr(i) -= 2 * m_PAI / 180
                    End If
                    If (ch_Teki1_1_54_St3_V4_Val0_0_0_drt(i) >= 201) Then
                        ch_Teki1_1_54_St3_V4_Val0_0_0_drt(i) = 0
                    End If
                End If

                ' Rounding through CInt leaves the x step at 0 until the heading is about 3.2
                ' degrees away from 90, because 9 * cos must reach 0.5 in size.
                ch_Teki1_1_54_St3_V4_Val0_0_0_x(i) += CInt(ch_Teki1_1_54_St3_V4_Val0_0_0_dx(i) * Math.Cos(ch_Teki1_1_54_St3_V4_Val0_0_0_dr(i)))
                ch_Teki1_1_54_St3_V4_Val0_0_0_y(i) += CInt(ch_Teki1_1_54_St3_V4_Val0_0_0_dy(i) * Math.Sin(ch_Teki1_1_54_St3_V4_Val0_0_0_dr(i)))

                ' The retire bounds and the parking spot match the St2 mover and Init, so a
                ' retired slot looks exactly like a freshly initialised one.
                If (ch_Teki1_1_54_St3_V4_Val0_0_0_x(i) <= -130 Or ch_Teki1_1_54_St3_V4_Val0_0_0_x(i) >= B270 + 30 Or
                    ch_Teki1_1_54_St3_V4_Val0_0_0_y(i) <= -60 Or ch_Teki1_1_54_St3_V4_Val0_0_0_y(i) >= B480 + 60) Then
                    ch_Teki1_1_54_St3_V4_Val0_0_0_x(i) = B270 + 2550
                    ch_Teki1_1_54_St3_V4_Val0_0_0_y(i) = (B480 - 10) / 2
                    ch_Teki1_1_54_St3_V4_Val0_0_0_dx(i) = 0
                    ch_Teki1_1_54_St3_V4_Val0_0_0_dy(i) = 0
                    ch_Teki1_1_54_St3_V4_Val0_0_0_active(i) = 0
                End If

                ' The hit box is the same as in the St2 mover: the shot point (x + 5, y + 5)
                ' inside Px + 20..Px + 30 and Py + 30..Py + 70.
                If (ch_Teki1_1_54_St3_V4_Val0_0_0_x(i) > 0) Then
                    If (ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0) Then

                        '½Ãº∞ël
                        If (ch_Teki1_1_54_St3_V4_Val0_0_0_x(i) + 5 >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_54_St3_V4_Val0_0_0_x(i) + 5 <= ch_Jiki1_1_Px + 30) Then
                            '½Ãº∞ël
                            'ç∂è„ã|ã{ê∂¡ÒÁ¾œÀ
                            If (ch_Teki1_1_54_St3_V4_Val0_0_0_y(i) + 5 >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_54_St3_V4_Val0_0_0_y(i) + 5 <= ch_Jiki1_1_Py + 70) Then
                                ch_Jiki1_1_BonBon = 1
                            End If
                        End If
                    End If
                End If

            End If
        Next

    End Sub

    ''' <summary>
    ''' Parks and clears all 40 St3 Val1_0_0 slots and zeroes their spawn counter; this is the same
    ''' reset as for Val0_0_0, applied to separate arrays.
    ''' </summary>
    Public Sub InitTeki1_1_54_St3_V4_Val1_0_0()

        For i = 0 To 39
            ch_Teki1_1_54_St3_V4_Val1_0_0_x(i) = B270 + 2550
            ch_Teki1_1_54_St3_V4_Val1_0_0_y(i) = (B480 - 10) / 2
            ch_Teki1_1_54_St3_V4_Val1_0_0_dx(i) = 0
            ch_Teki1_1_54_St3_V4_Val1_0_0_dy(i) = 0
            ch_Teki1_1_54_St3_V4_Val1_0_0_dr(i) = 0
            ch_Teki1_1_54_St3_V4_Val1_0_0_drt(i) = 0
            ch_Teki1_1_54_St3_V4_Val1_0_0_acnt(i) = 0
            ch_Teki1_1_54_St3_V4_Val1_0_0_bonbon(i) = 0
            ch_Teki1_1_54_St3_V4_Val1_0_0_bonbon_cnt(i) = 0
            ch_Teki1_1_54_St3_V4_Val1_0_0_active(i) = 0
        Next

        'óÃÅEÁ
        ch_Teki1_1_54_St3_V4_Val1_0_0_cnt = 0

    End Sub

    ''' <summary>
    ''' Launches slot Kazu1 of the St3 Val1_0_0 group if it is inactive. This group starts farther
    ''' out to the sides and higher than Val0_0_0, and otherwise uses the same speed 9 and 90-degree
    ''' heading.
    ''' </summary>
    Public Sub PutTeki1_1_54_St3_V4_Val1_0_0(Kazu1 As Integer)

        If (ch_Teki1_1_54_St3_V4_Val1_0_0_active(Kazu1) = 0) Then
            'ç∂è„
            If (Kazu1 >= 0 And Kazu1 <= 9) Then
                ' 10 - 94 - 52 works out to an offset of -136 and 10 + 94 + 52 to +156, so slots
                ' 0-9 and 10-19 sit 146 either side of Px + 10. The y offset is 10 + 95 - 10 = 95.
                ch_Teki1_1_54_St3_V4_Val1_0_0_x(Kazu1) = ch_Teki1_1_Px(54) + 10 - 94 - 52
                ch_Teki1_1_54_St3_V4_Val1_0_0_y(Kazu1) = ch_Teki1_1_Py(54) + 10 + 95 - 10
            End If

            ' âEè„
            If (Kazu1 >= 10 And Kazu1 <= 19) Then
                ch_Teki1_1_54_St3_V4_Val1_0_0_x(Kazu1) = ch_Teki1_1_Px(54) + 10 + 94 + 52
                ch_Teki1_1_54_St3_V4_Val1_0_0_y(Kazu1) = ch_Teki1_1_Py(54) + 10 + 95 - 10
            End If

            ' ç∂è„ÇÊÇËè≠Çµñ⁄
            If (Kazu1 >= 20 And Kazu1 <= 29) Then
                ' The extra 23 places slots 20-29 at Px - 159 and slots 30-39 at Px + 179, 169
                ' either side of Px + 10, at the same height Py + 95 as the inner pair.
                ch_Teki1_1_54_St3_V4_Val1_0_0_x(Kazu1) = ch_Teki1_1_Px(54) + 10 - 94 - 52 - 23
                ch_Teki1_1_54_St3_V4_Val1_0_0_y(Kazu1) = ch_Teki1_1_Py(54) + 10 + 95 - 10
            End If

            ' âEè„ÇÊÇËè≠Çµñ⁄
            If (Kazu1 >= 30 And Kazu1 <= 39) Then
                ch_Teki1_1_54_St3_V4_Val1_0_0_x(Kazu1) = ch_Teki1_1_Px(54) + 10 + 94 + 52 + 23
                ch_Teki1_1_54_St3_V4_Val1_0_0_y(Kazu1) = ch_Teki1_1_Py(54) + 10 + 95 - 10
            End If

            ' The range check covers all four blocks, so any slot from 0 to 39 gets speed 9 in
            ' both axes.
            If (Kazu1 >= 0 And Kazu1 <= 39) Then
                'ë¨ìx
                ch_Teki1_1_54_St3_V4_Val1_0_0_dx(Kazu1) = 9
                ch_Teki1_1_54_St3_V4_Val1_0_0_dy(Kazu1) = 9
            End If

            If (Kazu1 >= 0 And Kazu1 <= 9) Then
                'äpìx
                ch_Teki1_1_54_St3_V4_Val1_0_0_dr(Kazu1) = 90 * m_PAI / 180
            End If

            If (Kazu1 >= 10 And Kazu1 <= 19) Then
                'äpìx
                ch_Teki1_1_54_St3_V4_Val1_0_0_dr(Kazu1) = 90 * m_PAI / 180
            End If

            If (Kazu1 >= 20 And Kazu1 <= 29) Then
                'äpìx
                ch_Teki1_1_54_St3_V4_Val1_0_0_dr(Kazu1) = 90 * m_PAI / 180
            End If

            If (Kazu1 >= 30 And Kazu1 <= 39) Then
                'äpìx
                ch_Teki1_1_54_St3_V4_Val1_0_0_dr(Kazu1) = 90 * m_PAI / 180
            End If

            ' Resetting drt to 0 here is what lets the next Move tick re-apply the 90-degree
            ' heading before turning begins.
            ch_Teki1_1_54_St3_V4_Val1_0_0_drt(Kazu1) = 0
            ch_Teki1_1_54_St3_V4_Val1_0_0_acnt(Kazu1) = 0
            ch_Teki1_1_54_St3_V4_Val1_0_0_bonbon(Kazu1) = 0
            ch_Teki1_1_54_St3_V4_Val1_0_0_bonbon_cnt(Kazu1) = 0
            ch_Teki1_1_54_St3_V4_Val1_0_0_active(Kazu1) = 1
        End If

    End Sub

    ''' <summary>
    ''' Launch schedule for St3 Val1_0_0, the same as for Val0_0_0 but with its own counter. It also
    ''' runs only while m_Back_No is 3 and fires four slots, one per block, at each count from 10 to
    ''' 100 in steps of 10.
    ''' </summary>
    Public Sub SetTeki1_1_54_St3_V4_Val1_0_0()

        If (m_Back_No = 3) Then

            ch_Teki1_1_54_St3_V4_Val1_0_0_cnt += 1

            ' Count 10 fires the first slot of each block (0, 10, 20, 30); later multiples of 10
            ' step to the next slot in each block.
            If (ch_Teki1_1_54_St3_V4_Val1_0_0_cnt = 10) Then
                'ê›íË
                PutTeki1_1_54_St3_V4_Val1_0_0(0)
                PutTeki1_1_54_St3_V4_Val1_0_0(10)
                PutTeki1_1_54_St3_V4_Val1_0_0(20)
                PutTeki1_1_54_St3_V4_Val1_0_0(30)
            End If

            If (ch_Teki1_1_54_St3_V4_Val1_0_0_cnt = 20) Then
                'ê›íË
                PutTeki1_1_54_St3_V4_Val1_0_0(1)
                PutTeki1_1_54_St3_V4_Val1_0_0(11)
                PutTeki1_1_54_St3_V4_Val1_0_0(21)
                PutTeki1_1_54_St3_V4_Val1_0_0(31)
            End If

            If (ch_Teki1_1_54_St3_V4_Val1_0_0_cnt = 30) Then
                'ê›íË
                PutTeki1_1_54_St3_V4_Val1_0_0(2)
                PutTeki1_1_54_St3_V4_Val1_0_0(12)
                PutTeki1_1_54_St3_V4_Val1_0_0(22)
                PutTeki1_1_54_St3_V4_Val1_0_0(32)
            End If

            If (ch_Teki1_1_54_St3_V4_Val1_0_0_cnt = 40) Then
                'ê›íË
                PutTeki1_1_54_St3_V4_Val1_0_0(3)
                PutTeki1_1_54_St3_V4_Val1_0_0(13)
                PutTeki1_1_54_St3_V4_Val1_0_0(23)
                PutTeki1_1_54_St3_V4_Val1_0_0(33)
            End If

            If (ch_Teki1_1_54_St3_V4_Val1_0_0_cnt = 50) Then
                'ê›íË
                PutTeki1_1_54_St3_V4_Val1_0_0(4)
                PutTeki1_1_54_St3_V4_Val1_0_0(14)
                PutTeki1_1_54_St3_V4_Val1_0_0(24)
                PutTeki1_1_54_St3_V4_Val1_0_0(34)
            End If

            If (ch_Teki1_1_54_St3_V4_Val1_0_0_cnt = 60) Then
                'ê›íË
                PutTeki1_1_54_St3_V4_Val1_0_0(5)
                PutTeki1_1_54_St3_V4_Val1_0_0(15)
                PutTeki1_1_54_St3_V4_Val1_0_0(25)
                PutTeki1_1_54_St3_V4_Val1_0_0(35)
            End If

            If (ch_Teki1_1_54_St3_V4_Val1_0_0_cnt = 70) Then
                'ê›íË
                PutTeki1_1_54_St3_V4_Val1_0_0(6)
                PutTeki1_1_54_St3_V4_Val1_0_0(16)
                PutTeki1_1_54_St3_V4_Val1_0_0(26)
                PutTeki1_1_54_St3_V4_Val1_0_0(36)
            End If

            If (ch_Teki1_1_54_St3_V4_Val1_0_0_cnt = 80) Then
                'ê›íË
                PutTeki1_1_54_St3_V4_Val1_0_0(7)
                PutTeki1_1_54_St3_V4_Val1_0_0(17)
                PutTeki1_1_54_St3_V4_Val1_0_0(27)
                PutTeki1_1_54_St3_V4_Val1_0_0(37)
            End If

            If (ch_Teki1_1_54_St3_V4_Val1_0_0_cnt = 90) Then
                'ê›íË
                PutTeki1_1_54_St3_V4_Val1_0_0(8)
                PutTeki1_1_54_St3_V4_Val1_0_0(18)
                PutTeki1_1_54_St3_V4_Val1_0_0(28)
                PutTeki1_1_54_St3_V4_Val1_0_0(38)
            End If

            If (ch_Teki1_1_54_St3_V4_Val1_0_0_cnt = 100) Then
                'ê›íË
                PutTeki1_1_54_St3_V4_Val1_0_0(9)
                PutTeki1_1_54_St3_V4_Val1_0_0(19)
                PutTeki1_1_54_St3_V4_Val1_0_0(29)
                PutTeki1_1_54_St3_V4_Val1_0_0(39)
            End If

            ' The wrap at 200 gives a 100-count quiet gap after the tenth volley before slot 0 of
            ' each block can fire again.
            If (ch_Teki1_1_54_St3_V4_Val1_0_0_cnt >= 200) Then
                ch_Teki1_1_54_St3_V4_Val1_0_0_cnt = 0
            End If

        End If

    End Sub

End Class
