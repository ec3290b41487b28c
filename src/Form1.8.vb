' Updates one entry of the ch_Teki1_1_* parallel arrays, chosen by the index ti1_1, by one step.
' If the entry's Active flag is 1, it first advances two animation counters. It then moves the
' entry along a path chosen by the entry's index range and by m_Back_No. Next it parks and
' deactivates any entry that has moved outside a fixed box. Last, it sets a hit flag when the
' entry lands inside a rectangle around ch_Jiki1_1_Px and ch_Jiki1_1_Py. All state lives in
' form-level arrays. Each curved path keeps its own per-index tick counter (Mrt1_1) and angle in
' degrees (Mr1_1), so each call is one tick and every speed below is per call.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' ti1_1 indexes every array unchecked, so it must be inside their bounds. Indices 126–129,
    ''' 140–165 and above 210 match no movement block, so they only get the counters, the bounds
    ''' check and the hit test. Several blocks overwrite Dx and Dy, so what those hold after a call
    ''' depends on the index.
    ''' </summary>
    Public Sub MoveTeki1_1(ByVal ti1_1 As Integer)

        ' Only the two animation counters depend on Active. The movement, bounds and hit code
        ' further down runs for any index.
        If ch_Teki1_1_Active(ti1_1) = 1 Then
            ' BkfCt1_1 climbs while it is 20 or less, and the wrap below sets it to 0 at 20. The
            ' next call then makes it 1, so it cycles 1..20.
            If ch_Teki1_1_BkfCt1_1(ti1_1) >= 0 And ch_Teki1_1_BkfCt1_1(ti1_1) <= 20 Then
                ch_Teki1_1_BkfCt1_1(ti1_1) += 1
            End If
            ' The first half of the cycle raises BkfCnt1_1 by one per call and the second half
            ' lowers it. Over each 20 calls it rises by 10 and comes back to where it began.
            If ch_Teki1_1_BkfCt1_1(ti1_1) >= 1 And ch_Teki1_1_BkfCt1_1(ti1_1) <= 10 Then
                ch_Teki1_1_BkfCnt1_1(ti1_1) += 1
            End If
            If ch_Teki1_1_BkfCt1_1(ti1_1) >= 11 And ch_Teki1_1_BkfCt1_1(ti1_1) <= 20 Then
                ch_Teki1_1_BkfCnt1_1(ti1_1) -= 1
            End If
            If ch_Teki1_1_BkfCt1_1(ti1_1) >= 20 Then
                ch_Teki1_1_BkfCt1_1(ti1_1) = 0
            End If

            ' With D2_1D at 1, Sxyt1_1 runs a 40-call cycle. Sx1_1 and Sy1_1 move +2 per tick for
            ' ticks 1–10, −2 for 11–30 and +2 for 31–40, so their offset goes 0 → +20 → 0 → −20 →
            ' 0. Sx1_2 and Sy1_2 move the opposite way by the same amounts.
            If D2_1D = 1 Then
                If ch_Teki1_1_Sxyt1_1(ti1_1) >= 0 And ch_Teki1_1_Sxyt1_1(ti1_1) <= 40 Then
                    ch_Teki1_1_Sxyt1_1(ti1_1) += 1
                End If
                If ch_Teki1_1_Sxyt1_1(ti1_1) >= 1 And ch_Teki1_1_Sxyt1_1(ti1_1) <= 10 Then
                    ch_Teki1_1_Sx1_1(ti1_1) += 2
                    ch_Teki1_1_Sy1_1(ti1_1) += 2
                    ch_Teki1_1_Sx1_2(ti1_1) -= 2
                    ch_Teki1_1_Sy1_2(ti1_1) -= 2
                End If
                If ch_Teki1_1_Sxyt1_1(ti1_1) >= 11 And ch_Teki1_1_Sxyt1_1(ti1_1) <= 20 Then
                    ch_Teki1_1_Sx1_1(ti1_1) -= 2
                    ch_Teki1_1_Sy1_1(ti1_1) -= 2
                    ch_Teki1_1_Sx1_2(ti1_1) += 2
                    ch_Teki1_1_Sy1_2(ti1_1) += 2
                End If
                If ch_Teki1_1_Sxyt1_1(ti1_1) >= 21 And ch_Teki1_1_Sxyt1_1(ti1_1) <= 30 Then
                    ch_Teki1_1_Sx1_1(ti1_1) -= 2
                    ch_Teki1_1_Sy1_1(ti1_1) -= 2
                    ch_Teki1_1_Sx1_2(ti1_1) += 2
                    ch_Teki1_1_Sy1_2(ti1_1) += 2
                End If
                If ch_Teki1_1_Sxyt1_1(ti1_1) >= 31 And ch_Teki1_1_Sxyt1_1(ti1_1) <= 40 Then
                    ch_Teki1_1_Sx1_1(ti1_1) += 2
                    ch_Teki1_1_Sy1_1(ti1_1) += 2
                    ch_Teki1_1_Sx1_2(ti1_1) -= 2
                    ch_Teki1_1_Sy1_2(ti1_1) -= 2
                End If
                ' The reset comes after the 31–40 step, so tick 40 still applies its change before
                ' the counter returns to 0.
                If ch_Teki1_1_Sxyt1_1(ti1_1) >= 40 Then
                    ch_Teki1_1_Sxyt1_1(ti1_1) = 0
                End If
            End If

        End If


        ' Indices 130–139 move only while m_Back_No is 1 to 3. The angle is fixed at π/2, so Sin
        ' gives 1 and Py gains Dy each call. Cos(π/2) is only about 6E-17, so Px practically does
        ' not change.
        If ti1_1 >= 130 And ti1_1 <= 139 Then 'テキスト
            If m_Back_No >= 1 And m_Back_No <= 3 Then '前面

                ch_Teki1_1_Dr1_1(ti1_1) = Math.PI / 2
                ch_Teki1_1_Px(ti1_1) += ch_Teki1_1_Dx(ti1_1) * Math.Cos(ch_Teki1_1_Dr1_1(ti1_1))
                ch_Teki1_1_Py(ti1_1) += ch_Teki1_1_Dy(ti1_1) * Math.Sin(ch_Teki1_1_Dr1_1(ti1_1))

            End If
        End If

        ' Indices 166–180 keep no x of their own. Each call rebuilds Px from B270 and the player
        ' x, in three groups of five offset by 0, −30 and +30. Because ch_Jiki1_1_Px is
        ' subtracted, a player step of +10 moves these 10 to the left. Only Py builds up, by Dy
        ' per call.
        If ti1_1 >= 166 And ti1_1 <= 180 Then

            If m_Back_No >= 1 And m_Back_No <= 7 Then

                If ti1_1 >= 166 And ti1_1 <= 170 Then
                    ' For example, if B270 were 300 and ch_Jiki1_1_Px were 100, index 168 gets 135
                    ' − 100 + 250 = 285, and index 172 would get 255.
                    ch_Teki1_1_Px(ti1_1) = (B270 - 30) / 2 - ch_Jiki1_1_Px + 250
                End If
                If ti1_1 >= 171 And ti1_1 <= 175 Then
                    ch_Teki1_1_Px(ti1_1) = (B270 - 30) / 2 - 30 - ch_Jiki1_1_Px + 250
                End If
                If ti1_1 >= 176 And ti1_1 <= 180 Then
                    ch_Teki1_1_Px(ti1_1) = (B270 - 30) / 2 + 30 - ch_Jiki1_1_Px + 250
                End If

                ch_Teki1_1_Py(ti1_1) += ch_Teki1_1_Dy(ti1_1) '下


            End If
        End If


        ' Indices 181–192 move in a straight line by Dx and Dy per call, but only while m_Back_No
        ' is 5 to 7. For other values they stay where they are, apart from the checks at the end.
        If ti1_1 >= 181 And ti1_1 <= 192 Then

            If m_Back_No >= 5 And m_Back_No <= 7 Then

                ch_Teki1_1_Px(ti1_1) += ch_Teki1_1_Dx(ti1_1)
                ch_Teki1_1_Py(ti1_1) += ch_Teki1_1_Dy(ti1_1) '下


            End If
        End If


        ' This uses the same x rule as 166–180, with two groups of four offset by −30 and +30 and
        ' no centre group.
        If ti1_1 >= 193 And ti1_1 <= 200 Then

            If m_Back_No >= 1 And m_Back_No <= 7 Then

                If ti1_1 >= 193 And ti1_1 <= 196 Then
                    ch_Teki1_1_Px(ti1_1) = (B270 - 30) / 2 - 30 - ch_Jiki1_1_Px + 250
                End If
                If ti1_1 >= 197 And ti1_1 <= 200 Then
                    ch_Teki1_1_Px(ti1_1) = (B270 - 30) / 2 + 30 - ch_Jiki1_1_Px + 250
                End If


                ch_Teki1_1_Py(ti1_1) += ch_Teki1_1_Dy(ti1_1) '下


            End If
        End If

        ' Here there are two centre entries (201 and 202) and two groups of four offset by −40 and
        ' +40, a wider spread than the ±30 above. Y again steps by Dy.
        If ti1_1 >= 201 And ti1_1 <= 210 Then

            If m_Back_No >= 1 And m_Back_No <= 7 Then

                If ti1_1 = 201 Or ti1_1 = 202 Then
                    ch_Teki1_1_Px(ti1_1) = (B270 - 30) / 2 - ch_Jiki1_1_Px + 250
                End If
                If ti1_1 >= 203 And ti1_1 <= 206 Then
                    ch_Teki1_1_Px(ti1_1) = (B270 - 30) / 2 - 40 - ch_Jiki1_1_Px + 250
                End If
                If ti1_1 >= 207 And ti1_1 <= 210 Then
                    ch_Teki1_1_Px(ti1_1) = (B270 - 30) / 2 + 40 - ch_Jiki1_1_Px + 250
                End If

                ch_Teki1_1_Py(ti1_1) += ch_Teki1_1_Dy(ti1_1) '下


            End If
        End If

        ' Indices 0–125 share one scheme. Mrt1_1 counts calls, and the tick range it is in sets
        ' how many degrees Mr1_1 turns. The new angle then sets this call's step. Splitting
        ' m_Back_No into odd and even mostly gives mirror images: the turn goes the other way and
        ' π is added to the angle.
        If ti1_1 >= 0 And ti1_1 <= 125 Then
            If m_Back_No >= 1 Then
                ' In VB, And binds tighter than Or, so this reads as 0–6, 23–27, 33, 52–55, or
                ' 40–41 only while m_Back_No is 1 to 5. When m_Back_No is 6 or more, 40 and 41 go
                ' to the swinging block further down instead.
                If ti1_1 >= 0 And ti1_1 <= 6 Or ti1_1 >= 23 And ti1_1 <= 27 Or ti1_1 = 33 Or m_Back_No >= 1 And m_Back_No <= 5 And (ti1_1 = 40 Or ti1_1 = 41) Or ti1_1 >= 52 And ti1_1 <= 55 Then
                    '曲線
                    If m_Back_No = 1 Or m_Back_No = 3 Or m_Back_No = 5 Or m_Back_No = 7 Or m_Back_No = 9 Then

                        ' The counter climbs while it is 120 or less, so it stops at 121. Ticks
                        ' 1–60 add 3° each (+180° in all) and ticks 61–120 take that back. Once
                        ' the counter sits at 121, which is in the 121–240 range, every later call
                        ' adds 3°, so the entry keeps circling at 120 calls per turn.
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then
                            ch_Teki1_1_Mrt1_1(ti1_1) += 1

                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 30 Then
                            ch_Teki1_1_Mr1_1(ti1_1) += 3
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 31 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then
                            ch_Teki1_1_Mr1_1(ti1_1) += 3
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then
                            ch_Teki1_1_Mr1_1(ti1_1) -= 3
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then
                            ch_Teki1_1_Mr1_1(ti1_1) -= 3
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 121 And ch_Teki1_1_Mrt1_1(ti1_1) <= 240 Then
                            ch_Teki1_1_Mr1_1(ti1_1) += 3
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 241 Then
                            ch_Teki1_1_Mrt1_1(ti1_1) = 0
                        End If

                        ' Both axes use Dy: half of Dy across and 1.54 times Dy down, which gives
                        ' a tall ellipse. For example, with Dy at 4 and Mr1_1 at 0, Px gains 2 and
                        ' Py stays the same. At 90°, Px stays the same and Py gains about 6.16.
                        ch_Teki1_1_Px(ti1_1) = ch_Teki1_1_Px(ti1_1) + ch_Teki1_1_Dy(ti1_1) / 2 * Math.Cos(0 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
                        ch_Teki1_1_Py(ti1_1) = ch_Teki1_1_Py(ti1_1) + ch_Teki1_1_Dy(ti1_1) * 1.54 * Math.Sin(0 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)


                    End If
                    ' Even m_Back_No mirrors the odd case: the same tick ranges turn the other
                    ' way, and adding π flips both step parts. An m_Back_No of 10 or more matches
                    ' neither branch, so these indices do not move then.
                    If m_Back_No = 2 Or m_Back_No = 4 Or m_Back_No = 6 Or m_Back_No = 8 Then

                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then
                            ch_Teki1_1_Mrt1_1(ti1_1) += 1
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 30 Then
                            ch_Teki1_1_Mr1_1(ti1_1) -= 3
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 31 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then
                            ch_Teki1_1_Mr1_1(ti1_1) -= 3
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then
                            ch_Teki1_1_Mr1_1(ti1_1) += 3
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then
                            ch_Teki1_1_Mr1_1(ti1_1) += 3
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 121 And ch_Teki1_1_Mrt1_1(ti1_1) <= 240 Then
                            ch_Teki1_1_Mr1_1(ti1_1) -= 3
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 241 Then
                            ch_Teki1_1_Mrt1_1(ti1_1) = 0
                        End If

                        ch_Teki1_1_Px(ti1_1) = ch_Teki1_1_Px(ti1_1) + ch_Teki1_1_Dy(ti1_1) / 2 * Math.Cos(Math.PI + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
                        ch_Teki1_1_Py(ti1_1) = ch_Teki1_1_Py(ti1_1) + ch_Teki1_1_Dy(ti1_1) * 1.54 * Math.Sin(Math.PI + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)

                    End If
                End If

                ' Indices 28–30 turn 3° on each of ticks 1–120, exactly 360° per cycle, and the
                ' counter wraps at 120, so they loop without end. The extra Dy added to Py adds a
                ' steady drift along y on top of the circle.
                If ti1_1 >= 28 And ti1_1 <= 30 Then
                    If m_Back_No = 1 Or m_Back_No = 3 Or m_Back_No = 5 Or m_Back_No = 7 Or m_Back_No = 9 Then

                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then
                            ch_Teki1_1_Mrt1_1(ti1_1) += 1

                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 30 Then
                            ch_Teki1_1_Mr1_1(ti1_1) += 3
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 31 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then
                            ch_Teki1_1_Mr1_1(ti1_1) += 3
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then
                            ch_Teki1_1_Mr1_1(ti1_1) += 3
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then
                            ch_Teki1_1_Mr1_1(ti1_1) += 3
                        End If

                        ' The reset comes after the turn step, so tick 120 still turns before the
                        ' counter wraps. The next call runs tick 1 again.
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 120 Then
                            ch_Teki1_1_Mrt1_1(ti1_1) = 0
                        End If

                        '位置決定
                        ch_Teki1_1_Px(ti1_1) = ch_Teki1_1_Px(ti1_1) + ch_Teki1_1_Dx(ti1_1) * Math.Cos(0 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
                        ' For example, with Dx and Dy both 3 and Mr1_1 at 90°, Px barely moves and
                        ' Py gains 3 + 3 = 6. At 270° the two parts cancel, so the entry briefly
                        ' stands still.
                        ch_Teki1_1_Py(ti1_1) = ch_Teki1_1_Py(ti1_1) + (ch_Teki1_1_Dy(ti1_1) * Math.Sin(0 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180) + ch_Teki1_1_Dy(ti1_1))


                    End If
                    ' This branch also takes m_Back_No 10. It turns −3° per tick, so it runs the
                    ' same loop the other way, with the same angle offset of 0.
                    If m_Back_No = 2 Or m_Back_No = 4 Or m_Back_No = 6 Or m_Back_No = 8 Or m_Back_No = 10 Then

                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then
                            ch_Teki1_1_Mrt1_1(ti1_1) += 1
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 30 Then
                            ch_Teki1_1_Mr1_1(ti1_1) -= 3
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 31 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then
                            ch_Teki1_1_Mr1_1(ti1_1) -= 3
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then
                            ch_Teki1_1_Mr1_1(ti1_1) -= 3
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then
                            ch_Teki1_1_Mr1_1(ti1_1) -= 3
                        End If

                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 120 Then
                            ch_Teki1_1_Mrt1_1(ti1_1) = 0
                        End If

                        '位置決定
                        ch_Teki1_1_Px(ti1_1) = ch_Teki1_1_Px(ti1_1) + ch_Teki1_1_Dx(ti1_1) * Math.Cos(0 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
                        ch_Teki1_1_Py(ti1_1) = ch_Teki1_1_Py(ti1_1) + (ch_Teki1_1_Dy(ti1_1) * Math.Sin(0 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180) + ch_Teki1_1_Dy(ti1_1))

                    End If

                End If

                ' These indices turn −2° per tick for ticks 1–60, −4° for 61–90 and −1° for
                ' 91–120, which is −270° in all. They then hold that angle once the counter stops
                ' at 121. Unlike the blocks above, these rebuild Dx and Dy themselves.
                If ti1_1 = 32 Or ti1_1 = 34 Or ti1_1 = 35 Or ti1_1 = 36 Or ti1_1 >= 96 And ti1_1 <= 100 Then
                    If m_Back_No >= 1 Then

                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then
                            ch_Teki1_1_Mrt1_1(ti1_1) += 1
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 30 Then
                            ch_Teki1_1_Mr1_1(ti1_1) -= 2
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 31 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then
                            ch_Teki1_1_Mr1_1(ti1_1) -= 2
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then
                            ch_Teki1_1_Mr1_1(ti1_1) -= 4
                            ch_Teki1_1_Dy(ti1_1) -= 1
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then
                            ch_Teki1_1_Mr1_1(ti1_1) -= 1
                            ch_Teki1_1_Dy(ti1_1) -= 1
                        End If

                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 320 Then
                            ch_Teki1_1_Mrt1_1(ti1_1) = 0
                        End If

                        '位置決定
                        ch_Teki1_1_Dx(ti1_1) = 9 * Math.Cos(0 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
                        ch_Teki1_1_Dy(ti1_1) = 4 * Math.Sin(0 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)

                        ch_Teki1_1_Px(ti1_1) += ch_Teki1_1_Dx(ti1_1)
                        ch_Teki1_1_Py(ti1_1) += ch_Teki1_1_Dy(ti1_1)


                    End If
                End If

                ' This mirrors the block above: the same tick pattern with positive turns (+270°
                ' in all). Adding π reverses both step parts.
                If ti1_1 = 31 Or ti1_1 = 37 Or ti1_1 = 38 Or ti1_1 = 39 Or ti1_1 >= 101 And ti1_1 <= 105 Then
                    If m_Back_No >= 1 Then

                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then
                            ch_Teki1_1_Mrt1_1(ti1_1) += 1
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 30 Then
                            ch_Teki1_1_Mr1_1(ti1_1) += 2
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 31 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then
                            ch_Teki1_1_Mr1_1(ti1_1) += 2
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then
                            ch_Teki1_1_Mr1_1(ti1_1) += 4
                            ch_Teki1_1_Dy(ti1_1) -= 1
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then
                            ch_Teki1_1_Mr1_1(ti1_1) += 1
                            ch_Teki1_1_Dy(ti1_1) -= 1
                        End If

                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 320 Then
                            ch_Teki1_1_Mrt1_1(ti1_1) = 0
                        End If

                        '位置決定
                        ch_Teki1_1_Dx(ti1_1) = 9 * Math.Cos(Math.PI + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
                        ch_Teki1_1_Dy(ti1_1) = 4 * Math.Sin(Math.PI + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)

                        ch_Teki1_1_Px(ti1_1) += ch_Teki1_1_Dx(ti1_1)
                        ch_Teki1_1_Py(ti1_1) += ch_Teki1_1_Dy(ti1_1)


                    End If
                End If

                ' This has the same turn profile as the previous block (+2°, +2°, +4° and +1° per
                ' tick by range). The difference is 8 across instead of 9, and no π offset.
                If ti1_1 >= 7 And ti1_1 <= 10 Or ti1_1 >= 15 And ti1_1 <= 18 Or ti1_1 = 50 Or ti1_1 >= 116 And ti1_1 <= 120 Or ti1_1 >= 106 And ti1_1 <= 110 Then
                    If m_Back_No >= 1 Then

                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then
                            ch_Teki1_1_Mrt1_1(ti1_1) += 1
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 30 Then
                            ch_Teki1_1_Mr1_1(ti1_1) += 2
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 31 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then
                            ch_Teki1_1_Mr1_1(ti1_1) += 2
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then
                            ch_Teki1_1_Mr1_1(ti1_1) += 4
                            ch_Teki1_1_Dy(ti1_1) += 1
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then
                            ch_Teki1_1_Mr1_1(ti1_1) += 1
                            ch_Teki1_1_Dy(ti1_1) += 1
                        End If

                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 320 Then
                            ch_Teki1_1_Mrt1_1(ti1_1) = 0
                        End If

                        '位置決定
                        ch_Teki1_1_Dx(ti1_1) = 8 * Math.Cos(0 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
                        ch_Teki1_1_Dy(ti1_1) = 4 * Math.Sin(0 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)

                        ch_Teki1_1_Px(ti1_1) += ch_Teki1_1_Dx(ti1_1)
                        ch_Teki1_1_Py(ti1_1) += ch_Teki1_1_Dy(ti1_1)


                    End If
                End If

                ' This is the negative-turn twin of the block above. It uses the π offset and
                ' again 8 across and 4 down.
                If ti1_1 >= 11 And ti1_1 <= 14 Or ti1_1 >= 19 And ti1_1 <= 22 Or ti1_1 = 51 Or ti1_1 >= 121 And ti1_1 <= 125 Or ti1_1 >= 111 And ti1_1 <= 115 Then
                    If m_Back_No >= 1 Then

                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then
                            ch_Teki1_1_Mrt1_1(ti1_1) += 1
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 30 Then
                            ch_Teki1_1_Mr1_1(ti1_1) -= 2
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 31 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then
                            ch_Teki1_1_Mr1_1(ti1_1) -= 2
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then
                            ch_Teki1_1_Mr1_1(ti1_1) -= 4
                            ch_Teki1_1_Dy(ti1_1) += 1
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then
                            ch_Teki1_1_Mr1_1(ti1_1) -= 1
                            ch_Teki1_1_Dy(ti1_1) += 1
                        End If

                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 320 Then
                            ch_Teki1_1_Mrt1_1(ti1_1) = 0
                        End If

                        '位置決定
                        ch_Teki1_1_Dx(ti1_1) = 8 * Math.Cos(Math.PI + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
                        ch_Teki1_1_Dy(ti1_1) = 4 * Math.Sin(Math.PI + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)

                        ch_Teki1_1_Px(ti1_1) += ch_Teki1_1_Dx(ti1_1)
                        ch_Teki1_1_Py(ti1_1) += ch_Teki1_1_Dy(ti1_1)

                    End If
                End If

                ' Because And binds first, this reads as 40–41 when m_Back_No is 6 or more, or
                ' 42–49 for any value. Ticks 1–60 turn −3° and 61–120 turn +3°. The angle swings
                ' out 180° and back, and the counter wraps at 120, so the path goes back and forth
                ' rather than looping.
                If m_Back_No >= 6 And (ti1_1 = 40 Or ti1_1 = 41) Or ti1_1 >= 42 And ti1_1 <= 49 Then

                    If m_Back_No = 1 Or m_Back_No = 3 Or m_Back_No = 5 Or m_Back_No = 7 Or m_Back_No = 9 Then
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then
                            ch_Teki1_1_Mrt1_1(ti1_1) += 1

                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 30 Then
                            ch_Teki1_1_Mr1_1(ti1_1) -= 3
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 31 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then
                            ch_Teki1_1_Mr1_1(ti1_1) -= 3
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then
                            ch_Teki1_1_Mr1_1(ti1_1) += 3
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then
                            ch_Teki1_1_Mr1_1(ti1_1) += 3
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 120 Then
                            ch_Teki1_1_Mrt1_1(ti1_1) = 0
                        End If

                        ' For odd m_Back_No this block adds π, the reverse of the first curve
                        ' block, where odd values use 0.
                        ch_Teki1_1_Px(ti1_1) = ch_Teki1_1_Px(ti1_1) + ch_Teki1_1_Dy(ti1_1) / 2 * Math.Cos(Math.PI + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
                        ch_Teki1_1_Py(ti1_1) = ch_Teki1_1_Py(ti1_1) + ch_Teki1_1_Dy(ti1_1) * 1.54 * Math.Sin(Math.PI + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)


                    End If
                    ' For even m_Back_No the swing goes the other way and the offset is 0. For
                    ' 40–41 only 6 and 8 reach here, and 10 matches neither branch.
                    If m_Back_No = 2 Or m_Back_No = 4 Or m_Back_No = 6 Or m_Back_No = 8 Then

                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then
                            ch_Teki1_1_Mrt1_1(ti1_1) += 1
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 30 Then
                            ch_Teki1_1_Mr1_1(ti1_1) += 3
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 31 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then
                            ch_Teki1_1_Mr1_1(ti1_1) += 3
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then
                            ch_Teki1_1_Mr1_1(ti1_1) -= 3
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then
                            ch_Teki1_1_Mr1_1(ti1_1) -= 3
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 120 Then
                            ch_Teki1_1_Mrt1_1(ti1_1) = 0
                        End If


                        ch_Teki1_1_Px(ti1_1) = ch_Teki1_1_Px(ti1_1) + ch_Teki1_1_Dy(ti1_1) / 2 * Math.Cos(0 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
                        ch_Teki1_1_Py(ti1_1) = ch_Teki1_1_Py(ti1_1) + ch_Teki1_1_Dy(ti1_1) * 1.54 * Math.Sin(0 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)

                    End If
                End If

                ' For odd m_Back_No, ticks 1–30 turn +3°, 31–90 turn −3° and 91–120 turn +3°. The
                ' angle therefore goes 0 → +90 → −90 → 0 from its start. At tick 121 there is no
                ' turn, and the counter wraps to 0.
                If ti1_1 >= 56 And ti1_1 <= 75 Then
                    If m_Back_No = 1 Or m_Back_No = 3 Or m_Back_No = 5 Or m_Back_No = 7 Or m_Back_No = 9 Then
                        '曲線
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then
                            ch_Teki1_1_Mrt1_1(ti1_1) += 1

                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 30 Then
                            ch_Teki1_1_Mr1_1(ti1_1) += 3
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 31 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then
                            ch_Teki1_1_Mr1_1(ti1_1) -= 3
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then
                            ch_Teki1_1_Mr1_1(ti1_1) -= 3
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then
                            ch_Teki1_1_Mr1_1(ti1_1) += 3
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 121 Then
                            ch_Teki1_1_Mrt1_1(ti1_1) = 0
                        End If

                        ' Adding π/2 means an angle of 0 steps straight along +y by Dy (Cos gives
                        ' about 0, Sin gives 1). Both axes use Dy, so each step is Dy long.
                        ch_Teki1_1_Px(ti1_1) = ch_Teki1_1_Px(ti1_1) + ch_Teki1_1_Dy(ti1_1) * Math.Cos(Math.PI / 2 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
                        ch_Teki1_1_Py(ti1_1) = ch_Teki1_1_Py(ti1_1) + ch_Teki1_1_Dy(ti1_1) * Math.Sin(Math.PI / 2 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)

                    End If
                    If m_Back_No = 2 Or m_Back_No = 4 Or m_Back_No = 6 Or m_Back_No = 8 Then

                        ' Even m_Back_No runs a 181-call cycle. Ticks 1–30 turn +2°, 31–90 turn
                        ' −2° and 91–120 turn +2°, which gives a ±60° weave. Ticks 121–180 then
                        ' add 6° each, 360° in all, so the entry makes one full loop before the
                        ' counter wraps at 181.
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 180 + 1 Then
                            ch_Teki1_1_Mrt1_1(ti1_1) += 1
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 30 Then
                            ch_Teki1_1_Mr1_1(ti1_1) += 2
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 31 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then
                            ch_Teki1_1_Mr1_1(ti1_1) -= 2
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then
                            ch_Teki1_1_Mr1_1(ti1_1) -= 2
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then
                            ch_Teki1_1_Mr1_1(ti1_1) += 2
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 121 And ch_Teki1_1_Mrt1_1(ti1_1) <= 180 Then
                            ch_Teki1_1_Mr1_1(ti1_1) += 6
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 181 Then
                            ch_Teki1_1_Mrt1_1(ti1_1) = 0
                        End If


                        ch_Teki1_1_Px(ti1_1) = ch_Teki1_1_Px(ti1_1) + ch_Teki1_1_Dy(ti1_1) * Math.Cos(Math.PI / 2 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
                        ch_Teki1_1_Py(ti1_1) = ch_Teki1_1_Py(ti1_1) + ch_Teki1_1_Dy(ti1_1) * Math.Sin(Math.PI / 2 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)

                    End If
                End If


                If ti1_1 >= 76 And ti1_1 <= 80 Then
                    If m_Back_No >= 1 Then

                        ' The counter climbs while it is 271 or less and wraps to 0 once it
                        ' reaches 271, a cycle of 271 calls.
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 270 + 1 Then
                            ch_Teki1_1_Mrt1_1(ti1_1) += 1
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 30 Then
                            ch_Teki1_1_Mr1_1(ti1_1) += 2
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 31 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then
                            ch_Teki1_1_Mr1_1(ti1_1) -= 2
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then
                            ch_Teki1_1_Mr1_1(ti1_1) -= 2
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then
                            ch_Teki1_1_Mr1_1(ti1_1) += 2
                        End If
                        ' This range overlaps the one above, so on ticks 91–120 the +2° and −2°
                        ' cancel and the angle holds. From 121 to 270 it turns −2° per call. Each
                        ' cycle totals 60 − 120 + 0 − 300 = −360°, one full turn.
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 270 Then
                            ch_Teki1_1_Mr1_1(ti1_1) -= 2
                        End If

                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 271 Then
                            ch_Teki1_1_Mrt1_1(ti1_1) = 0
                        End If


                        ' The step uses Dy on both axes with the π/2 offset, the same as indices
                        ' 56–75.
                        ch_Teki1_1_Px(ti1_1) += ch_Teki1_1_Dy(ti1_1) * Math.Cos(Math.PI / 2 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
                        ch_Teki1_1_Py(ti1_1) += ch_Teki1_1_Dy(ti1_1) * Math.Sin(Math.PI / 2 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)

                    End If
                End If
                ' This uses the same counter as 76–80, but here the overlapping ranges add. Ticks
                ' 91–120 turn +4° and 121–270 turn +2°. A cycle totals 60 − 120 + 120 + 300 =
                ' +360°, one turn the other way.
                If ti1_1 >= 81 And ti1_1 <= 85 Then
                    If m_Back_No >= 1 Then

                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 270 + 1 Then
                            ch_Teki1_1_Mrt1_1(ti1_1) += 1
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 30 Then
                            ch_Teki1_1_Mr1_1(ti1_1) += 2
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 31 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then
                            ch_Teki1_1_Mr1_1(ti1_1) -= 2
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then
                            ch_Teki1_1_Mr1_1(ti1_1) -= 2
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then
                            ch_Teki1_1_Mr1_1(ti1_1) += 2
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 270 Then
                            ch_Teki1_1_Mr1_1(ti1_1) += 2
                        End If

                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 271 Then
                            ch_Teki1_1_Mrt1_1(ti1_1) = 0
                        End If


                        ch_Teki1_1_Px(ti1_1) += ch_Teki1_1_Dy(ti1_1) * Math.Cos(Math.PI / 2 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
                        ch_Teki1_1_Py(ti1_1) += ch_Teki1_1_Dy(ti1_1) * Math.Sin(Math.PI / 2 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)

                    End If
                End If
                ' The turn schedule matches 81–85, +360° per cycle.
                If ti1_1 >= 86 And ti1_1 <= 90 Then
                    If m_Back_No >= 1 Then

                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 270 + 1 Then
                            ch_Teki1_1_Mrt1_1(ti1_1) += 1
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 30 Then
                            ch_Teki1_1_Mr1_1(ti1_1) += 2
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 31 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then
                            ch_Teki1_1_Mr1_1(ti1_1) -= 2
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then
                            ch_Teki1_1_Mr1_1(ti1_1) -= 2
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then
                            ch_Teki1_1_Mr1_1(ti1_1) += 2
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 270 Then
                            ch_Teki1_1_Mr1_1(ti1_1) += 2
                        End If

                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 271 Then
                            ch_Teki1_1_Mrt1_1(ti1_1) = 0
                        End If


                        ' Unlike 76–85, x uses Dx and y uses Dy. The 3π/2 offset means an angle of
                        ' 0 steps by −Dy on y (Sin gives −1), the reverse of the π/2 blocks.
                        ch_Teki1_1_Px(ti1_1) += ch_Teki1_1_Dx(ti1_1) * Math.Cos(Math.PI * 3 / 2 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
                        ch_Teki1_1_Py(ti1_1) += ch_Teki1_1_Dy(ti1_1) * Math.Sin(Math.PI * 3 / 2 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)

                    End If
                End If
                ' The turn schedule matches 76–80 (−360° per cycle), with the 3π/2 offset and
                ' separate Dx and Dy as in 86–90.
                If ti1_1 >= 91 And ti1_1 <= 95 Then
                    If m_Back_No >= 1 Then

                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 270 + 1 Then
                            ch_Teki1_1_Mrt1_1(ti1_1) += 1
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 30 Then
                            ch_Teki1_1_Mr1_1(ti1_1) += 2
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 31 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then
                            ch_Teki1_1_Mr1_1(ti1_1) -= 2
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then
                            ch_Teki1_1_Mr1_1(ti1_1) -= 2
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then
                            ch_Teki1_1_Mr1_1(ti1_1) += 2
                        End If
                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 270 Then
                            ch_Teki1_1_Mr1_1(ti1_1) -= 2
                        End If

                        If ch_Teki1_1_Mrt1_1(ti1_1) >= 271 Then
                            ch_Teki1_1_Mrt1_1(ti1_1) = 0
                        End If


                        ch_Teki1_1_Px(ti1_1) += ch_Teki1_1_Dx(ti1_1) * Math.Cos(Math.PI * 3 / 2 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
                        ch_Teki1_1_Py(ti1_1) += ch_Teki1_1_Dy(ti1_1) * Math.Sin(Math.PI * 3 / 2 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)

                    End If
                End If

            End If
        End If

        ' This runs for every index, whatever its Active value. An entry beyond −600 or B270 + 600
        ' on x, or beyond −2600 or B480 + 470 on y, is moved to x (B270 − 30) / 2 and y Er6550 and
        ' marked inactive. The limit below 0 on y is far looser than the others, so an entry can
        ' sit up to 2600 above 0 without being removed.
        If ch_Teki1_1_Px(ti1_1) <= -600 Or ch_Teki1_1_Px(ti1_1) >= B270 + 600 Or ch_Teki1_1_Py(ti1_1) <= -2600 Or ch_Teki1_1_Py(ti1_1) >= B480 + 470 Then
            ch_Teki1_1_Px(ti1_1) = (B270 - 30) / 2
            ch_Teki1_1_Py(ti1_1) = Er6550
            ch_Teki1_1_Active(ti1_1) = 0
        End If

        ' The hit test takes the point 15 across and 15 down from the entry. It checks that point
        ' against a rectangle from the player x to 50 past it, and from 20 to 80 below the player
        ' y. For example, with the player at (100, 200) a hit needs Px in 85–135 and Py in
        ' 205–265. The Active flag is not checked.
        If ch_Teki1_1_Px(ti1_1) + 15 <= ch_Jiki1_1_Px + 50 And ch_Teki1_1_Px(ti1_1) + 15 >= ch_Jiki1_1_Px And ch_Teki1_1_Py(ti1_1) + 15 <= ch_Jiki1_1_Py + 80 And ch_Teki1_1_Py(ti1_1) + 15 >= ch_Jiki1_1_Py + 20 Then
            ' Both flags are only set to 1 here. Nothing in this method clears them.
            ch_Teki1_1_BonBon(ti1_1) = 1
            ch_Jiki1_1_BonBon = 1
        End If

    End Sub


End Class
