' Drives several kinds of game objects kept in parallel Form1 arrays indexed by slot: a grid of
' shots launched from enemy positions, three scripted enemies tied to the current stage number
' m_Back_No, and placement of regular enemies. Each object has an Active flag where 0 means free,
' and the Put routines fill a slot only while it is 0 and then set it to 1, so calling one on a
' busy slot does nothing. The Move routines are per-call steps that add velocity to position and
' then free or park an object once it leaves the field bounded by B270 and B480 plus a margin.
' Ptn_MoveTeki1_1_Toujyou1_1 is the stage driver: it places the scripted enemy at a fixed game
' time and then steps it on every call.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form


#Region "Jiki1_1"
#End Region

#Region "Teki1_1_Toujyou1_1"
#End Region

#Region "Teki1_1"
    ''' <summary>
    ''' One generator shared by every PutTeki1_1 call, so successive spawn columns come from a
    ''' single random sequence instead of a new generator per placement.
    ''' </summary>
    Private ReadOnly m_Teki1_1_Random As New Random
#End Region

    ''' <summary>
    ''' Steps every shot slot in a 56 by 22 by 7 grid, where the first index is the enemy whose
    ''' position the shot leaves from. A slot in state 0 is launched and then moved in the same
    ''' call, a slot in state 1 is moved, and a slot in state 2 is parked and left untouched here.
    ''' </summary>
    Public Sub MoveJiki1_1_Stb1_1_RayShot1_1()
        Dim c1 As Integer, c2 As Integer, c3 As Integer
        ' A new generator is made on each call, and every slot launched during this call draws
        ' from it.
        Dim i_Random As New Random
        For c1 = 0 To 55
            For c2 = 0 To 21
                For c3 = 0 To 6
                    If (ch_Jiki1_1_Stb1_1_RayShot1_1_Active(c1, c2, c3) = 0) Then
                        ' The launch point is offset 15 right and 25 down from enemy c1's
                        ' position.
                        ch_Jiki1_1_Stb1_1_RayShot1_1_Px(c1, c2, c3) = ch_Teki1_1_Px(c1) + 15
                        ch_Jiki1_1_Stb1_1_RayShot1_1_Py(c1, c2, c3) = ch_Teki1_1_Py(c1) + 25
                        ' Each Next(20) gives 0 to 19, so the difference spans -19 to 19 and the
                        ' step spans -23 to 15; for example, draws of 5 and 12 give 5 - 12 - 4 =
                        ' -11.
                        ch_Jiki1_1_Stb1_1_RayShot1_1_Dx(c1, c2, c3) =
                            i_Random.Next(20) - i_Random.Next(20) - 4
                        ch_Jiki1_1_Stb1_1_RayShot1_1_Dy(c1, c2, c3) =
                            i_Random.Next(20) - i_Random.Next(20) - 4
                        ch_Jiki1_1_Stb1_1_RayShot1_1_Active(c1, c2, c3) = 1
                        ch_Jiki1_1_Stb1_1_RayShot1_1_Sxyct(c1, c2, c3) = 0
                    End If
                    If (ch_Jiki1_1_Stb1_1_RayShot1_1_Active(c1, c2, c3) = 1) Then
                        ch_Jiki1_1_Stb1_1_RayShot1_1_Px(c1, c2, c3) += ch_Jiki1_1_Stb1_1_RayShot1_1_Dx(c1, c2, c3)
                        ch_Jiki1_1_Stb1_1_RayShot1_1_Py(c1, c2, c3) += ch_Jiki1_1_Stb1_1_RayShot1_1_Dy(c1, c2, c3)
                        ' A horizontal step from -4 to 0 is replaced by -20 after this move, so
                        ' from the next call such a shot moves 20 left instead of crawling or
                        ' going straight; its first move still uses the drawn value.
                        If (ch_Jiki1_1_Stb1_1_RayShot1_1_Dx(c1, c2, c3) >= -4) And (ch_Jiki1_1_Stb1_1_RayShot1_1_Dx(c1, c2, c3) <= 0) Then
                            ch_Jiki1_1_Stb1_1_RayShot1_1_Dx(c1, c2, c3) = -20
                        End If
                        If (ch_Jiki1_1_Stb1_1_RayShot1_1_Dy(c1, c2, c3) = 0) Then
                            ch_Jiki1_1_Stb1_1_RayShot1_1_Dy(c1, c2, c3) = 0
                        End If
                        ' Leaving the field by 100 or more on any side parks the shot far off the
                        ' field in state 2, which the launch branch above does not pick up again.
                        If (ch_Jiki1_1_Stb1_1_RayShot1_1_Px(c1, c2, c3) <= -100) Or (ch_Jiki1_1_Stb1_1_RayShot1_1_Px(c1, c2, c3) >= B270 + 100) Or
                            (ch_Jiki1_1_Stb1_1_RayShot1_1_Py(c1, c2, c3) <= -100) Or (ch_Jiki1_1_Stb1_1_RayShot1_1_Py(c1, c2, c3) >= B480 + 100) Then
                            ch_Jiki1_1_Stb1_1_RayShot1_1_Px(c1, c2, c3) = -2550
                            ch_Jiki1_1_Stb1_1_RayShot1_1_Py(c1, c2, c3) = -3550
                            ch_Jiki1_1_Stb1_1_RayShot1_1_Active(c1, c2, c3) = 2
                        End If
                    End If
                Next
            Next
        Next
    End Sub

    ''' <summary>
    ''' Puts all three scripted-enemy slots into the free state, parked far off the field with
    ''' zeroed motion and counters.
    ''' </summary>
    Public Sub InitTeki1_1_Toujyou1_1()
        Dim c1 As Integer
        For c1 = 0 To 2
            ch_Teki1_1_Toujyou_Px(c1) = -8500
            ch_Teki1_1_Toujyou_Py(c1) = 8500
            ch_Teki1_1_Toujyou_Dx(c1) = 0
            ch_Teki1_1_Toujyou_Dy(c1) = 0
            ch_Teki1_1_Toujyou_Mrt1_1(c1) = 0
            ch_Teki1_1_Toujyou_Mr1_1(c1) = 0
            ch_Teki1_1_Toujyou_Drt1_1(c1) = 0
            ch_Teki1_1_Toujyou_Dr1_1(c1) = 0
            ch_Teki1_1_Toujyou_BkfCnt1_1(c1) = 0
            ch_Teki1_1_Toujyou_BkfCn1_1(c1) = 0
            ch_Teki1_1_Toujyou_BonBon(c1) = 0
            ch_Teki1_1_Toujyou_BonBon_Cnt(c1) = 0
            ch_Teki1_1_Toujyou_Active(c1) = 0
        Next
    End Sub

    ''' <summary>
    ''' Places scripted enemy slot tij1_1 at the given point with the given per-axis speeds, but
    ''' only if it is free. The heading Dr1_1 starts at 0 and all counters are reset before the slot
    ''' is marked active.
    ''' </summary>
    Public Sub PutTeki1_1_Toujyou1_1p(ByVal tij1_1 As Integer, ByVal PUT_PX As Integer, ByVal PUT_PY As Integer, ByVal ADD_DX As Integer, ByVal ADD_DY As Integer)
        If (ch_Teki1_1_Toujyou_Active(tij1_1) = 0) Then
            ch_Teki1_1_Toujyou_Px(tij1_1) = PUT_PX
            ch_Teki1_1_Toujyou_Py(tij1_1) = PUT_PY
            ch_Teki1_1_Toujyou_Dx(tij1_1) = ADD_DX
            ch_Teki1_1_Toujyou_Dy(tij1_1) = ADD_DY
            ch_Teki1_1_Toujyou_Mrt1_1(tij1_1) = 0
            ch_Teki1_1_Toujyou_Mr1_1(tij1_1) = 0
            ch_Teki1_1_Toujyou_Drt1_1(tij1_1) = 0
            ch_Teki1_1_Toujyou_Dr1_1(tij1_1) = 0
            ch_Teki1_1_Toujyou_BkfCnt1_1(tij1_1) = 0
            ch_Teki1_1_Toujyou_BkfCn1_1(tij1_1) = 0
            ch_Teki1_1_Toujyou_BonBon(tij1_1) = 0
            ch_Teki1_1_Toujyou_BonBon_Cnt(tij1_1) = 0
            ch_Teki1_1_Toujyou_Active(tij1_1) = 1
        End If
    End Sub

    ''' <summary>
    ''' Advances scripted enemy slot tij1_1 by one step. It updates the counter pair and the heading
    ''' and moves the enemy, then, even when the slot is inactive, frees it if it is out of bounds
    ''' and flags the player as hit if they overlap.
    ''' </summary>
    Public Sub MoveTeki1_1_Toujyou1_1(ByVal tij1_1 As Integer)
        If (ch_Teki1_1_Toujyou_Active(tij1_1) = 1) Then
            ' BkfCnt1_1 counts 1 to 20 and then wraps to 0. BkfCn1_1 rises during counts 1 to 10
            ' and falls during 11 to 20, so it traces 1, 2, ... 10, 9, ... 0 and repeats every 20
            ' steps.
            If (ch_Teki1_1_Toujyou_BkfCnt1_1(tij1_1) >= 0) And (ch_Teki1_1_Toujyou_BkfCnt1_1(tij1_1) <= 20) Then
                ch_Teki1_1_Toujyou_BkfCnt1_1(tij1_1) += 1
            End If
            If (ch_Teki1_1_Toujyou_BkfCnt1_1(tij1_1) >= 1) And (ch_Teki1_1_Toujyou_BkfCnt1_1(tij1_1) <= 10) Then
                ch_Teki1_1_Toujyou_BkfCn1_1(tij1_1) += 1
            End If
            If (ch_Teki1_1_Toujyou_BkfCnt1_1(tij1_1) >= 11) And (ch_Teki1_1_Toujyou_BkfCnt1_1(tij1_1) <= 20) Then
                ch_Teki1_1_Toujyou_BkfCn1_1(tij1_1) -= 1
            End If
            If (ch_Teki1_1_Toujyou_BkfCnt1_1(tij1_1) >= 20) Then
                ch_Teki1_1_Toujyou_BkfCnt1_1(tij1_1) = 0
            End If
            ' A heading of 270 degrees gives a cosine near 0 and a sine of -1, so the move below
            ' changes Py by -Dy and leaves Px nearly fixed; with Dy of 8 the enemy rises 8 per
            ' step.
            If (m_Back_No = 1) Or (m_Back_No = 4) Then
                If (tij1_1 = 0) Then
                    ch_Teki1_1_Toujyou_Dr1_1(tij1_1) = 1.5 * Math.PI 'RADIAN(270)
                End If
            End If
            If (m_Back_No = 2) Or (m_Back_No = 4) Then
                If (tij1_1 = 1) Then
                    ' Drt1_1 is a step timer: the heading stays at 270 degrees for steps 1 to 90,
                    ' turns +5 degrees per step for the 72 steps from 91 to 162 (one full
                    ' 360-degree loop), then goes straight again. The reset to exactly 270 at step
                    ' 163 discards any rounding left by the loop, and after step 300 the heading
                    ' is no longer changed.
                    ch_Teki1_1_Toujyou_Drt1_1(tij1_1) += 1
                    If (ch_Teki1_1_Toujyou_Drt1_1(tij1_1) >= 1) And (ch_Teki1_1_Toujyou_Drt1_1(tij1_1) <= 90) Then
                        ch_Teki1_1_Toujyou_Dr1_1(tij1_1) = 1.5 * Math.PI 'RADIAN(270)
                    End If
                    If (ch_Teki1_1_Toujyou_Drt1_1(tij1_1) >= 91) And (ch_Teki1_1_Toujyou_Drt1_1(tij1_1) <= 162) Then
                        ch_Teki1_1_Toujyou_Dr1_1(tij1_1) += 5 * (Math.PI / 180) 'RADIAN(+5)
                    End If
                    If (ch_Teki1_1_Toujyou_Drt1_1(tij1_1) >= 163) And (ch_Teki1_1_Toujyou_Drt1_1(tij1_1) <= 300) Then
                        ch_Teki1_1_Toujyou_Dr1_1(tij1_1) = 1.5 * Math.PI 'RADIAN(270)
                    End If
                    If (ch_Teki1_1_Toujyou_Drt1_1(tij1_1) >= 301) Then
                        If (ch_Teki1_1_Toujyou_Drt1_1(tij1_1) = 0) Then
                        End If
                    End If
                End If
            End If
            If (m_Back_No = 3) Or (m_Back_No = 4) Then
                If (tij1_1 = 2) Then
                    ch_Teki1_1_Toujyou_Drt1_1(tij1_1) += 1
                    If (ch_Teki1_1_Toujyou_Drt1_1(tij1_1) >= 1) And (ch_Teki1_1_Toujyou_Drt1_1(tij1_1) <= 90) Then
                        ch_Teki1_1_Toujyou_Dr1_1(tij1_1) = 1.5 * Math.PI 'RADIAN(270)
                    End If
                    If (ch_Teki1_1_Toujyou_Drt1_1(tij1_1) >= 91) And (ch_Teki1_1_Toujyou_Drt1_1(tij1_1) <= 162) Then
                        ' Same timing as slot 1, but turning -5 degrees per step, so the loop runs
                        ' the opposite way.
                        ch_Teki1_1_Toujyou_Dr1_1(tij1_1) -= 5 * (Math.PI / 180) 'RADIAN(-5)
                    End If
                    If (ch_Teki1_1_Toujyou_Drt1_1(tij1_1) >= 163) And (ch_Teki1_1_Toujyou_Drt1_1(tij1_1) <= 300) Then
                        ch_Teki1_1_Toujyou_Dr1_1(tij1_1) = 1.5 * Math.PI 'RADIAN(270)
                    End If
                    If (ch_Teki1_1_Toujyou_Drt1_1(tij1_1) >= 301) Then
                        If (ch_Teki1_1_Toujyou_Drt1_1(tij1_1) = 0) Then
                        End If
                    End If
                End If
            End If
            ch_Teki1_1_Toujyou_Px(tij1_1) += ch_Teki1_1_Toujyou_Dx(tij1_1) * Math.Cos(ch_Teki1_1_Toujyou_Dr1_1(tij1_1))
            ch_Teki1_1_Toujyou_Py(tij1_1) += ch_Teki1_1_Toujyou_Dy(tij1_1) * Math.Sin(ch_Teki1_1_Toujyou_Dr1_1(tij1_1))
        End If
        ' This check and the hit test below run even for an inactive slot. A slot parked by
        ' InitTeki1_1_Toujyou1_1 at Px -8500 meets the left bound and is moved to the centre
        ' column at Er6550. The upper margin is 1600 rather than 600, giving an upward-moving
        ' enemy more room before it is released.
        If (ch_Teki1_1_Toujyou_Px(tij1_1) <= -600) Or (ch_Teki1_1_Toujyou_Px(tij1_1) >= B270 + 600) Or
            (ch_Teki1_1_Toujyou_Py(tij1_1) <= -1600) Or (ch_Teki1_1_Toujyou_Py(tij1_1) >= B480 + 600) Then
            ch_Teki1_1_Toujyou_Px(tij1_1) = CInt((B270 - 30) / 2)
            ch_Teki1_1_Toujyou_Py(tij1_1) = Er6550
            ch_Teki1_1_Toujyou_Active(tij1_1) = 0
        End If
        ' Tests the enemy's point (Px+15, Py+15) against the player box, which runs from Px to
        ' Px+50 across and from Py+20 to Py+80 down; it only raises ch_Jiki1_1_BonBon and never
        ' clears it.
        If (ch_Teki1_1_Toujyou_Px(tij1_1) + 15 <= ch_Jiki1_1_Px + 50) And (ch_Teki1_1_Toujyou_Px(tij1_1) + 15 >= ch_Jiki1_1_Px) And
           (ch_Teki1_1_Toujyou_Py(tij1_1) + 15 <= ch_Jiki1_1_Py + 80) And (ch_Teki1_1_Toujyou_Py(tij1_1) + 15 >= ch_Jiki1_1_Py + 20) Then
            ch_Jiki1_1_BonBon = 1
        End If
    End Sub

    ''' <summary>
    ''' Stage numbers 1, 2 and 3 each use their own slot, 0, 1 or 2. At game time 2750 that slot is
    ''' placed at the horizontal centre, 400 below the field's bottom edge, with speed 8 on both
    ''' axes, and it is stepped on every call.
    ''' </summary>
    Public Sub Ptn_MoveTeki1_1_Toujyou1_1()
        If (m_Back_No = 1) Then
            If (m_GameTime = 2750) Then
                ' B480 + 400 lies inside the 600 lower margin, so the new enemy is not released at
                ' once; moving up 8 per step, it reaches the bottom edge after 50 steps.
                PutTeki1_1_Toujyou1_1p(0, CInt((B270 - 30) / 2), B480 + 400, 8, 8)
            End If
            MoveTeki1_1_Toujyou1_1(0)
        End If
        If (m_Back_No = 2) Then
            If (m_GameTime = 2750) Then
                PutTeki1_1_Toujyou1_1p(1, CInt((B270 - 30) / 2), B480 + 400, 8, 8)
            End If
            MoveTeki1_1_Toujyou1_1(1)
        End If
        If (m_Back_No = 3) Then
            If (m_GameTime = 2750) Then
                PutTeki1_1_Toujyou1_1p(2, CInt((B270 - 30) / 2), B480 + 400, 8, 8)
            End If
            MoveTeki1_1_Toujyou1_1(2)
        End If

    End Sub

    ''' <summary>
    ''' Places regular enemy slot ti1_1 at a random column from 0 to B270 - 31 and 500 above the
    ''' top, only if the slot is free, clearing every per-slot counter before setting Active to 1.
    ''' </summary>
    Public Sub PutTeki1_1(ByVal ti1_1 As Integer, ByVal ADD_DX As Integer, ByVal ADD_DY As Integer)
        If (ch_Teki1_1_Active(ti1_1) = 0) Then
            ch_Teki1_1_Px(ti1_1) = m_Teki1_1_Random.Next(B270 - 30)
            ch_Teki1_1_Py(ti1_1) = -500
            ch_Teki1_1_Dx(ti1_1) = ADD_DX
            ch_Teki1_1_Dy(ti1_1) = ADD_DY
            ch_Teki1_1_Mrt1_1(ti1_1) = 0
            ch_Teki1_1_Mr1_1(ti1_1) = 0
            ch_Teki1_1_Drt1_1(ti1_1) = 0
            ch_Teki1_1_Dr1_1(ti1_1) = 0
            ch_Teki1_1_Rt1_1(ti1_1) = 0
            ch_Teki1_1_Rot1_1(ti1_1) = 0
            ch_Teki1_1_Rt1_2(ti1_1) = 0
            ch_Teki1_1_Rot1_2(ti1_1) = 0
            ch_Teki1_1_Rt1_3(ti1_1) = 0
            ch_Teki1_1_Rot1_3(ti1_1) = 0
            ch_Teki1_1_Rt1_4(ti1_1) = 0
            ch_Teki1_1_Rt1_5(ti1_1) = 0
            ch_Teki1_1_Rt1_6(ti1_1) = 0
            ch_Teki1_1_Rt1_7(ti1_1) = 0
            ch_Teki1_1_Rt1_8(ti1_1) = 0
            ch_Teki1_1_Sxyt1_1(ti1_1) = 0
            ch_Teki1_1_Sx1_1(ti1_1) = 0
            ch_Teki1_1_Sx1_2(ti1_1) = 0
            ch_Teki1_1_Sy1_1(ti1_1) = 0
            ch_Teki1_1_Sy1_2(ti1_1) = 0
            ch_Teki1_1_BkfCt1_1(ti1_1) = 0
            ch_Teki1_1_BkfCnt1_1(ti1_1) = 0
            ch_Teki1_1_Acnt1_1(ti1_1) = 0
            ch_Teki1_1_Acn1_1(ti1_1) = 0
            ch_Teki1_1_BonBon(ti1_1) = 0
            ch_Teki1_1_BonBon_Cnt(ti1_1) = 0
            ch_Teki1_1_Active(ti1_1) = 1
        End If
    End Sub

    ''' <summary>
    ''' Works like PutTeki1_1, but places the enemy at a point the caller gives.
    ''' </summary>
    Public Sub PutTeki1_1p(ByVal ti1_1 As Integer, ByVal PUT_PX As Integer, ByVal PUT_PY As Integer, ByVal ADD_DX As Integer, ByVal ADD_DY As Integer)
        If (ch_Teki1_1_Active(ti1_1) = 0) Then
            ch_Teki1_1_Px(ti1_1) = PUT_PX
            ch_Teki1_1_Py(ti1_1) = PUT_PY
            ch_Teki1_1_Dx(ti1_1) = ADD_DX
            ch_Teki1_1_Dy(ti1_1) = ADD_DY
            ch_Teki1_1_Mrt1_1(ti1_1) = 0
            ch_Teki1_1_Mr1_1(ti1_1) = 0
            ch_Teki1_1_Drt1_1(ti1_1) = 0
            ch_Teki1_1_Dr1_1(ti1_1) = 0
            ch_Teki1_1_Rt1_1(ti1_1) = 0
            ch_Teki1_1_Rot1_1(ti1_1) = 0
            ch_Teki1_1_Rt1_2(ti1_1) = 0
            ch_Teki1_1_Rot1_2(ti1_1) = 0
            ch_Teki1_1_Rt1_3(ti1_1) = 0
            ch_Teki1_1_Rot1_3(ti1_1) = 0
            ch_Teki1_1_Rt1_4(ti1_1) = 0
            ch_Teki1_1_Rt1_5(ti1_1) = 0
            ch_Teki1_1_Rt1_6(ti1_1) = 0
            ch_Teki1_1_Rt1_7(ti1_1) = 0
            ch_Teki1_1_Rt1_8(ti1_1) = 0
            ch_Teki1_1_Sxyt1_1(ti1_1) = 0
            ch_Teki1_1_Sx1_1(ti1_1) = 0
            ch_Teki1_1_Sx1_2(ti1_1) = 0
            ch_Teki1_1_Sy1_1(ti1_1) = 0
            ch_Teki1_1_Sy1_2(ti1_1) = 0
            ch_Teki1_1_BkfCt1_1(ti1_1) = 0
            ch_Teki1_1_BkfCnt1_1(ti1_1) = 0
            ' Slots 126 to 165 start with Acn1_1 at 4 instead of 0.
            If (ti1_1 >= 126) And (ti1_1 <= 165) Then
                ch_Teki1_1_Acnt1_1(ti1_1) = 0
                ch_Teki1_1_Acn1_1(ti1_1) = 4
            Else
                ch_Teki1_1_Acnt1_1(ti1_1) = 0
                ch_Teki1_1_Acn1_1(ti1_1) = 0
            End If
            ch_Teki1_1_BonBon(ti1_1) = 0
            ch_Teki1_1_BonBon_Cnt(ti1_1) = 0
            ch_Teki1_1_Active(ti1_1) = 1
        End If
    End Sub

End Class
