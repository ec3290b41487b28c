' Handles the game's menu and mouse input and draws the game-over and thank-you animations onto a
' work bitmap. Most menu handlers read the clicked item's Checked state and copy it into a form
' field as 1 or 0, or as a mode number (m_Gage_On, m_Mouse_On, m_AutoPlay_On and similar). Grouped
' items such as the stage, shot, title bar, screen size and auto-play entries also clear the
' checks on their sibling items. The screen-size handlers set igs1_1 and place PicOnScreen1, and
' the mouse-move handler uses igs1_1 to turn cursor coordinates into the ship position
' ch_Jiki1_1_Px/Py. The drawing methods take the canvas bitmap and choose a phase from m_GameTime
' and m_Back_No, or from their own counters and position fields, so each call draws one frame.
Option Strict On
Option Explicit On
Imports System.Data.OleDb
Imports System.ComponentModel
Imports System.Math


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'Form1はユーザーがオリジナルのソースを編集することを防ぐため
    'Windowsフォーム デザイナーによる自動生成ソースを
    'このフォルダーの"Form1.Designer.vb"内へ移動しています。

#Region "メニュー処理"
    ''' <summary>
    ''' When the item is checked, the game restarts from the first data set. InitData1_1 runs and
    ''' m_Back_No and m_GameTime both go to 0, so the time windows used below (201, 261, 291 and so
    ''' on) are crossed again. The three single-stage items are cleared even when this item ends up
    ''' unchecked, which can leave no stage item checked.
    ''' </summary>
    Private Sub StageAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StageAllToolStripMenuItem.Click

        If StageAllToolStripMenuItem.Checked = True Then

            InitData1_1()
            m_Back_No = 0
            m_GameTime = 0

        End If

        Stage1ToolStripMenuItem.Checked = False
        Stage2ToolStripMenuItem.Checked = False
        Stage3ToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' Checked stops any sound and starts RBK1.wav looping in the background. The path is relative,
    ''' so it is resolved against the process's current directory. Unchecked only stops playback.
    ''' </summary>
    Private Sub BgmToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BgmToolStripMenuItem.Click

        If BgmToolStripMenuItem.Checked = True Then

            My.Computer.Audio.Stop()
            My.Computer.Audio.Play("sound/RBK1.wav", AudioPlayMode.BackgroundLoop)

        End If

        If BgmToolStripMenuItem.Checked = False Then My.Computer.Audio.Stop()

    End Sub

    ''' <summary>
    ''' Copies the check state into m_Gage_On as 1 or 0.
    ''' </summary>
    Private Sub GageToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GageToolStripMenuItem.Click

        If GageToolStripMenuItem.Checked = True Then m_Gage_On = 1
        If GageToolStripMenuItem.Checked = False Then m_Gage_On = 0

    End Sub

    ''' <summary>
    ''' Copies the check state into D2_1D as 1 or 0.
    ''' </summary>
    Private Sub DToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DToolStripMenuItem.Click

        If DToolStripMenuItem.Checked = True Then D2_1D = 1
        If DToolStripMenuItem.Checked = False Then D2_1D = 0

    End Sub

    ''' <summary>
    ''' Checking the item disables Timer1 and unchecking re-enables it, so whatever Timer1's Tick
    ''' handler runs is paused while the item is checked.
    ''' </summary>
    Private Sub StopToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StopToolStripMenuItem.Click

        If StopToolStripMenuItem.Checked = True Then Timer1.Enabled = False
        If StopToolStripMenuItem.Checked = False Then Timer1.Enabled = True

    End Sub

    ''' <summary>
    ''' Each shot item turns on exactly one of the two shot families. That family's Py_Ft flag goes
    ''' to 1 and its No to the chosen level, while the other family's flag and No go to 0. Items 1,
    ''' 2, 3, 5 and 6 select Shot1_1 levels 1, 2, 3, 4 and 5, and item 4 selects Shot1_7 level 1.
    ''' Unchecking an item leaves the current shot unchanged but still clears the other five items.
    ''' </summary>
    Private Sub ShotNo1ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShotNo1ToolStripMenuItem.Click

        If ShotNo1ToolStripMenuItem.Checked = True Then

            ch_Jiki1_1_Shot1_1_Py_Ft = 1
            ch_Jiki1_1_Shot1_1_No = 1
            ch_Jiki1_1_Shot1_7_Py_Ft = 0
            ch_Jiki1_1_Shot1_7_No = 0

        End If

        ShotNo2ToolStripMenuItem.Checked = False
        ShotNo3ToolStripMenuItem.Checked = False
        ShotNo4ToolStripMenuItem.Checked = False
        ShotNo5ToolStripMenuItem.Checked = False
        ShotNo6ToolStripMenuItem.Checked = False

    End Sub

    Private Sub ShotNo2ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShotNo2ToolStripMenuItem.Click

        If ShotNo2ToolStripMenuItem.Checked = True Then

            ch_Jiki1_1_Shot1_1_Py_Ft = 1
            ch_Jiki1_1_Shot1_1_No = 2
            ch_Jiki1_1_Shot1_7_Py_Ft = 0
            ch_Jiki1_1_Shot1_7_No = 0

        End If

        ShotNo1ToolStripMenuItem.Checked = False
        ShotNo3ToolStripMenuItem.Checked = False
        ShotNo4ToolStripMenuItem.Checked = False
        ShotNo5ToolStripMenuItem.Checked = False
        ShotNo6ToolStripMenuItem.Checked = False

    End Sub

    Private Sub ShotNo3ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShotNo3ToolStripMenuItem.Click

        If ShotNo3ToolStripMenuItem.Checked = True Then

            ch_Jiki1_1_Shot1_1_Py_Ft = 1
            ch_Jiki1_1_Shot1_1_No = 3
            ch_Jiki1_1_Shot1_7_Py_Ft = 0
            ch_Jiki1_1_Shot1_7_No = 0

        End If

        ShotNo1ToolStripMenuItem.Checked = False
        ShotNo2ToolStripMenuItem.Checked = False
        ShotNo4ToolStripMenuItem.Checked = False
        ShotNo5ToolStripMenuItem.Checked = False
        ShotNo6ToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' This is the only menu item that picks the Shot1_7 family. The click cycle in
    ''' PicOnScreen1_Click reaches the same setting at count 6, not 4.
    ''' </summary>
    Private Sub ShotNo4ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShotNo4ToolStripMenuItem.Click

        If ShotNo4ToolStripMenuItem.Checked = True Then

            ch_Jiki1_1_Shot1_7_Py_Ft = 1
            ch_Jiki1_1_Shot1_7_No = 1
            ch_Jiki1_1_Shot1_1_Py_Ft = 0
            ch_Jiki1_1_Shot1_1_No = 0

        End If

        ShotNo1ToolStripMenuItem.Checked = False
        ShotNo2ToolStripMenuItem.Checked = False
        ShotNo3ToolStripMenuItem.Checked = False
        ShotNo5ToolStripMenuItem.Checked = False
        ShotNo6ToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' Gives Shot1_1 level 4, one less than the item number, and item 6 likewise gives level 5,
    ''' because item 4 holds the Shot1_7 setting.
    ''' </summary>
    Private Sub ShotNo5ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShotNo5ToolStripMenuItem.Click

        If ShotNo5ToolStripMenuItem.Checked = True Then

            ch_Jiki1_1_Shot1_1_Py_Ft = 1
            ch_Jiki1_1_Shot1_1_No = 4
            ch_Jiki1_1_Shot1_7_Py_Ft = 0
            ch_Jiki1_1_Shot1_7_No = 0

        End If

        ShotNo1ToolStripMenuItem.Checked = False
        ShotNo2ToolStripMenuItem.Checked = False
        ShotNo3ToolStripMenuItem.Checked = False
        ShotNo4ToolStripMenuItem.Checked = False
        ShotNo6ToolStripMenuItem.Checked = False

    End Sub

    Private Sub ShotNo6ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShotNo6ToolStripMenuItem.Click

        If ShotNo6ToolStripMenuItem.Checked = True Then

            ch_Jiki1_1_Shot1_1_Py_Ft = 1
            ch_Jiki1_1_Shot1_1_No = 5
            ch_Jiki1_1_Shot1_7_Py_Ft = 0
            ch_Jiki1_1_Shot1_7_No = 0

        End If

        ShotNo1ToolStripMenuItem.Checked = False
        ShotNo2ToolStripMenuItem.Checked = False
        ShotNo3ToolStripMenuItem.Checked = False
        ShotNo4ToolStripMenuItem.Checked = False
        ShotNo5ToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' The lock mark, lock laser, speed-up, muteki mode and blade circle items here all follow one
    ''' pattern: checked writes 1, unchecked writes 0, and no other item is touched.
    ''' </summary>
    Private Sub LockMarkToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LockMarkToolStripMenuItem.Click

        If LockMarkToolStripMenuItem.Checked = True Then m_Lock_On = 1
        If LockMarkToolStripMenuItem.Checked = False Then m_Lock_On = 0

    End Sub

    Private Sub LockLaserToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LockLaserToolStripMenuItem.Click

        If LockLaserToolStripMenuItem.Checked = True Then m_Laser_On = 1
        If LockLaserToolStripMenuItem.Checked = False Then m_Laser_On = 0

    End Sub

    Private Sub SpeedUpToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpeedUpToolStripMenuItem.Click

        If SpeedUpToolStripMenuItem.Checked = True Then m_SpeedUp_On = 1
        If SpeedUpToolStripMenuItem.Checked = False Then m_SpeedUp_On = 0

    End Sub

    Private Sub MutekiModeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MutekiModeToolStripMenuItem.Click

        If MutekiModeToolStripMenuItem.Checked = True Then m_Muteki_Mode = 1
        If MutekiModeToolStripMenuItem.Checked = False Then m_Muteki_Mode = 0

    End Sub

    Private Sub BladeCircleToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BladeCircleToolStripMenuItem.Click

        If BladeCircleToolStripMenuItem.Checked = True Then m_Jiki_BladeCircle = 1
        If BladeCircleToolStripMenuItem.Checked = False Then m_Jiki_BladeCircle = 0

    End Sub

    ''' <summary>
    ''' Checked gives the form a sizable border with a title bar. Unchecking leaves the border as it
    ''' is and only clears the Off item, so neither item is checked afterwards.
    ''' </summary>
    Private Sub TitleBarOnToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TitleBarOnToolStripMenuItem.Click

        If TitleBarOnToolStripMenuItem.Checked = True Then FormBorderStyle = FormBorderStyle.Sizable

        TitleBarOffToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' Checked removes the border and title bar (FormBorderStyle.None). Unchecking leaves the
    ''' border unchanged.
    ''' </summary>
    Private Sub TitleBarOffToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TitleBarOffToolStripMenuItem.Click

        If TitleBarOffToolStripMenuItem.Checked = True Then FormBorderStyle = FormBorderStyle.None

        TitleBarOnToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' Each screen-size item sets igs1_1 to 1, 2 or 3, moves the form to the screen's top-left at
    ''' 1382x807, and gives PicOnScreen1 that item's size. The offsets keep the picture's centre at
    ''' (683, 384) in every case: 463+440/2, 419+528/2 and 401+564/2 all give 683, and 84+600/2,
    ''' 24+720/2 and 0+768/2 all give 384.
    ''' </summary>
    Private Sub Screen440600ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Screen440600ToolStripMenuItem.Click

        If Screen440600ToolStripMenuItem.Checked = True Then

            igs1_1 = 1

            If igs1_1 = 1 Then

                Size = New Size(1382, 807)
                Me.Left = 0
                Me.Top = 0
                PicOnScreen1.Left = 463
                PicOnScreen1.Top = 84
                PicOnScreen1.Size = New Size(440, 600)

            End If

        End If

        ' If the item was unchecked, only the siblings are cleared; igs1_1 and the layout stay as
        ' they were.
        Screen528720ToolStripMenuItem.Checked = False
        Screen564768ToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' igs1_1 = 2 is the case the mouse-move handler maps with fixed offsets for a 528x720 picture.
    ''' </summary>
    Private Sub Screen528720ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Screen528720ToolStripMenuItem.Click

        If Screen528720ToolStripMenuItem.Checked = True Then

            igs1_1 = 2

            If igs1_1 = 2 Then

                Size = New Size(1382, 807)
                Me.Left = 0
                Me.Top = 0
                PicOnScreen1.Left = 419
                PicOnScreen1.Top = 24
                PicOnScreen1.Size = New Size(528, 720)

            End If

        End If

        Screen440600ToolStripMenuItem.Checked = False
        Screen564768ToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' igs1_1 = 3 matches the mouse-move branch that assumes a 564x768 picture.
    ''' </summary>
    Private Sub Screen564768ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Screen564768ToolStripMenuItem.Click

        If Screen564768ToolStripMenuItem.Checked = True Then

            igs1_1 = 3

            If igs1_1 = 3 Then

                Size = New Size(1382, 807)
                Me.Left = 0
                Me.Top = 0
                PicOnScreen1.Left = 401
                PicOnScreen1.Top = 0
                PicOnScreen1.Size = New Size(564, 768)

            End If

        End If

        Screen440600ToolStripMenuItem.Checked = False
        Screen528720ToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' While mouse play is on and m_GameTime is between 201 and 3900 inclusive, moves the ship to
    ''' follow the cursor. The mapping depends on igs1_1, and any value other than -1 to 4 leaves
    ''' the ship where it is. Results pass through CInt, which rounds halves to even.
    ''' </summary>
    Private Sub PicOnScreen1_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PicOnScreen1.MouseMove

        If m_Mouse_On = 1 Then

            If m_GameTime >= 201 And m_GameTime <= 3900 Then

                ' For these values the centring term compares the picture with B270 x B480. When
                ' PicOnScreen1 has exactly that size, the ship lands at (e.X - 25, e.Y - 40).
                If igs1_1 = -1 Or igs1_1 = 0 Or igs1_1 = 1 Or igs1_1 = 4 Then

                    ch_Jiki1_1_Px = CInt(e.X - 25 + (B270 - PicOnScreen1.Width) / 2)
                    ch_Jiki1_1_Py = CInt(e.Y - 40 + (B480 - PicOnScreen1.Height) / 2)

                End If

                ' The constants sum to X - 65 and Y - 160, plus a centring term that is 0 at
                ' 528x720 as set by Screen528720. For example, a cursor at (300, 400) puts the
                ' ship at (235, 240).
                If igs1_1 = 2 Then

                    ch_Jiki1_1_Px = CInt(e.X - 25 - 90 + 40 + (528 - PicOnScreen1.Width) / 2 + 10)
                    ch_Jiki1_1_Py = CInt(e.Y - 40 - 120 - 20 + (720 - PicOnScreen1.Height) / 2 + 20)

                End If

                ' Here the constants sum to X - 85 and Y - 198, and the centring term vanishes at
                ' 564x768. A cursor at (300, 400) gives (215, 202).
                If igs1_1 = 3 Then

                    ch_Jiki1_1_Px = CInt(e.X - 25 - 50 + 40 + (564 - PicOnScreen1.Width) / 2 - 40 - 10)
                    ch_Jiki1_1_Py = CInt(e.Y - 40 - 120 - 20 + (768 - PicOnScreen1.Height) / 2 - 48 + 30)

                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' While mouse play is on, each click applies a shot setting chosen by Click_Shot_No. This
    ''' replaces any ShotNo menu choice without changing the menu checks.
    ''' </summary>
    Private Sub PicOnScreen1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicOnScreen1.Click

        If m_Mouse_On = 1 Then

            If m_GameTime >= 291 And m_GameTime <= 3900 Then

                ' The counter advances only between 291 and 3900. Outside that window a click
                ' still runs the tests below and reapplies the setting for the current count.
                Click_Shot_No += 1

            End If

            ' Successive clicks give shot No 1, 2, 3, 4, 5, then the Shot1_7 type at count 6.
            ' Count 7 or more returns to No 1 and resets the counter, so the next click gives No 1
            ' again.
            If Click_Shot_No = 0 Then

                ch_Jiki1_1_Shot1_1_Py_Ft = 1
                ch_Jiki1_1_Shot1_1_No = 1
                ch_Jiki1_1_Shot1_7_Py_Ft = 0
                ch_Jiki1_1_Shot1_7_No = 0

            End If

            If Click_Shot_No = 1 Then

                ch_Jiki1_1_Shot1_1_Py_Ft = 1
                ch_Jiki1_1_Shot1_1_No = 1
                ch_Jiki1_1_Shot1_7_Py_Ft = 0
                ch_Jiki1_1_Shot1_7_No = 0

            End If

            If Click_Shot_No = 2 Then

                ch_Jiki1_1_Shot1_1_Py_Ft = 1
                ch_Jiki1_1_Shot1_1_No = 2
                ch_Jiki1_1_Shot1_7_Py_Ft = 0
                ch_Jiki1_1_Shot1_7_No = 0

            End If

            If Click_Shot_No = 3 Then

                ch_Jiki1_1_Shot1_1_Py_Ft = 1
                ch_Jiki1_1_Shot1_1_No = 3
                ch_Jiki1_1_Shot1_7_Py_Ft = 0
                ch_Jiki1_1_Shot1_7_No = 0

            End If

            If Click_Shot_No = 4 Then

                ch_Jiki1_1_Shot1_1_Py_Ft = 1
                ch_Jiki1_1_Shot1_1_No = 4
                ch_Jiki1_1_Shot1_7_Py_Ft = 0
                ch_Jiki1_1_Shot1_7_No = 0

            End If

            If Click_Shot_No = 5 Then

                ch_Jiki1_1_Shot1_1_Py_Ft = 1
                ch_Jiki1_1_Shot1_1_No = 5
                ch_Jiki1_1_Shot1_7_Py_Ft = 0
                ch_Jiki1_1_Shot1_7_No = 0

            End If

            If Click_Shot_No = 6 Then

                ch_Jiki1_1_Shot1_1_Py_Ft = 0
                ch_Jiki1_1_Shot1_1_No = 0
                ch_Jiki1_1_Shot1_7_Py_Ft = 1
                ch_Jiki1_1_Shot1_7_No = 1

            End If

            ' Count 7 can be reached only through the increment above. Resetting here, after all
            ' the equality tests, keeps the stored count between 0 and 6 from one click to the
            ' next.
            If Click_Shot_No >= 7 Then

                ch_Jiki1_1_Shot1_1_Py_Ft = 1
                ch_Jiki1_1_Shot1_1_No = 1
                ch_Jiki1_1_Shot1_7_Py_Ft = 0
                ch_Jiki1_1_Shot1_7_No = 0
                Click_Shot_No = 0

            End If

        End If

    End Sub

    ''' <summary>
    ''' Turns mouse control on or off through m_Mouse_On. The move and click handlers above do
    ''' nothing while it is 0.
    ''' </summary>
    Private Sub MousePlayToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MousePlayToolStripMenuItem.Click

        If MousePlayToolStripMenuItem.Checked = True Then m_Mouse_On = 1
        If MousePlayToolStripMenuItem.Checked = False Then m_Mouse_On = 0

    End Sub

    ''' <summary>
    ''' Copies the check state into m_StaffRoll_On as 1 or 0.
    ''' </summary>
    Private Sub StaffRollToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StaffRollToolStripMenuItem.Click

        If StaffRollToolStripMenuItem.Checked = True Then m_StaffRoll_On = 1
        If StaffRollToolStripMenuItem.Checked = False Then m_StaffRoll_On = 0

    End Sub

    ''' <summary>
    ''' The auto-play items form one group. A checked item writes its number (1, 2 or 3, or 0 for
    ''' Off) to m_AutoPlay_On and clears the other three. Unchecking an item clears the others but
    ''' leaves m_AutoPlay_On unchanged, so that mode stays in force with no item checked.
    ''' </summary>
    Private Sub AutoPlay1ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AutoPlay1ToolStripMenuItem.Click

        If AutoPlay1ToolStripMenuItem.Checked = True Then m_AutoPlay_On = 1

        AutoPlay2ToolStripMenuItem.Checked = False
        AutoPlay3ToolStripMenuItem.Checked = False
        AutoPlayOffToolStripMenuItem.Checked = False

    End Sub

    Private Sub AutoPlay2ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AutoPlay2ToolStripMenuItem.Click

        If AutoPlay2ToolStripMenuItem.Checked = True Then m_AutoPlay_On = 2

        AutoPlay1ToolStripMenuItem.Checked = False
        AutoPlay3ToolStripMenuItem.Checked = False
        AutoPlayOffToolStripMenuItem.Checked = False

    End Sub

    Private Sub AutoPlay3ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AutoPlay3ToolStripMenuItem.Click

        If AutoPlay3ToolStripMenuItem.Checked = True Then m_AutoPlay_On = 3

        AutoPlay1ToolStripMenuItem.Checked = False
        AutoPlay2ToolStripMenuItem.Checked = False
        AutoPlayOffToolStripMenuItem.Checked = False

    End Sub

    Private Sub AutoPlayOffToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AutoPlayOffToolStripMenuItem.Click

        If AutoPlayOffToolStripMenuItem.Checked = True Then m_AutoPlay_On = 0

        AutoPlay1ToolStripMenuItem.Checked = False
        AutoPlay2ToolStripMenuItem.Checked = False
        AutoPlay3ToolStripMenuItem.Checked = False

    End Sub
#End Region

#Region "Draw_GameOver1_1_1"
    ''' <summary>
    ''' Runs only while ch_Jiki1_1_Active is 2 or more. Each call advances ch_GameOver_Scnt, and for
    ''' counts 1 to 40 a yellow GAME OVER string is drawn near (100, 300) with a fresh random shake;
    ''' after that only the CG is drawn. The game-over CG is drawn on every call, using the text
    ''' image that matches m_Jiki_No 1, 2 or 3. Any other ship number draws no CG.
    ''' </summary>
    Public Sub Draw_GameOver1_1_1(ByVal CanvasWork As Bitmap)

        If ch_Jiki1_1_Active >= 2 Then

            ch_GameOver_Scnt += 1

            If ch_GameOver_Scnt >= 1 And ch_GameOver_Scnt <= 40 Then

                Dim rnd As New Random()
                Dim font_Sgame As New Font("Geneva", 32, FontStyle.Bold)
                Dim bush_Sgame As New SolidBrush(Color.Yellow)
                ' rnd.Next(10) - rnd.Next(10) ranges from -9 to 9, so the text jumps within 9 px
                ' of (100, 300) on each frame.
                Dim pt_Sgame As New Point(100 + rnd.Next(10) - rnd.Next(10), 300 + rnd.Next(10) - rnd.Next(10))
                Using gr_Sgame As Graphics = Graphics.FromImage(CanvasWork)
                    gr_Sgame.DrawString("GAME OVER", font_Sgame, bush_Sgame, pt_Sgame)
                End Using
                ' The Graphics is released by Using. The font and brush are created on every frame
                ' and are disposed here, straight after the draw.
                font_Sgame.Dispose()
                bush_Sgame.Dispose()

            End If

            If m_Jiki_No = 1 Then

                ' All three ship numbers use PicGameOverCg01; only the text image differs.
                DisplayGameOverCG_Ptn1_1_1(CanvasWork, PicText_GO_1_1.Image, PicGameOverCg01.Image)

            End If

            If m_Jiki_No = 2 Then

                DisplayGameOverCG_Ptn1_1_1(CanvasWork, PicText_GO_2_1.Image, PicGameOverCg01.Image)

            End If

            If m_Jiki_No = 3 Then

                DisplayGameOverCG_Ptn1_1_1(CanvasWork, PicText_GO_3_1.Image, PicGameOverCg01.Image)

            End If

        End If

    End Sub

#End Region

#Region "Draw_CGOA1_1_1"
    ''' <summary>
    ''' Plays the game-over animation while m_Back_No is 4, driven by m_GameTime. At 201 the start
    ''' position is set, and from 261 to 960 a 240x80 group bounces around the screen: an 80x80 icon
    ''' from the left of PicGameOver1_1 with a 160x80 text piece to its right. The icon grows from
    ''' 261 to 340, spins from 341 to 880 and shrinks from 881 to 960, while the text piece grows,
    ''' holds with a random shake, then shrinks over the same ranges.
    ''' </summary>
    Public Sub Draw_CGOA1_1_1(ByVal CanvasWork As Bitmap)

        If m_Back_No = 4 Then

            ' A new Random on each frame supplies the shake offsets, each from -9 to 9.
            Dim rnd As New Random()

            If m_GameTime = 201 Then

                ' Centres the 240 px wide group horizontally in B270 and the 80 px high group
                ' vertically in B480, then moves it 110 px down. The -1 inside CInt shifts the
                ' start one pixel up and left.
                ch_GameOver1_1_Px = CInt(((B270 - 240) / 2) - 1)
                ch_GameOver1_1_Py = CInt(((B480 - 80) / 2) - 1 + 110)
                ch_GameOver1_1_Dx = 2
                ch_GameOver1_1_Dy = 2

            End If

            ' All movement and drawing happen only in this window; before 261 the group has a
            ' position but nothing is drawn.
            If m_GameTime >= 261 And m_GameTime <= 960 Then

                ' Acnt counts 1 to 18. Acn rises by 1 on counts 1 to 9 and falls by 1 on 10 to 18,
                ' so it returns to its starting value every 18 frames. At 18 the counter is set to
                ' 0, and the increment below makes it 1.
                If ch_GameOver1_1_Acnt >= 1 And ch_GameOver1_1_Acnt <= 9 Then

                    ch_GameOver1_1_Acn += 1

                End If

                If ch_GameOver1_1_Acnt >= 10 And ch_GameOver1_1_Acnt <= 18 Then

                    ch_GameOver1_1_Acn -= 1

                End If

                If ch_GameOver1_1_Acnt >= 18 Then

                    ch_GameOver1_1_Acnt = 0

                End If

                ch_GameOver1_1_Acnt += 1

                ' The bounce turns 50 px either side of the start column, and between 100 and 170
                ' px below the vertical centre. Bounds are tested before the move, so the position
                ' can pass a bound by less than one 2 px step before it turns. For example, from
                ' base+49 it moves to base+51 and then reverses.
                If ch_GameOver1_1_Px <= ((B270 - 240) / 2) - 50 Then [ch_GameOver1_1_Dx] = 2
                If ch_GameOver1_1_Px >= ((B270 - 240) / 2) + 50 Then [ch_GameOver1_1_Dx] = -2
                If ch_GameOver1_1_Py <= ((B480 - 80) / 2) - 10 + 110 Then [ch_GameOver1_1_Dy] = 2
                If ch_GameOver1_1_Py >= ((B480 - 80) / 2) + 70 + 100 Then [ch_GameOver1_1_Dy] = -2

                ch_GameOver1_1_Px += ch_GameOver1_1_Dx
                ch_GameOver1_1_Py += ch_GameOver1_1_Dy

                ' Grow phase: the size is t-261 px (0 at 261, 79 at 340), and the corner moves
                ' back by half that from (Px+40, Py+40), so the icon grows about its centre. At
                ' 301 it is 40x40 at (Px+20, Py+20).
                If m_GameTime >= 261 And m_GameTime <= 340 Then

                    DrawImageOnCanvas(CanvasWork, PicGameOver1_1.Image, New Rectangle(New Point(CInt(ch_GameOver1_1_Px + (40) - (0.5) * (m_GameTime - 261)),
                                                                                                           CInt(ch_GameOver1_1_Py + (40) - (0.5) * (m_GameTime - 261))),
                                                                                                 New Size(1 * (m_GameTime - 261),
                                                                                                          1 * (m_GameTime - 261))),
                                                                 New Rectangle(New Point(0,
                                                                                         0 + (0) * ch_GameOver1_1_Acn),
                                                                               New Size(80,
                                                                                        80)),
                                                                 GraphicsUnit.Pixel)

                End If

                If m_GameTime >= 341 And m_GameTime <= 880 Then

                    ' Spin phase. This Graphics exists only for this one draw and carries the
                    ' rotation. The later DrawImageOnCanvas calls open their own Graphics, so the
                    ' text piece is drawn unrotated.
                    Dim matrix_Sgame As New Drawing2D.Matrix()

                    ' PI/180 and 180/PI cancel, so the angle is 6.6 degrees per frame counted from
                    ' 341, rounded by CInt to whole degrees; 342 gives 7 and 351 gives 66. The
                    ' pivot is the icon's centre.
                    matrix_Sgame.RotateAt(CInt((6.6000000000000005) * (m_GameTime - 341) * PI / 180 * 180 / PI), New Point(ch_GameOver1_1_Px + (40), ch_GameOver1_1_Py + (40)))

                    With Graphics.FromImage(CanvasWork)

                        .Transform = matrix_Sgame
                        .DrawImage(PicGameOver1_1.Image, New Rectangle(New Point(ch_GameOver1_1_Px,
                                                                                 ch_GameOver1_1_Py),
                                                                       New Size(80,
                                                                                80)),
                                                         New Rectangle(New Point(0,
                                                                                 0 + (0) * ch_GameOver1_1_Acn),
                                                                       New Size(80,
                                                                               80)),
                                                         GraphicsUnit.Pixel)

                        .Dispose()
                    End With

                End If

                ' Shrink phase: the size is 80-(t-881), and the corner advances by half of what
                ' was lost, so the icon shrinks about its centre to 1 px at 960.
                If m_GameTime >= 881 And m_GameTime <= 960 Then

                    DrawImageOnCanvas(CanvasWork, PicGameOver1_1.Image, New Rectangle(New Point(CInt(ch_GameOver1_1_Px + (0.5) * (m_GameTime - 881)),
                                                                                                           CInt(ch_GameOver1_1_Py + (0.5) * (m_GameTime - 881))),
                                                                                                 New Size(80 - 1 * (m_GameTime - 881),
                                                                                                          80 - 1 * (m_GameTime - 881))),
                                                                 New Rectangle(New Point(0,
                                                                                         0 + (0) * ch_GameOver1_1_Acn),
                                                                               New Size(80,
                                                                                        80)),
                                                                 GraphicsUnit.Pixel)

                End If

                ' The text piece is source x 80 to 240, drawn 80 px right of the icon and shaken
                ' on every frame. In the grow phase it scales from its top-left corner to 2(t-261)
                ' by (t-261), so it stays twice as wide as it is high.
                If m_GameTime >= 261 And m_GameTime <= 340 Then DrawImageOnCanvas(CanvasWork, PicGameOver1_1.Image, New Rectangle(New Point(ch_GameOver1_1_Px + 80 + rnd.Next(10) - rnd.Next(10),
                                                                                                                                                     ch_GameOver1_1_Py + rnd.Next(10) - rnd.Next(10)),
                                                                                                                             New Size(2 * (m_GameTime - 261),
                                                                                                                                      1 * (m_GameTime - 261))),
                                                                                                            New Rectangle(New Point(80,
                                                                                                                                    0 + (0) * ch_GameOver1_1_Acn),
                                                                                                                          New Size(160,
                                                                                                                                   80)),
                                                                                                            GraphicsUnit.Pixel)
                ' Hold phase: the full 160x80 piece with the shake, unrotated, following the
                ' bounce.
                If m_GameTime >= 341 And m_GameTime <= 880 Then DrawImageOnCanvas(CanvasWork, PicGameOver1_1.Image, New Rectangle(New Point(ch_GameOver1_1_Px + 80 + rnd.Next(10) - rnd.Next(10),
                                                                                                                                                      ch_GameOver1_1_Py + rnd.Next(10) - rnd.Next(10)),
                                                                                                                                            New Size(160,
                                                                                                                                                     80)),
                                                                                                             New Rectangle(New Point(80,
                                                                                                                                     0 + (0) * ch_GameOver1_1_Acn),
                                                                                                                              New Size(160,
                                                                                                                                       80)),
                                                                                                             GraphicsUnit.Pixel)

                ' Shrink phase: width loses 2 px and height 1 px per frame while the corner moves
                ' by half those amounts, so the piece shrinks about (Px+160, Py+40). Only Py plus
                ' the half step goes through CInt before the shake is added. At 882 that is Py +
                ' 0.5, which CInt rounds to the even neighbour.
                If m_GameTime >= 881 And m_GameTime <= 960 Then DrawImageOnCanvas(CanvasWork, PicGameOver1_1.Image, New Rectangle(New Point(CInt(ch_GameOver1_1_Px + 80 + 2 * (m_GameTime - 881) / 2 + rnd.Next(10) - rnd.Next(10)),
                                                                                                                                                     CInt(ch_GameOver1_1_Py + 1 * (m_GameTime - 881) / 2) + rnd.Next(10) - rnd.Next(10)),
                                                                                                                                             New Size(160 - 2 * (m_GameTime - 881),
                                                                                                                                                      80 - 1 * (m_GameTime - 881))),
                                                                                                                             New Rectangle(New Point(80,
                                                                                                                                                     0 + (0) * ch_GameOver1_1_Acn),
                                                                                                                                           New Size(160,
                                                                                                                                                    80)),
                                                                                                                             GraphicsUnit.Pixel)
            End If
        End If
    End Sub
#End Region

#Region "Draw_ThankYou1_1_1"
    ''' <summary>
    ''' Plays the closing thank-you animation while m_Back_No is 4. It uses the same 240x80 layout
    ''' as the game-over one, with the icon from source x 0 to 80 and the text from 80 to 240. Here
    ''' the group is fixed at the centre of B270 x B480, with no bounce or shake. The icon grows
    ''' from 3210, spins from 3230 to 3410 and shrinks from 3411 to 3430, and the text piece grows,
    ''' holds and shrinks on nearly the same frames.
    ''' </summary>
    Public Sub Draw_ThankYou1_1_1(ByVal CanvasWork As Bitmap)

        If m_Back_No = 4 Then

            ' Grows 4 px a frame about the icon centre, to 76 px at 3229. The hold phase starts
            ' at 3230.
            If m_GameTime >= 3210 And m_GameTime <= 3229 Then DrawImageOnCanvas(CanvasWork, PicThankYou1_1.Image, New Rectangle(New Point(CInt((((B270 - 240) / 2) + 40) - (2) * (m_GameTime - 3210)),
                                                                                                                                                  CInt((((B480 - 80) / 2) + 40) - (2) * (m_GameTime - 3210))),
                                                                                                                                        New Size(4 * (m_GameTime - 3210),
                                                                                                                                                 4 * (m_GameTime - 3210))),
                                                                                                          New Rectangle(New Point(0,
                                                                                                                                  0),
                                                                                                                        New Size(80,
                                                                                                                                 80)),
                                                                                                          GraphicsUnit.Pixel)
            If m_GameTime >= 3230 And m_GameTime <= 3410 Then

                Dim matrix_Sto As New Drawing2D.Matrix()

                ' As above, the PI factors cancel, giving 4 degrees per frame about the centre of
                ' the 80 px icon, counted from 3230.
                matrix_Sto.RotateAt(CInt((4) * (m_GameTime - 3230) * PI / 180 * 180 / PI), New Point(CInt(((B270 - 240) / 2) + 40), CInt(((B480 - 80) / 2) + 40)))

                With Graphics.FromImage(CanvasWork)

                    ' The rotation lives only on this Graphics, which is disposed at the end of
                    ' the block, so the text calls below are drawn unrotated.
                    .Transform = matrix_Sto
                    .DrawImage(PicThankYou1_1.Image, New Rectangle(New Point(CInt((B270 - 240) / 2),
                                                                             CInt((B480 - 80) / 2)),
                                                                   New Size(80,
                                                                            80)),
                                                    (New Rectangle(New Point(0,
                                                                             0),
                                                                   New Size(80,
                                                                            80))),
                                                                   GraphicsUnit.Pixel)

                    .Dispose()
                End With

            End If

            ' Shrink: the icon loses 4 px a frame about its centre, leaving 4x4 at 3430 (80 -
            ' 4*19).
            If m_GameTime >= 3411 And m_GameTime <= 3430 Then DrawImageOnCanvas(CanvasWork, PicThankYou1_1.Image, New Rectangle(New Point(CInt(((B270 - 240) / 2) + (2) * (m_GameTime - 3411)),
                                                                                                                                                  CInt(((B480 - 80) / 2) + (2) * (m_GameTime - 3411))),
                                                                                                                                        New Size(80 - 4 * (m_GameTime - 3411),
                                                                                                                                                 80 - 4 * (m_GameTime - 3411))),
                                                                                                          New Rectangle(New Point(0,
                                                                                                                                  0),
                                                                                                                        New Size(80,
                                                                                                                                 80)),
                                                                                                         GraphicsUnit.Pixel)

            ' The text grows about its centre (base+160, base_y+40) by 8 px wide and 4 px high per
            ' frame. At 3230 the step count is 20, giving 160x80 at base+80, the same rectangle
            ' the hold call draws on that frame.
            If m_GameTime >= 3210 And m_GameTime <= 3230 Then DrawImageOnCanvas(CanvasWork, PicThankYou1_1.Image, New Rectangle(New Point(CInt((((B270 - 240) / 2) + 80 + 80) - (4) * (m_GameTime - 3210)),
                                                                                                                                                  CInt((((B480 - 80) / 2) + 40) - (2) * (m_GameTime - 3210))),
                                                                                                                                        New Size(8 * (m_GameTime - 3210),
                                                                                                                                                 4 * (m_GameTime - 3210))),
                                                                                                          New Rectangle(New Point(80,
                                                                                                                                  0),
                                                                                                                        New Size(160,
                                                                                                                                 80)),
                                                                                                          GraphicsUnit.Pixel)
            ' Hold: the text piece sits at full size directly right of the spinning icon.
            If m_GameTime >= 3230 And m_GameTime <= 3410 Then DrawImageOnCanvas(CanvasWork, PicThankYou1_1.Image, New Rectangle(New Point(CInt(((B270 - 240) / 2) + 80),
                                                                                                                                                  CInt(((B480 - 80) / 2))),
                                                                                                                                        New Size(160,
                                                                                                                                                 80)),
                                                                                                          New Rectangle(New Point(80,
                                                                                                                                  0),
                                                                                                                        New Size(160,
                                                                                                                                 80)),
                                                                                                          GraphicsUnit.Pixel)
            ' The text shrinks toward the same centre, reaching 8x4 at 3430.
            If m_GameTime >= 3411 And m_GameTime <= 3430 Then DrawImageOnCanvas(CanvasWork, PicThankYou1_1.Image, New Rectangle(New Point(CInt(((B270 - 240) / 2) + 80 + 4 * (m_GameTime - 3411)),
                                                                                                                                                  CInt(((B480 - 80) / 2) + 2 * (m_GameTime - 3411))),
                                                                                                                                        New Size(160 - 8 * (m_GameTime - 3411),
                                                                                                                                                 80 - 4 * (m_GameTime - 3411))),
                                                                                                          New Rectangle(New Point(80,
                                                                                                                                  0),
                                                                                                                        New Size(160,
                                                                                                                                 80)),
                                                                                                          GraphicsUnit.Pixel)

        End If

    End Sub

    ''' <summary>
    ''' Opens a Graphics on the canvas for a single DrawImage and disposes it, so no transform or
    ''' other state carries over between calls. The src rectangle is read in the given unit and
    ''' scaled to fill dest, which is how the grow and shrink phases resize the image.
    ''' </summary>
    Private Sub DrawImageOnCanvas(ByVal canvas As Bitmap, ByVal img As Image, ByVal dest As Rectangle, ByVal src As Rectangle, ByVal unit As GraphicsUnit)
        Using g As Graphics = Graphics.FromImage(canvas)
            g.DrawImage(img, dest, src, unit)
        End Using
    End Sub

#End Region

End Class
