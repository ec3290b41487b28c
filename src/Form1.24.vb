' Draws an animated results panel onto a caller-supplied bitmap during a fixed window of the game
' clock, and only when m_Back_No is 1 to 3. Six horizontal bands cut from PicKiroku0_1.Image slide
' in one after another at 20-tick intervals, shake in place, and then slide back out in reverse
' order, so the last band to arrive is the first to leave. A second pass writes yellow captions
' and value lines over the bands, each inside a window nested within its band's window. All timing
' comes from m_GameTime, so the caller must advance it and call this once per frame. The only
' field written back is m_Totalsuu.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System

Partial Public Class Form1
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' CanvasWork is drawn on in place and is not disposed here; each call renders one frame purely
    ''' from the current field values.
    ''' </summary>
    Sub Draw_Kirokuhyou1_1_1(CanvasWork As Bitmap)
        'オブジェクト描画

        If (m_Back_No >= 1 And m_Back_No <= 3) Then
            '騒ぎまくり
            If (m_GameTime >= 3381 And m_GameTime <= 3820) Then
                Dim g As Graphics = Graphics.FromImage(CanvasWork)
                ' A fresh Random is created on every call; each offset is the difference of two
                ' values from 0 to 9, giving -9 to 9 pixels with small shifts more likely than
                ' large ones, for example 7 - 3 = +4.
                Dim ran As Random = New Random()
                ' Offsets come in x/y pairs, one pair per band, from gosa1/gosa2 for the top band
                ' down to gosa11/gosa12 for the sixth; they are added after scaling, so they are
                ' in canvas pixels.
                Dim gosa1 As Integer = ran.Next(10) - ran.Next(10)
                Dim gosa2 As Integer = ran.Next(10) - ran.Next(10)
                Dim gosa3 As Integer = ran.Next(10) - ran.Next(10)
                Dim gosa4 As Integer = ran.Next(10) - ran.Next(10)
                Dim gosa5 As Integer = ran.Next(10) - ran.Next(10)
                Dim gosa6 As Integer = ran.Next(10) - ran.Next(10)
                Dim gosa7 As Integer = ran.Next(10) - ran.Next(10)
                Dim gosa8 As Integer = ran.Next(10) - ran.Next(10)
                Dim gosa9 As Integer = ran.Next(10) - ran.Next(10)
                Dim gosa10 As Integer = ran.Next(10) - ran.Next(10)
                Dim gosa11 As Integer = ran.Next(10) - ran.Next(10)
                Dim gosa12 As Integer = ran.Next(10) - ran.Next(10)

                ' Every band coordinate is written for a 520-wide layout and multiplied by 0.66;
                ' with Option Strict Off the Double results convert implicitly to the Integer
                ' members of Point and Size, so 520 becomes 343 and the band height 94 becomes 62.
                Dim bairitu As Double = 0.66

                ' Entry of the first band: t = m_GameTime - 3381 runs 0 to 19, and the destination
                ' grows 27.5*t wide from the right edge inward while the full source strip is
                ' squeezed into it; at t=10 it is drawn at x 0.66*245 = 162 with width 0.66*275 =
                ' 182.
                If (m_GameTime >= 3381 And m_GameTime <= 3400) Then
                    ' Source and destination share the same scaled y, so each band sits at its own
                    ' height in the image and only x and width are animated.
                    g.DrawImage(PicKiroku0_1.Image,
                                       New Rectangle(New Point(bairitu * (520 - 27.5 * (m_GameTime - 3381)), bairitu * (42)), New Size(bairitu * (27.5 * (m_GameTime - 3381)), bairitu * (94))),
                                       New Rectangle(New Point(0, bairitu * (42)), New Size(bairitu * (520), bairitu * (94))), GraphicsUnit.Pixel)
                End If

                ' Shake phase: destination size equals source size, so the strip is copied
                ' unscaled and only displaced by its random pair until the band's exit begins.
                If (m_GameTime >= 3401 And m_GameTime <= 3800) Then
                    g.DrawImage(PicKiroku0_1.Image,
                                       New Rectangle(New Point(0 + gosa1, bairitu * (42) + gosa2), New Size(bairitu * (520), bairitu * (94))),
                                       New Rectangle(New Point(0, bairitu * (42)), New Size(bairitu * (520), bairitu * (94))), GraphicsUnit.Pixel)
                End If

                ' Exit mirrors entry: the left edge moves right by 27.5 per tick while the width
                ' shrinks by the same amount, so the strip collapses toward the right edge.
                If (m_GameTime >= 3801 And m_GameTime <= 3820) Then
                    g.DrawImage(PicKiroku0_1.Image,
                                       New Rectangle(New Point(bairitu * (0 + 27.5 * (m_GameTime - 3801)), bairitu * (42)), New Size(bairitu * (520 - 27.5 * (m_GameTime - 3801)), bairitu * (94))),
                                       New Rectangle(New Point(0, bairitu * (42)), New Size(bairitu * (520), bairitu * (94))), GraphicsUnit.Pixel)
                End If

                ' The second band starts its entry as the first finishes it, growing from x=0
                ' rightward, the opposite direction, so bands alternate direction down the panel.
                If (m_GameTime >= 3401 And m_GameTime <= 3420) Then
                    g.DrawImage(PicKiroku0_1.Image,
                                       New Rectangle(New Point(0, bairitu * (142)), New Size(bairitu * (27.5 * (m_GameTime - 3401)), bairitu * (94))),
                                       New Rectangle(New Point(0, bairitu * (142)), New Size(bairitu * (520), bairitu * (94))), GraphicsUnit.Pixel)
                End If

                ' Each lower band's shake window starts 20 ticks later and ends 20 ticks earlier
                ' than the one above, which is what makes the bands leave in reverse order of
                ' arrival.
                If (m_GameTime >= 3421 And m_GameTime <= 3780) Then
                    g.DrawImage(PicKiroku0_1.Image,
                                       New Rectangle(New Point(0 + gosa3, bairitu * (142) + gosa4), New Size(bairitu * (520), bairitu * (94))),
                                       New Rectangle(New Point(0, bairitu * (142)), New Size(bairitu * (520), bairitu * (94))), GraphicsUnit.Pixel)
                End If

                ' The second band exits by shrinking its width with the left edge held at 0, the
                ' reverse of its entry.
                If (m_GameTime >= 3781 And m_GameTime <= 3800) Then
                    g.DrawImage(PicKiroku0_1.Image,
                                       New Rectangle(New Point(0, bairitu * (142)), New Size(bairitu * (520 - 27.5 * (m_GameTime - 3781)), bairitu * (94))),
                                       New Rectangle(New Point(0, bairitu * (142)), New Size(bairitu * (520), bairitu * (94))), GraphicsUnit.Pixel)
                End If

                ' The third band repeats the first band's right-anchored pattern at source row
                ' 241, 40 ticks later.
                If (m_GameTime >= 3421 And m_GameTime <= 3440) Then
                    g.DrawImage(PicKiroku0_1.Image,
                                       New Rectangle(New Point(bairitu * (520 - 27.5 * (m_GameTime - 3421)), bairitu * (241)), New Size(bairitu * (27.5 * (m_GameTime - 3421)), bairitu * (94))),
                                       New Rectangle(New Point(0, bairitu * (241)), New Size(bairitu * (520), bairitu * (94))), GraphicsUnit.Pixel)
                End If

                If (m_GameTime >= 3441 And m_GameTime <= 3760) Then
                    g.DrawImage(PicKiroku0_1.Image,
                                       New Rectangle(New Point(0 + gosa5, bairitu * (241) + gosa6), New Size(bairitu * (520), bairitu * (94))),
                                       New Rectangle(New Point(0, bairitu * (241)), New Size(bairitu * (520), bairitu * (94))), GraphicsUnit.Pixel)
                End If

                If (m_GameTime >= 3761 And m_GameTime <= 3780) Then
                    g.DrawImage(PicKiroku0_1.Image,
                                       New Rectangle(New Point(bairitu * (0 + 27.5 * (m_GameTime - 3761)), bairitu * (241)), New Size(bairitu * (520 - 27.5 * (m_GameTime - 3761)), bairitu * (94))),
                                       New Rectangle(New Point(0, bairitu * (241)), New Size(bairitu * (520), bairitu * (94))), GraphicsUnit.Pixel)
                End If

                ' The fourth band repeats the second band's left-anchored pattern at row 340,
                ' another 20 ticks on.
                If (m_GameTime >= 3441 And m_GameTime <= 3460) Then
                    g.DrawImage(PicKiroku0_1.Image,
                                       New Rectangle(New Point(0, bairitu * (340)), New Size(bairitu * (27.5 * (m_GameTime - 3441)), bairitu * (94))),
                                       New Rectangle(New Point(0, bairitu * (340)), New Size(bairitu * (520), bairitu * (94))), GraphicsUnit.Pixel)
                End If

                If (m_GameTime >= 3461 And m_GameTime <= 3740) Then
                    g.DrawImage(PicKiroku0_1.Image,
                                       New Rectangle(New Point(0 + gosa7, bairitu * (340) + gosa8), New Size(bairitu * (520), bairitu * (94))),
                                       New Rectangle(New Point(0, bairitu * (340)), New Size(bairitu * (520), bairitu * (94))), GraphicsUnit.Pixel)
                End If

                If (m_GameTime >= 3741 And m_GameTime <= 3760) Then
                    g.DrawImage(PicKiroku0_1.Image,
                                       New Rectangle(New Point(0, bairitu * (340)), New Size(bairitu * (520 - 27.5 * (m_GameTime - 3741)), bairitu * (94))),
                                       New Rectangle(New Point(0, bairitu * (340)), New Size(bairitu * (520), bairitu * (94))), GraphicsUnit.Pixel)
                End If

                If (m_GameTime >= 3461 And m_GameTime <= 3480) Then
                    g.DrawImage(PicKiroku0_1.Image,
                                       New Rectangle(New Point(bairitu * (520 - 27.5 * (m_GameTime - 3461)), bairitu * (440)), New Size(bairitu * (27.5 * (m_GameTime - 3461)), bairitu * (94))),
                                       New Rectangle(New Point(0, bairitu * (440)), New Size(bairitu * (520), bairitu * (94))), GraphicsUnit.Pixel)
                End If

                If (m_GameTime >= 3481 And m_GameTime <= 3720) Then
                    g.DrawImage(PicKiroku0_1.Image,
                                       New Rectangle(New Point(0 + gosa9, bairitu * (440) + gosa10), New Size(bairitu * (520), bairitu * (94))),
                                       New Rectangle(New Point(0, bairitu * (440)), New Size(bairitu * (520), bairitu * (94))), GraphicsUnit.Pixel)
                End If

                If (m_GameTime >= 3721 And m_GameTime <= 3740) Then
                    g.DrawImage(PicKiroku0_1.Image,
                                       New Rectangle(New Point(bairitu * (0 + 27.5 * (m_GameTime - 3721)), bairitu * (440)), New Size(bairitu * (520 - 27.5 * (m_GameTime - 3721)), bairitu * (94))),
                                       New Rectangle(New Point(0, bairitu * (440)), New Size(bairitu * (520), bairitu * (94))), GraphicsUnit.Pixel)
                End If

                ' The sixth band enters last, during 3481-3500, shakes only during 3501-3700, and
                ' is the first to finish leaving, at 3720.
                If (m_GameTime >= 3481 And m_GameTime <= 3500) Then
                    g.DrawImage(PicKiroku0_1.Image,
                                       New Rectangle(New Point(0, bairitu * (543)), New Size(bairitu * (27.5 * (m_GameTime - 3481)), bairitu * (94))),
                                       New Rectangle(New Point(0, bairitu * (543)), New Size(bairitu * (520), bairitu * (94))), GraphicsUnit.Pixel)
                End If

                If (m_GameTime >= 3501 And m_GameTime <= 3700) Then
                    g.DrawImage(PicKiroku0_1.Image,
                                       New Rectangle(New Point(0 + gosa11, bairitu * (543) + gosa12), New Size(bairitu * (520), bairitu * (94))),
                                       New Rectangle(New Point(0, bairitu * (543)), New Size(bairitu * (520), bairitu * (94))), GraphicsUnit.Pixel)
                End If

                If (m_GameTime >= 3701 And m_GameTime <= 3720) Then
                    g.DrawImage(PicKiroku0_1.Image,
                                       New Rectangle(New Point(0, bairitu * (543)), New Size(bairitu * (520 - 27.5 * (m_GameTime - 3701)), bairitu * (94))),
                                       New Rectangle(New Point(0, bairitu * (543)), New Size(bairitu * (520), bairitu * (94))), GraphicsUnit.Pixel)
                End If
                ' This Graphics is released only inside the band window; the text pass below opens
                ' its own.
                g.Dispose()
            End If

            ' At exactly tick 3400 this block creates and disposes its drawing objects but draws
            ' nothing, since every inner window starts at 3401 or later.
            If (m_GameTime >= 3400 And m_GameTime <= 3800) Then
                Dim g As Graphics = Graphics.FromImage(CanvasWork)
                ' Captions sit 7 to 11 pixels below the top of each scaled band (28, 94, 159, 224,
                ' 290, 358) and get no random offset, so they stay still while the strips beneath
                ' them jitter.
                Dim font As Font = New Font("Geneva", 10, FontStyle.Bold)
                Dim sb As SolidBrush = New SolidBrush(Color.Yellow)
                Dim point As Point = New Point(18, 35)
                ' Each caption's window matches its band's shake phase to within a tick, so text
                ' appears only over a fully extended strip.
                If (m_GameTime >= 3401 And m_GameTime <= 3800) Then
                    g.DrawString("1P SCORE", font, sb, point)
                End If

                Dim font2 As Font = New Font("Geneva", 10, FontStyle.Bold)
                Dim sb2 As SolidBrush = New SolidBrush(Color.Yellow)
                Dim point2 As Point = New Point(18, 102)
                If (m_GameTime >= 3421 And m_GameTime <= 3780) Then
                    g.DrawString("GEKITUI SUU", font2, sb2, point2)
                End If

                Dim font3 As Font = New Font("Geneva", 10, FontStyle.Bold)
                Dim sb3 As SolidBrush = New SolidBrush(Color.Yellow)
                Dim point3 As Point = New Point(18, 168)
                If (m_GameTime >= 3440 And m_GameTime <= 3760) Then
                    g.DrawString("SC+GEKITUI SUU ", font3, sb3, point3)
                End If

                Dim font4 As Font = New Font("Geneva", 10, FontStyle.Bold)
                Dim sb4 As SolidBrush = New SolidBrush(Color.Yellow)
                Dim point4 As Point = New Point(18, 234)
                If (m_GameTime >= 3460 And m_GameTime <= 3740) Then
                    g.DrawString("ITEM SUU ", font4, sb4, point4)
                End If

                Dim font5 As Font = New Font("Geneva", 10, FontStyle.Bold)
                Dim sb5 As SolidBrush = New SolidBrush(Color.Yellow)
                Dim point5 As Point = New Point(18, 301)
                If (m_GameTime >= 3480 And m_GameTime <= 3720) Then
                    g.DrawString("GAME COUNT SUU ", font5, sb5, point5)
                End If

                Dim font6 As Font = New Font("Geneva", 10, FontStyle.Bold)
                Dim sb6 As SolidBrush = New SolidBrush(Color.Yellow)
                Dim point6 As Point = New Point(18, 368)
                If (m_GameTime >= 3500 And m_GameTime <= 3700) Then
                    g.DrawString("TOTAL SUU ", font6, sb6, point6)
                End If

                ' Value lines use the smaller 8-point font and sit in the lower part of each band;
                ' each appears about 10 ticks after its caption and disappears about 10 ticks
                ' before it.
                Dim font7 As Font = New Font("Geneva", 8, FontStyle.Bold)
                Dim font8 As Font = New Font("Geneva", 12, FontStyle.Bold)
                Dim sb7 As SolidBrush = New SolidBrush(Color.Yellow)
                Dim point7 As Point = New Point(18, 66)
                Dim point8 As Point = New Point(18, 132)
                Dim point9 As Point = New Point(18, 198)
                Dim point10 As Point = New Point(18, 265)
                Dim point11 As Point = New Point(18, 332)
                Dim point12 As Point = New Point(18, 400)

                ' Str puts a leading space before non-negative numbers, so a score of 1000 prints
                ' as "Kiroku01 :  1000".
                If (m_GameTime >= 3410 And m_GameTime <= 3790) Then
                    g.DrawString("Kiroku01 : " & Str(m_Score), font7, sb7, point7)
                End If

                If (m_GameTime >= 3430 And m_GameTime <= 3770) Then
                    g.DrawString("Kiroku02 : " & Str(m_Gekituisuu), font7, sb7, point8)
                End If

                If (m_GameTime >= 3450 And m_GameTime <= 3750) Then
                    ' This line adds the current m_GameTime, so its value changes on every frame
                    ' it is shown.
                    g.DrawString("Kiroku03 : " & Str(m_Score + m_Gekituisuu + m_GameTime), font7, sb7, point9)
                End If

                If (m_GameTime >= 3470 And m_GameTime <= 3730) Then
                    g.DrawString("Kiroku04 : " & Str(m_Itemusuu), font7, sb7, point10)
                End If

                If (m_GameTime >= 3490 And m_GameTime <= 3710) Then
                    ' The clock is multiplied by the background number, which is 1 to 3 here; at
                    ' tick 3600 on background 2 this line reads 7200.
                    g.DrawString("Kiroku05 : " & Str((m_GameTime) * m_Back_No), font7, sb7, point11)
                End If

                If (m_GameTime >= 3510 And m_GameTime <= 3690) Then
                    ' m_Totalsuu is rewritten on every frame in 3510-3690 as the sum of the five
                    ' values shown above; with m_Score 1000, m_Gekituisuu 20, m_Itemusuu 5 and
                    ' background 2 at tick 3600, it is 1000 + 20 + 4620 + 5 + 7200 = 12845.
                    ' Because the clock is part of the sum, the stored value is the one computed
                    ' on the last frame drawn in the window.
                    m_Totalsuu = m_Score + m_Gekituisuu + (m_Score + m_Gekituisuu + m_GameTime) + m_Itemusuu + m_GameTime * m_Back_No
                    g.DrawString("Kiroku06 : " & Str(m_Totalsuu), font7, sb7, point12)
                End If

                ' Fonts and brushes are created anew on each frame in this window and are all
                ' disposed together here, regardless of which strings were drawn.
                g.Dispose()
                font.Dispose() : font2.Dispose() : font3.Dispose() : font4.Dispose() : font5.Dispose() : font6.Dispose() : font7.Dispose() : font8.Dispose()
                sb.Dispose() : sb2.Dispose() : sb3.Dispose() : sb4.Dispose() : sb5.Dispose() : sb6.Dispose() : sb7.Dispose()
            End If
        End If
    End Sub


End Class
