' Runs per-call effects for the Jiki1_1 object from form-level fields: a 65-slot explosion
' particle pool, a scripted auto-play path and staggered shot spawning.
' MoveJiki1_1_Bakuhatuen1_1_0 fills idle particle slots from the object's position while a count
' field is inside a window, then moves each live particle and retires it past the screen margins.
' AutoPlay_Jiki1_1 advances a step counter each call, pushes Px and Py along a mode-dependent
' pattern, then clamps them by game time; InitAutoPlay_Jiki1_1 zeroes that counter.
' SetJiki1_1Shot1_1 advances its own step counter and, on every third step, calls
' PutJiki1_1Shot1_1 to reset a group of shot slots at the object's current position.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Public Sub MoveJiki1_1_Bakuhatuen1_1_0()
        Dim rd As New Random()
        ' The loop runs 0 To 64 inclusive, so it handles 65 slots, and every particle array must
        ' accept index 64.
        For i = 0 To 64
            ' Spawning happens only while BonBon_Cnt is in 10..40. Every idle slot is refilled on
            ' the same call, so a particle that left the screen during the window comes back at
            ' once.
            If ch_Jiki1_1_BonBon_Cnt >= 10 And ch_Jiki1_1_BonBon_Cnt <= 40 Then
                '発生
                If ch_Jiki1_1_Bakuhatuen1_1_0_active(i) = 0 And ch_Jiki1_1_Active >= 2 Then
                    ch_Jiki1_1_Bakuhatuen1_1_0_x(i) = ch_Jiki1_1_Px + 25
                    ch_Jiki1_1_Bakuhatuen1_1_0_y(i) = ch_Jiki1_1_Py + 30
                    ' Each rd.Next(64) returns 0..63, so the velocity lies in -71..55 and leans
                    ' negative. For example, draws of 10 and 40 give 10 - 40 - 8 = -38.
                    ch_Jiki1_1_Bakuhatuen1_1_0_dx(i) = rd.Next(64) - rd.Next(64) - 8
                    ch_Jiki1_1_Bakuhatuen1_1_0_dy(i) = rd.Next(64) - rd.Next(64) - 8
                    ch_Jiki1_1_Bakuhatuen1_1_0_active(i) = 1
                End If
            End If
            '処理
            If ch_Jiki1_1_Bakuhatuen1_1_0_active(i) = 1 Then
                ' The jitter rd.Next(20) - rd.Next(20) lies in -19..19. It changes only the
                ' position for this call; dx itself is left as it is.
                ch_Jiki1_1_Bakuhatuen1_1_0_x(i) += ch_Jiki1_1_Bakuhatuen1_1_0_dx(i) + rd.Next(20) - rd.Next(20)
                ch_Jiki1_1_Bakuhatuen1_1_0_y(i) += ch_Jiki1_1_Bakuhatuen1_1_0_dy(i) + rd.Next(20) - rd.Next(20)

                If ch_Jiki1_1_Bakuhatuen1_1_0_dx(i) = 0 Then ch_Jiki1_1_Bakuhatuen1_1_0_dx(i) = 0
                ' This runs after the move, so a particle spawned with dy = 0 first takes one
                ' jittered step and then drifts by -20 per call from then on.
                If ch_Jiki1_1_Bakuhatuen1_1_0_dy(i) = 0 Then ch_Jiki1_1_Bakuhatuen1_1_0_dy(i) = -20

                ' A particle is retired once it is 100 units beyond the 0..B270 horizontal range
                ' or the 0..B480 vertical range.
                If ch_Jiki1_1_Bakuhatuen1_1_0_x(i) <= -100 Or ch_Jiki1_1_Bakuhatuen1_1_0_x(i) >= B270 + 100 Or ch_Jiki1_1_Bakuhatuen1_1_0_y(i) <= -100 Or ch_Jiki1_1_Bakuhatuen1_1_0_y(i) >= B480 + 100 Then
                    ' Parking the coordinates far outside the 100-unit margin keeps a retired
                    ' slot's position out of range until the slot respawns.
                    ch_Jiki1_1_Bakuhatuen1_1_0_x(i) = -2550
                    ch_Jiki1_1_Bakuhatuen1_1_0_y(i) = -3550
                    ch_Jiki1_1_Bakuhatuen1_1_0_active(i) = 0
                End If
            End If


        Next

    End Sub


    ''' <summary>
    ''' Of these fields, only Cmt is read in AutoPlay_Jiki1_1. Zeroing it makes the next pattern
    ''' call start from step 1.
    ''' </summary>
    Public Sub InitAutoPlay_Jiki1_1()
        AutoPlay_Jiki1_1_Cmt = 0
        AutoPlay_Jiki1_1_Cm = 0
        AutoPlay_Jiki1_1_Drt1 = 0
        AutoPlay_Jiki1_1_Dr1 = 0
        AutoPlay_Jiki1_1_Drt2 = 0
        AutoPlay_Jiki1_1_Dr2 = 0


    End Sub

    ''' <summary>
    ''' m_AutoPlay_On selects the pattern: 1, 2 or 3. All three share the first four moves, 2 adds
    ''' diagonals and 3 adds loops. The clamp at the end applies to any mode from 1 to 9, including
    ''' modes that have no pattern here. The counter increments before it is tested, so the first
    ''' step is 1.
    ''' </summary>
    Public Sub AutoPlay_Jiki1_1()
        If m_AutoPlay_On = 1 Then
            ' Restarting the counter when game time is exactly 240 lines the pattern up with that
            ' moment, whatever step it had reached.
            If m_GameTime = 240 Then
                AutoPlay_Jiki1_1_Cmt = 0
            End If
            AutoPlay_Jiki1_1_Cmt += 1
            ' Steps 10..30 are 21 calls, so the object moves +126. The next three moves are 20
            ' calls each (-120, -120, +120), so each cycle drifts +6 in x before clamping.
            If AutoPlay_Jiki1_1_Cmt >= 10 And AutoPlay_Jiki1_1_Cmt <= 30 Then ch_Jiki1_1_Px += 6
            If AutoPlay_Jiki1_1_Cmt >= 41 And AutoPlay_Jiki1_1_Cmt <= 60 Then ch_Jiki1_1_Px -= 6
            If AutoPlay_Jiki1_1_Cmt >= 71 And AutoPlay_Jiki1_1_Cmt <= 90 Then ch_Jiki1_1_Px -= 6
            If AutoPlay_Jiki1_1_Cmt >= 101 And AutoPlay_Jiki1_1_Cmt <= 120 Then ch_Jiki1_1_Px += 6


            ' The counter resets at 121, so one cycle is 121 calls: values 1 through 121.
            If AutoPlay_Jiki1_1_Cmt >= 121 Then AutoPlay_Jiki1_1_Cmt = 0
        End If
        If m_AutoPlay_On = 2 Then
            If m_GameTime = 240 Then
                AutoPlay_Jiki1_1_Cmt = 0
            End If
            AutoPlay_Jiki1_1_Cmt += 1
            If AutoPlay_Jiki1_1_Cmt >= 10 And AutoPlay_Jiki1_1_Cmt <= 30 Then ch_Jiki1_1_Px += 6
            If AutoPlay_Jiki1_1_Cmt >= 41 And AutoPlay_Jiki1_1_Cmt <= 60 Then ch_Jiki1_1_Px -= 6
            If AutoPlay_Jiki1_1_Cmt >= 71 And AutoPlay_Jiki1_1_Cmt <= 90 Then ch_Jiki1_1_Px -= 6
            If AutoPlay_Jiki1_1_Cmt >= 101 And AutoPlay_Jiki1_1_Cmt <= 120 Then ch_Jiki1_1_Px += 6

            ' In a single-line If, all colon-separated statements after Then belong to the If, so
            ' Px and Py change together: 20 diagonal steps of 6 in each axis.
            If AutoPlay_Jiki1_1_Cmt >= 131 And AutoPlay_Jiki1_1_Cmt <= 150 Then ch_Jiki1_1_Px -= 6 : ch_Jiki1_1_Py -= 6
            If AutoPlay_Jiki1_1_Cmt >= 161 And AutoPlay_Jiki1_1_Cmt <= 180 Then ch_Jiki1_1_Px += 6 : ch_Jiki1_1_Py += 6
            If AutoPlay_Jiki1_1_Cmt >= 191 And AutoPlay_Jiki1_1_Cmt <= 210 Then ch_Jiki1_1_Px += 6 : ch_Jiki1_1_Py -= 6
            If AutoPlay_Jiki1_1_Cmt >= 221 And AutoPlay_Jiki1_1_Cmt <= 240 Then ch_Jiki1_1_Px -= 6 : ch_Jiki1_1_Py += 6


            ' The reset at 241 gives this mode a 241-call cycle.
            If AutoPlay_Jiki1_1_Cmt >= 241 Then AutoPlay_Jiki1_1_Cmt = 0
        End If
        If m_AutoPlay_On = 3 Then
            If m_GameTime = 240 Then
                AutoPlay_Jiki1_1_Cmt = 0
            End If
            AutoPlay_Jiki1_1_Cmt += 1
            If AutoPlay_Jiki1_1_Cmt >= 10 And AutoPlay_Jiki1_1_Cmt <= 30 Then ch_Jiki1_1_Px += 6
            If AutoPlay_Jiki1_1_Cmt >= 41 And AutoPlay_Jiki1_1_Cmt <= 60 Then ch_Jiki1_1_Px -= 6
            If AutoPlay_Jiki1_1_Cmt >= 71 And AutoPlay_Jiki1_1_Cmt <= 90 Then ch_Jiki1_1_Px -= 6
            If AutoPlay_Jiki1_1_Cmt >= 101 And AutoPlay_Jiki1_1_Cmt <= 120 Then ch_Jiki1_1_Px += 6

            If AutoPlay_Jiki1_1_Cmt >= 131 And AutoPlay_Jiki1_1_Cmt <= 150 Then ch_Jiki1_1_Px -= 6 : ch_Jiki1_1_Py -= 6
            If AutoPlay_Jiki1_1_Cmt >= 161 And AutoPlay_Jiki1_1_Cmt <= 180 Then ch_Jiki1_1_Px += 6 : ch_Jiki1_1_Py += 6
            If AutoPlay_Jiki1_1_Cmt >= 191 And AutoPlay_Jiki1_1_Cmt <= 210 Then ch_Jiki1_1_Px += 6 : ch_Jiki1_1_Py -= 6
            If AutoPlay_Jiki1_1_Cmt >= 221 And AutoPlay_Jiki1_1_Cmt <= 240 Then ch_Jiki1_1_Px -= 6 : ch_Jiki1_1_Py += 6


            ' The angle is 10 degrees times (Cmt - 251), which sweeps 0 to 360 degrees over 37
            ' calls. The first 36 steps of length 8 close a 36-sided loop of radius about 46; step
            ' 287 repeats the 0-degree step.
            If AutoPlay_Jiki1_1_Cmt >= 251 And AutoPlay_Jiki1_1_Cmt <= 287 Then
                ch_Jiki1_1_Px += 8 * Math.Cos(10 * (AutoPlay_Jiki1_1_Cmt - 251) * Math.PI / 180)
                ch_Jiki1_1_Py += 8 * Math.Sin(10 * (AutoPlay_Jiki1_1_Cmt - 251) * Math.PI / 180)
            End If

            If AutoPlay_Jiki1_1_Cmt >= 301 And AutoPlay_Jiki1_1_Cmt <= 337 Then
                ' Cos(-a) = Cos(a) and -Sin(-a) = Sin(a), so each step here equals the matching
                ' step of the loop at 251.
                ch_Jiki1_1_Px += 8 * Math.Cos(-10 * (AutoPlay_Jiki1_1_Cmt - 301) * Math.PI / 180)
                ch_Jiki1_1_Py += -8 * Math.Sin(-10 * (AutoPlay_Jiki1_1_Cmt - 301) * Math.PI / 180)
            End If

            If AutoPlay_Jiki1_1_Cmt >= 351 And AutoPlay_Jiki1_1_Cmt <= 387 Then
                ' Adding PI reverses each step, so this loop starts by moving toward negative x
                ' with steps of length 10.
                ch_Jiki1_1_Px += 10 * Math.Cos(Math.PI + 10 * (AutoPlay_Jiki1_1_Cmt - 351) * Math.PI / 180)
                ch_Jiki1_1_Py += 10 * Math.Sin(Math.PI + 10 * (AutoPlay_Jiki1_1_Cmt - 351) * Math.PI / 180)
            End If

            ' Because the reset happens at 371, only steps 351 through 371 run. That is 21 steps
            ' covering 0 to 200 degrees, so this loop never reaches 387.
            If AutoPlay_Jiki1_1_Cmt >= 371 Then AutoPlay_Jiki1_1_Cmt = 0
        End If

        If m_AutoPlay_On >= 1 And m_AutoPlay_On <= 9 Then
            ' Before game time 221 there is no clamping at all, so the scripted moves are
            ' unbounded then.
            If m_GameTime >= 221 Then
                If ch_Jiki1_1_Px <= 0 Then ch_Jiki1_1_Px = 0
                ' Px is held within 0..B270 - 50.
                If ch_Jiki1_1_Px >= B270 - 50 Then ch_Jiki1_1_Px = B270 - 50

                If m_GameTime >= 221 And m_GameTime <= 3900 Then
                    ' The upper floor of 260 applies only while game time is between 221 and 3900.
                    If ch_Jiki1_1_Py <= 260 Then ch_Jiki1_1_Py = 260

                End If
                ' The outer test already requires game time 221 or more, so this branch covers
                ' 221..290 and allows Py down to B480 + 320.
                If m_GameTime >= 0 And m_GameTime <= 290 Then
                    If ch_Jiki1_1_Py >= B480 + 320 Then ch_Jiki1_1_Py = B480 + 320
                End If
                ' From game time 291 the lower limit tightens to B480 - 60. This snaps the object
                ' inward if it is still below that line.
                If m_GameTime >= 291 Then
                    If ch_Jiki1_1_Py >= B480 - 60 Then ch_Jiki1_1_Py = B480 - 60
                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' The slot is overwritten whether or not it is active. Each shot starts at (Px + 10, Py - 30)
    ''' with zero velocity, and Stf, Acnt and Active are set so the slot restarts fresh.
    ''' </summary>
    Public Sub PutJiki1_1Shot1_1(ByVal m_Suu As Integer)

        ch_Jiki1_1_Shot1_1_Px(m_Suu) = ch_Jiki1_1_Px + 10
        ch_Jiki1_1_Shot1_1_Py(m_Suu) = ch_Jiki1_1_Py - 30
        ch_Jiki1_1_Shot1_1_Dx(m_Suu) = 0
        ch_Jiki1_1_Shot1_1_Dy(m_Suu) = 0
        ' For any other shot type, Drt and Dr keep whatever values the slot already had.
        If ch_Jiki1_1_Shot1_1_No = 5 Then
            ch_Jiki1_1_Shot1_1_Drt(m_Suu) = 0
            ' 13*PI/18 rad is 130 degrees and 5*PI/18 rad is 50 degrees, mirror images about 90
            ' degrees. Slots 50..59 get the first angle and 60..MAX the second.
            If m_Suu >= 50 And m_Suu <= 59 Then ch_Jiki1_1_Shot1_1_Dr(m_Suu) = Math.PI * 13 / 18
            If m_Suu >= 60 And m_Suu <= ch_Jiki1_1_Shot1_1_MAX Then ch_Jiki1_1_Shot1_1_Dr(m_Suu) = Math.PI * 5 / 18
        End If
        ch_Jiki1_1_Shot1_1_Stf(m_Suu) = 1
        ch_Jiki1_1_Shot1_1_Acnt(m_Suu) = 0
        ch_Jiki1_1_Shot1_1_Active(m_Suu) = 1
    End Sub

    ''' <summary>
    ''' Shot type No picks how many slot columns fire per group: types 1 and 2 use 3 columns (slots
    ''' 0..29), types 3 and 4 use 5 (0..49), and type 5 uses 7 (0..59 plus 60..68 and MAX). Py_St is
    ''' shared by all types, so switching type mid-cycle carries on from the current step.
    ''' </summary>
    Public Sub SetJiki1_1Shot1_1()

        ' While Py_Ft is not 1, Py_St is not advanced. Firing then resumes from the step where it
        ' paused.
        If ch_Jiki1_1_Shot1_1_Py_Ft = 1 Then
            If ch_Jiki1_1_Shot1_1_No = 1 Or ch_Jiki1_1_Shot1_1_No = 2 Then
                ch_Jiki1_1_Shot1_1_Py_St += 1
                ' Py_St is incremented before this test, so this first group fires when the
                ' counter enters the call at -1, which the reset below leaves it at.
                If ch_Jiki1_1_Shot1_1_Py_St = 0 Then
                    ' The slot index is the group number plus 10 times the column. At step 0,
                    ' group 0 resets slots 0, 10 and 20.
                    PutJiki1_1Shot1_1(0)
                    PutJiki1_1Shot1_1(10)
                    PutJiki1_1Shot1_1(20)
                End If
                If ch_Jiki1_1_Shot1_1_Py_St = 3 Then
                    PutJiki1_1Shot1_1(1)
                    PutJiki1_1Shot1_1(11)
                    PutJiki1_1Shot1_1(21)
                End If
                If ch_Jiki1_1_Shot1_1_Py_St = 6 Then
                    PutJiki1_1Shot1_1(2)
                    PutJiki1_1Shot1_1(12)
                    PutJiki1_1Shot1_1(22)
                End If
                If ch_Jiki1_1_Shot1_1_Py_St = 9 Then
                    PutJiki1_1Shot1_1(3)
                    PutJiki1_1Shot1_1(13)
                    PutJiki1_1Shot1_1(23)
                End If
                If ch_Jiki1_1_Shot1_1_Py_St = 12 Then
                    PutJiki1_1Shot1_1(4)
                    PutJiki1_1Shot1_1(14)
                    PutJiki1_1Shot1_1(24)
                End If
                If ch_Jiki1_1_Shot1_1_Py_St = 15 Then
                    PutJiki1_1Shot1_1(5)
                    PutJiki1_1Shot1_1(15)
                    PutJiki1_1Shot1_1(25)
                End If
                If ch_Jiki1_1_Shot1_1_Py_St = 18 Then
                    PutJiki1_1Shot1_1(6)
                    PutJiki1_1Shot1_1(16)
                    PutJiki1_1Shot1_1(26)
                End If
                If ch_Jiki1_1_Shot1_1_Py_St = 21 Then
                    PutJiki1_1Shot1_1(7)
                    PutJiki1_1Shot1_1(17)
                    PutJiki1_1Shot1_1(27)
                End If
                If ch_Jiki1_1_Shot1_1_Py_St = 24 Then
                    PutJiki1_1Shot1_1(8)
                    PutJiki1_1Shot1_1(18)
                    PutJiki1_1Shot1_1(28)
                End If
                If ch_Jiki1_1_Shot1_1_Py_St = 27 Then
                    PutJiki1_1Shot1_1(9)
                    PutJiki1_1Shot1_1(19)
                    PutJiki1_1Shot1_1(29)
                End If
                ' One cycle is 28 calls. A group fires every third call (0, 3, ... 27), so each
                ' slot is refilled at most once a cycle.
                If ch_Jiki1_1_Shot1_1_Py_St >= 27 Then ch_Jiki1_1_Shot1_1_Py_St = -1
            End If
            ' This uses the same 28-call cadence as types 1 and 2, with columns 30s and 40s added
            ' to each group.
            If ch_Jiki1_1_Shot1_1_No = 3 Or ch_Jiki1_1_Shot1_1_No = 4 Then
                ch_Jiki1_1_Shot1_1_Py_St += 1
                If ch_Jiki1_1_Shot1_1_Py_St = 0 Then
                    PutJiki1_1Shot1_1(0)
                    PutJiki1_1Shot1_1(10)
                    PutJiki1_1Shot1_1(20)
                    PutJiki1_1Shot1_1(30)
                    PutJiki1_1Shot1_1(40)
                End If
                If ch_Jiki1_1_Shot1_1_Py_St = 3 Then
                    PutJiki1_1Shot1_1(1)
                    PutJiki1_1Shot1_1(11)
                    PutJiki1_1Shot1_1(21)
                    PutJiki1_1Shot1_1(31)
                    PutJiki1_1Shot1_1(41)
                End If
                If ch_Jiki1_1_Shot1_1_Py_St = 6 Then
                    PutJiki1_1Shot1_1(2)
                    PutJiki1_1Shot1_1(12)
                    PutJiki1_1Shot1_1(22)
                    PutJiki1_1Shot1_1(32)
                    PutJiki1_1Shot1_1(42)
                End If
                If ch_Jiki1_1_Shot1_1_Py_St = 9 Then
                    PutJiki1_1Shot1_1(3)
                    PutJiki1_1Shot1_1(13)
                    PutJiki1_1Shot1_1(23)
                    PutJiki1_1Shot1_1(33)
                    PutJiki1_1Shot1_1(43)
                End If
                If ch_Jiki1_1_Shot1_1_Py_St = 12 Then
                    PutJiki1_1Shot1_1(4)
                    PutJiki1_1Shot1_1(14)
                    PutJiki1_1Shot1_1(24)
                    PutJiki1_1Shot1_1(34)
                    PutJiki1_1Shot1_1(44)
                End If
                If ch_Jiki1_1_Shot1_1_Py_St = 15 Then
                    PutJiki1_1Shot1_1(5)
                    PutJiki1_1Shot1_1(15)
                    PutJiki1_1Shot1_1(25)
                    PutJiki1_1Shot1_1(35)
                    PutJiki1_1Shot1_1(45)
                End If
                If ch_Jiki1_1_Shot1_1_Py_St = 18 Then
                    PutJiki1_1Shot1_1(6)
                    PutJiki1_1Shot1_1(16)
                    PutJiki1_1Shot1_1(26)
                    PutJiki1_1Shot1_1(36)
                    PutJiki1_1Shot1_1(46)
                End If
                If ch_Jiki1_1_Shot1_1_Py_St = 21 Then
                    PutJiki1_1Shot1_1(7)
                    PutJiki1_1Shot1_1(17)
                    PutJiki1_1Shot1_1(27)
                    PutJiki1_1Shot1_1(37)
                    PutJiki1_1Shot1_1(47)
                End If
                If ch_Jiki1_1_Shot1_1_Py_St = 24 Then
                    PutJiki1_1Shot1_1(8)
                    PutJiki1_1Shot1_1(18)
                    PutJiki1_1Shot1_1(28)
                    PutJiki1_1Shot1_1(38)
                    PutJiki1_1Shot1_1(48)
                End If
                If ch_Jiki1_1_Shot1_1_Py_St = 27 Then
                    PutJiki1_1Shot1_1(9)
                    PutJiki1_1Shot1_1(19)
                    PutJiki1_1Shot1_1(29)
                    PutJiki1_1Shot1_1(39)
                    PutJiki1_1Shot1_1(49)
                End If
                If ch_Jiki1_1_Shot1_1_Py_St >= 27 Then ch_Jiki1_1_Shot1_1_Py_St = -1
            End If

            ' Type 5 adds the 50s and 60s columns. PutJiki1_1Shot1_1 gives those columns their
            ' 130- and 50-degree angles, while the other columns keep their previous Dr.
            If ch_Jiki1_1_Shot1_1_No = 5 Then
                ch_Jiki1_1_Shot1_1_Py_St += 1
                If ch_Jiki1_1_Shot1_1_Py_St = 0 Then
                    PutJiki1_1Shot1_1(0)
                    PutJiki1_1Shot1_1(10)
                    PutJiki1_1Shot1_1(20)
                    PutJiki1_1Shot1_1(30)
                    PutJiki1_1Shot1_1(40)
                    PutJiki1_1Shot1_1(50)
                    PutJiki1_1Shot1_1(60)

                End If
                If ch_Jiki1_1_Shot1_1_Py_St = 3 Then
                    PutJiki1_1Shot1_1(1)
                    PutJiki1_1Shot1_1(11)
                    PutJiki1_1Shot1_1(21)
                    PutJiki1_1Shot1_1(31)
                    PutJiki1_1Shot1_1(41)
                    PutJiki1_1Shot1_1(51)
                    PutJiki1_1Shot1_1(61)
                End If
                If ch_Jiki1_1_Shot1_1_Py_St = 6 Then
                    PutJiki1_1Shot1_1(2)
                    PutJiki1_1Shot1_1(12)
                    PutJiki1_1Shot1_1(22)
                    PutJiki1_1Shot1_1(32)
                    PutJiki1_1Shot1_1(42)
                    PutJiki1_1Shot1_1(52)
                    PutJiki1_1Shot1_1(62)
                End If
                If ch_Jiki1_1_Shot1_1_Py_St = 9 Then
                    PutJiki1_1Shot1_1(3)
                    PutJiki1_1Shot1_1(13)
                    PutJiki1_1Shot1_1(23)
                    PutJiki1_1Shot1_1(33)
                    PutJiki1_1Shot1_1(43)
                    PutJiki1_1Shot1_1(53)
                    PutJiki1_1Shot1_1(63)
                End If
                If ch_Jiki1_1_Shot1_1_Py_St = 12 Then
                    PutJiki1_1Shot1_1(4)
                    PutJiki1_1Shot1_1(14)
                    PutJiki1_1Shot1_1(24)
                    PutJiki1_1Shot1_1(34)
                    PutJiki1_1Shot1_1(44)
                    PutJiki1_1Shot1_1(54)
                    PutJiki1_1Shot1_1(64)
                End If
                If ch_Jiki1_1_Shot1_1_Py_St = 15 Then
                    PutJiki1_1Shot1_1(5)
                    PutJiki1_1Shot1_1(15)
                    PutJiki1_1Shot1_1(25)
                    PutJiki1_1Shot1_1(35)
                    PutJiki1_1Shot1_1(45)
                    PutJiki1_1Shot1_1(55)
                    PutJiki1_1Shot1_1(65)
                End If
                If ch_Jiki1_1_Shot1_1_Py_St = 18 Then
                    PutJiki1_1Shot1_1(6)
                    PutJiki1_1Shot1_1(16)
                    PutJiki1_1Shot1_1(26)
                    PutJiki1_1Shot1_1(36)
                    PutJiki1_1Shot1_1(46)
                    PutJiki1_1Shot1_1(56)
                    PutJiki1_1Shot1_1(66)
                End If
                If ch_Jiki1_1_Shot1_1_Py_St = 21 Then
                    PutJiki1_1Shot1_1(7)
                    PutJiki1_1Shot1_1(17)
                    PutJiki1_1Shot1_1(27)
                    PutJiki1_1Shot1_1(37)
                    PutJiki1_1Shot1_1(47)
                    PutJiki1_1Shot1_1(57)
                    PutJiki1_1Shot1_1(67)
                End If
                If ch_Jiki1_1_Shot1_1_Py_St = 24 Then
                    PutJiki1_1Shot1_1(8)
                    PutJiki1_1Shot1_1(18)
                    PutJiki1_1Shot1_1(28)
                    PutJiki1_1Shot1_1(38)
                    PutJiki1_1Shot1_1(48)
                    PutJiki1_1Shot1_1(58)
                    PutJiki1_1Shot1_1(68)
                End If
                If ch_Jiki1_1_Shot1_1_Py_St = 27 Then
                    PutJiki1_1Shot1_1(9)
                    PutJiki1_1Shot1_1(19)
                    PutJiki1_1Shot1_1(29)
                    PutJiki1_1Shot1_1(39)
                    PutJiki1_1Shot1_1(49)
                    PutJiki1_1Shot1_1(59)
                    ' This last slot is whatever index ch_Jiki1_1_Shot1_1_MAX holds rather than a
                    ' fixed number. It also falls in the 60..MAX range that receives the 50-degree
                    ' angle.
                    PutJiki1_1Shot1_1(ch_Jiki1_1_Shot1_1_MAX)
                End If
                If ch_Jiki1_1_Shot1_1_Py_St >= 27 Then ch_Jiki1_1_Shot1_1_Py_St = -1
            End If


        End If


    End Sub


End Class
