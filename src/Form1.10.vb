' Runs one aimed bullet pattern, fired from two points: one 20 pixels left of each emitter entry
' of ch_Teki1_1 and one 40 pixels right of it. Each pattern is nine volleys of four bullets aimed
' at the point tracked by ch_Jiki1_1. A Set method is called once per emitter per tick. It
' advances that emitter's counter and, at counts 10 through 90, calls Put to launch the next four
' of its 36 slots. A Move method steps every active slot along its heading, retires slots that
' leave the field, and raises ch_Jiki1_1_BonBon when a bullet's center enters the target box. All
' state is kept in arrays indexed by emitter and by slot, and the Init methods return a family's
' slots and counter to the parked, idle state.
Option Strict On
Option Explicit On

Imports System.Runtime.InteropServices
Imports System.Math

Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    'クライアント座標

    Public Sub PutTeki1_1_V4_Val0_0_0(Kazu0 As Integer, Kazu1 As Integer)

        ' Only a free slot is launched. A slot still in flight keeps its position and heading, so
        ' asking for the same slot again before it is culled does nothing.
        If ch_Teki1_1_V4_Val0_0_0_active(Kazu0, Kazu1) = 0 Then

            ' Spawn point is the emitter origin plus 10 minus 30, which is 20 pixels to its left.
            ' The _0_1 family spawns at plus 40, so the two families fire from either side of the
            ' emitter.
            ch_Teki1_1_V4_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 10 - 30
            ' Both families spawn 10 pixels below the emitter origin.
            ch_Teki1_1_V4_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 10

            ' This range covers every slot the Set method uses. Move multiplies these speeds by
            ' the cosine and sine of dr, so each slot travels about 10 pixels per tick.
            If Kazu1 >= (0 + 0) And Kazu1 <= (0 + 35) Then
                ch_Teki1_1_V4_Val0_0_0_dx(Kazu0, Kazu1) = 10
                ch_Teki1_1_V4_Val0_0_0_dy(Kazu0, Kazu1) = 10
            End If
            '弾展開

            If Kazu1 >= (0 + 0) And Kazu1 <= (0 + 3) Then
                ' The heading is (slot index within its group of four) × 10° − 15°, plus PI, plus
                ' Atan2 of (bullet center − target point). The bullet center is x+5, y+5 and the
                ' target point is Px+25, Py+30. Atan2 of bullet minus target points from the
                ' target toward the bullet, so adding PI turns it toward the target. Slots 0 to 3
                ' therefore spread at −15°, −5°, +5° and +15° around the aimed line.
                ch_Teki1_1_V4_Val0_0_0_dr(Kazu0, Kazu1) = (10 * ((Kazu1 - 0) - 0)) * PI / 180 - (PI / 12) + PI + Math.Atan2(ch_Teki1_1_V4_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V4_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            End If
            ' Each later block repeats the same fan for the next group of four. Subtracting the
            ' group's first index reduces the slot to 0 to 3. For example, Kazu1 = 6 gives
            ' (6−4)×10 − 15 = +5°.
            If Kazu1 >= (0 + 4) And Kazu1 <= (0 + 7) Then
                ch_Teki1_1_V4_Val0_0_0_dr(Kazu0, Kazu1) = (10 * ((Kazu1 - 4) - 0)) * PI / 180 - (PI / 12) + PI + Math.Atan2(ch_Teki1_1_V4_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V4_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            End If
            ' The aim is recomputed from the current emitter and target positions, so every volley
            ' tracks where the target is at the moment it fires.
            If Kazu1 >= (0 + 8) And Kazu1 <= (0 + 11) Then
                ch_Teki1_1_V4_Val0_0_0_dr(Kazu0, Kazu1) = (10 * ((Kazu1 - 8) - 0)) * PI / 180 - (PI / 12) + PI + Math.Atan2(ch_Teki1_1_V4_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V4_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            End If
            If Kazu1 >= (0 + 12) And Kazu1 <= (0 + 15) Then
                ch_Teki1_1_V4_Val0_0_0_dr(Kazu0, Kazu1) = (10 * ((Kazu1 - 12) - 0)) * PI / 180 - (PI / 12) + PI + Math.Atan2(ch_Teki1_1_V4_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V4_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            End If
            If Kazu1 >= (0 + 16) And Kazu1 <= (0 + 19) Then
                ch_Teki1_1_V4_Val0_0_0_dr(Kazu0, Kazu1) = (10 * ((Kazu1 - 16) - 0)) * PI / 180 - (PI / 12) + PI + Math.Atan2(ch_Teki1_1_V4_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V4_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            End If
            If Kazu1 >= (0 + 20) And Kazu1 <= (0 + 23) Then
                ch_Teki1_1_V4_Val0_0_0_dr(Kazu0, Kazu1) = (10 * ((Kazu1 - 20) - 0)) * PI / 180 - (PI / 12) + PI + Math.Atan2(ch_Teki1_1_V4_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V4_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            End If
            If Kazu1 >= (0 + 24) And Kazu1 <= (0 + 27) Then
                ch_Teki1_1_V4_Val0_0_0_dr(Kazu0, Kazu1) = (10 * ((Kazu1 - 24) - 0)) * PI / 180 - (PI / 12) + PI + Math.Atan2(ch_Teki1_1_V4_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V4_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            End If
            If Kazu1 >= (0 + 28) And Kazu1 <= (0 + 31) Then
                ch_Teki1_1_V4_Val0_0_0_dr(Kazu0, Kazu1) = (10 * ((Kazu1 - 28) - 0)) * PI / 180 - (PI / 12) + PI + Math.Atan2(ch_Teki1_1_V4_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V4_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            End If
            If Kazu1 >= (0 + 32) And Kazu1 <= (0 + 35) Then
                ch_Teki1_1_V4_Val0_0_0_dr(Kazu0, Kazu1) = (10 * ((Kazu1 - 32) - 0)) * PI / 180 - (PI / 12) + PI + Math.Atan2(ch_Teki1_1_V4_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V4_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            End If

            ' These per-slot fields are cleared on each launch. The Move methods shown here do not
            ' read them.
            ch_Teki1_1_V4_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V4_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V4_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_V4_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ' Setting active is the last step. Move only steps and hit-tests slots whose flag is
            ' 1, and the Put guard above refuses slots with it set.
            ch_Teki1_1_V4_Val0_0_0_active(Kazu0, Kazu1) = 1

        End If

    End Sub

    ''' <summary>
    ''' Must be called once per tick for emitter Kazu0. The counter is incremented before the tests,
    ''' so the first call sees 1. Volley k fires when the counter equals 10×k and launches slots
    ''' 4(k−1) to 4k−1. For example, a count of 30 launches slots 8 to 11, giving nine volleys ten
    ''' ticks apart and 36 bullets in all.
    ''' </summary>
    Public Sub SetTeki1_1_V4_Val0_0_0(Kazu0 As Integer)

        ' When m_Back_No is not 1, the counter is frozen and nothing is launched.
        If m_Back_No = 1 Then
            ch_Teki1_1_V4_Val0_0_0_cnt(Kazu0) += 1
            ' The expression reduces to 10. Later blocks reduce to 20, 30 and so on up to 90.
            If ch_Teki1_1_V4_Val0_0_0_cnt(Kazu0) = (10 * ((0 + 1) - 0)) + 0 Then

                PutTeki1_1_V4_Val0_0_0(Kazu0, 0)
                PutTeki1_1_V4_Val0_0_0(Kazu0, 1)
                PutTeki1_1_V4_Val0_0_0(Kazu0, 2)
                PutTeki1_1_V4_Val0_0_0(Kazu0, 3)

            End If
            ' Count 20 launches the second group of four, slots 4 to 7.
            If ch_Teki1_1_V4_Val0_0_0_cnt(Kazu0) = (10 * ((0 + 2) - 0)) + 0 Then

                PutTeki1_1_V4_Val0_0_0(Kazu0, 4)
                PutTeki1_1_V4_Val0_0_0(Kazu0, 5)
                PutTeki1_1_V4_Val0_0_0(Kazu0, 6)
                PutTeki1_1_V4_Val0_0_0(Kazu0, 7)

            End If
            If ch_Teki1_1_V4_Val0_0_0_cnt(Kazu0) = (10 * ((0 + 3) - 0)) + 0 Then

                PutTeki1_1_V4_Val0_0_0(Kazu0, 8)
                PutTeki1_1_V4_Val0_0_0(Kazu0, 9)
                PutTeki1_1_V4_Val0_0_0(Kazu0, 10)
                PutTeki1_1_V4_Val0_0_0(Kazu0, 11)

            End If
            If ch_Teki1_1_V4_Val0_0_0_cnt(Kazu0) = (10 * ((0 + 4) - 0)) + 0 Then

                PutTeki1_1_V4_Val0_0_0(Kazu0, 12)
                PutTeki1_1_V4_Val0_0_0(Kazu0, 13)
                PutTeki1_1_V4_Val0_0_0(Kazu0, 14)
                PutTeki1_1_V4_Val0_0_0(Kazu0, 15)

            End If
            If ch_Teki1_1_V4_Val0_0_0_cnt(Kazu0) = (10 * ((0 + 5) - 0)) + 0 Then

                PutTeki1_1_V4_Val0_0_0(Kazu0, 16)
                PutTeki1_1_V4_Val0_0_0(Kazu0, 17)
                PutTeki1_1_V4_Val0_0_0(Kazu0, 18)
                PutTeki1_1_V4_Val0_0_0(Kazu0, 19)

            End If
            If ch_Teki1_1_V4_Val0_0_0_cnt(Kazu0) = (10 * ((0 + 6) - 0)) + 0 Then

                PutTeki1_1_V4_Val0_0_0(Kazu0, 20)
                PutTeki1_1_V4_Val0_0_0(Kazu0, 21)
                PutTeki1_1_V4_Val0_0_0(Kazu0, 22)
                PutTeki1_1_V4_Val0_0_0(Kazu0, 23)

            End If
            If ch_Teki1_1_V4_Val0_0_0_cnt(Kazu0) = (10 * ((0 + 7) - 0)) + 0 Then

                PutTeki1_1_V4_Val0_0_0(Kazu0, 24)
                PutTeki1_1_V4_Val0_0_0(Kazu0, 25)
                PutTeki1_1_V4_Val0_0_0(Kazu0, 26)
                PutTeki1_1_V4_Val0_0_0(Kazu0, 27)

            End If
            If ch_Teki1_1_V4_Val0_0_0_cnt(Kazu0) = (10 * ((0 + 8) - 0)) + 0 Then

                PutTeki1_1_V4_Val0_0_0(Kazu0, 28)
                PutTeki1_1_V4_Val0_0_0(Kazu0, 29)
                PutTeki1_1_V4_Val0_0_0(Kazu0, 30)
                PutTeki1_1_V4_Val0_0_0(Kazu0, 31)

            End If
            ' Count 90 launches the last group, slots 32 to 35, which completes the 36 slots.
            If ch_Teki1_1_V4_Val0_0_0_cnt(Kazu0) = (10 * ((0 + 9) - 0)) + 0 Then

                PutTeki1_1_V4_Val0_0_0(Kazu0, 32)
                PutTeki1_1_V4_Val0_0_0(Kazu0, 33)
                PutTeki1_1_V4_Val0_0_0(Kazu0, 34)
                PutTeki1_1_V4_Val0_0_0(Kazu0, 35)

            End If
            ' Emitters 54 and 55 loop. When the counter reaches 2080 it is set to 0, the next call
            ' makes it 1, and the nine volleys repeat every 2080 calls.
            If Kazu0 = 54 Or Kazu0 = 55 Then
                If ch_Teki1_1_V4_Val0_0_0_cnt(Kazu0) >= 2080 Then
                    ch_Teki1_1_V4_Val0_0_0_cnt(Kazu0) = 0
                End If
            Else
                ' Every other emitter is held at 2090. The next call makes it 2091, which is again
                ' at least 2080 and is set back to 2090. Because no volley count is that high, the
                ' emitter stays silent until its counter is reset to 0.
                If ch_Teki1_1_V4_Val0_0_0_cnt(Kazu0) >= 2080 Then
                    ch_Teki1_1_V4_Val0_0_0_cnt(Kazu0) = 2090 '終了
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Advances every active slot of every emitter by one tick, culls slots that leave the field,
    ''' and then hit-tests each remaining slot against the target box.
    ''' </summary>
    Public Sub MoveTeki1_1_V4_Val0_0_0()

        ' The outer loop includes ch_Teki1_1_MAX itself, and the inner loop covers slots 0 to 35,
        ' matching the 36 slots Put fills.
        For i As Integer = 0 To ch_Teki1_1_MAX
            For j As Integer = 0 To 35
                If ch_Teki1_1_V4_Val0_0_0_active(i, j) = 1 Then
                    ' CInt rounds each component to the nearest integer, with halves going to the
                    ' even value. A heading whose cosine is 0.04 gives 10 × 0.04 = 0.4, which
                    ' rounds to 0, so that step is purely vertical. Headings are therefore
                    ' quantized per tick rather than followed exactly.
                    ch_Teki1_1_V4_Val0_0_0_x(i, j) += CInt(ch_Teki1_1_V4_Val0_0_0_dx(i, j) * Math.Cos(ch_Teki1_1_V4_Val0_0_0_dr(i, j)))
                    ch_Teki1_1_V4_Val0_0_0_y(i, j) += CInt(ch_Teki1_1_V4_Val0_0_0_dy(i, j) * Math.Sin(ch_Teki1_1_V4_Val0_0_0_dr(i, j)))
                    ' The cull margin is 60 pixels beyond 0 to B270 horizontally and beyond 0 to
                    ' B480 vertically. The test uses the position just after this tick's step.
                    If ch_Teki1_1_V4_Val0_0_0_x(i, j) <= -60 Or ch_Teki1_1_V4_Val0_0_0_x(i, j) >= B270 + 60 _
                            Or ch_Teki1_1_V4_Val0_0_0_y(i, j) <= -60 Or ch_Teki1_1_V4_Val0_0_0_y(i, j) >= B480 + 60 Then
                        ' A retired slot is parked at the same spot Init uses, with zero speed and
                        ' active cleared, so Put can launch it again.
                        ch_Teki1_1_V4_Val0_0_0_x(i, j) = B270 + 2550
                        ch_Teki1_1_V4_Val0_0_0_y(i, j) = CInt((B480 - 10) / 2)
                        ch_Teki1_1_V4_Val0_0_0_dx(i, j) = 0
                        ch_Teki1_1_V4_Val0_0_0_dy(i, j) = 0
                        ch_Teki1_1_V4_Val0_0_0_active(i, j) = 0
                    End If
                    ' The hit test still runs in the same iteration after culling, using whatever
                    ' x and y the slot now holds. Only slots with x above 0 are tested.
                    If ch_Teki1_1_V4_Val0_0_0_x(i, j) > 0 Then

                        ' The test runs when the target's active flag is 1 or its hit flag is
                        ' still 0.
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then

                            ' The bullet center (x+5, y+5) must fall inclusively within Px+20 to
                            ' Px+30 and Py+30 to Py+70, a box 11 by 41 pixels. For example, with
                            ' Px=100 and Py=200, a bullet at x=118, y=240 has center (123, 245)
                            ' and hits.
                            If ch_Teki1_1_V4_Val0_0_0_x(i, j) + 5 >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_V4_Val0_0_0_x(i, j) + 5 <= ch_Jiki1_1_Px + 30 Then
                                If ch_Teki1_1_V4_Val0_0_0_y(i, j) + 5 >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_V4_Val0_0_0_y(i, j) + 5 <= ch_Jiki1_1_Py + 70 Then
                                    ' Only the target's flag changes; the bullet stays active and
                                    ' keeps moving. Nothing in these methods sets the flag back to
                                    ' 0.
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
    ''' Resets every emitter's 36 slots of the _0_1 family to the parked position, with zero speed
    ''' and heading and cleared flags. It also zeroes the schedule counter, so the next Set call
    ''' starts the volleys from count 1.
    ''' </summary>
    Public Sub InitTeki1_1_V4_Val0_0_1()

        For i As Integer = 0 To ch_Teki1_1_MAX
            For j As Integer = 0 To 35
                ch_Teki1_1_V4_Val0_0_1_x(i, j) = B270 + 2550
                ' The division produces a Double, so CInt is needed under Option Strict. A half
                ' result rounds to the even integer; for example, 232.5 becomes 232.
                ch_Teki1_1_V4_Val0_0_1_y(i, j) = CInt((B480 - 10) / 2)
                ch_Teki1_1_V4_Val0_0_1_dx(i, j) = 0
                ch_Teki1_1_V4_Val0_0_1_dy(i, j) = 0
                ch_Teki1_1_V4_Val0_0_1_dr(i, j) = 0
                ch_Teki1_1_V4_Val0_0_1_drt(i, j) = 0
                ch_Teki1_1_V4_Val0_0_1_acnt(i, j) = 0
                ch_Teki1_1_V4_Val0_0_1_bonbon(i, j) = 0
                ch_Teki1_1_V4_Val0_0_1_bonbon_cnt(i, j) = 0
                ch_Teki1_1_V4_Val0_0_1_active(i, j) = 0
            Next
            ' The counter is reset once per emitter, after that emitter's slots.
            ch_Teki1_1_V4_Val0_0_1_cnt(i) = 0
        Next

    End Sub

    ''' <summary>
    ''' Same launch logic as the _0_0 family, but applied to the _0_1 arrays.
    ''' </summary>
    Public Sub PutTeki1_1_V4_Val0_0_1(Kazu0 As Integer, Kazu1 As Integer)

        If ch_Teki1_1_V4_Val0_0_1_active(Kazu0, Kazu1) = 0 Then

            ' The spawn point is the emitter origin plus 10 plus 30, which is 40 pixels to its
            ' right and mirrors the 20-pixel left offset of the _0_0 family.
            ch_Teki1_1_V4_Val0_0_1_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 10 + 30
            ch_Teki1_1_V4_Val0_0_1_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 10

            If Kazu1 >= (0 + 0) And Kazu1 <= (0 + 35) Then
                ch_Teki1_1_V4_Val0_0_1_dx(Kazu0, Kazu1) = 10
                ch_Teki1_1_V4_Val0_0_1_dy(Kazu0, Kazu1) = 10
            End If
            '弾展開

            If Kazu1 >= (0 + 0) And Kazu1 <= (0 + 3) Then
                ' Same fan of −15° to +15° around the line toward the target point. Because it is
                ' measured from this right-hand spawn point, the two families' volleys approach
                ' from different angles.
                ch_Teki1_1_V4_Val0_0_1_dr(Kazu0, Kazu1) = (10 * ((Kazu1 - 0) - 0)) * PI / 180 - (PI / 12) + PI + Math.Atan2(ch_Teki1_1_V4_Val0_0_1_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V4_Val0_0_1_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            End If
            If Kazu1 >= (0 + 4) And Kazu1 <= (0 + 7) Then
                ch_Teki1_1_V4_Val0_0_1_dr(Kazu0, Kazu1) = (10 * ((Kazu1 - 4) - 0)) * PI / 180 - (PI / 12) + PI + Math.Atan2(ch_Teki1_1_V4_Val0_0_1_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V4_Val0_0_1_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            End If
            If Kazu1 >= (0 + 8) And Kazu1 <= (0 + 11) Then
                ch_Teki1_1_V4_Val0_0_1_dr(Kazu0, Kazu1) = (10 * ((Kazu1 - 8) - 0)) * PI / 180 - (PI / 12) + PI + Math.Atan2(ch_Teki1_1_V4_Val0_0_1_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V4_Val0_0_1_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            End If
            If Kazu1 >= (0 + 12) And Kazu1 <= (0 + 15) Then
                ch_Teki1_1_V4_Val0_0_1_dr(Kazu0, Kazu1) = (10 * ((Kazu1 - 12) - 0)) * PI / 180 - (PI / 12) + PI + Math.Atan2(ch_Teki1_1_V4_Val0_0_1_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V4_Val0_0_1_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            End If
            If Kazu1 >= (0 + 16) And Kazu1 <= (0 + 19) Then
                ch_Teki1_1_V4_Val0_0_1_dr(Kazu0, Kazu1) = (10 * ((Kazu1 - 16) - 0)) * PI / 180 - (PI / 12) + PI + Math.Atan2(ch_Teki1_1_V4_Val0_0_1_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V4_Val0_0_1_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            End If
            If Kazu1 >= (0 + 20) And Kazu1 <= (0 + 23) Then
                ch_Teki1_1_V4_Val0_0_1_dr(Kazu0, Kazu1) = (10 * ((Kazu1 - 20) - 0)) * PI / 180 - (PI / 12) + PI + Math.Atan2(ch_Teki1_1_V4_Val0_0_1_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V4_Val0_0_1_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            End If
            If Kazu1 >= (0 + 24) And Kazu1 <= (0 + 27) Then
                ch_Teki1_1_V4_Val0_0_1_dr(Kazu0, Kazu1) = (10 * ((Kazu1 - 24) - 0)) * PI / 180 - (PI / 12) + PI + Math.Atan2(ch_Teki1_1_V4_Val0_0_1_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V4_Val0_0_1_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            End If
            If Kazu1 >= (0 + 28) And Kazu1 <= (0 + 31) Then
                ch_Teki1_1_V4_Val0_0_1_dr(Kazu0, Kazu1) = (10 * ((Kazu1 - 28) - 0)) * PI / 180 - (PI / 12) + PI + Math.Atan2(ch_Teki1_1_V4_Val0_0_1_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V4_Val0_0_1_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            End If
            If Kazu1 >= (0 + 32) And Kazu1 <= (0 + 35) Then
                ch_Teki1_1_V4_Val0_0_1_dr(Kazu0, Kazu1) = (10 * ((Kazu1 - 32) - 0)) * PI / 180 - (PI / 12) + PI + Math.Atan2(ch_Teki1_1_V4_Val0_0_1_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V4_Val0_0_1_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            End If

            ch_Teki1_1_V4_Val0_0_1_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V4_Val0_0_1_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V4_Val0_0_1_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_V4_Val0_0_1_bonbon_cnt(Kazu0, Kazu1) = 0
            ' Marks the slot as in flight for MoveTeki1_1_V4_Val0_0_1.
            ch_Teki1_1_V4_Val0_0_1_active(Kazu0, Kazu1) = 1

        End If

    End Sub

    ''' <summary>
    ''' Same schedule as the _0_0 family, but it uses its own counter array, so the two families can
    ''' drift apart if only one Set method is called or one counter is reset.
    ''' </summary>
    Public Sub SetTeki1_1_V4_Val0_0_1(Kazu0 As Integer)

        If m_Back_No = 1 Then
            ch_Teki1_1_V4_Val0_0_1_cnt(Kazu0) += 1
            If ch_Teki1_1_V4_Val0_0_1_cnt(Kazu0) = (10 * ((0 + 1) - 0)) + 0 Then

                PutTeki1_1_V4_Val0_0_1(Kazu0, 0)
                PutTeki1_1_V4_Val0_0_1(Kazu0, 1)
                PutTeki1_1_V4_Val0_0_1(Kazu0, 2)
                PutTeki1_1_V4_Val0_0_1(Kazu0, 3)

            End If
            If ch_Teki1_1_V4_Val0_0_1_cnt(Kazu0) = (10 * ((0 + 2) - 0)) + 0 Then

                PutTeki1_1_V4_Val0_0_1(Kazu0, 4)
                PutTeki1_1_V4_Val0_0_1(Kazu0, 5)
                PutTeki1_1_V4_Val0_0_1(Kazu0, 6)
                PutTeki1_1_V4_Val0_0_1(Kazu0, 7)

            End If
            If ch_Teki1_1_V4_Val0_0_1_cnt(Kazu0) = (10 * ((0 + 3) - 0)) + 0 Then

                PutTeki1_1_V4_Val0_0_1(Kazu0, 8)
                PutTeki1_1_V4_Val0_0_1(Kazu0, 9)
                PutTeki1_1_V4_Val0_0_1(Kazu0, 10)
                PutTeki1_1_V4_Val0_0_1(Kazu0, 11)

            End If
            If ch_Teki1_1_V4_Val0_0_1_cnt(Kazu0) = (10 * ((0 + 4) - 0)) + 0 Then

                PutTeki1_1_V4_Val0_0_1(Kazu0, 12)
                PutTeki1_1_V4_Val0_0_1(Kazu0, 13)
                PutTeki1_1_V4_Val0_0_1(Kazu0, 14)
                PutTeki1_1_V4_Val0_0_1(Kazu0, 15)

            End If
            If ch_Teki1_1_V4_Val0_0_1_cnt(Kazu0) = (10 * ((0 + 5) - 0)) + 0 Then

                PutTeki1_1_V4_Val0_0_1(Kazu0, 16)
                PutTeki1_1_V4_Val0_0_1(Kazu0, 17)
                PutTeki1_1_V4_Val0_0_1(Kazu0, 18)
                PutTeki1_1_V4_Val0_0_1(Kazu0, 19)

            End If
            If ch_Teki1_1_V4_Val0_0_1_cnt(Kazu0) = (10 * ((0 + 6) - 0)) + 0 Then

                PutTeki1_1_V4_Val0_0_1(Kazu0, 20)
                PutTeki1_1_V4_Val0_0_1(Kazu0, 21)
                PutTeki1_1_V4_Val0_0_1(Kazu0, 22)
                PutTeki1_1_V4_Val0_0_1(Kazu0, 23)

            End If
            If ch_Teki1_1_V4_Val0_0_1_cnt(Kazu0) = (10 * ((0 + 7) - 0)) + 0 Then

                PutTeki1_1_V4_Val0_0_1(Kazu0, 24)
                PutTeki1_1_V4_Val0_0_1(Kazu0, 25)
                PutTeki1_1_V4_Val0_0_1(Kazu0, 26)
                PutTeki1_1_V4_Val0_0_1(Kazu0, 27)

            End If
            If ch_Teki1_1_V4_Val0_0_1_cnt(Kazu0) = (10 * ((0 + 8) - 0)) + 0 Then

                PutTeki1_1_V4_Val0_0_1(Kazu0, 28)
                PutTeki1_1_V4_Val0_0_1(Kazu0, 29)
                PutTeki1_1_V4_Val0_0_1(Kazu0, 30)
                PutTeki1_1_V4_Val0_0_1(Kazu0, 31)

            End If
            If ch_Teki1_1_V4_Val0_0_1_cnt(Kazu0) = (10 * ((0 + 9) - 0)) + 0 Then

                PutTeki1_1_V4_Val0_0_1(Kazu0, 32)
                PutTeki1_1_V4_Val0_0_1(Kazu0, 33)
                PutTeki1_1_V4_Val0_0_1(Kazu0, 34)
                PutTeki1_1_V4_Val0_0_1(Kazu0, 35)

            End If
            ' Emitters 54 and 55 repeat the cycle every 2080 calls, and the rest hold at 2090 as
            ' described for the _0_0 family.
            If Kazu0 = 54 Or Kazu0 = 55 Then
                If ch_Teki1_1_V4_Val0_0_1_cnt(Kazu0) >= 2080 Then
                    ch_Teki1_1_V4_Val0_0_1_cnt(Kazu0) = 0
                End If
            Else
                If ch_Teki1_1_V4_Val0_0_1_cnt(Kazu0) >= 2080 Then
                    ch_Teki1_1_V4_Val0_0_1_cnt(Kazu0) = 2090 '終了
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same stepping, culling and hit test as the _0_0 family, applied to the _0_1 arrays.
    ''' </summary>
    Public Sub MoveTeki1_1_V4_Val0_0_1()

        For i As Integer = 0 To ch_Teki1_1_MAX
            For j As Integer = 0 To 35
                If ch_Teki1_1_V4_Val0_0_1_active(i, j) = 1 Then
                    ' Rounding each component with CInt quantizes the heading the same way as in
                    ' the _0_0 family.
                    ch_Teki1_1_V4_Val0_0_1_x(i, j) += CInt(ch_Teki1_1_V4_Val0_0_1_dx(i, j) * Math.Cos(ch_Teki1_1_V4_Val0_0_1_dr(i, j)))
                    ch_Teki1_1_V4_Val0_0_1_y(i, j) += CInt(ch_Teki1_1_V4_Val0_0_1_dy(i, j) * Math.Sin(ch_Teki1_1_V4_Val0_0_1_dr(i, j)))
                    If ch_Teki1_1_V4_Val0_0_1_x(i, j) <= -60 Or ch_Teki1_1_V4_Val0_0_1_x(i, j) >= B270 + 60 _
                            Or ch_Teki1_1_V4_Val0_0_1_y(i, j) <= -60 Or ch_Teki1_1_V4_Val0_0_1_y(i, j) >= B480 + 60 Then
                        ' Parks the slot where InitTeki1_1_V4_Val0_0_1 puts it, so a culled slot
                        ' and a freshly reset slot look alike.
                        ch_Teki1_1_V4_Val0_0_1_x(i, j) = B270 + 2550
                        ch_Teki1_1_V4_Val0_0_1_y(i, j) = CInt((B480 - 10) / 2)
                        ch_Teki1_1_V4_Val0_0_1_dx(i, j) = 0
                        ch_Teki1_1_V4_Val0_0_1_dy(i, j) = 0
                        ch_Teki1_1_V4_Val0_0_1_active(i, j) = 0
                    End If
                    If ch_Teki1_1_V4_Val0_0_1_x(i, j) > 0 Then

                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then

                            ' The box is the same 11 by 41 pixels, Px+20 to Px+30 and Py+30 to
                            ' Py+70, tested against the bullet center.
                            If ch_Teki1_1_V4_Val0_0_1_x(i, j) + 5 >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_V4_Val0_0_1_x(i, j) + 5 <= ch_Jiki1_1_Px + 30 Then
                                If ch_Teki1_1_V4_Val0_0_1_y(i, j) + 5 >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_V4_Val0_0_1_y(i, j) + 5 <= ch_Jiki1_1_Py + 70 Then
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
    ''' Applies the same parked, idle reset to the V36 family's arrays, covering slots 0 to 35 of
    ''' every emitter, and zeroes that family's counter.
    ''' </summary>
    Public Sub InitTeki1_1_V36_Val0_0_0()

        For i As Integer = 0 To ch_Teki1_1_MAX
            For j As Integer = 0 To 35
                ch_Teki1_1_V36_Val0_0_0_x(i, j) = B270 + 2550
                ch_Teki1_1_V36_Val0_0_0_y(i, j) = CInt((B480 - 10) / 2)
                ch_Teki1_1_V36_Val0_0_0_dx(i, j) = 0
                ch_Teki1_1_V36_Val0_0_0_dy(i, j) = 0
                ch_Teki1_1_V36_Val0_0_0_dr(i, j) = 0
                ch_Teki1_1_V36_Val0_0_0_drt(i, j) = 0
                ch_Teki1_1_V36_Val0_0_0_acnt(i, j) = 0
                ch_Teki1_1_V36_Val0_0_0_bonbon(i, j) = 0
                ch_Teki1_1_V36_Val0_0_0_bonbon_cnt(i, j) = 0
                ch_Teki1_1_V36_Val0_0_0_active(i, j) = 0
            Next
            ' Zeroing the V36 counter restarts that family's schedule from its first count.
            ch_Teki1_1_V36_Val0_0_0_cnt(i) = 0
        Next

    End Sub


End Class
