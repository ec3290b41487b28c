' Runs two separate 100-slot sets of moving objects, each held in parallel arrays on Form1.
' MoveTeki1_1_54_St3_V100_En_Val0_0_0 advances the ..._0_0_0 arrays, while the Init, Put and Set
' routines manage the ..._0_0_1 arrays. Each slot has a position (x, y), per-axis speeds (dx, dy),
' a heading dr in radians, a timer drt and an active flag. Slots are grouped by tens, and each
' group gets its own heading. Init parks every _0_0_1 slot and clears its counter. Repeated calls
' to Set then fire Put for one slot of each group at fixed counter values.
Imports VB = Microsoft.VisualBasic
Partial Public Class Form1
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Advances every active ..._0_0_0 slot by one step. Each step rotates the heading, moves the
    ''' slot along it, parks the slot if it has left the bounds, and tests it against the
    ''' ch_Jiki1_1_Px/Py box. Slots with active other than 1 are skipped entirely, so their timers
    ''' and positions stay frozen.
    ''' </summary>
    Public Sub MoveTeki1_1_54_St3_V100_En_Val0_0_0()
        Dim j As Integer

        For j = 0 To 99
            ' Only active slots are processed. A slot is deactivated below when it leaves the
            ' bounds, and by the shown code only Put reactivates a slot, and only in the _0_0_1
            ' arrays.
            If ch_Teki1_1_54_St3_V100_En_Val0_0_0_active(j) = 1 Then
                ' drt is a per-slot step counter that runs through a cycle of 201 calls. Values
                ' 1–2 snap the heading to the group's base angle, 3–200 turn it, and 201 resets
                ' the counter to 0 so the next call starts the cycle again at 1.
                ch_Teki1_1_54_St3_V100_En_Val0_0_0_drt(j) += 1
                If j >= 0 And j <= 9 Then
                    ' On the first two steps of a cycle the heading is reset to the group base.
                    ' For slots 0–9 that base is 0 degrees. Angles are converted from degrees to
                    ' radians with deg × 2π / 360.
                    If ch_Teki1_1_54_St3_V100_En_Val0_0_0_drt(j) >= 1 And ch_Teki1_1_54_St3_V100_En_Val0_0_0_drt(j) <= 2 Then ch_Teki1_1_54_St3_V100_En_Val0_0_0_dr(j) = 0 * 2 * System.Math.PI / 360
                    ' Each step from 3 to 200 adds 0.3 degrees, so 198 steps turn the heading by
                    ' 59.4 degrees in total. For example, slots 10–19 start at 36 degrees and
                    ' reach 95.4 degrees before snapping back.
                    If ch_Teki1_1_54_St3_V100_En_Val0_0_0_drt(j) >= 3 And ch_Teki1_1_54_St3_V100_En_Val0_0_0_drt(j) <= 200 Then
                        ch_Teki1_1_54_St3_V100_En_Val0_0_0_dr(j) += 0.3 * 2 * System.Math.PI / 360
                    End If
                    ' On step 201 no angle is changed, so the heading holds its end value for one
                    ' more move. Setting drt to 0 means the next call increments it to 1 and
                    ' restores the base angle.
                    If ch_Teki1_1_54_St3_V100_En_Val0_0_0_drt(j) >= 201 Then
                        ch_Teki1_1_54_St3_V100_En_Val0_0_0_drt(j) = 0
                    End If
                End If
                If j >= 10 And j <= 19 Then
                    ' Each following group repeats the same cycle with a base 36 degrees higher:
                    ' 36, 72, 108 and so on up to 324 degrees for slots 90–99. The ten groups are
                    ' therefore spread evenly around the full circle.
                    If ch_Teki1_1_54_St3_V100_En_Val0_0_0_drt(j) >= 1 And ch_Teki1_1_54_St3_V100_En_Val0_0_0_drt(j) <= 2 Then ch_Teki1_1_54_St3_V100_En_Val0_0_0_dr(j) = 36 * 2 * System.Math.PI / 360
                    If ch_Teki1_1_54_St3_V100_En_Val0_0_0_drt(j) >= 3 And ch_Teki1_1_54_St3_V100_En_Val0_0_0_drt(j) <= 200 Then
                        ch_Teki1_1_54_St3_V100_En_Val0_0_0_dr(j) += 0.3 * 2 * System.Math.PI / 360
                    End If
                    If ch_Teki1_1_54_St3_V100_En_Val0_0_0_drt(j) >= 201 Then
                        ch_Teki1_1_54_St3_V100_En_Val0_0_0_drt(j) = 0
                    End If
                End If
                If j >= 20 And j <= 29 Then
                    If ch_Teki1_1_54_St3_V100_En_Val0_0_0_drt(j) >= 1 And ch_Teki1_1_54_St3_V100_En_Val0_0_0_drt(j) <= 2 Then ch_Teki1_1_54_St3_V100_En_Val0_0_0_dr(j) = 72 * 2 * System.Math.PI / 360
                    If ch_Teki1_1_54_St3_V100_En_Val0_0_0_drt(j) >= 3 And ch_Teki1_1_54_St3_V100_En_Val0_0_0_drt(j) <= 200 Then
                        ch_Teki1_1_54_St3_V100_En_Val0_0_0_dr(j) += 0.3 * 2 * System.Math.PI / 360
                    End If
                    If ch_Teki1_1_54_St3_V100_En_Val0_0_0_drt(j) >= 201 Then
                        ch_Teki1_1_54_St3_V100_En_Val0_0_0_drt(j) = 0
                    End If
                End If
                If j >= 30 And j <= 39 Then
                    If ch_Teki1_1_54_St3_V100_En_Val0_0_0_drt(j) >= 1 And ch_Teki1_1_54_St3_V100_En_Val0_0_0_drt(j) <= 2 Then ch_Teki1_1_54_St3_V100_En_Val0_0_0_dr(j) = 108 * 2 * System.Math.PI / 360
                    If ch_Teki1_1_54_St3_V100_En_Val0_0_0_drt(j) >= 3 And ch_Teki1_1_54_St3_V100_En_Val0_0_0_drt(j) <= 200 Then
                        ch_Teki1_1_54_St3_V100_En_Val0_0_0_dr(j) += 0.3 * 2 * System.Math.PI / 360
                    End If
                    If ch_Teki1_1_54_St3_V100_En_Val0_0_0_drt(j) >= 201 Then
                        ch_Teki1_1_54_St3_V100_En_Val0_0_0_drt(j) = 0
                    End If
                End If
                If j >= 40 And j <= 49 Then
                    If ch_Teki1_1_54_St3_V100_En_Val0_0_0_drt(j) >= 1 And ch_Teki1_1_54_St3_V100_En_Val0_0_0_drt(j) <= 2 Then ch_Teki1_1_54_St3_V100_En_Val0_0_0_dr(j) = 144 * 2 * System.Math.PI / 360
                    If ch_Teki1_1_54_St3_V100_En_Val0_0_0_drt(j) >= 3 And ch_Teki1_1_54_St3_V100_En_Val0_0_0_drt(j) <= 200 Then
                        ch_Teki1_1_54_St3_V100_En_Val0_0_0_dr(j) += 0.3 * 2 * System.Math.PI / 360
                    End If
                    If ch_Teki1_1_54_St3_V100_En_Val0_0_0_drt(j) >= 201 Then
                        ch_Teki1_1_54_St3_V100_En_Val0_0_0_drt(j) = 0
                    End If
                End If
                If j >= 50 And j <= 59 Then
                    If ch_Teki1_1_54_St3_V100_En_Val0_0_0_drt(j) >= 1 And ch_Teki1_1_54_St3_V100_En_Val0_0_0_drt(j) <= 2 Then ch_Teki1_1_54_St3_V100_En_Val0_0_0_dr(j) = 180 * 2 * System.Math.PI / 360
                    If ch_Teki1_1_54_St3_V100_En_Val0_0_0_drt(j) >= 3 And ch_Teki1_1_54_St3_V100_En_Val0_0_0_drt(j) <= 200 Then
                        ch_Teki1_1_54_St3_V100_En_Val0_0_0_dr(j) += 0.3 * 2 * System.Math.PI / 360
                    End If
                    If ch_Teki1_1_54_St3_V100_En_Val0_0_0_drt(j) >= 201 Then
                        ch_Teki1_1_54_St3_V100_En_Val0_0_0_drt(j) = 0
                    End If
                End If
                ' The upper bound of this group is ch_Jiki1_1_Shot1_1_MAX rather than a literal,
                ' so which slots get the 216-degree base depends on that value.
                If j >= 60 And j <= ch_Jiki1_1_Shot1_1_MAX Then
                    If ch_Teki1_1_54_St3_V100_En_Val0_0_0_drt(j) >= 1 And ch_Teki1_1_54_St3_V100_En_Val0_0_0_drt(j) <= 2 Then ch_Teki1_1_54_St3_V100_En_Val0_0_0_dr(j) = 216 * 2 * System.Math.PI / 360
                    If ch_Teki1_1_54_St3_V100_En_Val0_0_0_drt(j) >= 3 And ch_Teki1_1_54_St3_V100_En_Val0_0_0_drt(j) <= 200 Then
                        ch_Teki1_1_54_St3_V100_En_Val0_0_0_dr(j) += 0.3 * 2 * System.Math.PI / 360
                    End If
                    If ch_Teki1_1_54_St3_V100_En_Val0_0_0_drt(j) >= 201 Then
                        ch_Teki1_1_54_St3_V100_En_Val0_0_0_drt(j) = 0
                    End If
                End If
                ' Likewise, this group runs from 70 up to ch_Jiki1_1_Shot1_7_MAX. If the ranges
                ' overlap, a slot can match more than one group, and the later group's base angle
                ' wins because its block runs last.
                If j >= 70 And j <= ch_Jiki1_1_Shot1_7_MAX Then
                    If ch_Teki1_1_54_St3_V100_En_Val0_0_0_drt(j) >= 1 And ch_Teki1_1_54_St3_V100_En_Val0_0_0_drt(j) <= 2 Then ch_Teki1_1_54_St3_V100_En_Val0_0_0_dr(j) = 252 * 2 * System.Math.PI / 360
                    If ch_Teki1_1_54_St3_V100_En_Val0_0_0_drt(j) >= 3 And ch_Teki1_1_54_St3_V100_En_Val0_0_0_drt(j) <= 200 Then
                        ch_Teki1_1_54_St3_V100_En_Val0_0_0_dr(j) += 0.3 * 2 * System.Math.PI / 360
                    End If
                    If ch_Teki1_1_54_St3_V100_En_Val0_0_0_drt(j) >= 201 Then
                        ch_Teki1_1_54_St3_V100_En_Val0_0_0_drt(j) = 0
                    End If
                End If
                If j >= 80 And j <= 89 Then
                    If ch_Teki1_1_54_St3_V100_En_Val0_0_0_drt(j) >= 1 And ch_Teki1_1_54_St3_V100_En_Val0_0_0_drt(j) <= 2 Then ch_Teki1_1_54_St3_V100_En_Val0_0_0_dr(j) = 288 * 2 * System.Math.PI / 360
                    If ch_Teki1_1_54_St3_V100_En_Val0_0_0_drt(j) >= 3 And ch_Teki1_1_54_St3_V100_En_Val0_0_0_drt(j) <= 200 Then
                        ch_Teki1_1_54_St3_V100_En_Val0_0_0_dr(j) += 0.3 * 2 * System.Math.PI / 360
                    End If
                    If ch_Teki1_1_54_St3_V100_En_Val0_0_0_drt(j) >= 201 Then
                        ch_Teki1_1_54_St3_V100_En_Val0_0_0_drt(j) = 0
                    End If
                End If
                If j >= 90 And j <= 99 Then
                    If ch_Teki1_1_54_St3_V100_En_Val0_0_0_drt(j) >= 1 And ch_Teki1_1_54_St3_V100_En_Val0_0_0_drt(j) <= 2 Then ch_Teki1_1_54_St3_V100_En_Val0_0_0_dr(j) = 324 * 2 * System.Math.PI / 360
                    If ch_Teki1_1_54_St3_V100_En_Val0_0_0_drt(j) >= 3 And ch_Teki1_1_54_St3_V100_En_Val0_0_0_drt(j) <= 200 Then
                        ch_Teki1_1_54_St3_V100_En_Val0_0_0_dr(j) += 0.3 * 2 * System.Math.PI / 360
                    End If
                    If ch_Teki1_1_54_St3_V100_En_Val0_0_0_drt(j) >= 201 Then
                        ch_Teki1_1_54_St3_V100_En_Val0_0_0_drt(j) = 0
                    End If
                End If
                ' The step is rounded to whole units by CInt. With dx = dy = 8 and a heading of 36
                ' degrees, x gains CInt(6.47) = 6 and y gains CInt(4.70) = 5. Small components can
                ' round to 0, so near-axis headings move along one axis only.
                ch_Teki1_1_54_St3_V100_En_Val0_0_0_x(j) += CInt(ch_Teki1_1_54_St3_V100_En_Val0_0_0_dx(j) * System.Math.Cos(ch_Teki1_1_54_St3_V100_En_Val0_0_0_dr(j)))
                ch_Teki1_1_54_St3_V100_En_Val0_0_0_y(j) += CInt(ch_Teki1_1_54_St3_V100_En_Val0_0_0_dy(j) * System.Math.Sin(ch_Teki1_1_54_St3_V100_En_Val0_0_0_dr(j)))
                ' A slot is out of bounds if it passes any of four edges. On the left, x ≤ −130;
                ' on the right, x ≥ B270 + 30. Vertically, the edges are y ≤ −60 and y ≥ B480 +
                ' 60.
                If ch_Teki1_1_54_St3_V100_En_Val0_0_0_x(j) <= -10 - 120 Or
                    ch_Teki1_1_54_St3_V100_En_Val0_0_0_x(j) >= B270 + 30 Or
                    ch_Teki1_1_54_St3_V100_En_Val0_0_0_y(j) <= -60 Or
                    ch_Teki1_1_54_St3_V100_En_Val0_0_0_y(j) >= B480 + 60 Then
                    ' Out-of-bounds slots are parked at the same spot Init uses: far to the right
                    ' at B270 + 2550, vertically centred at CInt((B480 − 10) / 2).
                    ch_Teki1_1_54_St3_V100_En_Val0_0_0_x(j) = B270 + 2550
                    ch_Teki1_1_54_St3_V100_En_Val0_0_0_y(j) = CInt((B480 - 10) / 2)
                    ch_Teki1_1_54_St3_V100_En_Val0_0_0_dx(j) = 0
                    ch_Teki1_1_54_St3_V100_En_Val0_0_0_dy(j) = 0
                    ' Zeroing dx, dy and active stops the slot from moving or being processed on
                    ' later calls until it is armed again.
                    ch_Teki1_1_54_St3_V100_En_Val0_0_0_active(j) = 0
                End If
                ' The hit test is skipped while x ≤ 0. This gate is evaluated after the park step
                ' above, on the coordinates as they now stand.
                If ch_Teki1_1_54_St3_V100_En_Val0_0_0_x(j) > 0 Then '画面上にいる
                    ' The test runs if ch_Jiki1_1_Active is 1 or ch_Jiki1_1_BonBon is still 0.
                    ' VB's Or evaluates both sides, and either alone is enough.
                    If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                        ' The slot's reference point is its position offset by 5. It must fall
                        ' within x from Px + 20 to Px + 30 inclusive, a band 11 units wide.
                        If ch_Teki1_1_54_St3_V100_En_Val0_0_0_x(j) + 5 >= ch_Jiki1_1_Px + 10 + 10 And
                            ch_Teki1_1_54_St3_V100_En_Val0_0_0_x(j) + 5 <= ch_Jiki1_1_Px + 10 + 20 Then
                            ' The y band runs from Py + 30 to Py + 70 inclusive. So the hit box is
                            ' 11 units wide by 41 units tall, offset from ch_Jiki1_1_Px/Py.
                            If ch_Teki1_1_54_St3_V100_En_Val0_0_0_y(j) + 5 >= ch_Jiki1_1_Py + 10 + 20 And
                                ch_Teki1_1_54_St3_V100_En_Val0_0_0_y(j) + 5 <= ch_Jiki1_1_Py + 10 + 60 Then
                                ' Only the flag is set here. The slot itself stays active and
                                ' keeps moving, so it can raise the flag again on later calls if
                                ' it is still inside the box.
                                ch_Jiki1_1_BonBon = 1
                            End If
                        End If
                    End If
                End If
            End If
        Next j
    End Sub

    ''' <summary>
    ''' Resets every ..._0_0_1 slot to the parked, inactive state and zeroes the volley counter. Set
    ''' counts from 0, so calling this first makes the first volley happen on the tenth Set call.
    ''' </summary>
    Public Sub InitTeki1_1_54_St3_V100_En_Val0_0_1()
        Dim j As Integer
        For j = 0 To 99
            ' These are the same parked coordinates the move routine uses for slots that leave the
            ' bounds.
            ch_Teki1_1_54_St3_V100_En_Val0_0_1_x(j) = B270 + 2550
            ch_Teki1_1_54_St3_V100_En_Val0_0_1_y(j) = CInt((B480 - 10) / 2)
            ch_Teki1_1_54_St3_V100_En_Val0_0_1_dx(j) = 0
            ch_Teki1_1_54_St3_V100_En_Val0_0_1_dy(j) = 0
            ch_Teki1_1_54_St3_V100_En_Val0_0_1_dr(j) = 0
            ch_Teki1_1_54_St3_V100_En_Val0_0_1_drt(j) = 0
            ch_Teki1_1_54_St3_V100_En_Val0_0_1_acnt(j) = 0
            ch_Teki1_1_54_St3_V100_En_Val0_0_1_bonbon(j) = 0
            ch_Teki1_1_54_St3_V100_En_Val0_0_1_bonbon_cnt(j) = 0
            ch_Teki1_1_54_St3_V100_En_Val0_0_1_active(j) = 0
        Next j
        ' Clearing the counter restarts the 120-call volley schedule kept by
        ' SetTeki1_1_54_St3_V100_En_Val0_0_1.
        ch_Teki1_1_54_St3_V100_En_Val0_0_1_cnt = 0
    End Sub

    ''' <summary>
    ''' Arms slot Kazu1 of the ..._0_0_1 arrays. It sets a start point, a speed of 8 on each axis,
    ''' and a heading chosen by the slot's group of ten. A slot that is still active is left
    ''' untouched, so a volley never restarts an object already in flight.
    ''' </summary>
    Public Sub PutTeki1_1_54_St3_V100_En_Val0_0_1(ByVal Kazu1 As Integer)
        ' If the slot is busy, the call does nothing at all. Repeated or duplicate indices are
        ' therefore harmless.
        If ch_Teki1_1_54_St3_V100_En_Val0_0_1_active(Kazu1) = 0 Then
            ' The start point is offset from entry 54 of ch_Teki1_1_Px/Py: 130 units to the right
            ' and 50 units up in y. Every slot in a volley starts from that same point.
            ch_Teki1_1_54_St3_V100_En_Val0_0_1_x(Kazu1) = ch_Teki1_1_Px(54) + 10 + 120
            ch_Teki1_1_54_St3_V100_En_Val0_0_1_y(Kazu1) = ch_Teki1_1_Py(54) + 10 - 60
            If Kazu1 >= 0 And Kazu1 <= 99 Then
                ' All slots 0–99 get dx = dy = 8, so the heading alone decides direction.
                ch_Teki1_1_54_St3_V100_En_Val0_0_1_dx(Kazu1) = 8
                ch_Teki1_1_54_St3_V100_En_Val0_0_1_dy(Kazu1) = 8
            End If
            ' Base headings step down by 36 degrees per group. Slots 0–9 get 180 degrees, 10–19
            ' get 144, and so on through 0 for slots 50–59, then −36 down to −144 for slots 90–99.
            If Kazu1 >= 0 And Kazu1 <= 9 Then
                ch_Teki1_1_54_St3_V100_En_Val0_0_1_dr(Kazu1) = 180 * 2 * System.Math.PI / 360
            End If
            If Kazu1 >= 10 And Kazu1 <= 19 Then
                ch_Teki1_1_54_St3_V100_En_Val0_0_1_dr(Kazu1) = 144 * 2 * System.Math.PI / 360
            End If
            If Kazu1 >= 20 And Kazu1 <= 29 Then
                ch_Teki1_1_54_St3_V100_En_Val0_0_1_dr(Kazu1) = 108 * 2 * System.Math.PI / 360
            End If
            If Kazu1 >= 30 And Kazu1 <= 39 Then
                ch_Teki1_1_54_St3_V100_En_Val0_0_1_dr(Kazu1) = 72 * 2 * System.Math.PI / 360
            End If
            If Kazu1 >= 40 And Kazu1 <= 49 Then
                ch_Teki1_1_54_St3_V100_En_Val0_0_1_dr(Kazu1) = 36 * 2 * System.Math.PI / 360
            End If
            If Kazu1 >= 50 And Kazu1 <= 59 Then
                ch_Teki1_1_54_St3_V100_En_Val0_0_1_dr(Kazu1) = 0 * 2 * System.Math.PI / 360
            End If
            ' As in the move routine, the 60s and 70s groups are bounded by ch_Jiki1_1_Shot1_1_MAX
            ' and ch_Jiki1_1_Shot1_7_MAX instead of literals. Overlapping ranges would let the
            ' later block's angle win.
            If Kazu1 >= 60 And Kazu1 <= ch_Jiki1_1_Shot1_1_MAX Then
                ch_Teki1_1_54_St3_V100_En_Val0_0_1_dr(Kazu1) = -36 * 2 * System.Math.PI / 360
            End If
            If Kazu1 >= 70 And Kazu1 <= ch_Jiki1_1_Shot1_7_MAX Then
                ch_Teki1_1_54_St3_V100_En_Val0_0_1_dr(Kazu1) = -72 * 2 * System.Math.PI / 360
            End If
            If Kazu1 >= 80 And Kazu1 <= 89 Then
                ch_Teki1_1_54_St3_V100_En_Val0_0_1_dr(Kazu1) = -108 * 2 * System.Math.PI / 360
            End If
            If Kazu1 >= 90 And Kazu1 <= 99 Then
                ch_Teki1_1_54_St3_V100_En_Val0_0_1_dr(Kazu1) = -144 * 2 * System.Math.PI / 360
            End If
            ' The timer and counters are cleared so the slot begins a fresh cycle. The slot is
            ' marked active last, after all of its fields are set.
            ch_Teki1_1_54_St3_V100_En_Val0_0_1_drt(Kazu1) = 0
            ch_Teki1_1_54_St3_V100_En_Val0_0_1_acnt(Kazu1) = 0
            ch_Teki1_1_54_St3_V100_En_Val0_0_1_bonbon(Kazu1) = 0
            ch_Teki1_1_54_St3_V100_En_Val0_0_1_bonbon_cnt(Kazu1) = 0
            ch_Teki1_1_54_St3_V100_En_Val0_0_1_active(Kazu1) = 1
        End If
    End Sub

    ''' <summary>
    ''' Runs the volley schedule for the ..._0_0_1 slots. It counts calls only while m_Back_No is 3,
    ''' and at counts 10, 15, …, 55 it arms one slot from each group of ten. Volley k (k = 0 to 9)
    ''' happens at count 10 + 5k and uses slots k, 10 + k, …, 90 + k.
    ''' </summary>
    Public Sub SetTeki1_1_54_St3_V100_En_Val0_0_1()
        ' While m_Back_No is not 3, the counter is frozen rather than reset, so the schedule
        ' resumes where it stopped.
        If m_Back_No = 3 Then
            ' The counter is incremented before it is tested, so after Init the first matching
            ' value, 10, is reached on the tenth call.
            ch_Teki1_1_54_St3_V100_En_Val0_0_1_cnt += 1
            ' The first volley uses column 0 of every group: slots 0, 10, …, 90. That gives ten
            ' objects with headings 36 degrees apart.
            If ch_Teki1_1_54_St3_V100_En_Val0_0_1_cnt = 10 Then
                Call PutTeki1_1_54_St3_V100_En_Val0_0_1(0)
                Call PutTeki1_1_54_St3_V100_En_Val0_0_1(10)
                Call PutTeki1_1_54_St3_V100_En_Val0_0_1(20)
                Call PutTeki1_1_54_St3_V100_En_Val0_0_1(30)
                Call PutTeki1_1_54_St3_V100_En_Val0_0_1(40)
                Call PutTeki1_1_54_St3_V100_En_Val0_0_1(50)
                Call PutTeki1_1_54_St3_V100_En_Val0_0_1(60)
                Call PutTeki1_1_54_St3_V100_En_Val0_0_1(70)
                Call PutTeki1_1_54_St3_V100_En_Val0_0_1(80)
                Call PutTeki1_1_54_St3_V100_En_Val0_0_1(90)
            End If
            ' Each later volley, five calls apart, takes the next column. At count 15 that is
            ' slots 1, 11, …, 91.
            If ch_Teki1_1_54_St3_V100_En_Val0_0_1_cnt = 15 Then
                Call PutTeki1_1_54_St3_V100_En_Val0_0_1(1)
                Call PutTeki1_1_54_St3_V100_En_Val0_0_1(11)
                Call PutTeki1_1_54_St3_V100_En_Val0_0_1(21)
                Call PutTeki1_1_54_St3_V100_En_Val0_0_1(31)
                Call PutTeki1_1_54_St3_V100_En_Val0_0_1(41)
                Call PutTeki1_1_54_St3_V100_En_Val0_0_1(51)
                Call PutTeki1_1_54_St3_V100_En_Val0_0_1(61)
                Call PutTeki1_1_54_St3_V100_En_Val0_0_1(71)
                Call PutTeki1_1_54_St3_V100_En_Val0_0_1(81)
                Call PutTeki1_1_54_St3_V100_En_Val0_0_1(91)
            End If
            If ch_Teki1_1_54_St3_V100_En_Val0_0_1_cnt = 20 Then
                Call PutTeki1_1_54_St3_V100_En_Val0_0_1(2)
                Call PutTeki1_1_54_St3_V100_En_Val0_0_1(12)
                Call PutTeki1_1_54_St3_V100_En_Val0_0_1(22)
                Call PutTeki1_1_54_St3_V100_En_Val0_0_1(32)
                Call PutTeki1_1_54_St3_V100_En_Val0_0_1(42)
                Call PutTeki1_1_54_St3_V100_En_Val0_0_1(52)
                Call PutTeki1_1_54_St3_V100_En_Val0_0_1(62)
                Call PutTeki1_1_54_St3_V100_En_Val0_0_1(72)
                Call PutTeki1_1_54_St3_V100_En_Val0_0_1(82)
                Call PutTeki1_1_54_St3_V100_En_Val0_0_1(92)
            End If
            If ch_Teki1_1_54_St3_V100_En_Val0_0_1_cnt = 25 Then
                Call PutTeki1_1_54_St3_V100_En_Val0_0_1(3)
                Call PutTeki1_1_54_St3_V100_En_Val0_0_1(13)
                Call PutTeki1_1_54_St3_V100_En_Val0_0_1(23)
                Call PutTeki1_1_54_St3_V100_En_Val0_0_1(33)
                Call PutTeki1_1_54_St3_V100_En_Val0_0_1(43)
                Call PutTeki1_1_54_St3_V100_En_Val0_0_1(53)
                Call PutTeki1_1_54_St3_V100_En_Val0_0_1(63)
                Call PutTeki1_1_54_St3_V100_En_Val0_0_1(73)
                Call PutTeki1_1_54_St3_V100_En_Val0_0_1(83)
                Call PutTeki1_1_54_St3_V100_En_Val0_0_1(93)
            End If
            If ch_Teki1_1_54_St3_V100_En_Val0_0_1_cnt = 30 Then
                Call PutTeki1_1_54_St3_V100_En_Val0_0_1(4)
                Call PutTeki1_1_54_St3_V100_En_Val0_0_1(14)
                Call PutTeki1_1_54_St3_V100_En_Val0_0_1(24)
                Call PutTeki1_1_54_St3_V100_En_Val0_0_1(34)
                Call PutTeki1_1_54_St3_V100_En_Val0_0_1(44)
                Call PutTeki1_1_54_St3_V100_En_Val0_0_1(54)
                Call PutTeki1_1_54_St3_V100_En_Val0_0_1(64)
                Call PutTeki1_1_54_St3_V100_En_Val0_0_1(74)
                Call PutTeki1_1_54_St3_V100_En_Val0_0_1(84)
                Call PutTeki1_1_54_St3_V100_En_Val0_0_1(94)
            End If
            If ch_Teki1_1_54_St3_V100_En_Val0_0_1_cnt = 35 Then
                Call PutTeki1_1_54_St3_V100_En_Val0_0_1(5)
                Call PutTeki1_1_54_St3_V100_En_Val0_0_1(15)
                Call PutTeki1_1_54_St3_V100_En_Val0_0_1(25)
                Call PutTeki1_1_54_St3_V100_En_Val0_0_1(35)
                Call PutTeki1_1_54_St3_V100_En_Val0_0_1(45)
                Call PutTeki1_1_54_St3_V100_En_Val0_0_1(55)
                Call PutTeki1_1_54_St3_V100_En_Val0_0_1(65)
                Call PutTeki1_1_54_St3_V100_En_Val0_0_1(75)
                Call PutTeki1_1_54_St3_V100_En_Val0_0_1(85)
                Call PutTeki1_1_54_St3_V100_En_Val0_0_1(95)
            End If
            If ch_Teki1_1_54_St3_V100_En_Val0_0_1_cnt = 40 Then
                Call PutTeki1_1_54_St3_V100_En_Val0_0_1(6)
                Call PutTeki1_1_54_St3_V100_En_Val0_0_1(16)
                Call PutTeki1_1_54_St3_V100_En_Val0_0_1(26)
                Call PutTeki1_1_54_St3_V100_En_Val0_0_1(36)
                Call PutTeki1_1_54_St3_V100_En_Val0_0_1(46)
                Call PutTeki1_1_54_St3_V100_En_Val0_0_1(56)
                Call PutTeki1_1_54_St3_V100_En_Val0_0_1(66)
                Call PutTeki1_1_54_St3_V100_En_Val0_0_1(76)
                Call PutTeki1_1_54_St3_V100_En_Val0_0_1(86)
                Call PutTeki1_1_54_St3_V100_En_Val0_0_1(96)
            End If
            If ch_Teki1_1_54_St3_V100_En_Val0_0_1_cnt = 45 Then
                Call PutTeki1_1_54_St3_V100_En_Val0_0_1(7)
                Call PutTeki1_1_54_St3_V100_En_Val0_0_1(17)
                Call PutTeki1_1_54_St3_V100_En_Val0_0_1(27)
                Call PutTeki1_1_54_St3_V100_En_Val0_0_1(37)
                Call PutTeki1_1_54_St3_V100_En_Val0_0_1(47)
                Call PutTeki1_1_54_St3_V100_En_Val0_0_1(57)
                Call PutTeki1_1_54_St3_V100_En_Val0_0_1(67)
                Call PutTeki1_1_54_St3_V100_En_Val0_0_1(77)
                Call PutTeki1_1_54_St3_V100_En_Val0_0_1(87)
                Call PutTeki1_1_54_St3_V100_En_Val0_0_1(97)
            End If
            If ch_Teki1_1_54_St3_V100_En_Val0_0_1_cnt = 50 Then
                Call PutTeki1_1_54_St3_V100_En_Val0_0_1(8)
                Call PutTeki1_1_54_St3_V100_En_Val0_0_1(18)
                Call PutTeki1_1_54_St3_V100_En_Val0_0_1(28)
                Call PutTeki1_1_54_St3_V100_En_Val0_0_1(38)
                Call PutTeki1_1_54_St3_V100_En_Val0_0_1(48)
                Call PutTeki1_1_54_St3_V100_En_Val0_0_1(58)
                Call PutTeki1_1_54_St3_V100_En_Val0_0_1(68)
                Call PutTeki1_1_54_St3_V100_En_Val0_0_1(78)
                Call PutTeki1_1_54_St3_V100_En_Val0_0_1(88)
                Call PutTeki1_1_54_St3_V100_En_Val0_0_1(98)
            End If
            If ch_Teki1_1_54_St3_V100_En_Val0_0_1_cnt = 55 Then
                Call PutTeki1_1_54_St3_V100_En_Val0_0_1(9)
                Call PutTeki1_1_54_St3_V100_En_Val0_0_1(19)
                Call PutTeki1_1_54_St3_V100_En_Val0_0_1(29)
                Call PutTeki1_1_54_St3_V100_En_Val0_0_1(39)
                Call PutTeki1_1_54_St3_V100_En_Val0_0_1(49)
                Call PutTeki1_1_54_St3_V100_En_Val0_0_1(59)
                ' In the last volley, the seventh and eighth slot indices are
                ' ch_Jiki1_1_Shot1_1_MAX and ch_Jiki1_1_Shot1_7_MAX rather than literals.
                Call PutTeki1_1_54_St3_V100_En_Val0_0_1(ch_Jiki1_1_Shot1_1_MAX)
                Call PutTeki1_1_54_St3_V100_En_Val0_0_1(ch_Jiki1_1_Shot1_7_MAX)
                Call PutTeki1_1_54_St3_V100_En_Val0_0_1(89)
                Call PutTeki1_1_54_St3_V100_En_Val0_0_1(99)
            End If
            ' The counter returns to 0 once it reaches 120, so the ten volleys repeat every 120
            ' calls. Slots from an earlier round are skipped by Put if they are still active.
            If ch_Teki1_1_54_St3_V100_En_Val0_0_1_cnt >= 119 + 1 Then
                ch_Teki1_1_54_St3_V100_En_Val0_0_1_cnt = 0
            End If
        End If
    End Sub

End Class
