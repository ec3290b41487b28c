' Fires two mirrored streams of aimed, rotating shots from each enemy, and resets the shot pools.
' SetTeki1_1_V36_Val0_0_0 and SetTeki1_1_V36_Val0_0_1 are called per enemy index and read a
' per-enemy counter. On each even counter value they hand a slot number to the Put methods. The
' Put methods spawn a shot beside the enemy, aim it at the player and turn it 10 degrees per slot.
' The Move methods advance active shots, park those that leave the area and set ch_Jiki1_1_BonBon
' on contact. The Init methods return slots to that parked, inactive state and zero the counters.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Spawns shot Kazu1 of enemy Kazu0 in the left-hand stream. The shot is placed to the left of
    ''' the enemy and aimed at the player, then turned by -10 degrees per slot, so slots 0 to 35
    ''' sweep a full circle.
    ''' </summary>
    Public Sub PutTeki1_1_V36_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        ' An occupied slot is left alone, so a shot still in flight is never moved or re-aimed;
        ' that slot's turn in the pattern is simply skipped.
        If ch_Teki1_1_V36_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
            ' Enemy 54 launches from 98 units left of its point instead of 30.
            ' MoveTeki1_1_V36_Val0_0_1's twin uses +98 and +30, so the two streams start
            ' symmetrically on either side of the enemy.
            If Kazu0 = 54 Then
                ch_Teki1_1_V36_Val0_0_0_x(Kazu0, Kazu1) = CInt(ch_Teki1_1_Px(Kazu0) + 10.0 - 98)
                ch_Teki1_1_V36_Val0_0_0_y(Kazu0, Kazu1) = CInt(ch_Teki1_1_Py(Kazu0) + 10.0)
            Else
                ch_Teki1_1_V36_Val0_0_0_x(Kazu0, Kazu1) = CInt(ch_Teki1_1_Px(Kazu0) + 10.0 - 30)
                ch_Teki1_1_V36_Val0_0_0_y(Kazu0, Kazu1) = CInt(ch_Teki1_1_Py(Kazu0) + 10.0)
            End If
            ' The speed set is 10 on both axes; because movement multiplies these by cos and sin
            ' of one angle, equal values give a straight line at 10 units per frame.
            If Kazu1 >= 0 And Kazu1 <= 55 Then
                ch_Teki1_1_V36_Val0_0_0_dx(Kazu0, Kazu1) = 10
                ch_Teki1_1_V36_Val0_0_0_dy(Kazu0, Kazu1) = 10
            End If
            ' Kazu1 outside 0 to 35 keeps whatever angle the slot had before; the callers in this
            ' class only pass 0 to 35.
            If Kazu1 >= 0 And Kazu1 <= 35 Then
                ' Atan2 of (shot point minus player point) gives the angle from the player to the
                ' shot, and adding PI reverses it to point at the player. Example: shot at
                ' (95,195), player at Px 75, Py 370 gives Atan2(-200,0) = -PI/2, plus PI = PI/2,
                ' straight down. Slot 9 then subtracts 90 degrees, giving 0, so that shot flies to
                ' the right.
                ch_Teki1_1_V36_Val0_0_0_dr(Kazu0, Kazu1) = -10 * Kazu1 * Math.PI / 180 + Math.PI + Math.Atan2(ch_Teki1_1_V36_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V36_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            End If
            ch_Teki1_1_V36_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V36_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V36_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_V36_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ' Marking the slot active last means MoveTeki1_1_V36_Val0_0_0 picks the shot up on its
            ' next pass with all fields already set.
            ch_Teki1_1_V36_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub

    ''' <summary>
    ''' Advances enemy Kazu0's counter once per call while m_Back_No is 1, 2 or 3. On counts 2, 4,
    ''' ... 72 it fires slot (count / 2) - 1 in both streams, so 36 pairs come out every other call.
    ''' Example: count 10 fires slot 4.
    ''' </summary>
    Public Sub SetTeki1_1_V36_Val0_0_0(ByVal Kazu0 As Integer)
        If m_Back_No = 1 Or m_Back_No = 2 Or m_Back_No = 3 Then
            ' This is the only method shown that increments the counter; SetTeki1_1_V36_Val0_0_1
            ' only reads and resets it.
            ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) += 1
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 2 Then
                PutTeki1_1_V36_Val0_0_0(Kazu0, 0)
                PutTeki1_1_V36_Val0_0_1(Kazu0, 0)
            End If
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 4 Then
                PutTeki1_1_V36_Val0_0_0(Kazu0, 1)
                PutTeki1_1_V36_Val0_0_1(Kazu0, 1)
            End If
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 6 Then
                PutTeki1_1_V36_Val0_0_0(Kazu0, 2)
                PutTeki1_1_V36_Val0_0_1(Kazu0, 2)
            End If
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 8 Then
                PutTeki1_1_V36_Val0_0_0(Kazu0, 3)
                PutTeki1_1_V36_Val0_0_1(Kazu0, 3)
            End If
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 10 Then
                PutTeki1_1_V36_Val0_0_0(Kazu0, 4)
                PutTeki1_1_V36_Val0_0_1(Kazu0, 4)
            End If
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 12 Then
                PutTeki1_1_V36_Val0_0_0(Kazu0, 5)
                PutTeki1_1_V36_Val0_0_1(Kazu0, 5)
            End If
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 14 Then
                PutTeki1_1_V36_Val0_0_0(Kazu0, 6)
                PutTeki1_1_V36_Val0_0_1(Kazu0, 6)
            End If
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 16 Then
                PutTeki1_1_V36_Val0_0_0(Kazu0, 7)
                PutTeki1_1_V36_Val0_0_1(Kazu0, 7)
            End If
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 18 Then
                PutTeki1_1_V36_Val0_0_0(Kazu0, 8)
                PutTeki1_1_V36_Val0_0_1(Kazu0, 8)
            End If
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 20 Then
                PutTeki1_1_V36_Val0_0_0(Kazu0, 9)
                PutTeki1_1_V36_Val0_0_1(Kazu0, 9)
            End If
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 22 Then
                PutTeki1_1_V36_Val0_0_0(Kazu0, 10)
                PutTeki1_1_V36_Val0_0_1(Kazu0, 10)
            End If
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 24 Then
                PutTeki1_1_V36_Val0_0_0(Kazu0, 11)
                PutTeki1_1_V36_Val0_0_1(Kazu0, 11)
            End If
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 26 Then
                PutTeki1_1_V36_Val0_0_0(Kazu0, 12)
                PutTeki1_1_V36_Val0_0_1(Kazu0, 12)
            End If
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 28 Then
                PutTeki1_1_V36_Val0_0_0(Kazu0, 13)
                PutTeki1_1_V36_Val0_0_1(Kazu0, 13)
            End If
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 30 Then
                PutTeki1_1_V36_Val0_0_0(Kazu0, 14)
                PutTeki1_1_V36_Val0_0_1(Kazu0, 14)
            End If
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 32 Then
                PutTeki1_1_V36_Val0_0_0(Kazu0, 15)
                PutTeki1_1_V36_Val0_0_1(Kazu0, 15)
            End If
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 34 Then
                PutTeki1_1_V36_Val0_0_0(Kazu0, 16)
                PutTeki1_1_V36_Val0_0_1(Kazu0, 16)
            End If
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 36 Then
                PutTeki1_1_V36_Val0_0_0(Kazu0, 17)
                PutTeki1_1_V36_Val0_0_1(Kazu0, 17)
            End If
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 38 Then
                PutTeki1_1_V36_Val0_0_0(Kazu0, 18)
                PutTeki1_1_V36_Val0_0_1(Kazu0, 18)
            End If
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 40 Then
                PutTeki1_1_V36_Val0_0_0(Kazu0, 19)
                PutTeki1_1_V36_Val0_0_1(Kazu0, 19)
            End If
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 42 Then
                PutTeki1_1_V36_Val0_0_0(Kazu0, 20)
                PutTeki1_1_V36_Val0_0_1(Kazu0, 20)
            End If
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 44 Then
                PutTeki1_1_V36_Val0_0_0(Kazu0, 21)
                PutTeki1_1_V36_Val0_0_1(Kazu0, 21)
            End If
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 46 Then
                PutTeki1_1_V36_Val0_0_0(Kazu0, 22)
                PutTeki1_1_V36_Val0_0_1(Kazu0, 22)
            End If
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 48 Then
                PutTeki1_1_V36_Val0_0_0(Kazu0, 23)
                PutTeki1_1_V36_Val0_0_1(Kazu0, 23)
            End If
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 50 Then
                PutTeki1_1_V36_Val0_0_0(Kazu0, 24)
                PutTeki1_1_V36_Val0_0_1(Kazu0, 24)
            End If
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 52 Then
                PutTeki1_1_V36_Val0_0_0(Kazu0, 25)
                PutTeki1_1_V36_Val0_0_1(Kazu0, 25)
            End If
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 54 Then
                PutTeki1_1_V36_Val0_0_0(Kazu0, 26)
                PutTeki1_1_V36_Val0_0_1(Kazu0, 26)
            End If
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 56 Then
                PutTeki1_1_V36_Val0_0_0(Kazu0, 27)
                PutTeki1_1_V36_Val0_0_1(Kazu0, 27)
            End If
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 58 Then
                PutTeki1_1_V36_Val0_0_0(Kazu0, 28)
                PutTeki1_1_V36_Val0_0_1(Kazu0, 28)
            End If
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 60 Then
                PutTeki1_1_V36_Val0_0_0(Kazu0, 29)
                PutTeki1_1_V36_Val0_0_1(Kazu0, 29)
            End If
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 62 Then
                PutTeki1_1_V36_Val0_0_0(Kazu0, 30)
                PutTeki1_1_V36_Val0_0_1(Kazu0, 30)
            End If
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 64 Then
                PutTeki1_1_V36_Val0_0_0(Kazu0, 31)
                PutTeki1_1_V36_Val0_0_1(Kazu0, 31)
            End If
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 66 Then
                PutTeki1_1_V36_Val0_0_0(Kazu0, 32)
                PutTeki1_1_V36_Val0_0_1(Kazu0, 32)
            End If
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 68 Then
                PutTeki1_1_V36_Val0_0_0(Kazu0, 33)
                PutTeki1_1_V36_Val0_0_1(Kazu0, 33)
            End If
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 70 Then
                PutTeki1_1_V36_Val0_0_0(Kazu0, 34)
                PutTeki1_1_V36_Val0_0_1(Kazu0, 34)
            End If
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 72 Then
                PutTeki1_1_V36_Val0_0_0(Kazu0, 35)
                PutTeki1_1_V36_Val0_0_1(Kazu0, 35)
            End If
            ' Enemies 54 and 55 wrap the counter to 0 once it reaches 72, so the volley repeats
            ' every 72 calls. Each later pass only refires slots whose earlier shot has already
            ' been parked.
            If Kazu0 = 54 Or Kazu0 = 55 Then
                If Not (ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) < 72) Then ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 0
            Else
                ' Other enemies keep counting past 72 and fire nothing more. Once the count
                ' reaches 2080 it is pinned at 2090, and each later call goes 2091 and back to
                ' 2090, so the counter never grows without bound and never returns to a firing
                ' value.
                If Not (ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) < 2080) Then ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 2090
            End If
        End If
    End Sub

    ''' <summary>
    ''' Moves every active shot of the left-hand stream for each enemy and slot, retires shots that
    ''' leave the area, and tests each shot against the player's hit box.
    ''' </summary>
    Public Sub MoveTeki1_1_V36_Val0_0_0()
        For a As Integer = 0 To ch_Teki1_1_MAX
            For b As Integer = 0 To 35
                If ch_Teki1_1_V36_Val0_0_0_active(a, b) = 1 Then
                    ' Each step is rounded to whole units per frame, so diagonal shots lose speed.
                    ' For example, 45 degrees gives 10 × 0.707 = 7.07, rounded to 7 on each axis.
                    ch_Teki1_1_V36_Val0_0_0_x(a, b) += CInt(ch_Teki1_1_V36_Val0_0_0_dx(a, b) * Math.Cos(ch_Teki1_1_V36_Val0_0_0_dr(a, b)))
                    ch_Teki1_1_V36_Val0_0_0_y(a, b) += CInt(ch_Teki1_1_V36_Val0_0_0_dy(a, b) * Math.Sin(ch_Teki1_1_V36_Val0_0_0_dr(a, b)))
                    ' The area is 0 to B270 wide and 0 to B480 high with a 60-unit margin on every
                    ' side, so a shot is dropped only after it has fully left the view.
                    If ch_Teki1_1_V36_Val0_0_0_x(a, b) <= -60 Or ch_Teki1_1_V36_Val0_0_0_x(a, b) >= B270 + 60 Or ch_Teki1_1_V36_Val0_0_0_y(a, b) <= -60 Or ch_Teki1_1_V36_Val0_0_0_y(a, b) >= B480 + 60 Then
                        ' Parked shots sit far to the right at B270 + 2550 with zero speed and
                        ' inactive. This is the same state the Init methods give, so Put can reuse
                        ' the slot.
                        ch_Teki1_1_V36_Val0_0_0_x(a, b) = B270 + 2550
                        ch_Teki1_1_V36_Val0_0_0_y(a, b) = CInt((B480 - 10) / 2)
                        ch_Teki1_1_V36_Val0_0_0_dx(a, b) = 0
                        ch_Teki1_1_V36_Val0_0_0_dy(a, b) = 0
                        ch_Teki1_1_V36_Val0_0_0_active(a, b) = 0
                    End If
                    ' The test runs even on a shot parked in this same pass. Its parked x of B270
                    ' + 2550 is still positive, so only the box test below keeps it from hitting.
                    If ch_Teki1_1_V36_Val0_0_0_x(a, b) > 0 Then
                        ' A hit is registered while the player is active or while no hit has been
                        ' flagged yet.
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            ' The shot's point (x+5, y+5) must fall in a box 10 wide (Px+20 to
                            ' Px+30) and 40 tall (Py+30 to Py+70). The aiming point (Px+25, Py+30)
                            ' is the top centre of that box.
                            If ch_Teki1_1_V36_Val0_0_0_x(a, b) + 5 >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_V36_Val0_0_0_x(a, b) + 5 <= ch_Jiki1_1_Px + 30 Then
                                If ch_Teki1_1_V36_Val0_0_0_y(a, b) + 5 >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_V36_Val0_0_0_y(a, b) + 5 <= ch_Jiki1_1_Py + 70 Then
                                    ' Setting the flag only marks the hit; this method never
                                    ' clears it or deactivates the shot.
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
    ''' Returns every slot of the right-hand stream to the parked, inactive state and zeroes its
    ''' per-enemy counter. Put only spawns into slots whose active flag is 0, so every slot must
    ''' start in that state.
    ''' </summary>
    Public Sub InitTeki1_1_V36_Val0_0_1()
        For a As Integer = 0 To ch_Teki1_1_MAX
            For b As Integer = 0 To 35
                ' The parked position matches the one MoveTeki1_1_V36_Val0_0_1 uses for retired
                ' shots.
                ch_Teki1_1_V36_Val0_0_1_x(a, b) = B270 + 2550
                ch_Teki1_1_V36_Val0_0_1_y(a, b) = CInt((B480 - 10) / 2)
                ch_Teki1_1_V36_Val0_0_1_dx(a, b) = 0
                ch_Teki1_1_V36_Val0_0_1_dy(a, b) = 0
                ch_Teki1_1_V36_Val0_0_1_dr(a, b) = 0
                ch_Teki1_1_V36_Val0_0_1_drt(a, b) = 0
                ch_Teki1_1_V36_Val0_0_1_acnt(a, b) = 0
                ch_Teki1_1_V36_Val0_0_1_bonbon(a, b) = 0
                ch_Teki1_1_V36_Val0_0_1_bonbon_cnt(a, b) = 0
                ch_Teki1_1_V36_Val0_0_1_active(a, b) = 0
            Next
            ' The right-hand stream's own counter is zeroed here, although both Set methods drive
            ' firing from ch_Teki1_1_V36_Val0_0_0_cnt.
            ch_Teki1_1_V36_Val0_0_1_cnt(a) = 0
        Next
    End Sub

    ''' <summary>
    ''' Mirror of PutTeki1_1_V36_Val0_0_0: it spawns to the right of the enemy and turns by +10
    ''' degrees per slot, so the two streams sweep in opposite directions.
    ''' </summary>
    Public Sub PutTeki1_1_V36_Val0_0_1(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        If ch_Teki1_1_V36_Val0_0_1_active(Kazu0, Kazu1) = 0 Then
            ' Enemy 54 uses a wider 98-unit offset, matching the left stream's -98.
            If Kazu0 = 54 Then
                ch_Teki1_1_V36_Val0_0_1_x(Kazu0, Kazu1) = CInt(ch_Teki1_1_Px(Kazu0) + 10.0 + 98)
                ch_Teki1_1_V36_Val0_0_1_y(Kazu0, Kazu1) = CInt(ch_Teki1_1_Py(Kazu0) + 10.0)
            Else
                ch_Teki1_1_V36_Val0_0_1_x(Kazu0, Kazu1) = CInt(ch_Teki1_1_Px(Kazu0) + 10.0 + 30)
                ch_Teki1_1_V36_Val0_0_1_y(Kazu0, Kazu1) = CInt(ch_Teki1_1_Py(Kazu0) + 10.0)
            End If
            If Kazu1 >= 0 And Kazu1 <= 55 Then
                ch_Teki1_1_V36_Val0_0_1_dx(Kazu0, Kazu1) = 10
                ch_Teki1_1_V36_Val0_0_1_dy(Kazu0, Kazu1) = 10
            End If
            If Kazu1 >= 0 And Kazu1 <= 35 Then
                ' With the same aiming as the left stream, slot 9 adds 90 degrees. In the
                ' straight-down example, PI/2 becomes PI, so the shot flies left while its
                ' left-stream partner flies right.
                ch_Teki1_1_V36_Val0_0_1_dr(Kazu0, Kazu1) = 10 * Kazu1 * Math.PI / 180 + Math.PI + Math.Atan2(ch_Teki1_1_V36_Val0_0_1_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V36_Val0_0_1_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            End If
            ch_Teki1_1_V36_Val0_0_1_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V36_Val0_0_1_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V36_Val0_0_1_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_V36_Val0_0_1_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V36_Val0_0_1_active(Kazu0, Kazu1) = 1
        End If
    End Sub

    ''' <summary>
    ''' Fires only the right-hand stream while m_Back_No is 300, 600 or 800. It uses
    ''' ch_Teki1_1_V36_Val0_0_0_cnt as its clock but never increments it, so firing depends on that
    ''' counter being advanced elsewhere.
    ''' </summary>
    Public Sub SetTeki1_1_V36_Val0_0_1(ByVal Kazu0 As Integer)
        If m_Back_No = 300 Or m_Back_No = 600 Or m_Back_No = 800 Then
            ' Counts map to slots exactly as in SetTeki1_1_V36_Val0_0_0: even count c fires slot c
            ' / 2 - 1.
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 2 Then PutTeki1_1_V36_Val0_0_1(Kazu0, 0)
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 4 Then PutTeki1_1_V36_Val0_0_1(Kazu0, 1)
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 6 Then PutTeki1_1_V36_Val0_0_1(Kazu0, 2)
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 8 Then PutTeki1_1_V36_Val0_0_1(Kazu0, 3)
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 10 Then PutTeki1_1_V36_Val0_0_1(Kazu0, 4)
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 12 Then PutTeki1_1_V36_Val0_0_1(Kazu0, 5)
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 14 Then PutTeki1_1_V36_Val0_0_1(Kazu0, 6)
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 16 Then PutTeki1_1_V36_Val0_0_1(Kazu0, 7)
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 18 Then PutTeki1_1_V36_Val0_0_1(Kazu0, 8)
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 20 Then PutTeki1_1_V36_Val0_0_1(Kazu0, 9)
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 22 Then PutTeki1_1_V36_Val0_0_1(Kazu0, 10)
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 24 Then PutTeki1_1_V36_Val0_0_1(Kazu0, 11)
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 26 Then PutTeki1_1_V36_Val0_0_1(Kazu0, 12)
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 28 Then PutTeki1_1_V36_Val0_0_1(Kazu0, 13)
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 30 Then PutTeki1_1_V36_Val0_0_1(Kazu0, 14)
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 32 Then PutTeki1_1_V36_Val0_0_1(Kazu0, 15)
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 34 Then PutTeki1_1_V36_Val0_0_1(Kazu0, 16)
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 36 Then PutTeki1_1_V36_Val0_0_1(Kazu0, 17)
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 38 Then PutTeki1_1_V36_Val0_0_1(Kazu0, 18)
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 40 Then PutTeki1_1_V36_Val0_0_1(Kazu0, 19)
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 42 Then PutTeki1_1_V36_Val0_0_1(Kazu0, 20)
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 44 Then PutTeki1_1_V36_Val0_0_1(Kazu0, 21)
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 46 Then PutTeki1_1_V36_Val0_0_1(Kazu0, 22)
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 48 Then PutTeki1_1_V36_Val0_0_1(Kazu0, 23)
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 50 Then PutTeki1_1_V36_Val0_0_1(Kazu0, 24)
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 52 Then PutTeki1_1_V36_Val0_0_1(Kazu0, 25)
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 54 Then PutTeki1_1_V36_Val0_0_1(Kazu0, 26)
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 56 Then PutTeki1_1_V36_Val0_0_1(Kazu0, 27)
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 58 Then PutTeki1_1_V36_Val0_0_1(Kazu0, 28)
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 60 Then PutTeki1_1_V36_Val0_0_1(Kazu0, 29)
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 62 Then PutTeki1_1_V36_Val0_0_1(Kazu0, 30)
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 64 Then PutTeki1_1_V36_Val0_0_1(Kazu0, 31)
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 66 Then PutTeki1_1_V36_Val0_0_1(Kazu0, 32)
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 68 Then PutTeki1_1_V36_Val0_0_1(Kazu0, 33)
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 70 Then PutTeki1_1_V36_Val0_0_1(Kazu0, 34)
            If ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 72 Then PutTeki1_1_V36_Val0_0_1(Kazu0, 35)
            ' Enemies 54 and 55 wrap to 0 here only at 2080, not at 72. Between 73 and 2079 the
            ' shared counter fires nothing through this method.
            If Kazu0 = 54 Or Kazu0 = 55 Then
                If Not (ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) < 2080) Then ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 0
            Else
                ' Other enemies are pinned at 2090, the same out-of-range value used by
                ' SetTeki1_1_V36_Val0_0_0.
                If Not (ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) < 2080) Then ch_Teki1_1_V36_Val0_0_0_cnt(Kazu0) = 2090
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same stepping, off-area retirement and hit test as MoveTeki1_1_V36_Val0_0_0, applied to the
    ''' right-hand stream's arrays.
    ''' </summary>
    Public Sub MoveTeki1_1_V36_Val0_0_1()
        For a As Integer = 0 To ch_Teki1_1_MAX
            For b As Integer = 0 To 35
                If ch_Teki1_1_V36_Val0_0_1_active(a, b) = 1 Then
                    ch_Teki1_1_V36_Val0_0_1_x(a, b) += CInt(ch_Teki1_1_V36_Val0_0_1_dx(a, b) * Math.Cos(ch_Teki1_1_V36_Val0_0_1_dr(a, b)))
                    ch_Teki1_1_V36_Val0_0_1_y(a, b) += CInt(ch_Teki1_1_V36_Val0_0_1_dy(a, b) * Math.Sin(ch_Teki1_1_V36_Val0_0_1_dr(a, b)))
                    ' The bounds and margin are the same as the left stream's, so both streams
                    ' disappear at identical edges.
                    If ch_Teki1_1_V36_Val0_0_1_x(a, b) <= -60 Or ch_Teki1_1_V36_Val0_0_1_x(a, b) >= B270 + 60 Or ch_Teki1_1_V36_Val0_0_1_y(a, b) <= -60 Or ch_Teki1_1_V36_Val0_0_1_y(a, b) >= B480 + 60 Then
                        ch_Teki1_1_V36_Val0_0_1_x(a, b) = B270 + 2550
                        ch_Teki1_1_V36_Val0_0_1_y(a, b) = CInt((B480 - 10) / 2)
                        ch_Teki1_1_V36_Val0_0_1_dx(a, b) = 0
                        ch_Teki1_1_V36_Val0_0_1_dy(a, b) = 0
                        ch_Teki1_1_V36_Val0_0_1_active(a, b) = 0
                    End If
                    ' As in the left stream, a shot parked in this pass is still tested. It is
                    ' kept from hitting only by its far-right coordinate falling outside the
                    ' player box.
                    If ch_Teki1_1_V36_Val0_0_1_x(a, b) > 0 Then
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            If ch_Teki1_1_V36_Val0_0_1_x(a, b) + 5 >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_V36_Val0_0_1_x(a, b) + 5 <= ch_Jiki1_1_Px + 30 Then
                                If ch_Teki1_1_V36_Val0_0_1_y(a, b) + 5 >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_V36_Val0_0_1_y(a, b) + 5 <= ch_Jiki1_1_Py + 70 Then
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
    ''' Resets a separate pool of 36 slots per enemy to the same parked, inactive state and zero
    ''' counter used by the V36 pools.
    ''' </summary>
    Public Sub InitTeki1_1_V8_1_Val0_0_0()
        For a As Integer = 0 To ch_Teki1_1_MAX
            For b As Integer = 0 To 35
                ch_Teki1_1_V8_1_Val0_0_0_x(a, b) = B270 + 2550
                ch_Teki1_1_V8_1_Val0_0_0_y(a, b) = CInt((B480 - 10) / 2)
                ch_Teki1_1_V8_1_Val0_0_0_dx(a, b) = 0
                ch_Teki1_1_V8_1_Val0_0_0_dy(a, b) = 0
                ch_Teki1_1_V8_1_Val0_0_0_dr(a, b) = 0
                ch_Teki1_1_V8_1_Val0_0_0_drt(a, b) = 0
                ch_Teki1_1_V8_1_Val0_0_0_acnt(a, b) = 0
                ch_Teki1_1_V8_1_Val0_0_0_bonbon(a, b) = 0
                ch_Teki1_1_V8_1_Val0_0_0_bonbon_cnt(a, b) = 0
                ch_Teki1_1_V8_1_Val0_0_0_active(a, b) = 0
            Next
            ' The per-enemy counter is zeroed after its 36 slots, once per enemy index from 0 to
            ' ch_Teki1_1_MAX.
            ch_Teki1_1_V8_1_Val0_0_0_cnt(a) = 0
        Next
    End Sub
End Class
