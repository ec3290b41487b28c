' Draws one frame of game graphics onto a caller-supplied Bitmap: scrolling background layers,
' stage scenery animated by m_GameTime, the player's ship with its blink and life-loss countdown,
' explosion smoke, and the player's shots with their hit sparks. Each routine opens its own
' Graphics on the bitmap and disposes it, so whatever is called later paints over what was drawn
' earlier. All input comes from shared form fields such as m_GameTime, m_Back_No and the ch_*
' arrays. Draw_Jiki1_1_1 and Draw_Jiki1_1_1_Shot1_1_1 also change that state (animation counters,
' life count, shot flags), so calling either twice in one frame advances it twice.
Option Strict Off
Option Explicit On

Imports System
Imports Microsoft.Win32
Imports System.Drawing.Drawing2D

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "メイン画面描画　関数"

    ''' <summary>
    ''' Runs only on background 1 and follows a fixed timeline. From 201 to 250 it draws the whole
    ''' 114x68 image centred in B270. From 251 to 300 it draws the 57-pixel left and right halves
    ''' and moves them apart one pixel per tick. From 301 to 450 it holds them 50 pixels out. From
    ''' 451 to 700 both halves fall 4 pixels per tick. Example: at time 276 the left half is 25
    ''' pixels left of centre, and the right half starts 57 + 25 pixels right of it.
    ''' </summary>
    Public Sub Draw_Back0_0_0_Tuuro_Hatch_St1(ByVal CanvasWork As Bitmap)
        ' Nothing is drawn before tick 201 or after tick 700, because every stage below checks its
        ' own time window.
        If m_GameTime >= 201 Then
            If m_Back_Object_Level >= 0 Then
                If m_Back_No = 1 Then
                    If m_GameTime >= 201 And m_GameTime <= 250 Then
                        With Graphics.FromImage(CanvasWork)
                            ' The Y origin B480 - 300 + 80 + 114 works out to B480 - 106. The
                            ' halves below use the same base, so they start exactly where the
                            ' whole image was. CInt on the "/" result rounds the Double to an
                            ' Integer.
                            .DrawImage(PicBack2_0_0_Arm1_2.Image, CInt((B270 - 114) / 2), B480 - 300 + 80 + 114, 114, 68)
                            .Dispose()
                        End With
                    End If
                    If m_GameTime >= 251 And m_GameTime <= 300 Then
                        With Graphics.FromImage(CanvasWork)
                            ' Source rectangles (0,0) and (57,0), each 57x68, split the image into
                            ' halves. The destination X moves by m_GameTime - 251, which is 0 at
                            ' tick 251 and 49 at tick 300. That makes the fixed 50 of the next
                            ' stage continuous with it.
                            .DrawImage(PicBack2_0_0_Arm1_2.Image, New Rectangle(New Point(CInt((B270 - 114) / 2 - (m_GameTime - 251)), B480 - 300 + 80 + 114), New Size(57, 68)), New Rectangle(New Point(0, 0), New Size(57, 68)), GraphicsUnit.Pixel)
                            .DrawImage(PicBack2_0_0_Arm1_2.Image, New Rectangle(New Point(CInt((B270 - 114) / 2 + 57 + (m_GameTime - 251)), B480 - 300 + 80 + 114), New Size(57, 68)), New Rectangle(New Point(57, 0), New Size(57, 68)), GraphicsUnit.Pixel)
                            .Dispose()
                        End With
                    End If
                    If m_GameTime >= 301 And m_GameTime <= 450 Then
                        With Graphics.FromImage(CanvasWork)
                            .DrawImage(PicBack2_0_0_Arm1_2.Image, New Rectangle(New Point(CInt((B270 - 114) / 2 - 50), B480 - 300 + 80 + 114), New Size(57, 68)), New Rectangle(New Point(0, 0), New Size(57, 68)), GraphicsUnit.Pixel)
                            .DrawImage(PicBack2_0_0_Arm1_2.Image, New Rectangle(New Point(CInt((B270 - 114) / 2 + 57 + 50), B480 - 300 + 80 + 114), New Size(57, 68)), New Rectangle(New Point(57, 0), New Size(57, 68)), GraphicsUnit.Pixel)
                            .Dispose()
                        End With
                    End If
                    If m_GameTime >= 451 And m_GameTime <= 700 Then
                        With Graphics.FromImage(CanvasWork)
                            ' 4 * (m_GameTime - 451) is 0 at tick 451 and 996 at tick 700, which
                            ' takes the halves far below the canvas.
                            .DrawImage(PicBack2_0_0_Arm1_2.Image, New Rectangle(New Point(CInt((B270 - 114) / 2 - 50), B480 - 300 + 80 + 114 + 4 * (m_GameTime - 451)), New Size(57, 68)), New Rectangle(New Point(0, 0), New Size(57, 68)), GraphicsUnit.Pixel)
                            .DrawImage(PicBack2_0_0_Arm1_2.Image, New Rectangle(New Point(CInt((B270 - 114) / 2 + 57 + 50), B480 - 300 + 80 + 114 + 4 * (m_GameTime - 451)), New Size(57, 68)), New Rectangle(New Point(57, 0), New Size(57, 68)), GraphicsUnit.Pixel)
                            .Dispose()
                        End With
                    End If
                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' Builds the background for the current m_Back_No. The base layer is drawn first, then each
    ''' background's own overlays and the enemy turret in a fixed order that decides what covers
    ''' what. Backgrounds other than 1 to 4 draw nothing here.
    ''' </summary>
    Public Sub Draw_Back0_0_0(ByVal CanvasWork As Bitmap)

        If m_GameTime >= 201 Then


            If m_Back_Object_Level >= 0 Then


                If m_Back_No = 1 Or m_Back_No = 2 Or m_Back_No = 3 Or m_Back_No = 4 Then
                    With Graphics.FromImage(CanvasWork)
                        ' Each layer is drawn twice, one screen height apart (Py - B480 and Py).
                        ' As the offset scrolls, the upper copy fills the strip the lower copy
                        ' leaves uncovered.
                        .DrawImage(PicBack0_0_0.Image, ch_Back0_0_0_Px, ch_Back0_0_0_Py - B480, B270, B480)
                        .DrawImage(PicBack0_0_0.Image, ch_Back0_0_0_Px, ch_Back0_0_0_Py, B270, B480)

                        .Dispose()
                    End With
                End If

                ' Backgrounds 1 and 4 share the PicBack1_0_0 overlay, which scrolls by the
                ' ch_Back2 offsets rather than the base layer's offsets.
                If m_Back_No = 1 Or m_Back_No = 4 Then
                    With Graphics.FromImage(CanvasWork)
                        .DrawImage(PicBack1_0_0.Image, ch_Back2_0_0_Px, ch_Back2_0_0_Py - B480, B270, B480)
                        .DrawImage(PicBack1_0_0.Image, ch_Back2_0_0_Px, ch_Back2_0_0_Py, B270, B480)

                        ' On background 1 the turret is drawn above the overlay, and
                        ' Draw_Back0_0_0_Tuuro_St1 is called after it so that scenery paints over
                        ' the turret.
                        If m_Back_No = 1 Then Draw_Teki1_1_1_Hou1_1_1(CanvasWork)

                        Draw_Back0_0_0_Tuuro_St1(CanvasWork)

                        .Dispose()
                    End With
                End If

                If m_Back_No = 2 Then
                    With Graphics.FromImage(CanvasWork)

                        ' Background 2 scrolls PicBack2_0_0 with the ch_Back1 offsets and draws
                        ' the turret before the PicBack3_0_0 strips, so those strips can hide it.
                        .DrawImage(PicBack2_0_0.Image, ch_Back1_0_0_Px, ch_Back1_0_0_Py - B480, B270, B480)
                        .DrawImage(PicBack2_0_0.Image, ch_Back1_0_0_Px, ch_Back1_0_0_Py, B270, B480)
                        Draw_Teki1_1_1_Hou1_1_1(CanvasWork)
                        ' The strips are 300 pixels tall but spaced B480 apart over four
                        ' positions, from Py - 2*B480 to Py + B480. The lower layers and turret
                        ' show through the gaps between them.
                        .DrawImage(PicBack3_0_0.Image, ch_Back2_0_0_Px, ch_Back2_0_0_Py - 2 * B480, B270, 300)
                        .DrawImage(PicBack3_0_0.Image, ch_Back2_0_0_Px, ch_Back2_0_0_Py - B480, B270, 300)
                        .DrawImage(PicBack3_0_0.Image, ch_Back2_0_0_Px, ch_Back2_0_0_Py, B270, 300)
                        .DrawImage(PicBack3_0_0.Image, ch_Back2_0_0_Px, ch_Back2_0_0_Py + B480, B270, 300)

                        .Dispose()
                    End With
                End If

                If m_Back_No = 3 Then
                    With Graphics.FromImage(CanvasWork)

                        ' Background 3 stacks PicBack4_0_0 (ch_Back1 offsets) under PicBack1_0_0
                        ' (ch_Back2 offsets). Unlike background 2, it draws the turret last so
                        ' nothing here covers it.
                        .DrawImage(PicBack4_0_0.Image, ch_Back1_0_0_Px, ch_Back1_0_0_Py - B480, B270, B480)
                        .DrawImage(PicBack4_0_0.Image, ch_Back1_0_0_Px, ch_Back1_0_0_Py, B270, B480)
                        .DrawImage(PicBack1_0_0.Image, ch_Back2_0_0_Px, ch_Back2_0_0_Py - B480, B270, B480)
                        .DrawImage(PicBack1_0_0.Image, ch_Back2_0_0_Px, ch_Back2_0_0_Py, B270, B480)
                        Draw_Teki1_1_1_Hou1_1_1(CanvasWork)
                        .Dispose()
                    End With
                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' Draws ship type 1 and its exhaust, then runs the life-loss countdown and the smoke particles
    ''' whatever m_Jiki_No is. m_Jiki1_1_Tenmetu1_1 = 1 draws only the exhaust, which hides the ship
    ''' during a blink. A value of 0 draws exhaust and ship.
    ''' </summary>
    Public Sub Draw_Jiki1_1_1(ByVal CanvasWork As Bitmap)
        If m_Jiki_No = 1 Then
            If m_Jiki1_1_Tenmetu1_1 = 1 Then


                ' The frame counter cycles every 18 calls. For Acnt 1 to 9, Acn climbs from 0 to
                ' 9. For Acnt 10 to 18 it drops back to 0. At 18 the next line also resets both
                ' counters, so the cycle restarts at 0.
                ch_Jiki1_1_Acnt += 1
                If ch_Jiki1_1_Acnt >= 1 And ch_Jiki1_1_Acnt <= 9 Then ch_Jiki1_1_Acn += 1
                If ch_Jiki1_1_Acnt >= 10 And ch_Jiki1_1_Acnt <= 18 Then ch_Jiki1_1_Acn -= 1
                If ch_Jiki1_1_Acnt >= 18 Then ch_Jiki1_1_Acn = 0 : ch_Jiki1_1_Acnt = 0

                ' With D2_1D = 1 the exhaust uses each half's own stretch values. The left strip
                ' grows leftward by Sx1_1, and each strip is shifted up by half its extra height
                ' so it stays vertically centred.
                If D2_1D = 1 Then
                    With Graphics.FromImage(CanvasWork)
                        ' The 8-pixel source strip at (0,8) is stretched to 8 + 16 * BkfCnt1_1
                        ' pixels tall; for example, BkfCnt1_1 = 2 gives 40. Fractional terms such
                        ' as 4.5 and Sy / 2 are Doubles that Option Strict Off lets convert to
                        ' Integer implicitly.
                        .DrawImage(PicMyshot1yg.Image, New Rectangle(New Point(ch_Jiki1_1_Px - ch_Jiki1_1_Sx1_1 + 4.5 + 1 + 3, ch_Jiki1_1_Py - ch_Jiki1_1_Sy1_1 / 2 + 48), New Size(16 + ch_Jiki1_1_Sx1_1, 8 + ch_Jiki1_1_Sy1_1 + 16 * ch_Jiki1_1_BkfCnt1_1)), New Rectangle(New Point(0, 8), New Size(16, 8)), GraphicsUnit.Pixel)
                        .DrawImage(PicMyshot1yg.Image, New Rectangle(New Point(ch_Jiki1_1_Px + 25 + 4.5 + 1 - 4, ch_Jiki1_1_Py - ch_Jiki1_1_Sy1_2 / 2 + 48), New Size(16 + ch_Jiki1_1_Sx1_2, 8 + ch_Jiki1_1_Sy1_2 + 16 * ch_Jiki1_1_BkfCnt1_1)), New Rectangle(New Point(0, 8), New Size(16, 8)), GraphicsUnit.Pixel)
                        .Dispose()
                    End With
                Else
                    With Graphics.FromImage(CanvasWork)
                        ' Without the stretch mode the two exhaust strips sit at fixed offsets of
                        ' Px + 6 and Px + 29.
                        .DrawImage(PicMyshot1yg.Image, New Rectangle(New Point(ch_Jiki1_1_Px + 17 - 11, ch_Jiki1_1_Py + 48), New Size(16, 8 + 16 * ch_Jiki1_1_BkfCnt1_1)), New Rectangle(New Point(0, 8), New Size(16, 8)), GraphicsUnit.Pixel)
                        .DrawImage(PicMyshot1yg.Image, New Rectangle(New Point(ch_Jiki1_1_Px + 17 + 11 + 1, ch_Jiki1_1_Py + 48), New Size(16, 8 + 16 * ch_Jiki1_1_BkfCnt1_1)), New Rectangle(New Point(0, 8), New Size(16, 8)), GraphicsUnit.Pixel)
                        .Dispose()
                    End With

                End If

            End If

            If m_Jiki1_1_Tenmetu1_1 = 0 Then
                ' A visible frame resets the animation frame, so the ship is drawn from frame
                ' column 0 here.
                ch_Jiki1_1_Acn = 0
                If D2_1D = 1 Then
                    With Graphics.FromImage(CanvasWork)
                        .DrawImage(PicMyshot1yg.Image, New Rectangle(New Point(ch_Jiki1_1_Px - ch_Jiki1_1_Sx1_1 + 4.5 + 1 + 3, ch_Jiki1_1_Py - ch_Jiki1_1_Sy1_1 / 2 + 48), New Size(16 + ch_Jiki1_1_Sx1_1, 8 + ch_Jiki1_1_Sy1_1 + 16 * ch_Jiki1_1_BkfCnt1_1)), New Rectangle(New Point(0, 8), New Size(16, 8)), GraphicsUnit.Pixel)
                        .DrawImage(PicMyshot1yg.Image, New Rectangle(New Point(ch_Jiki1_1_Px + 25 + 4.5 + 1 - 4, ch_Jiki1_1_Py - ch_Jiki1_1_Sy1_2 / 2 + 48), New Size(16 + ch_Jiki1_1_Sx1_2, 8 + ch_Jiki1_1_Sy1_2 + 16 * ch_Jiki1_1_BkfCnt1_1)), New Rectangle(New Point(0, 8), New Size(16, 8)), GraphicsUnit.Pixel)
                        ' In stretch mode the 60-pixel ship is drawn as two 30-pixel halves. The
                        ' left half widens to the left by Sx1_1 and the right half widens to the
                        ' right by Sx1_2. Each half grows by its own Sy and stays centred on the
                        ' same vertical line.
                        .DrawImage(PicJiki1_1.Image, New Rectangle(New Point(ch_Jiki1_1_Px - 5 - ch_Jiki1_1_Sx1_1, ch_Jiki1_1_Py - ch_Jiki1_1_Sy1_1 / 2 - 5), New Size(30 + ch_Jiki1_1_Sx1_1, 60 + ch_Jiki1_1_Sy1_1)), New Rectangle(New Point(30 * ch_Jiki1_1_Acn, 0), New Size(30, 60)), GraphicsUnit.Pixel)
                        .DrawImage(PicJiki1_1.Image, New Rectangle(New Point(ch_Jiki1_1_Px - 5 + 30, ch_Jiki1_1_Py - ch_Jiki1_1_Sy1_2 / 2 - 5), New Size(30 + ch_Jiki1_1_Sx1_2, 60 + ch_Jiki1_1_Sy1_2)), New Rectangle(New Point(30 + 30 * ch_Jiki1_1_Acn, 0), New Size(30, 60)), GraphicsUnit.Pixel)
                        .Dispose()
                    End With
                Else
                    With Graphics.FromImage(CanvasWork)
                        .DrawImage(PicMyshot1yg.Image, New Rectangle(New Point(ch_Jiki1_1_Px + 17 - 11, ch_Jiki1_1_Py + 48), New Size(16, 8 + 16 * ch_Jiki1_1_BkfCnt1_1)), New Rectangle(New Point(0, 8), New Size(16, 8)), GraphicsUnit.Pixel)
                        .DrawImage(PicMyshot1yg.Image, New Rectangle(New Point(ch_Jiki1_1_Px + 17 + 11 + 1, ch_Jiki1_1_Py + 48), New Size(16, 8 + 16 * ch_Jiki1_1_BkfCnt1_1)), New Rectangle(New Point(0, 8), New Size(16, 8)), GraphicsUnit.Pixel)
                        ' The unstretched ship is one 60x60 cell, drawn 5 pixels up and left of
                        ' (Px, Py).
                        .DrawImage(PicJiki1_1.Image, New Rectangle(New Point(ch_Jiki1_1_Px - 5, ch_Jiki1_1_Py - 5), New Size(60, 60)), New Rectangle(New Point(60 * ch_Jiki1_1_Acn, 0), New Size(60, 60)), GraphicsUnit.Pixel)
                        .Dispose()
                    End With
                End If
            End If


        End If
        ' The countdown runs only when invincibility mode is 0. A nonzero BonBon starts a counter
        ' that counts 1 to 101. At 101 the last line resets both fields.
        If m_Muteki_Mode = 0 Then
            If ch_Jiki1_1_BonBon > 0 Then
                If ch_Jiki1_1_BonBon_Cnt >= 0 And ch_Jiki1_1_BonBon_Cnt <= 101 Then ch_Jiki1_1_BonBon_Cnt += 1
                ' The life is deducted once per countdown, on tick 21, because the counter passes
                ' 21 only once. Game over is set only when that decrement lands exactly on zero.
                ' Game over also clears the countdown, marks the ship with Active = 2 and restarts
                ' the game-over counter.
                If ch_Jiki1_1_BonBon_Cnt = 21 Then
                    m_Jiki_Suu -= 1
                    If m_Jiki_Suu = 0 Then
                        ch_Jiki1_1_BonBon_Cnt = 0
                        ch_Jiki1_1_BonBon = 0
                        ch_Jiki1_1_Active = 2
                        ch_GameOver_Scnt = 0
                    End If
                End If
                If ch_Jiki1_1_BonBon_Cnt >= 101 Then ch_Jiki1_1_BonBon_Cnt = 0 : ch_Jiki1_1_BonBon = 0
            End If

        End If

        DrawJiki1_1_Bakuhatuen1_1_0(CanvasWork)

    End Sub

    ''' <summary>
    ''' Draws the active smoke particles for slots 0 to 64. A slot is drawn only when it is active,
    ''' its bonbon flag is 0 and m_Back_No is at least 1.
    ''' </summary>
    Public Sub DrawJiki1_1_Bakuhatuen1_1_0(ByVal CanvasWork As Bitmap)
        Dim i As Integer

        For i = 0 To 64
            If ch_Jiki1_1_Bakuhatuen1_1_0_active(i) = 1 Then
                If ch_Jiki1_1_Bakuhatuen1_1_0_bonbon(i) = 0 Then
                    If m_Back_No >= 1 Then
                        ' The slot number alone sets the puff size: 0–15 give 20 px, 16–31 give
                        ' 40, 32–47 give 60 and 48–64 give 80. Each puff is centred on (x, y) by
                        ' subtracting half its size and is cut from an 80x80 source cell at x =
                        ' 80, 160, 240 or 400. Example: slot 20 at (100, 200) draws 40x40 at (80,
                        ' 180).
                        If i >= 0 And i <= 15 Then
                            With Graphics.FromImage(CanvasWork)
                                .DrawImage(PicZbak5bb.Image, New Rectangle(New Point(ch_Jiki1_1_Bakuhatuen1_1_0_x(i) - 10, ch_Jiki1_1_Bakuhatuen1_1_0_y(i) - 10), New Size(20, 20)), New Rectangle(New Point(80, 0), New Size(80, 80)), GraphicsUnit.Pixel)
                                .Dispose()
                            End With
                        End If
                        If i >= 16 And i <= 31 Then
                            With Graphics.FromImage(CanvasWork)
                                .DrawImage(PicZbak5bb.Image, New Rectangle(New Point(ch_Jiki1_1_Bakuhatuen1_1_0_x(i) - 20, ch_Jiki1_1_Bakuhatuen1_1_0_y(i) - 20), New Size(40, 40)), New Rectangle(New Point(160, 0), New Size(80, 80)), GraphicsUnit.Pixel)
                                .Dispose()
                            End With
                        End If
                        If i >= 32 And i <= 47 Then
                            With Graphics.FromImage(CanvasWork)
                                .DrawImage(PicZbak5bb.Image, New Rectangle(New Point(ch_Jiki1_1_Bakuhatuen1_1_0_x(i) - 30, ch_Jiki1_1_Bakuhatuen1_1_0_y(i) - 30), New Size(60, 60)), New Rectangle(New Point(240, 0), New Size(80, 80)), GraphicsUnit.Pixel)
                                .Dispose()
                            End With
                        End If
                        If i >= 48 And i <= 64 Then
                            With Graphics.FromImage(CanvasWork)
                                .DrawImage(PicZbak5bb.Image, New Rectangle(New Point(ch_Jiki1_1_Bakuhatuen1_1_0_x(i) - 40, ch_Jiki1_1_Bakuhatuen1_1_0_y(i) - 40), New Size(80, 80)), New Rectangle(New Point(400, 0), New Size(80, 80)), GraphicsUnit.Pixel)
                                .Dispose()
                            End With
                        End If

                        If i >= 65 And i <= ch_Jiki1_1_Shot1_7_MAX Then
                            With Graphics.FromImage(CanvasWork)
                                .DrawImage(PicZbak5bb.Image, New Rectangle(New Point(ch_Jiki1_1_Bakuhatuen1_1_0_x(i) - 10, ch_Jiki1_1_Bakuhatuen1_1_0_y(i) - 10), New Size(20, 20)), New Rectangle(New Point(80, 0), New Size(80, 80)), GraphicsUnit.Pixel)
                            End With
                        End If
                        If i >= 80 And i <= 96 Then
                            With Graphics.FromImage(CanvasWork)
                                .DrawImage(PicZbak5bb.Image, New Rectangle(New Point(ch_Jiki1_1_Bakuhatuen1_1_0_x(i) - 20, ch_Jiki1_1_Bakuhatuen1_1_0_y(i) - 20), New Size(40, 40)), New Rectangle(New Point(160, 0), New Size(80, 80)), GraphicsUnit.Pixel)
                            End With
                        End If
                        If i >= 98 And i <= 109 Then
                            With Graphics.FromImage(CanvasWork)
                                .DrawImage(PicZbak5bb.Image, New Rectangle(New Point(ch_Jiki1_1_Bakuhatuen1_1_0_x(i) - 30, ch_Jiki1_1_Bakuhatuen1_1_0_y(i) - 30), New Size(60, 60)), New Rectangle(New Point(240, 0), New Size(80, 80)), GraphicsUnit.Pixel)
                            End With
                        End If
                        If i >= 110 And i <= 128 Then
                            With Graphics.FromImage(CanvasWork)
                                .DrawImage(PicZbak5bb.Image, New Rectangle(New Point(ch_Jiki1_1_Bakuhatuen1_1_0_x(i) - 40, ch_Jiki1_1_Bakuhatuen1_1_0_y(i) - 40), New Size(80, 80)), New Rectangle(New Point(400, 0), New Size(80, 80)), GraphicsUnit.Pixel)
                            End With
                        End If
                    End If
                End If
            End If
        Next i
    End Sub

    ''' <summary>
    ''' Draws each active shot rotated along its direction, plus a one-time muzzle flash. It also
    ''' checks each shot against the enemies flagged for it; a hit draws sparks and deactivates the
    ''' shot. Only ship types 1 to 3 draw anything.
    ''' </summary>
    Public Sub Draw_Jiki1_1_1_Shot1_1_1(ByVal CanvasWork As Bitmap)
        Dim i As Integer
        Dim j As Integer

        For i = 0 To ch_Jiki1_1_Shot1_1_MAX

            If ch_Jiki1_1_Shot1_1_Active(i) = 1 Then


                If m_Jiki_No = 1 Or m_Jiki_No = 2 Or m_Jiki_No = 3 Then
                    Dim g As System.Drawing.Graphics
                    ' The matrix and its Graphics are created per shot, so each shot gets its own
                    ' rotation. Both are disposed at the end of the iteration.
                    Dim MyMatrix As New System.Drawing.Drawing2D.Matrix

                    ' Dr is in radians, converted here to degrees and offset by 90. A Dr of -π/2
                    ' therefore gives 0°, which draws the sprite unrotated. The pivot (Px + 15, Py
                    ' + 50) is near the centre of the 60x60 sprite drawn at Px - 15.
                    MyMatrix.RotateAt(CSng(90 + ch_Jiki1_1_Shot1_1_Dr(i) * 180 / Math.PI), New Point(ch_Jiki1_1_Shot1_1_Px(i) - 15 + 30, ch_Jiki1_1_Shot1_1_Py(i) + 50)) '回転の中心座標を指定
                    g = System.Drawing.Graphics.FromImage(CanvasWork)
                    g.Transform = MyMatrix

                    ' Shot kinds 1, 3, 4 and 5 use the PicSflh images, picked by slot band. Kind 1
                    ' draws slots 0–29, kinds 3 and 4 add 30–49, and kind 5 adds 50 up to
                    ' ch_Jiki1_1_Shot1_1_MAX.
                    If ch_Jiki1_1_Shot1_1_No = 1 Or ch_Jiki1_1_Shot1_1_No = 3 Or ch_Jiki1_1_Shot1_1_No = 4 Or ch_Jiki1_1_Shot1_1_No = 5 Then


                        If i >= 0 And i <= 9 Then g.DrawImage(PicSflh1_0.Image, ch_Jiki1_1_Shot1_1_Px(i) - 15, ch_Jiki1_1_Shot1_1_Py(i), 60, 60)
                        If i >= 10 And i <= 19 Then g.DrawImage(PicSflh1_1.Image, ch_Jiki1_1_Shot1_1_Px(i) - 15, ch_Jiki1_1_Shot1_1_Py(i), 60, 60)
                        If i >= 20 And i <= 29 Then g.DrawImage(PicSflh1_2.Image, ch_Jiki1_1_Shot1_1_Px(i) - 15, ch_Jiki1_1_Shot1_1_Py(i), 60, 60)

                        If ch_Jiki1_1_Shot1_1_No = 3 Or ch_Jiki1_1_Shot1_1_No = 4 Or ch_Jiki1_1_Shot1_1_No = 5 Then
                            If i >= 30 And i <= 39 Then g.DrawImage(PicSflh1_1.Image, ch_Jiki1_1_Shot1_1_Px(i) - 15, ch_Jiki1_1_Shot1_1_Py(i), 60, 60)
                            If i >= 40 And i <= 49 Then g.DrawImage(PicSflh1_2.Image, ch_Jiki1_1_Shot1_1_Px(i) - 15, ch_Jiki1_1_Shot1_1_Py(i), 60, 60)
                        End If
                        If ch_Jiki1_1_Shot1_1_No = 5 Then
                            If i >= 50 And i <= 59 Then g.DrawImage(PicSflh1_1.Image, ch_Jiki1_1_Shot1_1_Px(i) - 15, ch_Jiki1_1_Shot1_1_Py(i), 60, 60)
                            If i >= 60 And i <= ch_Jiki1_1_Shot1_1_MAX Then g.DrawImage(PicSflh1_2.Image, ch_Jiki1_1_Shot1_1_Px(i) - 15, ch_Jiki1_1_Shot1_1_Py(i), 60, 60)
                        End If

                        ' Stf is a one-shot flag: the flash is drawn once at the ship's position
                        ' and then cleared. It uses a separate Graphics without the rotation, so
                        ' the flash stays upright.
                        If ch_Jiki1_1_Shot1_1_Stf(i) = 1 Then
                            With Graphics.FromImage(CanvasWork)
                                .DrawImage(PicFlhst1.Image, ch_Jiki1_1_Px - 10, ch_Jiki1_1_Py - 28, 70, 36)
                                .Dispose()
                            End With
                            ch_Jiki1_1_Shot1_1_Stf(i) = 0
                        End If

                        ' Each enemy j with Stb(i, j) = 1 is tested only if it is at or below y =
                        ' -120 and not exploding. The shot's 30x30 box at (Px, Py) is checked for
                        ' overlap with the enemy's 30x60 box. Example: shot Px = 100 against enemy
                        ' Px = 120 overlaps horizontally, because 130 >= 120 and 100 <= 150.
                        For j = 0 To ch_Teki1_1_MAX

                            If ch_Jiki1_1_Shot1_1_Stb(i, j) = 1 Then
                                If ch_Teki1_1_Py(j) >= -120 And ch_Teki1_1_BonBon(j) = 0 Then
                                    If ch_Jiki1_1_Shot1_1_Px(i) + 30 >= ch_Teki1_1_Px(j) And ch_Jiki1_1_Shot1_1_Px(i) <= ch_Teki1_1_Px(j) + 30 Then
                                        If ch_Jiki1_1_Shot1_1_Py(i) + 30 >= ch_Teki1_1_Py(j) And ch_Jiki1_1_Shot1_1_Py(i) <= ch_Teki1_1_Py(j) + 60 Then
                                            ' The four sparks are drawn with the rotated Graphics
                                            ' at the enemy's Y rather than the shot's. They sit in
                                            ' pairs 12 and 24 pixels either side of the shot's X.
                                            g.DrawImage(PicMyshot1yg.Image, ch_Jiki1_1_Shot1_1_Px(i) - 24, ch_Teki1_1_Py(j) + 30, 30, 38)
                                            g.DrawImage(PicMyshot1yg.Image, ch_Jiki1_1_Shot1_1_Px(i) + 24, ch_Teki1_1_Py(j) + 30, 30, 38)
                                            g.DrawImage(PicMyshot1yg.Image, ch_Jiki1_1_Shot1_1_Px(i) - 12, ch_Teki1_1_Py(j) + 20, 30, 38)
                                            g.DrawImage(PicMyshot1yg.Image, ch_Jiki1_1_Shot1_1_Px(i) + 12, ch_Teki1_1_Py(j) + 20, 30, 38)
                                            ' Clearing Active does not leave the j loop, so other
                                            ' enemies flagged for this shot are still tested and
                                            ' can draw sparks in the same call.
                                            ch_Jiki1_1_Shot1_1_Active(i) = 0
                                            ch_Jiki1_1_Shot1_1_Stb(i, j) = 0

                                        End If
                                    End If
                                End If

                            End If

                        Next j
                    End If

                    ' Kind 2 draws only slots 0 to 29. Active shots in higher slots draw nothing
                    ' but still go through the hit test.
                    If ch_Jiki1_1_Shot1_1_No = 2 Then

                        ' The 120-wide first band is placed at Px - 45, so its centre (Px + 15)
                        ' matches the centre of the 60-wide sprites drawn at Px - 15.
                        If i >= 0 And i <= 9 Then g.DrawImage(PicFlw1_0.Image, ch_Jiki1_1_Shot1_1_Px(i) - 45, ch_Jiki1_1_Shot1_1_Py(i), 120, 60)
                        If i >= 10 And i <= 19 Then g.DrawImage(PicFlw1_1.Image, ch_Jiki1_1_Shot1_1_Px(i) - 15, ch_Jiki1_1_Shot1_1_Py(i), 60, 60)
                        If i >= 20 And i <= 29 Then g.DrawImage(PicFlw1_2.Image, ch_Jiki1_1_Shot1_1_Px(i) - 15, ch_Jiki1_1_Shot1_1_Py(i), 60, 60)


                        ' Same one-time flash as the other kinds, using the PicFlwst1 image.
                        If ch_Jiki1_1_Shot1_1_Stf(i) = 1 Then
                            With Graphics.FromImage(CanvasWork)
                                .DrawImage(PicFlwst1.Image, ch_Jiki1_1_Px - 10, ch_Jiki1_1_Py - 28, 70, 36)
                                .Dispose()
                            End With
                            ch_Jiki1_1_Shot1_1_Stf(i) = 0
                        End If

                        ' Same hit test and spark pattern as the other shot kinds, repeated for
                        ' kind 2.
                        For j = 0 To ch_Teki1_1_MAX

                            If ch_Jiki1_1_Shot1_1_Stb(i, j) = 1 Then
                                If ch_Teki1_1_Py(j) >= -120 And ch_Teki1_1_BonBon(j) = 0 Then
                                    If ch_Jiki1_1_Shot1_1_Px(i) + 30 >= ch_Teki1_1_Px(j) And ch_Jiki1_1_Shot1_1_Px(i) <= ch_Teki1_1_Px(j) + 30 Then
                                        If ch_Jiki1_1_Shot1_1_Py(i) + 30 >= ch_Teki1_1_Py(j) And ch_Jiki1_1_Shot1_1_Py(i) <= ch_Teki1_1_Py(j) + 60 Then
                                            g.DrawImage(PicMyshot1yg.Image, ch_Jiki1_1_Shot1_1_Px(i) - 24, ch_Teki1_1_Py(j) + 30, 30, 38)
                                            g.DrawImage(PicMyshot1yg.Image, ch_Jiki1_1_Shot1_1_Px(i) + 24, ch_Teki1_1_Py(j) + 30, 30, 38)
                                            g.DrawImage(PicMyshot1yg.Image, ch_Jiki1_1_Shot1_1_Px(i) - 12, ch_Teki1_1_Py(j) + 20, 30, 38)
                                            g.DrawImage(PicMyshot1yg.Image, ch_Jiki1_1_Shot1_1_Px(i) + 12, ch_Teki1_1_Py(j) + 20, 30, 38)
                                            ch_Jiki1_1_Shot1_1_Active(i) = 0
                                            ch_Jiki1_1_Shot1_1_Stb(i, j) = 0

                                        End If
                                    End If
                                End If

                            End If

                        Next j
                    End If

                    ' Disposed inside the loop because a new Graphics and Matrix are created for
                    ' every active shot drawn.
                    g.Dispose()
                    MyMatrix.Dispose()
                End If

            End If

        Next i
    End Sub

#End Region

End Class
