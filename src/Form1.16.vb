' Each frame this part of Form1 advances a 100-slot ring of shots that curve as they fly, moves
' the pickup items released by defeated enemies, and paints a scripted background. The shots and
' items read the player position in ch_Jiki1_1_Px and ch_Jiki1_1_Py. Shots raise ch_Jiki1_1_BonBon
' on contact, while items add to m_Score and m_Itemusuu when collected. Items need InitItem1_1 to
' run first so every slot starts parked and inactive. All three routines take their bounds from
' B270 and B480 and are driven by the shared m_GameTime and m_Back_No.
Partial Public Class Form1
    Inherits Form

    ''' <summary>
    ''' Runs once per tick over all 100 shot slots. Only slots whose active flag is 1 are touched.
    ''' Each active slot steers by its own angle, moves, is parked once it leaves the margin box,
    ''' and is tested against the player's hit box.
    ''' </summary>
    Sub MoveTeki1_1_54_St3_V100_En_Val0_0_1()
        Dim i As Integer
        '敵の移動処理
        For i = 0 To 99
            If ch_Teki1_1_54_St3_V100_En_Val0_0_1_active(i) = 1 Then
                ' drt is a per-slot cycle counter. Ticks 1 and 2 load the group's start angle,
                ' ticks 3 to 200 bend it, and 201 restarts the cycle.
                ch_Teki1_1_54_St3_V100_En_Val0_0_1_drt(i) += 1
                ' Slots come in groups of ten, and each group starts at k*72 degrees. For k = 2.5,
                ' 2, 1.5, 1, 0.5, 0, -0.5, -1, -1.5 and -2 this gives 180, 144, 108, 72, 36, 0,
                ' -36, -72, -108 and -144 degrees, which fans the shots out like spokes.
                If i >= 0 And i <= 9 Then
                    If ch_Teki1_1_54_St3_V100_En_Val0_0_1_drt(i) >= 1 And ch_Teki1_1_54_St3_V100_En_Val0_0_1_drt(i) <= 2 Then
                        ' 2.5 * 2 * 36 = 180 degrees, converted to radians as pi, so this group
                        ' heads toward negative x.
                        ch_Teki1_1_54_St3_V100_En_Val0_0_1_dr(i) = 2.5 * 2 * 36 / 180 * Math.PI
                    End If
                    If ch_Teki1_1_54_St3_V100_En_Val0_0_1_drt(i) >= 3 And ch_Teki1_1_54_St3_V100_En_Val0_0_1_drt(i) <= 200 Then
                        ' Takes 0.3 degrees off per tick for 198 ticks, 59.4 degrees in all. Group
                        ' 0-9 therefore swings from 180 to 120.6 degrees before its angle is
                        ' reloaded.
                        ch_Teki1_1_54_St3_V100_En_Val0_0_1_dr(i) -= 0.3 / 180 * Math.PI
                    End If
                    ' On tick 201 the angle is left as it was and the counter drops to 0. The next
                    ' tick makes it 1 and restores the start angle, so one full cycle is 201
                    ' ticks.
                    If ch_Teki1_1_54_St3_V100_En_Val0_0_1_drt(i) >= 201 Then
                        ch_Teki1_1_54_St3_V100_En_Val0_0_1_drt(i) = 0
                    End If
                End If
                If i >= 10 And i <= 19 Then
                    If ch_Teki1_1_54_St3_V100_En_Val0_0_1_drt(i) >= 1 And ch_Teki1_1_54_St3_V100_En_Val0_0_1_drt(i) <= 2 Then
                        ch_Teki1_1_54_St3_V100_En_Val0_0_1_dr(i) = 2 * 2 * 36 / 180 * Math.PI
                    End If
                    If ch_Teki1_1_54_St3_V100_En_Val0_0_1_drt(i) >= 3 And ch_Teki1_1_54_St3_V100_En_Val0_0_1_drt(i) <= 200 Then
                        ch_Teki1_1_54_St3_V100_En_Val0_0_1_dr(i) -= 0.3 / 180 * Math.PI
                    End If
                    If ch_Teki1_1_54_St3_V100_En_Val0_0_1_drt(i) >= 201 Then
                        ch_Teki1_1_54_St3_V100_En_Val0_0_1_drt(i) = 0
                    End If
                End If
                If i >= 20 And i <= 29 Then
                    If ch_Teki1_1_54_St3_V100_En_Val0_0_1_drt(i) >= 1 And ch_Teki1_1_54_St3_V100_En_Val0_0_1_drt(i) <= 2 Then
                        ch_Teki1_1_54_St3_V100_En_Val0_0_1_dr(i) = 1.5 * 2 * 36 / 180 * Math.PI
                    End If
                    If ch_Teki1_1_54_St3_V100_En_Val0_0_1_drt(i) >= 3 And ch_Teki1_1_54_St3_V100_En_Val0_0_1_drt(i) <= 200 Then
                        ch_Teki1_1_54_St3_V100_En_Val0_0_1_dr(i) -= 0.3 / 180 * Math.PI
                    End If
                    If ch_Teki1_1_54_St3_V100_En_Val0_0_1_drt(i) >= 201 Then
                        ch_Teki1_1_54_St3_V100_En_Val0_0_1_drt(i) = 0
                    End If
                End If
                If i >= 30 And i <= 39 Then
                    If ch_Teki1_1_54_St3_V100_En_Val0_0_1_drt(i) >= 1 And ch_Teki1_1_54_St3_V100_En_Val0_0_1_drt(i) <= 2 Then
                        ch_Teki1_1_54_St3_V100_En_Val0_0_1_dr(i) = 1 * 2 * 36 / 180 * Math.PI
                    End If
                    If ch_Teki1_1_54_St3_V100_En_Val0_0_1_drt(i) >= 3 And ch_Teki1_1_54_St3_V100_En_Val0_0_1_drt(i) <= 200 Then
                        ch_Teki1_1_54_St3_V100_En_Val0_0_1_dr(i) -= 0.3 / 180 * Math.PI
                    End If
                    If ch_Teki1_1_54_St3_V100_En_Val0_0_1_drt(i) >= 201 Then
                        ch_Teki1_1_54_St3_V100_En_Val0_0_1_drt(i) = 0
                    End If
                End If
                If i >= 40 And i <= 49 Then
                    If ch_Teki1_1_54_St3_V100_En_Val0_0_1_drt(i) >= 1 And ch_Teki1_1_54_St3_V100_En_Val0_0_1_drt(i) <= 2 Then
                        ch_Teki1_1_54_St3_V100_En_Val0_0_1_dr(i) = 0.5 * 2 * 36 / 180 * Math.PI
                    End If
                    If ch_Teki1_1_54_St3_V100_En_Val0_0_1_drt(i) >= 3 And ch_Teki1_1_54_St3_V100_En_Val0_0_1_drt(i) <= 200 Then
                        ch_Teki1_1_54_St3_V100_En_Val0_0_1_dr(i) -= 0.3 / 180 * Math.PI
                    End If
                    If ch_Teki1_1_54_St3_V100_En_Val0_0_1_drt(i) >= 201 Then
                        ch_Teki1_1_54_St3_V100_En_Val0_0_1_drt(i) = 0
                    End If
                End If
                If i >= 50 And i <= 59 Then
                    If ch_Teki1_1_54_St3_V100_En_Val0_0_1_drt(i) >= 1 And ch_Teki1_1_54_St3_V100_En_Val0_0_1_drt(i) <= 2 Then
                        ch_Teki1_1_54_St3_V100_En_Val0_0_1_dr(i) = 0 * 2 * 36 / 180 * Math.PI
                    End If
                    If ch_Teki1_1_54_St3_V100_En_Val0_0_1_drt(i) >= 3 And ch_Teki1_1_54_St3_V100_En_Val0_0_1_drt(i) <= 200 Then
                        ch_Teki1_1_54_St3_V100_En_Val0_0_1_dr(i) -= 0.3 / 180 * Math.PI
                    End If
                    If ch_Teki1_1_54_St3_V100_En_Val0_0_1_drt(i) >= 201 Then
                        ch_Teki1_1_54_St3_V100_En_Val0_0_1_drt(i) = 0
                    End If
                End If
                ' The upper bound of this group is ch_Jiki1_1_Shot1_1_MAX rather than a literal.
                ' The indices it covers depend on that field's value.
                If i >= 60 And i <= ch_Jiki1_1_Shot1_1_MAX Then
                    If ch_Teki1_1_54_St3_V100_En_Val0_0_1_drt(i) >= 1 And ch_Teki1_1_54_St3_V100_En_Val0_0_1_drt(i) <= 2 Then
                        ch_Teki1_1_54_St3_V100_En_Val0_0_1_dr(i) = -0.5 * 2 * 36 / 180 * Math.PI
                    End If
                    If ch_Teki1_1_54_St3_V100_En_Val0_0_1_drt(i) >= 3 And ch_Teki1_1_54_St3_V100_En_Val0_0_1_drt(i) <= 200 Then
                        ch_Teki1_1_54_St3_V100_En_Val0_0_1_dr(i) -= 0.3 / 180 * Math.PI
                    End If
                    If ch_Teki1_1_54_St3_V100_En_Val0_0_1_drt(i) >= 201 Then
                        ch_Teki1_1_54_St3_V100_En_Val0_0_1_drt(i) = 0
                    End If
                End If
                ' The upper bound here is ch_Jiki1_1_Shot1_7_MAX, so this group's extent also
                ' depends on a field rather than a fixed 79.
                If i >= 70 And i <= ch_Jiki1_1_Shot1_7_MAX Then
                    If ch_Teki1_1_54_St3_V100_En_Val0_0_1_drt(i) >= 1 And ch_Teki1_1_54_St3_V100_En_Val0_0_1_drt(i) <= 2 Then
                        ch_Teki1_1_54_St3_V100_En_Val0_0_1_dr(i) = -1 * 2 * 36 / 180 * Math.PI
                    End If
                    If ch_Teki1_1_54_St3_V100_En_Val0_0_1_drt(i) >= 3 And ch_Teki1_1_54_St3_V100_En_Val0_0_1_drt(i) <= 200 Then
                        ch_Teki1_1_54_St3_V100_En_Val0_0_1_dr(i) -= 0.3 / 180 * Math.PI
                    End If
                    If ch_Teki1_1_54_St3_V100_En_Val0_0_1_drt(i) >= 201 Then
                        ch_Teki1_1_54_St3_V100_En_Val0_0_1_drt(i) = 0
                    End If
                End If
                If i >= 80 And i <= 89 Then
                    If ch_Teki1_1_54_St3_V100_En_Val0_0_1_drt(i) >= 1 And ch_Teki1_1_54_St3_V100_En_Val0_0_1_drt(i) <= 2 Then
                        ch_Teki1_1_54_St3_V100_En_Val0_0_1_dr(i) = -1.5 * 2 * 36 / 180 * Math.PI
                    End If
                    If ch_Teki1_1_54_St3_V100_En_Val0_0_1_drt(i) >= 3 And ch_Teki1_1_54_St3_V100_En_Val0_0_1_drt(i) <= 200 Then
                        ch_Teki1_1_54_St3_V100_En_Val0_0_1_dr(i) -= 0.3 / 180 * Math.PI
                    End If
                    If ch_Teki1_1_54_St3_V100_En_Val0_0_1_drt(i) >= 201 Then
                        ch_Teki1_1_54_St3_V100_En_Val0_0_1_drt(i) = 0
                    End If
                End If
                If i >= 90 And i <= 99 Then
                    If ch_Teki1_1_54_St3_V100_En_Val0_0_1_drt(i) >= 1 And ch_Teki1_1_54_St3_V100_En_Val0_0_1_drt(i) <= 2 Then
                        ch_Teki1_1_54_St3_V100_En_Val0_0_1_dr(i) = -2 * 2 * 36 / 180 * Math.PI
                    End If
                    If ch_Teki1_1_54_St3_V100_En_Val0_0_1_drt(i) >= 3 And ch_Teki1_1_54_St3_V100_En_Val0_0_1_drt(i) <= 200 Then
                        ch_Teki1_1_54_St3_V100_En_Val0_0_1_dr(i) -= 0.3 / 180 * Math.PI
                    End If
                    If ch_Teki1_1_54_St3_V100_En_Val0_0_1_drt(i) >= 201 Then
                        ch_Teki1_1_54_St3_V100_En_Val0_0_1_drt(i) = 0
                    End If
                End If
                ' Each step is rounded to a whole pixel by CInt, which rounds halves to even.
                ' Sub-pixel motion is dropped every tick. For example, with dx = 1 and an angle
                ' whose cosine is 0.4, x never changes.
                ch_Teki1_1_54_St3_V100_En_Val0_0_1_x(i) += CInt(ch_Teki1_1_54_St3_V100_En_Val0_0_1_dx(i) * Math.Cos(ch_Teki1_1_54_St3_V100_En_Val0_0_1_dr(i)))
                ch_Teki1_1_54_St3_V100_En_Val0_0_1_y(i) += CInt(ch_Teki1_1_54_St3_V100_En_Val0_0_1_dy(i) * Math.Sin(ch_Teki1_1_54_St3_V100_En_Val0_0_1_dr(i)))

                ' The margin box reaches 130 px left of zero, 30 past B270, 60 above zero and 60
                ' past B480. Only shots that leave it are retired.
                If ch_Teki1_1_54_St3_V100_En_Val0_0_1_x(i) <= -130 Or ch_Teki1_1_54_St3_V100_En_Val0_0_1_x(i) >= B270 + 30 Or ch_Teki1_1_54_St3_V100_En_Val0_0_1_y(i) <= -60 Or ch_Teki1_1_54_St3_V100_En_Val0_0_1_y(i) >= B480 + 60 Then
                    ' Parks the shot far to the right of B270 and halfway down, with zero speed. A
                    ' retired slot then neither moves nor shows.
                    ch_Teki1_1_54_St3_V100_En_Val0_0_1_x(i) = B270 + 2550
                    ch_Teki1_1_54_St3_V100_En_Val0_0_1_y(i) = (B480 - 10) / 2
                    ch_Teki1_1_54_St3_V100_En_Val0_0_1_dx(i) = 0
                    ch_Teki1_1_54_St3_V100_En_Val0_0_1_dy(i) = 0
                    ch_Teki1_1_54_St3_V100_En_Val0_0_1_active(i) = 0
                End If
                '敵の描写は、描写処理で行う

                If ch_Teki1_1_54_St3_V100_En_Val0_0_1_x(i) > 0 Then
                    ' The hit test runs while the player is active, or while the BonBon flag is
                    ' still 0.
                    If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                        ' The shot point (x+5, y+5) must fall within a narrow core of the player,
                        ' 20-30 px across and 30-70 px down from its origin.
                        If ch_Teki1_1_54_St3_V100_En_Val0_0_1_x(i) + 5 >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_54_St3_V100_En_Val0_0_1_x(i) + 5 <= ch_Jiki1_1_Px + 30 Then
                            If ch_Teki1_1_54_St3_V100_En_Val0_0_1_y(i) + 5 >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_54_St3_V100_En_Val0_0_1_y(i) + 5 <= ch_Jiki1_1_Py + 70 Then
                                ' Only sets the flag. Whatever reacts to BonBon happens outside
                                ' this routine, and the shot itself stays alive.
                                ch_Jiki1_1_BonBon = 1
                            End If
                        End If
                    End If
                End If
            End If
        Next i
    End Sub
    ''' <summary>
    ''' Puts every item slot, ch_Teki1_1_MAX+1 enemies by 9 slots each, back into the parked, idle
    ''' state, and clears the collected-speed bonus.
    ''' </summary>
    Sub InitItem1_1()
        Dim i As Integer
        Dim j As Integer
        For i = 0 To ch_Teki1_1_MAX
            For j = 0 To 8
                ' (-5550, 5550) is the parking spot used throughout. It lies far outside the
                ' field, so parked items neither draw on screen nor reach the player's box.
                ch_Item1_1_x(i, j) = -5550
                ch_Item1_1_y(i, j) = 5550
                ch_Item1_1_dx(i, j) = 0
                ch_Item1_1_dy(i, j) = 0
                ch_Item1_1_cnt1_1(i, j) = 0
                ch_Item1_1_cn1_1(i, j) = 0
                ch_Item1_1_drt1_1(i, j) = 0
                ch_Item1_1_dr1_1(i, j) = 0
                ch_Item1_1_acnt(i, j) = 0
                ch_Item1_1_Active(i, j) = 0
                ch_Item1_1_Active2(i, j) = 0
            Next j
        Next i
        ch_Item1_1_Jiki1_1_Speed = 0
    End Sub
    ''' <summary>
    ''' For each enemy i and item slot j, this spawns items from a defeated enemy, steers them
    ''' toward the player, and runs the collect countdown on contact. It also retires items that
    ''' fall below the screen. Spawning is gated by m_Itemu_On, but movement and collection run
    ''' regardless.
    ''' </summary>
    Sub MoveItem1_1()
        Dim i As Integer
        Dim j As Integer
        For i = 0 To ch_Teki1_1_MAX
            For j = 0 To 8
                If m_Itemu_On = 1 Then
                    If m_Back_No = 1 Then
                        ' On background 1 only slot 0 spawns, so each enemy drops one item.
                        If j = 0 Then
                            ' Spawns only into an idle slot, and only while this enemy's
                            ' BonBon_Cnt is exactly 8. An idle slot refills whenever that count is
                            ' still 8.
                            If ch_Item1_1_Active(i, j) = 0 And ch_Teki1_1_BonBon_Cnt(i) = 8 Then
                                ' Places the item at the enemy's position shifted by -1 px on both
                                ' axes, with all counters cleared.
                                ch_Item1_1_x(i, j) = ch_Teki1_1_Px(i) + 0 - 1
                                ch_Item1_1_y(i, j) = ch_Teki1_1_Py(i) + 0 - 1
                                ch_Item1_1_dx(i, j) = 0
                                ch_Item1_1_dy(i, j) = 0
                                ch_Item1_1_cnt1_1(i, j) = 0
                                ch_Item1_1_cn1_1(i, j) = 0
                                ch_Item1_1_drt1_1(i, j) = 0
                                ch_Item1_1_dr1_1(i, j) = 0
                                ch_Item1_1_acnt(i, j) = 0
                                ch_Item1_1_Active2(i, j) = 0
                                ch_Item1_1_Active(i, j) = 1
                            End If
                        End If
                    End If
                    ' Background 20 fills slots 0-2, background 30 fills 0-4, and background 2
                    ' fills 0-6.
                    If m_Back_No = 20 Then
                        If j >= 0 And j <= 2 Then
                            If ch_Item1_1_Active(i, j) = 0 And ch_Teki1_1_BonBon_Cnt(i) = 8 Then
                                ch_Item1_1_x(i, j) = ch_Teki1_1_Px(i) + 0 - 1
                                ch_Item1_1_y(i, j) = ch_Teki1_1_Py(i) + 0 - 1
                                ch_Item1_1_dx(i, j) = 0
                                ch_Item1_1_dy(i, j) = 0
                                ch_Item1_1_cnt1_1(i, j) = 0
                                ch_Item1_1_cn1_1(i, j) = 0
                                ch_Item1_1_drt1_1(i, j) = 0
                                ch_Item1_1_dr1_1(i, j) = 0
                                ch_Item1_1_acnt(i, j) = 0
                                ch_Item1_1_Active2(i, j) = 0
                                ch_Item1_1_Active(i, j) = 1
                            End If
                        End If
                    End If
                    If m_Back_No = 30 Then
                        If j >= 0 And j <= 4 Then
                            If ch_Item1_1_Active(i, j) = 0 And ch_Teki1_1_BonBon_Cnt(i) = 8 Then
                                ch_Item1_1_x(i, j) = ch_Teki1_1_Px(i) + 0 - 1
                                ch_Item1_1_y(i, j) = ch_Teki1_1_Py(i) + 0 - 1
                                ch_Item1_1_dx(i, j) = 0
                                ch_Item1_1_dy(i, j) = 6
                                ch_Item1_1_cnt1_1(i, j) = 0
                                ch_Item1_1_cn1_1(i, j) = 0
                                ch_Item1_1_drt1_1(i, j) = 0
                                ch_Item1_1_dr1_1(i, j) = 0
                                ch_Item1_1_acnt(i, j) = 0
                                ch_Item1_1_Active2(i, j) = 0
                                ch_Item1_1_Active(i, j) = 1
                            End If
                        End If
                    End If
                    If m_Back_No = 2 Then
                        If j >= 0 And j <= 6 Then
                            If ch_Item1_1_Active(i, j) = 0 And ch_Teki1_1_BonBon_Cnt(i) = 8 Then
                                ch_Item1_1_x(i, j) = ch_Teki1_1_Px(i) + 0 - 1
                                ch_Item1_1_y(i, j) = ch_Teki1_1_Py(i) + 0 - 1
                                ch_Item1_1_dx(i, j) = 0
                                ch_Item1_1_dy(i, j) = 0
                                ch_Item1_1_cnt1_1(i, j) = 0
                                ch_Item1_1_cn1_1(i, j) = 0
                                ch_Item1_1_drt1_1(i, j) = 0
                                ch_Item1_1_dr1_1(i, j) = 0
                                ch_Item1_1_acnt(i, j) = 0
                                ch_Item1_1_Active2(i, j) = 0
                                ch_Item1_1_Active(i, j) = 1
                            End If
                        End If
                    End If
                    ' Because 20 and 30 are also >= 3, this block runs for them as well. Slots
                    ' already made active above are skipped, and the rest up to slot 8 spawn here,
                    ' so those backgrounds get all nine.
                    If m_Back_No >= 3 Then
                        If j >= 0 And j <= 8 Then
                            If ch_Item1_1_Active(i, j) = 0 And ch_Teki1_1_BonBon_Cnt(i) = 8 Then
                                ch_Item1_1_x(i, j) = ch_Teki1_1_Px(i) + 0 - 1
                                ch_Item1_1_y(i, j) = ch_Teki1_1_Py(i) + 0 - 1
                                ch_Item1_1_dx(i, j) = 0
                                ch_Item1_1_dy(i, j) = 0
                                ch_Item1_1_cnt1_1(i, j) = 0
                                ch_Item1_1_cn1_1(i, j) = 0
                                ch_Item1_1_drt1_1(i, j) = 0
                                ch_Item1_1_dr1_1(i, j) = 0
                                ch_Item1_1_acnt(i, j) = 0
                                ch_Item1_1_Active2(i, j) = 0
                                ch_Item1_1_Active(i, j) = 1
                            End If
                        End If
                    End If
                End If
                ' Active items cycle on drt1_1. For 15 ticks they fly in a fan, for the next 105
                ' ticks they head straight for the player, and then the counter restarts.
                If ch_Item1_1_Active(i, j) = 1 Then
                    ch_Item1_1_drt1_1(i, j) += 1
                    If ch_Item1_1_drt1_1(i, j) >= 1 And ch_Item1_1_drt1_1(i, j) <= 15 Then
                        ch_Item1_1_dx(i, j) = 8
                        ch_Item1_1_dy(i, j) = 8
                        If j >= 0 And j <= 8 Then
                            ' Atan2 of (item - player) points away from the player, so adding pi
                            ' aims at the player. The centres used are item (x+16, y+8) and player
                            ' (Px+25, Py+30). 10*j - 35 then fans the slots out: slot 0 is offset
                            ' by -35 degrees, slot 4 by +5 and slot 8 by +45.
                            ch_Item1_1_dr1_1(i, j) = 10 * j * Math.PI / 180 - 35 * Math.PI / 180 + Math.PI + Math.Atan2((ch_Item1_1_y(i, j) + 8) - (ch_Jiki1_1_Py + 30), (ch_Item1_1_x(i, j) + 16) - (ch_Jiki1_1_Px + 25))
                        End If
                    End If
                    If ch_Item1_1_drt1_1(i, j) >= 16 And ch_Item1_1_drt1_1(i, j) <= 120 Then
                        ch_Item1_1_dx(i, j) = 8
                        ch_Item1_1_dy(i, j) = 8
                        ' Re-aims every tick, so the item follows the player as it moves.
                        ch_Item1_1_dr1_1(i, j) = Math.PI + Math.Atan2((ch_Item1_1_y(i, j) + 8) - (ch_Jiki1_1_Py + 30), (ch_Item1_1_x(i, j) + 16) - (ch_Jiki1_1_Px + 25))
                    End If
                    ' On tick 121 the angle is not updated and the item reuses the last heading.
                    ' The counter then restarts, which brings back the fan phase.
                    If ch_Item1_1_drt1_1(i, j) >= 121 Then
                        ch_Item1_1_drt1_1(i, j) = 0
                    End If
                    ' Speed 8 on both axes makes every step 8 px long along the current heading.
                    ch_Item1_1_x(i, j) += ch_Item1_1_dx(i, j) * Math.Cos(ch_Item1_1_dr1_1(i, j))
                    ch_Item1_1_y(i, j) += ch_Item1_1_dy(i, j) * Math.Sin(ch_Item1_1_dr1_1(i, j))
                End If

                ' Active2 is 1 once the item has touched the player and 2 after it has been
                ' collected. The counts below run a 20-tick pickup animation held in cn1_1.
                If ch_Item1_1_Active2(i, j) = 1 Then
                    ch_Item1_1_dx(i, j) = 0
                    ch_Item1_1_dy(i, j) = 0
                    ' cnt1_1 stops counting after 21, so the collect branch below has a fixed end
                    ' state.
                    If ch_Item1_1_cnt1_1(i, j) >= 0 And ch_Item1_1_cnt1_1(i, j) <= 20 Then
                        ch_Item1_1_cnt1_1(i, j) += 1
                    End If
                    ' cn1_1 rises by 2 for ticks 1-10, reaching 20, then falls by 4 for ticks
                    ' 11-20, ending at -20.
                    If ch_Item1_1_cnt1_1(i, j) >= 1 And ch_Item1_1_cnt1_1(i, j) <= 10 Then
                        ch_Item1_1_cn1_1(i, j) += 2
                    End If
                    If ch_Item1_1_cnt1_1(i, j) >= 11 And ch_Item1_1_cnt1_1(i, j) <= 20 Then
                        ch_Item1_1_cn1_1(i, j) -= 4
                    End If
                    ' Reached on the 20th tick after contact. The item is parked, marked
                    ' collected, and the score rises by 24.
                    If ch_Item1_1_cnt1_1(i, j) >= 20 Then
                        ch_Item1_1_cnt1_1(i, j) = 21
                        ch_Item1_1_x(i, j) = -5550
                        ch_Item1_1_y(i, j) = 5550
                        ch_Item1_1_Active2(i, j) = 2
                        m_Score += 24
                        ' With speed-up off, the bonus is cleared on every pickup. With it on,
                        ' only pickups from enemies 0-55, made while m_GameTime is 1000-6000, add
                        ' 1, capped at 6.
                        If m_SpeedUp_On = 0 Then
                            ch_Item1_1_Jiki1_1_Speed = 0
                        End If
                        If m_SpeedUp_On = 1 Then
                            If m_GameTime >= 1000 And m_GameTime <= 6000 Then
                                If i >= 0 And i <= 55 Then
                                    ch_Item1_1_Jiki1_1_Speed += 1
                                    If ch_Item1_1_Jiki1_1_Speed >= 6 Then
                                        ch_Item1_1_Jiki1_1_Speed = 6
                                    End If
                                End If
                            End If
                        End If
                        ' Counts collected items.
                        m_Itemusuu += 1
                    End If
                End If

                ' Contact is tested on the point (x+16, y+16) against the player box, 50 px wide
                ' by 60 px tall. This test does not look at Active.
                If ch_Item1_1_x(i, j) + 16 >= ch_Jiki1_1_Px Then
                    If ch_Item1_1_x(i, j) + 16 <= ch_Jiki1_1_Px + 50 Then
                        If ch_Item1_1_y(i, j) + 16 >= ch_Jiki1_1_Py Then
                            If ch_Item1_1_y(i, j) + 16 <= ch_Jiki1_1_Py + 60 Then
                                ch_Item1_1_Active2(i, j) = 1
                            End If
                        End If
                    End If
                End If
                ' Items that drift 100 px past B480 are parked and made idle. Active2, drt1_1 and
                ' dr1_1 are not cleared here, while a new spawn resets Active2.
                If ch_Item1_1_y(i, j) >= B480 + 100 Then
                    ch_Item1_1_x(i, j) = -5550
                    ch_Item1_1_y(i, j) = 5550
                    ch_Item1_1_dx(i, j) = 0
                    ch_Item1_1_dy(i, j) = 0
                    ch_Item1_1_cnt1_1(i, j) = 0
                    ch_Item1_1_cn1_1(i, j) = 0
                    ch_Item1_1_acnt(i, j) = 0
                    ch_Item1_1_Active(i, j) = 0
                End If
            Next j
        Next i
    End Sub
    ''' <summary>
    ''' Draws the opening scene of stage 1-1 onto CanvasWork while background 1 is showing and
    ''' m_GameTime is 201-700. A central arm image and a base strip are drawn first, then two copies
    ''' of the arm 220 px to each side, each rotated around its own bottom-centre.
    ''' </summary>
    Sub Draw_Back0_0_0_Tuuro_St1(ByVal CanvasWork As Bitmap) '1-1
        If m_GameTime >= 201 Then
            If m_Back_Object_Level >= 0 Then
                If m_Back_No = 1 Then '背景
                    ' In ticks 201-400 the side arms are held tilted, the left one at +20 degrees
                    ' and the right one at -20.
                    If m_GameTime >= 201 And m_GameTime <= 400 Then '一定
                        Using gBack As Graphics = Graphics.FromImage(CanvasWork)
                            ' The arm is 178 x 598 px and centred across B270. The base strip
                            ' spans the full B270 width and sits with its top 220 px above B480.
                            gBack.DrawImage(PicBack2_0_0_Arm1_1.Image, (B270 - 178) \ 2, 120, 178, 598)
                            gBack.DrawImage(PicBack3_0_0.Image, 0, B480 - 300 + 80, B270, 300)
                        End Using
                        '
                        Dim MyMatrix25 As New System.Drawing.Drawing2D.Matrix()
                        ' The pivot x is the side arm's left edge plus 89, half of 178. The pivot
                        ' y of 598 is the bottom of an arm drawn from y = 0, so the arm swings
                        ' about its foot.
                        MyMatrix25.RotateAt(20.0F, New Point((B270 - 178) / 2 - 220 + 89, 598))
                        ' Each rotated arm gets its own Graphics. Its Transform applies only to
                        ' that copy and is dropped with Dispose, so the next draw starts
                        ' unrotated.
                        Dim g25 As Graphics = Graphics.FromImage(CanvasWork)
                        g25.Transform = MyMatrix25
                        g25.DrawImage(PicBack2_0_0_Arm1_1.Image, (B270 - 178) \ 2 - 220, 0, 178, 598)
                        g25.Dispose()
                        MyMatrix25.Dispose()
                        '
                        Dim MyMatrix26 As New System.Drawing.Drawing2D.Matrix()
                        MyMatrix26.RotateAt(-20.0F, New Point((B270 - 178) / 2 + 220 + 89, 598))
                        Dim g26 As Graphics = Graphics.FromImage(CanvasWork)
                        g26.Transform = MyMatrix26
                        g26.DrawImage(PicBack2_0_0_Arm1_1.Image, (B270 - 178) \ 2 + 220, 0, 178, 598)
                        g26.Dispose()
                        MyMatrix26.Dispose()
                    End If
                    ' In ticks 401-450 the arms swing by 1 degree per tick.
                    If m_GameTime >= 401 And m_GameTime <= 450 Then '一定
                        Using gBack As Graphics = Graphics.FromImage(CanvasWork)
                            gBack.DrawImage(PicBack2_0_0_Arm1_1.Image, (B270 - 178) \ 2, 120, 178, 598)
                            gBack.DrawImage(PicBack3_0_0.Image, 0, B480 - 300 + 80, B270, 300)
                        End Using
                        '
                        Dim MyMatrix25 As New System.Drawing.Drawing2D.Matrix()
                        ' The left arm goes from 20 degrees at tick 401 down to 20-49 = -29 at
                        ' tick 450, while the right arm mirrors it from -20 to 29.
                        MyMatrix25.RotateAt(20 - (m_GameTime - 401), New Point((B270 - 178) / 2 - 220 + 89, 598))
                        Dim g25 As Graphics = Graphics.FromImage(CanvasWork)
                        g25.Transform = MyMatrix25
                        g25.DrawImage(PicBack2_0_0_Arm1_1.Image, (B270 - 178) \ 2 - 220, 0, 178, 598)
                        g25.Dispose()
                        MyMatrix25.Dispose()
                        '
                        Dim MyMatrix26 As New System.Drawing.Drawing2D.Matrix()
                        MyMatrix26.RotateAt(-20 + (m_GameTime - 401), New Point((B270 - 178) / 2 + 220 + 89, 598))
                        Dim g26 As Graphics = Graphics.FromImage(CanvasWork)
                        g26.Transform = MyMatrix26
                        g26.DrawImage(PicBack2_0_0_Arm1_1.Image, (B270 - 178) \ 2 + 220, 0, 178, 598)
                        g26.Dispose()
                        MyMatrix26.Dispose()
                    End If
                    ' In ticks 451-700 the tilt is fixed at -30 and 30, one step past the -29 and
                    ' 29 of tick 450, so the swing runs on without a jump. The whole scene slides
                    ' downward.
                    If m_GameTime >= 451 And m_GameTime <= 700 Then '一定
                        Using gBack As Graphics = Graphics.FromImage(CanvasWork)
                            ' Shifts down 4 px per tick. At tick 700 the offset is 4 * 249 = 996
                            ' px.
                            gBack.DrawImage(PicBack2_0_0_Arm1_1.Image, (B270 - 178) \ 2, 120 + 4 * (m_GameTime - 451), 178, 598)
                            gBack.DrawImage(PicBack3_0_0.Image, 0, B480 - 300 + 80 + 4 * (m_GameTime - 451), B270, 300)
                        End Using

                        Dim MyMatrix27 As New System.Drawing.Drawing2D.Matrix()
                        ' The pivot moves down by the same 4 px per tick as the image, so the tilt
                        ' stays anchored at the arm's foot while it slides.
                        MyMatrix27.RotateAt(-30, New Point((B270 - 178) / 2 - 220 + 89, 4 * (m_GameTime - 451) + 598))
                        Dim g27 As Graphics = Graphics.FromImage(CanvasWork)
                        g27.Transform = MyMatrix27
                        g27.DrawImage(PicBack2_0_0_Arm1_1.Image, (B270 - 178) \ 2 - 220, 0 + 4 * (m_GameTime - 451), 178, 598)
                        g27.Dispose()
                        MyMatrix27.Dispose()

                        Dim MyMatrix28 As New System.Drawing.Drawing2D.Matrix()
                        MyMatrix28.RotateAt(30, New Point((B270 - 178) / 2 + 220 + 89, 4 * (m_GameTime - 451) + 598))
                        Dim g28 As Graphics = Graphics.FromImage(CanvasWork)
                        g28.Transform = MyMatrix28
                        g28.DrawImage(PicBack2_0_0_Arm1_1.Image, (B270 - 178) \ 2 + 220, 0 + 4 * (m_GameTime - 451), 178, 598)
                        g28.Dispose()
                        MyMatrix28.Dispose()

                    End If

                End If
            End If
        End If
    End Sub
End Class
