' Keyboard and mouse handlers for the game form. KeyDown writes velocity, shot-request and
' mode-flag fields that other form code reads, and KeyUp clears the velocity and shot flags that
' the matching press set. Both key handlers check igs1_1, which is also the layout counter that
' double-clicking the picture box advances; values 6 to 10 move the arrow keys onto the other
' axis. Clicking the form steps its border style through a separate counter, and Dispose releases
' the designer's components.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナーで必要です。

    Private Sub Form1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' Moves, shots and mode switches are all handled here. Held keys auto-repeat, so this runs
        ' again and again while a key stays down, and the counters below keep growing while held.
        Select Case e.KeyCode

            Case Keys.Up

                ' When igs1_1 is 6 to 10, Up drives the X velocity instead of Y. Speed is 8 plus
                ' the item bonus plus the level: with bonus 2 and level 1, Up gives -11.
                If igs1_1 >= 6 And igs1_1 <= 10 Then

                    ch_Jiki1_1_Dx = -1 * (8 + ch_Item1_1_Jiki1_1_Speed + m_Jiki_Speed_Level)

                    ' These counters grow only while they are in 0..20. From 0, Sx steps 0,2,…,22
                    ' and then stops, because 22 fails the test; Sy steps 0,4,…,24 and stops.
                    If ch_Jiki1_1_Sx1_2 >= 0 And ch_Jiki1_1_Sx1_2 <= 20 Then
                        ch_Jiki1_1_Sx1_2 += 2
                    End If
                    If ch_Jiki1_1_Sy1_2 >= 0 And ch_Jiki1_1_Sy1_2 <= 20 Then
                        ch_Jiki1_1_Sy1_2 += 4
                    End If

                Else
                    ' This is the normal mapping: Up moves up, which is negative Y.
                    ch_Jiki1_1_Dy = -1 * (8 + ch_Item1_1_Jiki1_1_Speed + m_Jiki_Speed_Level)

                End If

                ' Only while m_GameTime is 101 to 200 does a key change m_Jiki_No: 3 for Up and
                ' Down, 1 for Left, 2 for Right.
                If m_GameTime >= 101 And m_GameTime <= 200 Then

                    m_Jiki_No = 3

                End If


            Case Keys.Down

                ' Down mirrors Up: positive X in the swapped layout, positive Y otherwise. It
                ' bumps the _1 counters, while Up bumps the _2 counters.
                If igs1_1 >= 6 And igs1_1 <= 10 Then

                    ch_Jiki1_1_Dx = (8 + ch_Item1_1_Jiki1_1_Speed + m_Jiki_Speed_Level)

                    If ch_Jiki1_1_Sx1_1 >= 0 And ch_Jiki1_1_Sx1_1 <= 20 Then
                        ch_Jiki1_1_Sx1_1 += 2
                    End If
                    If ch_Jiki1_1_Sy1_1 >= 0 And ch_Jiki1_1_Sy1_1 <= 20 Then
                        ch_Jiki1_1_Sy1_1 += 4
                    End If

                Else
                    ch_Jiki1_1_Dy = (8 + ch_Item1_1_Jiki1_1_Speed + m_Jiki_Speed_Level)

                End If

                If m_GameTime >= 101 And m_GameTime <= 200 Then

                    m_Jiki_No = 3

                End If


            Case Keys.Left

                ' In the swapped layout Left gives positive Y. Otherwise it gives negative X and
                ' bumps the same _2 counters that Up uses.
                If igs1_1 >= 6 And igs1_1 <= 10 Then
                    ch_Jiki1_1_Dy = (8 + ch_Item1_1_Jiki1_1_Speed + m_Jiki_Speed_Level)

                Else
                    ch_Jiki1_1_Dx = -1 * (8 + ch_Item1_1_Jiki1_1_Speed + m_Jiki_Speed_Level)
                    If ch_Jiki1_1_Sx1_2 >= 0 And ch_Jiki1_1_Sx1_2 <= 20 Then
                        ch_Jiki1_1_Sx1_2 += 2
                    End If
                    If ch_Jiki1_1_Sy1_2 >= 0 And ch_Jiki1_1_Sy1_2 <= 20 Then
                        ch_Jiki1_1_Sy1_2 += 4
                    End If


                End If

                If m_GameTime >= 101 And m_GameTime <= 200 Then

                    m_Jiki_No = 1

                End If


            Case Keys.Right


                ' In the swapped layout Right gives negative Y. Otherwise it gives positive X and
                ' bumps the _1 counters, as Down does.
                If igs1_1 >= 6 And igs1_1 <= 10 Then
                    ch_Jiki1_1_Dy = -1 * (8 + ch_Item1_1_Jiki1_1_Speed + m_Jiki_Speed_Level)

                Else
                    ch_Jiki1_1_Dx = (8 + ch_Item1_1_Jiki1_1_Speed + m_Jiki_Speed_Level)

                    If ch_Jiki1_1_Sx1_1 >= 0 And ch_Jiki1_1_Sx1_1 <= 20 Then
                        ch_Jiki1_1_Sx1_1 += 2
                    End If
                    If ch_Jiki1_1_Sy1_1 >= 0 And ch_Jiki1_1_Sy1_1 <= 20 Then
                        ch_Jiki1_1_Sy1_1 += 4
                    End If

                End If

                If m_GameTime >= 101 And m_GameTime <= 200 Then

                    m_Jiki_No = 2

                End If

            Case Keys.Space


                ' Py_Ft marks the fire key as held and No picks the shot kind: Space 1, C 2, V 3,
                ' N 4, M 5. KeyUp clears only the flag, so the last kind chosen remains.
                ch_Jiki1_1_Shot1_1_Py_Ft = 1
                ch_Jiki1_1_Shot1_1_No = 1

            Case Keys.C

                ch_Jiki1_1_Shot1_1_Py_Ft = 1
                ch_Jiki1_1_Shot1_1_No = 2

            Case Keys.V

                ch_Jiki1_1_Shot1_1_Py_Ft = 1
                ch_Jiki1_1_Shot1_1_No = 3

            Case Keys.B

                ' B has its own flag and number, separate from the other fire keys, so it can be
                ' held along with them.
                ch_Jiki1_1_Shot1_7_Py_Ft = 1
                ch_Jiki1_1_Shot1_7_No = 1

            Case Keys.N

                ch_Jiki1_1_Shot1_1_Py_Ft = 1
                ch_Jiki1_1_Shot1_1_No = 4

            Case Keys.M

                ch_Jiki1_1_Shot1_1_Py_Ft = 1
                ch_Jiki1_1_Shot1_1_No = 5

            Case Keys.Q

                D2_1D = 1

            Case Keys.W

                D2_1D = 0

            Case Keys.S

                ' S stops Timer1 and A starts it again; each only acts when the timer is in the
                ' opposite state.
                If Timer1.Enabled = True Then

                    Timer1.Enabled = False

                End If

            Case Keys.A

                If Timer1.Enabled = False Then

                    Timer1.Enabled = True

                End If

            Case Keys.E

                ' Each pair of keys writes one flag: the first key sets 0 and the second sets 1,
                ' for E/R, T/Y, U/I, O/P, F1/F2 and F3/F4.
                m_Lock_On = 0

            Case Keys.R

                m_Lock_On = 1

            Case Keys.T

                m_Laser_On = 0

            Case Keys.Y

                m_Laser_On = 1

            Case Keys.U

                m_Muteki_Mode = 0

            Case Keys.I

                m_Muteki_Mode = 1

            Case Keys.O

                m_SpeedUp_On = 0

            Case Keys.P

                m_SpeedUp_On = 1

            Case Keys.F1

                m_Gage_On = 0

            Case Keys.F2

                m_Gage_On = 1

            Case Keys.F3

                m_Jiki_BladeCircle = 0

            Case Keys.F4

                m_Jiki_BladeCircle = 1

            Case Keys.Escape

                ' Escape closes the form, which also leads to Dispose below.
                Me.Close()

        End Select

    End Sub

    Private Sub Form1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp

        ' Releasing a key zeroes the axis that its press set, picked by the same igs1_1 test. If
        ' igs1_1 changes while a key is held, the other axis is zeroed. Letting go of one arrow
        ' zeroes that axis even if the opposite arrow is still held.
        Select Case e.KeyCode

            Case Keys.Up

                If igs1_1 >= 6 And igs1_1 <= 10 Then
                    ch_Jiki1_1_Dx = 0
                Else
                    ch_Jiki1_1_Dy = 0
                End If

            Case Keys.Down

                If igs1_1 >= 6 And igs1_1 <= 10 Then
                    ch_Jiki1_1_Dx = 0
                Else
                    ch_Jiki1_1_Dy = 0
                End If


            Case Keys.Left

                If igs1_1 >= 6 And igs1_1 <= 10 Then
                    ch_Jiki1_1_Dy = 0
                Else
                    ch_Jiki1_1_Dx = 0
                End If


            Case Keys.Right

                If igs1_1 >= 6 And igs1_1 <= 10 Then
                    ch_Jiki1_1_Dy = 0
                Else
                    ch_Jiki1_1_Dx = 0
                End If


            ' Each fire key clears its held flag. Space, C, V, N and M share one flag, so
            ' releasing any of them stops them all.
            Case Keys.Space

                ch_Jiki1_1_Shot1_1_Py_Ft = 0

            Case Keys.C

                ch_Jiki1_1_Shot1_1_Py_Ft = 0

            Case Keys.V

                ch_Jiki1_1_Shot1_1_Py_Ft = 0

            Case Keys.B

                ch_Jiki1_1_Shot1_7_Py_Ft = 0

            Case Keys.N

                ch_Jiki1_1_Shot1_1_Py_Ft = 0

            Case Keys.M

                ch_Jiki1_1_Shot1_1_Py_Ft = 0


        End Select

    End Sub


    Private Sub PicOnScreen1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicOnScreen1.DoubleClick

        ' Each double-click advances the counter before the layouts are checked. Clicks 1 to 4
        ' give four layouts. The fifth click reaches 5, which matches no layout, so nothing
        ' changes and the reset at the end returns it to 0.
        igs1_1 += 1

        If igs1_1 = 1 Then

            ' Layouts 1 to 3 fill a 1382x807 form at the screen origin. The picture grows but its
            ' centre stays at (683, 384): 463+440/2=683 and 84+600/2=384.
            Me.Size = New Size(1382, 807)
            Me.Left = 0
            Me.Top = 0

            PicOnScreen1.Left = 463
            PicOnScreen1.Top = 84
            PicOnScreen1.Size = New Size(440, 600)

        End If

        If igs1_1 = 2 Then

            Me.Size = New Size(1382, 807)
            Me.Left = 0
            Me.Top = 0

            PicOnScreen1.Left = 419
            PicOnScreen1.Top = 24
            PicOnScreen1.Size = New Size(528, 720)

        End If

        If igs1_1 = 3 Then

            Me.Size = New Size(1382, 807)
            Me.Left = 0
            Me.Top = 0

            PicOnScreen1.Left = 401
            PicOnScreen1.Top = 0
            PicOnScreen1.Size = New Size(564, 768)

        End If


        If igs1_1 = 4 Then

            ' Layout 4 shrinks the form to hold the 440x600 picture at its top-left corner.
            Me.Size = New Size(456, 639)

            PicOnScreen1.Left = 0
            PicOnScreen1.Top = 0
            PicOnScreen1.Size = New Size(440, 600)

        End If


        ' From here the layouts change only the picture, not the form, and each puts the picture's
        ' centre near (683, 384); for example 443+480/2=683 and 64+640/2=384.
        If igs1_1 = 20 Then


            PicOnScreen1.Left = 443
            PicOnScreen1.Top = 64
            PicOnScreen1.Size = New Size(480, 640)

        End If

        If igs1_1 = 30 Then


            PicOnScreen1.Left = 395
            PicOnScreen1.Top = 0
            PicOnScreen1.Size = New Size(576, 768)

        End If

        If igs1_1 = 40 Then


            PicOnScreen1.Left = 283
            PicOnScreen1.Top = 0
            PicOnScreen1.Size = New Size(800, 1067)

        End If

        If igs1_1 = 50 Then

            PicOnScreen1.Left = 503
            PicOnScreen1.Top = 144
            PicOnScreen1.Size = New Size(360, 480)

        End If

        If igs1_1 = 60 Then

            PicOnScreen1.Left = 440
            PicOnScreen1.Top = 204
            PicOnScreen1.Size = New Size(480, 360)

        End If

        If igs1_1 = 70 Then

            PicOnScreen1.Left = 365
            PicOnScreen1.Top = 144
            PicOnScreen1.Size = New Size(640, 480)

        End If

        If igs1_1 = 80 Then

            PicOnScreen1.Left = 283
            PicOnScreen1.Top = 84
            PicOnScreen1.Size = New Size(800, 600)

        End If

        If igs1_1 = 90 Then

            PicOnScreen1.Left = 203
            PicOnScreen1.Top = 24
            PicOnScreen1.Size = New Size(960, 720)

        End If

        If igs1_1 = 100 Then

            PicOnScreen1.Left = 166
            PicOnScreen1.Top = 0
            PicOnScreen1.Size = New Size(1034, 776)

        End If

        ' Any value of 5 or more resets the counter to 0 after the layout checks, so the next
        ' double-click starts again at layout 1.
        If igs1_1 >= 5 Then igs1_1 = 0


    End Sub

    Private Sub Form1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click


        ' Each click on the form steps this counter: 1 removes the border, 2 makes it sizable, 3
        ' removes it again, and 4 changes nothing and resets the counter, so click 5 acts like
        ' click 1.
        iwfs1_1 += 1

        If iwfs1_1 = 1 Then

            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None

        End If

        If iwfs1_1 = 2 Then

            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Sizable

        End If

        If iwfs1_1 = 3 Then

            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None

        End If

        If iwfs1_1 >= 4 Then iwfs1_1 = 0

    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The designer's components are disposed only on an explicit dispose, not during
            ' finalization.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base form is always disposed, even if disposing the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
