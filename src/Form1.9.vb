' Spawns Teki1_1 objects from a fixed timetable and runs two per-slot effects for them.
' Put_Ptn_Teki_No_01 calls PutTeki1_1p on exact m_GameTime ticks, with positions and times that
' depend on m_Back_No. A particle burst emits from a slot's ch_Teki1_1_Px/Py while its BonBon_Cnt
' is 1 to 18. V6 shots are aimed six-shot fans: SetTeki1_1_V6_Val0_0_0 counts calls for each slot
' and asks PutTeki1_1_V6_Val0_0_0 to claim free entries, then MoveTeki1_1_V6_Val0_0_0 moves them
' and tests each against a box around ch_Jiki1_1_Px/Py. Init, Put and Move share each entry's
' active flag: Init and Move park an entry at 0, and Put only claims entries that are at 0.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs a fixed spawn timetable. Every test compares m_GameTime for exact equality, so this
    ''' must be called on every tick; a tick value that is skipped never spawns. The whole table
    ''' applies only while m_Back_No is 1 to 3, and the inner blocks change positions and times by
    ''' m_Back_No.
    ''' </summary>
    Public Sub Put_Ptn_Teki_No_01()
        If m_Back_No >= 1 And m_Back_No <= 3 Then
            If m_GameTime = (340) Then
                ' (B270 - 30) / 2 is the horizontal middle less 15. With B270 = 300 it gives 135,
                ' so the pair at tick 370 lands at 55 and 215, mirrored about that middle. VB's /
                ' operator gives a Double here.
                PutTeki1_1p(2, ((B270 - 30) / 2), -350, 0, 4)
            End If
            If m_GameTime = (370) Then
                PutTeki1_1p(0, ((B270 - 30) / 2) - 80, -350, 0, 4)
                PutTeki1_1p(1, ((B270 - 30) / 2) + 80, -350, 0, 4)
            End If

            If m_GameTime = (470) Then
                PutTeki1_1p(3, ((B270 - 30) / 2) - 50, -350, 0, 4)
                PutTeki1_1p(4, ((B270 - 30) / 2) + 50, -350, 0, 4)
            End If
            If m_GameTime = (500) Then
                PutTeki1_1p(5, ((B270 - 30) / 2) - 100, -350, 0, 4)
                PutTeki1_1p(6, ((B270 - 30) / 2) + 100, -350, 0, 4)
            End If

            ' From 700 to 790 there is one call every 30 ticks at x -90, left of 0. From 900 to
            ' 990 the same pattern comes from B270 + 60 on the right. Both series use y 60 and
            ' zero for the last two arguments.
            If m_GameTime = (700) Then
                PutTeki1_1p(7, -90, 60, 0, 0)
            End If
            If m_GameTime = (730) Then
                PutTeki1_1p(8, -90, 60, 0, 0)
            End If
            If m_GameTime = (760) Then
                PutTeki1_1p(9, -90, 60, 0, 0)
            End If
            If m_GameTime = (790) Then
                PutTeki1_1p(10, -90, 60, 0, 0)
            End If
            If m_GameTime = (900) Then
                PutTeki1_1p(11, B270 + 60, 60, 0, 0)
            End If
            If m_GameTime = (930) Then
                PutTeki1_1p(12, B270 + 60, 60, 0, 0)
            End If
            If m_GameTime = (960) Then
                PutTeki1_1p(13, B270 + 60, 60, 0, 0)
            End If
            If m_GameTime = (990) Then
                PutTeki1_1p(14, B270 + 60, 60, 0, 0)
            End If

            ' Back numbers 1 and 3 spread each pair 174 either side of the middle, while number 2
            ' below uses 134. The times and first arguments match, so only the spacing differs.
            If m_Back_No = 1 Or m_Back_No = 3 Then
                If m_GameTime = (1020) Then
                    PutTeki1_1p(130, ((B270 - 30) / 2) - 174, -200, 7, 7)
                End If
                If m_GameTime = (1020) Then
                    PutTeki1_1p(135, ((B270 - 30) / 2) + 174, -200, 7, 7)
                End If
                If m_GameTime = (1120) Then
                    PutTeki1_1p(131, ((B270 - 30) / 2) - 174, -200, 7, 7)
                End If
                If m_GameTime = (1120) Then
                    PutTeki1_1p(136, ((B270 - 30) / 2) + 174, -200, 7, 7)
                End If
            End If

            If m_Back_No = 2 Then
                If m_GameTime = (1020) Then
                    PutTeki1_1p(130, ((B270 - 30) / 2) - 134, -200, 7, 7)
                End If
                If m_GameTime = (1020) Then
                    PutTeki1_1p(135, ((B270 - 30) / 2) + 134, -200, 7, 7)
                End If
                If m_GameTime = (1120) Then
                    PutTeki1_1p(131, ((B270 - 30) / 2) - 134, -200, 7, 7)
                End If
                If m_GameTime = (1120) Then
                    PutTeki1_1p(136, ((B270 - 30) / 2) + 134, -200, 7, 7)
                End If
            End If

            ' Pairs at the middle ±150 arrive at 1100 for odd back numbers and at 1040 for even
            ' ones. The single middle call at 1200 is the same in both.
            If m_Back_No = 1 Or m_Back_No = 3 Or m_Back_No = 5 Then
                If m_GameTime = (1100) Then
                    PutTeki1_1p(31, ((B270 - 30) / 2) - 150, -210, 4, 4)
                End If
                If m_GameTime = (1100) Then
                    PutTeki1_1p(32, ((B270 - 30) / 2) + 150, -210, 4, 4)
                End If
                If m_GameTime = (1200) Then
                    PutTeki1_1p(33, ((B270 - 30) / 2), -210, 4, 4)
                End If
            End If
            If m_Back_No = 2 Or m_Back_No = 4 Then
                If m_GameTime = (1040) Then
                    PutTeki1_1p(31, ((B270 - 30) / 2) - 150, -210, 4, 4)
                End If
                If m_GameTime = (1040) Then
                    PutTeki1_1p(32, ((B270 - 30) / 2) + 150, -210, 4, 4)
                End If
                If m_GameTime = (1200) Then
                    PutTeki1_1p(33, ((B270 - 30) / 2), -210, 4, 4)
                End If
            End If

            If m_Back_No = 1 Or m_Back_No = 3 Then
                If m_GameTime = (1320) Then
                    PutTeki1_1p(132, ((B270 - 30) / 2) - 174, -200, 7, 7)
                End If
                If m_GameTime = (1320) Then
                    PutTeki1_1p(137, ((B270 - 30) / 2) + 174, -200, 7, 7)
                End If
                If m_GameTime = (1420) Then
                    PutTeki1_1p(133, ((B270 - 30) / 2) - 174, -200, 7, 7)
                End If
                If m_GameTime = (1420) Then
                    PutTeki1_1p(138, ((B270 - 30) / 2) + 174, -200, 7, 7)
                End If
                If m_GameTime = (1520) Then
                    PutTeki1_1p(134, ((B270 - 30) / 2) - 174, -200, 7, 7)
                End If
                If m_GameTime = (1520) Then
                    PutTeki1_1p(139, ((B270 - 30) / 2) + 174, -200, 7, 7)
                End If
            End If

            If m_Back_No = 2 Then
                If m_GameTime = (1320) Then
                    PutTeki1_1p(132, ((B270 - 30) / 2) - 134, -200, 7, 7)
                End If
                If m_GameTime = (1320) Then
                    PutTeki1_1p(137, ((B270 - 30) / 2) + 134, -200, 7, 7)
                End If
                If m_GameTime = (1420) Then
                    PutTeki1_1p(133, ((B270 - 30) / 2) - 134, -200, 7, 7)
                End If
                If m_GameTime = (1420) Then
                    PutTeki1_1p(138, ((B270 - 30) / 2) + 134, -200, 7, 7)
                End If
                If m_GameTime = (1520) Then
                    PutTeki1_1p(134, ((B270 - 30) / 2) - 134, -200, 7, 7)
                End If
                If m_GameTime = (1520) Then
                    PutTeki1_1p(139, ((B270 - 30) / 2) + 134, -200, 7, 7)
                End If
            End If

            ' These three middle calls run for every m_Back_No in range. Their starting y values
            ' of -790, -550 and -310 are 240 apart, and their times are 200 apart.
            If m_GameTime = (1350) Then
                PutTeki1_1p(30, ((B270 - 30) / 2), -790, 4, 4)
            End If
            If m_GameTime = (1550) Then
                PutTeki1_1p(28, ((B270 - 30) / 2), -550, 4, 4)
            End If
            If m_GameTime = (1750) Then
                PutTeki1_1p(29, ((B270 - 30) / 2), -310, 4, 4)
            End If

            ' Odd and even back numbers use the same calls, 23 to 27, in reverse order over 1800
            ' to 1950. The odd list grows outward from a single call at +60. The even list starts
            ' with the widest pair at ±120 and ends on the single call.
            If m_Back_No = 1 Or m_Back_No = 3 Or m_Back_No = 5 Or m_Back_No = 7 Then
                If m_GameTime = (1800) Then
                End If
                If m_GameTime = (1850) Then
                    PutTeki1_1p(23, ((B270 - 30) / 2) + 60, -360, 0, 4)
                End If
                If m_GameTime = (1900) Then
                    PutTeki1_1p(24, ((B270 - 30) / 2) - 100, -370, 0, 4)
                    PutTeki1_1p(25, ((B270 - 30) / 2) + 100, -370, 0, 4)
                End If
                If m_GameTime = (1950) Then
                    PutTeki1_1p(26, ((B270 - 30) / 2) - 120, -380, 0, 4)
                    PutTeki1_1p(27, ((B270 - 30) / 2) + 120, -380, 0, 4)
                End If
            End If
            If m_Back_No = 2 Or m_Back_No = 4 Or m_Back_No = 6 Or m_Back_No = 8 Then
                If m_GameTime = (1800) Then
                    PutTeki1_1p(26, ((B270 - 30) / 2) - 120, -380, 0, 4)
                    PutTeki1_1p(27, ((B270 - 30) / 2) + 120, -380, 0, 4)
                End If
                If m_GameTime = (1850) Then
                    PutTeki1_1p(24, ((B270 - 30) / 2) - 100, -370, 0, 4)
                    PutTeki1_1p(25, ((B270 - 30) / 2) + 100, -370, 0, 4)
                End If
                If m_GameTime = (1900) Then
                    PutTeki1_1p(23, ((B270 - 30) / 2) + 60, -360, 0, 4)
                End If
                If m_GameTime = (1950) Then
                End If
            End If

            ' A faster stream with one call every 20 ticks: four from the left position at -90,
            ' then four from B270 + 60, covering ticks 2400 to 2540.
            If m_GameTime = (2400) Then
                PutTeki1_1p(15, -90, 60, 0, 0)
            End If
            If m_GameTime = (2420) Then
                PutTeki1_1p(16, -90, 60, 0, 0)
            End If
            If m_GameTime = (2440) Then
                PutTeki1_1p(17, -90, 60, 0, 0)
            End If
            If m_GameTime = (2460) Then
                PutTeki1_1p(18, -90, 60, 0, 0)
            End If
            If m_GameTime = (2480) Then
                PutTeki1_1p(19, B270 + 60, 60, 0, 0)
            End If
            If m_GameTime = (2500) Then
                PutTeki1_1p(20, B270 + 60, 60, 0, 0)
            End If
            If m_GameTime = (2520) Then
                PutTeki1_1p(21, B270 + 60, 60, 0, 0)
            End If
            If m_GameTime = (2540) Then
                PutTeki1_1p(22, B270 + 60, 60, 0, 0)
            End If

            If m_GameTime = (2650) Then
                PutTeki1_1p(52, ((B270 - 30) / 2), -380, 4, 4)
            End If

            ' These fire on the same tick as the middle call above, one well left of 0 and one
            ' well past B270.
            If m_GameTime = (2650) Then
                PutTeki1_1p(50, -191, 40, 0, 0)
                PutTeki1_1p(51, B270 + 60 + 101, 40, 0, 0)
            End If

            ' At tick 2900, back number 2 places this pair at y -420 and number 3 at y -350.
            If m_Back_No = 2 Then
                If m_GameTime = (2900) Then
                    PutTeki1_1p(40, ((B270 - 30) / 2) - 100, -420, 0, 4)
                    PutTeki1_1p(41, ((B270 - 30) / 2) + 100, -420, 0, 4)
                End If
            End If
            If m_Back_No = 3 Then
                If m_GameTime = (2900) Then
                    PutTeki1_1p(40, ((B270 - 30) / 2) - 100, -350, 0, 4)
                    PutTeki1_1p(41, ((B270 - 30) / 2) + 100, -350, 0, 4)
                End If
            End If
            If m_Back_No = 4 Or m_Back_No = 5 Then
                If m_GameTime = (2935) Then
                    PutTeki1_1p(40, ((B270 - 30) / 2) - 100, -420, 0, 4)
                    PutTeki1_1p(41, ((B270 - 30) / 2) + 100, -420, 0, 4)
                End If
            End If
            If m_Back_No >= 6 Then
                If m_GameTime = (2950) Then
                    PutTeki1_1p(42, ((B270 - 30) / 2) - 100, -350, 0, 4)
                    PutTeki1_1p(43, ((B270 - 30) / 2) + 100, -350, 0, 4)
                End If
            End If

            If m_GameTime = (2950) Then
                PutTeki1_1p(54, ((B270 - 30) / 2), -510, 4, 4)
            End If
            ' At tick 3300, sets the BonBon flag for indices 0 to 53 in a single step.
            If m_GameTime = (3300) Then
                Dim i As Integer
                For i = 0 To 53
                    ch_Teki1_1_BonBon(i) = 1
                Next i
            End If
        End If
    End Sub
    ''' <summary>
    ''' Parks every particle of every slot at (-2550, -3550) with no velocity and clears its active
    ''' flag, so the emit pass treats all 65 entries per slot as free. Also zeroes each slot's
    ''' count.
    ''' </summary>
    Public Sub InitTeki1_1_Bakuhatuen1_1_0()
        Dim i As Integer
        Dim j As Integer
        For i = 0 To ch_Teki1_1_MAX
            For j = 0 To 64
                ch_Teki1_1_Bakuhatuen1_1_0_x(i, j) = -2550
                ch_Teki1_1_Bakuhatuen1_1_0_y(i, j) = -3550
                ch_Teki1_1_Bakuhatuen1_1_0_dx(i, j) = 0
                ch_Teki1_1_Bakuhatuen1_1_0_dy(i, j) = 0
                ch_Teki1_1_Bakuhatuen1_1_0_active(i, j) = 0
            Next j
            ch_Teki1_1_Bakuhatuen1_1_0_cnt(i) = 0
        Next i
    End Sub

    ''' <summary>
    ''' Each call both emits and advances particles. While a slot is active and its BonBon_Cnt is
    ''' between 1 and 18, every free particle of that slot restarts at the slot position plus 15, so
    ''' the burst refills each frame as particles leave. Then every active particle moves by its
    ''' velocity and is freed once it passes the bounds.
    ''' </summary>
    Public Sub MoveTeki1_1_Bakuhatuen1_1_0()
        Dim i As Integer
        Dim j As Integer
        ' A new Random is built on each call and shared by all draws within that call.
        Dim r As New System.Random()
        For i = 0 To ch_Teki1_1_MAX
            For j = 0 To 64
                If ch_Teki1_1_BonBon_Cnt(i) >= 1 And ch_Teki1_1_BonBon_Cnt(i) <= 18 Then
                    If ch_Teki1_1_Bakuhatuen1_1_0_active(i, j) = 0 And ch_Teki1_1_Active(i) = 1 Then
                        ch_Teki1_1_Bakuhatuen1_1_0_x(i, j) = ch_Teki1_1_Px(i) + 15
                        ch_Teki1_1_Bakuhatuen1_1_0_y(i, j) = ch_Teki1_1_Py(i) + 15
                        ' r.Next(32) returns 0 to 31, so the difference of two draws is -31 to 31.
                        ' Subtracting 8 shifts the range to -39..23, biased toward negative values
                        ' with a mean of -8.
                        ch_Teki1_1_Bakuhatuen1_1_0_dx(i, j) = r.Next(32) - r.Next(32) - 8
                        ch_Teki1_1_Bakuhatuen1_1_0_dy(i, j) = r.Next(32) - r.Next(32) - 8
                        ch_Teki1_1_Bakuhatuen1_1_0_active(i, j) = 1
                    End If
                End If

                If ch_Teki1_1_Bakuhatuen1_1_0_active(i, j) = 1 Then
                    ch_Teki1_1_Bakuhatuen1_1_0_x(i, j) += ch_Teki1_1_Bakuhatuen1_1_0_dx(i, j)
                    ch_Teki1_1_Bakuhatuen1_1_0_y(i, j) += ch_Teki1_1_Bakuhatuen1_1_0_dy(i, j)

                    If ch_Teki1_1_Bakuhatuen1_1_0_dx(i, j) = 0 Then

                        ch_Teki1_1_Bakuhatuen1_1_0_dx(i, j) = 0
                    End If
                    ' A particle drawn with dy 0 is given -20 after its first step. If dx were
                    ' also 0, it would otherwise never move and never reach the bounds test that
                    ' frees it.
                    If ch_Teki1_1_Bakuhatuen1_1_0_dy(i, j) = 0 Then

                        ch_Teki1_1_Bakuhatuen1_1_0_dy(i, j) = -20
                    End If

                    ' The bounds test allows a 100-unit margin outside 0..B270 and 0..B480.
                    ' Parking the particle and clearing active makes the entry available to the
                    ' next emit pass.
                    If ch_Teki1_1_Bakuhatuen1_1_0_x(i, j) <= -100 Or ch_Teki1_1_Bakuhatuen1_1_0_x(i, j) >= B270 + 100 Or ch_Teki1_1_Bakuhatuen1_1_0_y(i, j) <= -100 Or ch_Teki1_1_Bakuhatuen1_1_0_y(i, j) >= B480 + 100 Then
                        ch_Teki1_1_Bakuhatuen1_1_0_x(i, j) = -2550
                        ch_Teki1_1_Bakuhatuen1_1_0_y(i, j) = -3550
                        ch_Teki1_1_Bakuhatuen1_1_0_active(i, j) = 0
                    End If
                End If
            Next j
        Next i
    End Sub
    ''' <summary>
    ''' Parks all 36 shots of each slot at x B270 + 2550 and the vertical middle, with zero speed
    ''' and angle. Clears the active flag and the per-slot volley counter that
    ''' SetTeki1_1_V6_Val0_0_0 advances.
    ''' </summary>
    Public Sub InitTeki1_1_V6_Val0_0_0()
        Dim i As Integer
        Dim j As Integer
        For i = 0 To ch_Teki1_1_MAX
            For j = 0 To 35
                ch_Teki1_1_V6_Val0_0_0_x(i, j) = B270 + 2550
                ch_Teki1_1_V6_Val0_0_0_y(i, j) = ((B480 - 10) / 2)
                ch_Teki1_1_V6_Val0_0_0_dx(i, j) = 0
                ch_Teki1_1_V6_Val0_0_0_dy(i, j) = 0

                ch_Teki1_1_V6_Val0_0_0_dr(i, j) = 0
                ch_Teki1_1_V6_Val0_0_0_drt(i, j) = 0
                ch_Teki1_1_V6_Val0_0_0_acnt(i, j) = 0
                ch_Teki1_1_V6_Val0_0_0_bonbon(i, j) = 0
                ch_Teki1_1_V6_Val0_0_0_bonbon_cnt(i, j) = 0
                ch_Teki1_1_V6_Val0_0_0_active(i, j) = 0
            Next j
            ch_Teki1_1_V6_Val0_0_0_cnt(i) = 0
        Next i
    End Sub
    ''' <summary>
    ''' Claims shot Kazu1 of slot Kazu0 only if it is free, so calling it for a shot still in flight
    ''' does nothing. The shot starts at the slot position plus 10 and is aimed at the point
    ''' (ch_Jiki1_1_Px + 25, ch_Jiki1_1_Py + 30).
    ''' </summary>
    Public Sub PutTeki1_1_V6_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        If ch_Teki1_1_V6_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
            ch_Teki1_1_V6_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 10
            ch_Teki1_1_V6_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 10
            If Kazu1 >= 0 And Kazu1 <= 35 Then ch_Teki1_1_V6_Val0_0_0_dx(Kazu0, Kazu1) = 10
            If Kazu1 >= 0 And Kazu1 <= 35 Then ch_Teki1_1_V6_Val0_0_0_dy(Kazu0, Kazu1) = 10
            ' Atan2 of the vector from the target to the shot centre points away from the target,
            ' and adding PI turns it toward the target. The index within each group of six then
            ' adds -25, -15, -5, 5, 15 or 25 degrees, giving a symmetric fan. Example: with the
            ' shot straight above the target, Atan2 returns -PI/2, adding PI gives PI/2, and index
            ' 0 heads at 65 degrees, down and to the right where y grows downward.
            If Kazu1 >= 0 And Kazu1 <= 5 Then ch_Teki1_1_V6_Val0_0_0_dr(Kazu0, Kazu1) = (10 * (Kazu1 - 0)) * System.Math.PI / 180 - System.Math.PI / 180 * 25 + System.Math.PI + System.Math.Atan2(ch_Teki1_1_V6_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V6_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            ' Same formula as the line above, with the group's first index subtracted so that each
            ' group of six gets the same fan.
            If Kazu1 >= 6 And Kazu1 <= 11 Then ch_Teki1_1_V6_Val0_0_0_dr(Kazu0, Kazu1) = (10 * (Kazu1 - 6)) * System.Math.PI / 180 - System.Math.PI / 180 * 25 + System.Math.PI + System.Math.Atan2(ch_Teki1_1_V6_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V6_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            If Kazu1 >= 12 And Kazu1 <= 17 Then ch_Teki1_1_V6_Val0_0_0_dr(Kazu0, Kazu1) = (10 * (Kazu1 - 12)) * System.Math.PI / 180 - System.Math.PI / 180 * 25 + System.Math.PI + System.Math.Atan2(ch_Teki1_1_V6_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V6_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            If Kazu1 >= 18 And Kazu1 <= 23 Then ch_Teki1_1_V6_Val0_0_0_dr(Kazu0, Kazu1) = (10 * (Kazu1 - 18)) * System.Math.PI / 180 - System.Math.PI / 180 * 25 + System.Math.PI + System.Math.Atan2(ch_Teki1_1_V6_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V6_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            If Kazu1 >= 24 And Kazu1 <= 29 Then ch_Teki1_1_V6_Val0_0_0_dr(Kazu0, Kazu1) = (10 * (Kazu1 - 24)) * System.Math.PI / 180 - System.Math.PI / 180 * 25 + System.Math.PI + System.Math.Atan2(ch_Teki1_1_V6_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V6_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            If Kazu1 >= 30 And Kazu1 <= 35 Then ch_Teki1_1_V6_Val0_0_0_dr(Kazu0, Kazu1) = (10 * (Kazu1 - 30)) * System.Math.PI / 180 - System.Math.PI / 180 * 25 + System.Math.PI + System.Math.Atan2(ch_Teki1_1_V6_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V6_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 25))
            ch_Teki1_1_V6_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V6_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V6_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_V6_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V6_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub
    ''' <summary>
    ''' Advances slot Kazu0's volley counter once per call, only while m_Back_No is 1. Fires a
    ''' six-shot fan at counts 10, 20, 30, 40, 50 and 60, and each fan uses its own six shot
    ''' entries.
    ''' </summary>
    Public Sub SetTeki1_1_V6_Val0_0_0(ByVal Kazu0 As Integer)
        If m_Back_No = 1 Then

            ch_Teki1_1_V6_Val0_0_0_cnt(Kazu0) += 1
            If ch_Teki1_1_V6_Val0_0_0_cnt(Kazu0) = 10 Then
                PutTeki1_1_V6_Val0_0_0(Kazu0, 0)
                PutTeki1_1_V6_Val0_0_0(Kazu0, 1)
                PutTeki1_1_V6_Val0_0_0(Kazu0, 2)
                PutTeki1_1_V6_Val0_0_0(Kazu0, 3)
                PutTeki1_1_V6_Val0_0_0(Kazu0, 4)
                PutTeki1_1_V6_Val0_0_0(Kazu0, 5)
            End If
            If ch_Teki1_1_V6_Val0_0_0_cnt(Kazu0) = 20 Then
                PutTeki1_1_V6_Val0_0_0(Kazu0, 6)
                PutTeki1_1_V6_Val0_0_0(Kazu0, 7)
                PutTeki1_1_V6_Val0_0_0(Kazu0, 8)
                PutTeki1_1_V6_Val0_0_0(Kazu0, 9)
                PutTeki1_1_V6_Val0_0_0(Kazu0, 10)
                PutTeki1_1_V6_Val0_0_0(Kazu0, 11)
            End If
            If ch_Teki1_1_V6_Val0_0_0_cnt(Kazu0) = 30 Then
                PutTeki1_1_V6_Val0_0_0(Kazu0, 12)
                PutTeki1_1_V6_Val0_0_0(Kazu0, 13)
                PutTeki1_1_V6_Val0_0_0(Kazu0, 14)
                PutTeki1_1_V6_Val0_0_0(Kazu0, 15)
                PutTeki1_1_V6_Val0_0_0(Kazu0, 16)
                PutTeki1_1_V6_Val0_0_0(Kazu0, 17)
            End If
            If ch_Teki1_1_V6_Val0_0_0_cnt(Kazu0) = 40 Then
                PutTeki1_1_V6_Val0_0_0(Kazu0, 18)
                PutTeki1_1_V6_Val0_0_0(Kazu0, 19)
                PutTeki1_1_V6_Val0_0_0(Kazu0, 20)
                PutTeki1_1_V6_Val0_0_0(Kazu0, 21)
                PutTeki1_1_V6_Val0_0_0(Kazu0, 22)
                PutTeki1_1_V6_Val0_0_0(Kazu0, 23)
            End If
            If ch_Teki1_1_V6_Val0_0_0_cnt(Kazu0) = 50 Then
                PutTeki1_1_V6_Val0_0_0(Kazu0, 24)
                PutTeki1_1_V6_Val0_0_0(Kazu0, 25)
                PutTeki1_1_V6_Val0_0_0(Kazu0, 26)
                PutTeki1_1_V6_Val0_0_0(Kazu0, 27)
                PutTeki1_1_V6_Val0_0_0(Kazu0, 28)
                PutTeki1_1_V6_Val0_0_0(Kazu0, 29)
            End If
            If ch_Teki1_1_V6_Val0_0_0_cnt(Kazu0) = 60 Then
                PutTeki1_1_V6_Val0_0_0(Kazu0, 30)
                PutTeki1_1_V6_Val0_0_0(Kazu0, 31)
                PutTeki1_1_V6_Val0_0_0(Kazu0, 32)
                PutTeki1_1_V6_Val0_0_0(Kazu0, 33)
                PutTeki1_1_V6_Val0_0_0(Kazu0, 34)
                PutTeki1_1_V6_Val0_0_0(Kazu0, 35)
            End If

            ' Slots 54 and 55 wrap from 2080 back to 0, so their six volleys repeat every 2080
            ' calls. Every other slot is pinned at 2090; the next call's 2091 is pinned back to
            ' 2090, so the counter never again reaches 10..60 and those slots fire one series
            ' only.
            If Kazu0 = 54 Or Kazu0 = 55 Then
                If ch_Teki1_1_V6_Val0_0_0_cnt(Kazu0) >= 2080 Then
                    ch_Teki1_1_V6_Val0_0_0_cnt(Kazu0) = 0
                End If
            Else
                If ch_Teki1_1_V6_Val0_0_0_cnt(Kazu0) >= 2080 Then
                    ch_Teki1_1_V6_Val0_0_0_cnt(Kazu0) = 2090
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Moves every active shot by its speed times the cos and sin of its angle, converted with
    ''' CInt, which rounds to nearest with halves going to even. Example: speed 10 at 115 degrees
    ''' gives -4.23 and 9.06, so the step is (-4, 9). A shot more than 60 beyond any edge is parked
    ''' and freed.
    ''' </summary>
    Public Sub MoveTeki1_1_V6_Val0_0_0()
        Dim i As Integer
        Dim j As Integer
        For i = 0 To ch_Teki1_1_MAX
            For j = 0 To 35
                If ch_Teki1_1_V6_Val0_0_0_active(i, j) = 1 Then
                    ch_Teki1_1_V6_Val0_0_0_x(i, j) += CInt(ch_Teki1_1_V6_Val0_0_0_dx(i, j) * Math.Cos(ch_Teki1_1_V6_Val0_0_0_dr(i, j)))
                    ch_Teki1_1_V6_Val0_0_0_y(i, j) += CInt(ch_Teki1_1_V6_Val0_0_0_dy(i, j) * Math.Sin(ch_Teki1_1_V6_Val0_0_0_dr(i, j)))
                    If ch_Teki1_1_V6_Val0_0_0_x(i, j) <= -60 Or ch_Teki1_1_V6_Val0_0_0_x(i, j) >= B270 + 60 Or ch_Teki1_1_V6_Val0_0_0_y(i, j) <= -60 Or ch_Teki1_1_V6_Val0_0_0_y(i, j) >= B480 + 60 Then
                        ch_Teki1_1_V6_Val0_0_0_x(i, j) = B270 + 2550
                        ch_Teki1_1_V6_Val0_0_0_y(i, j) = ((B480 - 10) / 2)
                        ch_Teki1_1_V6_Val0_0_0_dx(i, j) = 0
                        ch_Teki1_1_V6_Val0_0_0_dy(i, j) = 0
                        ch_Teki1_1_V6_Val0_0_0_active(i, j) = 0
                    End If

                    ' The hit test runs for shots whose x is above 0, and only when
                    ' ch_Jiki1_1_Active is 1 or ch_Jiki1_1_BonBon is still 0. The shot centre (x +
                    ' 5, y + 5) must fall from ch_Jiki1_1_Px + 20 to + 30 across and from
                    ' ch_Jiki1_1_Py + 30 to + 70 down. A hit sets ch_Jiki1_1_BonBon to 1 and
                    ' leaves the shot active.
                    If ch_Teki1_1_V6_Val0_0_0_x(i, j) > 0 Then
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            If ch_Teki1_1_V6_Val0_0_0_x(i, j) + 5 >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_V6_Val0_0_0_x(i, j) + 5 <= ch_Jiki1_1_Px + 30 Then
                                If ch_Teki1_1_V6_Val0_0_0_y(i, j) + 5 >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_V6_Val0_0_0_y(i, j) + 5 <= ch_Jiki1_1_Py + 70 Then
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If
                End If
            Next j
        Next i
    End Sub
    ''' <summary>
    ''' Parks the V4 arrays the same way as the V6 ones: 36 entries per slot at x B270 + 2550 and
    ''' the vertical middle, with all motion and state values zeroed and the per-slot counter reset.
    ''' </summary>
    Public Sub InitTeki1_1_V4_Val0_0_0()
        Dim i As Integer
        Dim j As Integer
        For i = 0 To ch_Teki1_1_MAX
            For j = 0 To 35
                ch_Teki1_1_V4_Val0_0_0_x(i, j) = B270 + 2550
                ch_Teki1_1_V4_Val0_0_0_y(i, j) = ((B480 - 10) / 2)
                ch_Teki1_1_V4_Val0_0_0_dx(i, j) = 0
                ch_Teki1_1_V4_Val0_0_0_dy(i, j) = 0
                ch_Teki1_1_V4_Val0_0_0_dr(i, j) = 0
                ch_Teki1_1_V4_Val0_0_0_drt(i, j) = 0
                ch_Teki1_1_V4_Val0_0_0_acnt(i, j) = 0
                ch_Teki1_1_V4_Val0_0_0_bonbon(i, j) = 0
                ch_Teki1_1_V4_Val0_0_0_bonbon_cnt(i, j) = 0
                ch_Teki1_1_V4_Val0_0_0_active(i, j) = 0
            Next j
            ch_Teki1_1_V4_Val0_0_0_cnt(i) = 0
        Next i
    End Sub

End Class
