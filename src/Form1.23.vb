' Draws a vertically scrolling credits list onto a caller-supplied bitmap and moves it upward a
' little on each call, but only while m_Back_No is 3. State lives in form fields between calls:
' m_GameTime gates the work, one reset tick places the roll at its start position, and the
' ch_StaffRoll1_1_ position fields are read for drawing and then shifted. m_Jiki_No picks the text
' colour and whether a banner image is drawn beside each row. All drawing goes straight onto the
' bitmap through short-lived Graphics objects, so the caller presents the bitmap after this
' returns.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns nothing; its only effects are pixels painted onto CanvasWork and the updated
    ''' position fields that the next call reads.
    ''' </summary>
    Public Sub Draw_StaffRoll1_1_1(ByVal CanvasWork As Bitmap)
        Dim gr As Graphics

        ' When m_Back_No is not 3, the method skips the reset, drawing and movement, so the roll
        ' stays where it was.
        If m_Back_No <> 3 Then Exit Sub
        ' The reset runs on exactly one tick, the one just before the drawing window. If
        ' m_GameTime never equals 1199 while m_Back_No is 3, the roll starts from whatever
        ' position the fields already hold.
        If m_GameTime = 1199 Then
            ' The horizontal anchor is 120 pixels left of half of B270. CInt rounds the division
            ' result to the nearest integer, with halves going to the even neighbour.
            ch_StaffRoll1_1_Px = CInt((B270 / 2) - 120)
            ' The first row starts 100 pixels past B480, and every later row sits further down
            ' from there.
            ch_StaffRoll1_1_Py = B480 + 100
            ' These step fields are cleared here, but the movement at the end of this method uses
            ' fixed constants, not these fields.
            ch_StaffRoll1_1_Dx = 0
            ch_StaffRoll1_1_Dy = 0
        End If
        ' The window is inclusive at both ends, so it covers the 2001 tick values from 1200
        ' through 3200.
        If m_GameTime >= 1200 And m_GameTime <= 3200 Then
            ' This flag only controls drawing. The position update at the end of the window still
            ' runs when the flag is off, so the roll keeps scrolling while it is hidden.
            If m_StaffRoll_On = 1 Then
                ' A fresh generator is made on every call, so the jitter offsets are drawn again
                ' each frame and the text appears to shake.
                Dim R1 As Random = New Random
                If m_Jiki_No = 1 Then
                    ' Only f1 is passed to DrawString. f2 is created here and disposed with the
                    ' others.
                    Dim f1 As Font = New System.Drawing.Font("Geneva", 11, FontStyle.Bold)
                    Dim f2 As Font = New System.Drawing.Font("Geneva", 12, FontStyle.Bold)
                    ' Yellow text for m_Jiki_No 1, which is also the only branch that draws banner
                    ' images.
                    Dim sb1 As New SolidBrush(Color.Yellow)
                    ' Next(10) returns 0 to 9, so each difference lies between -9 and +9, for
                    ' example 7 - 2 = +5. It clusters around 0 because several pairs cancel out. X
                    ' and Y each get their own pair.
                    Dim p1 As New Point(ch_StaffRoll1_1_Px + (R1.Next(10) - R1.Next(10)), ch_StaffRoll1_1_Py + (R1.Next(10) - R1.Next(10)))
                    ' Rows are 100 pixels apart, so p13 ends up 1200 pixels below p1 and the whole
                    ' list spans about 1200 pixels plus one line of text.
                    Dim p2 As New Point(ch_StaffRoll1_1_Px + (R1.Next(10) - R1.Next(10)), ch_StaffRoll1_1_Py + 100 + (R1.Next(10) - R1.Next(10)))
                    Dim p3 As New Point(ch_StaffRoll1_1_Px + (R1.Next(10) - R1.Next(10)), ch_StaffRoll1_1_Py + 200 + (R1.Next(10) - R1.Next(10)))
                    Dim p4 As New Point(ch_StaffRoll1_1_Px + (R1.Next(10) - R1.Next(10)), ch_StaffRoll1_1_Py + 300 + (R1.Next(10) - R1.Next(10)))
                    Dim p5 As New Point(ch_StaffRoll1_1_Px + (R1.Next(10) - R1.Next(10)), ch_StaffRoll1_1_Py + 400 + (R1.Next(10) - R1.Next(10)))
                    Dim p6 As New Point(ch_StaffRoll1_1_Px + (R1.Next(10) - R1.Next(10)), ch_StaffRoll1_1_Py + 500 + (R1.Next(10) - R1.Next(10)))
                    Dim p7 As New Point(ch_StaffRoll1_1_Px + (R1.Next(10) - R1.Next(10)), ch_StaffRoll1_1_Py + 600 + (R1.Next(10) - R1.Next(10)))
                    Dim p8 As New Point(ch_StaffRoll1_1_Px + (R1.Next(10) - R1.Next(10)), ch_StaffRoll1_1_Py + 700 + (R1.Next(10) - R1.Next(10)))
                    Dim p9 As New Point(ch_StaffRoll1_1_Px + (R1.Next(10) - R1.Next(10)), ch_StaffRoll1_1_Py + 800 + (R1.Next(10) - R1.Next(10)))
                    Dim p10 As New Point(ch_StaffRoll1_1_Px + (R1.Next(10) - R1.Next(10)), ch_StaffRoll1_1_Py + 900 + (R1.Next(10) - R1.Next(10)))
                    Dim p11 As New Point(ch_StaffRoll1_1_Px + (R1.Next(10) - R1.Next(10)), ch_StaffRoll1_1_Py + 1000 + (R1.Next(10) - R1.Next(10)))
                    Dim p12 As New Point(ch_StaffRoll1_1_Px + (R1.Next(10) - R1.Next(10)), ch_StaffRoll1_1_Py + 1100 + (R1.Next(10) - R1.Next(10)))
                    Dim p13 As New Point(ch_StaffRoll1_1_Px + (R1.Next(10) - R1.Next(10)), ch_StaffRoll1_1_Py + 1200 + (R1.Next(10) - R1.Next(10)))
                    ' One Graphics object serves all thirteen strings, and it is disposed right
                    ' after the last one.
                    gr = Graphics.FromImage(CanvasWork)
                    ' With a Point argument, DrawString uses that point as the upper-left corner
                    ' of the text.
                    gr.DrawString("STAFF ROLL", f1, sb1, p1)
                    gr.DrawString("Programing   K. Morioka", f1, sb1, p2)
                    gr.DrawString("CG   Kenji Morioka", f1, sb1, p3)
                    gr.DrawString("BGM  Sorano Tone", f1, sb1, p4)
                    gr.DrawString("Produce  Hikaru Sora", f1, sb1, p5)
                    gr.DrawString("Text  Miro", f1, sb1, p6)
                    gr.DrawString("Test Play   Nova Lane", f1, sb1, p7)
                    gr.DrawString("Hp  FENNEFEN GAME WORLD", f1, sb1, p8)
                    gr.DrawString("Hp  FENNEFEN STG COM", f1, sb1, p9)
                    gr.DrawString("Hp  ONLINE NOVA LANE RHYTHM", f1, sb1, p10)
                    gr.DrawString("Blog  FENNEFEN BLOG", f1, sb1, p11)
                    gr.DrawString("Ci-en  FENNEFEN", f1, sb1, p12)
                    gr.DrawString("(c)2024  FENNEFEN", f1, sb1, p13)
                    gr.Dispose()
                    ' Each of the following blocks opens its own Graphics to draw the same banner
                    ' for one row. The banner sits 96 pixels left of and 29 pixels above the row's
                    ' nominal position, with jitter independent of the text's.
                    gr = Graphics.FromImage(CanvasWork)
                    ' Banners are painted after all the text, so wherever a banner overlaps a
                    ' string it covers it.
                    gr.DrawImage(PicStaffRollBana01.Image, ch_StaffRoll1_1_Px + (R1.Next(10) - R1.Next(10)) - 96, ch_StaffRoll1_1_Py + (R1.Next(10) - R1.Next(10)) - 29)
                    gr.Dispose()
                    gr = Graphics.FromImage(CanvasWork)
                    gr.DrawImage(PicStaffRollBana01.Image, ch_StaffRoll1_1_Px + (R1.Next(10) - R1.Next(10)) - 96, ch_StaffRoll1_1_Py + 100 + (R1.Next(10) - R1.Next(10)) - 29)
                    gr.Dispose()
                    gr = Graphics.FromImage(CanvasWork)
                    gr.DrawImage(PicStaffRollBana01.Image, ch_StaffRoll1_1_Px + (R1.Next(10) - R1.Next(10)) - 96, ch_StaffRoll1_1_Py + 200 + (R1.Next(10) - R1.Next(10)) - 29)
                    gr.Dispose()
                    gr = Graphics.FromImage(CanvasWork)
                    gr.DrawImage(PicStaffRollBana01.Image, ch_StaffRoll1_1_Px + (R1.Next(10) - R1.Next(10)) - 96, ch_StaffRoll1_1_Py + 300 + (R1.Next(10) - R1.Next(10)) - 29)
                    gr.Dispose()
                    gr = Graphics.FromImage(CanvasWork)
                    gr.DrawImage(PicStaffRollBana01.Image, ch_StaffRoll1_1_Px + (R1.Next(10) - R1.Next(10)) - 96, ch_StaffRoll1_1_Py + 400 + (R1.Next(10) - R1.Next(10)) - 29)
                    gr.Dispose()
                    gr = Graphics.FromImage(CanvasWork)
                    gr.DrawImage(PicStaffRollBana01.Image, ch_StaffRoll1_1_Px + (R1.Next(10) - R1.Next(10)) - 96, ch_StaffRoll1_1_Py + 500 + (R1.Next(10) - R1.Next(10)) - 29)
                    gr.Dispose()
                    gr = Graphics.FromImage(CanvasWork)
                    gr.DrawImage(PicStaffRollBana01.Image, ch_StaffRoll1_1_Px + (R1.Next(10) - R1.Next(10)) - 96, ch_StaffRoll1_1_Py + 600 + (R1.Next(10) - R1.Next(10)) - 29)
                    gr.Dispose()
                    gr = Graphics.FromImage(CanvasWork)
                    gr.DrawImage(PicStaffRollBana01.Image, ch_StaffRoll1_1_Px + (R1.Next(10) - R1.Next(10)) - 96, ch_StaffRoll1_1_Py + 700 + (R1.Next(10) - R1.Next(10)) - 29)
                    gr.Dispose()
                    gr = Graphics.FromImage(CanvasWork)
                    gr.DrawImage(PicStaffRollBana01.Image, ch_StaffRoll1_1_Px + (R1.Next(10) - R1.Next(10)) - 96, ch_StaffRoll1_1_Py + 800 + (R1.Next(10) - R1.Next(10)) - 29)
                    gr.Dispose()
                    gr = Graphics.FromImage(CanvasWork)
                    gr.DrawImage(PicStaffRollBana01.Image, ch_StaffRoll1_1_Px + (R1.Next(10) - R1.Next(10)) - 96, ch_StaffRoll1_1_Py + 900 + (R1.Next(10) - R1.Next(10)) - 29)
                    gr.Dispose()
                    gr = Graphics.FromImage(CanvasWork)
                    gr.DrawImage(PicStaffRollBana01.Image, ch_StaffRoll1_1_Px + (R1.Next(10) - R1.Next(10)) - 96, ch_StaffRoll1_1_Py + 1000 + (R1.Next(10) - R1.Next(10)) - 29)
                    gr.Dispose()
                    gr = Graphics.FromImage(CanvasWork)
                    gr.DrawImage(PicStaffRollBana01.Image, ch_StaffRoll1_1_Px + (R1.Next(10) - R1.Next(10)) - 96, ch_StaffRoll1_1_Py + 1100 + (R1.Next(10) - R1.Next(10)) - 29)
                    gr.Dispose()
                    gr = Graphics.FromImage(CanvasWork)
                    ' The thirteenth banner lines up with the 1200 offset of p13, so every row
                    ' gets exactly one banner.
                    gr.DrawImage(PicStaffRollBana01.Image, ch_StaffRoll1_1_Px + (R1.Next(10) - R1.Next(10)) - 96, ch_StaffRoll1_1_Py + 1200 + (R1.Next(10) - R1.Next(10)) - 29)
                    gr.Dispose()
                    ' The fonts and brush are disposed at the end of the branch, and new ones are
                    ' created on the next frame.
                    f1.Dispose()
                    f2.Dispose()
                    sb1.Dispose()
                End If
                ' Same thirteen rows, spacing and jitter as above, in OrangeRed, with no banner
                ' images.
                If m_Jiki_No = 2 Then
                    Dim f1 As Font = New System.Drawing.Font("Geneva", 11, FontStyle.Bold)
                    Dim f2 As Font = New System.Drawing.Font("Geneva", 12, FontStyle.Bold)
                    Dim sb1 As New SolidBrush(Color.OrangeRed)
                    Dim p1 As New Point(ch_StaffRoll1_1_Px + (R1.Next(10) - R1.Next(10)), ch_StaffRoll1_1_Py + (R1.Next(10) - R1.Next(10)))
                    Dim p2 As New Point(ch_StaffRoll1_1_Px + (R1.Next(10) - R1.Next(10)), ch_StaffRoll1_1_Py + 100 + (R1.Next(10) - R1.Next(10)))
                    Dim p3 As New Point(ch_StaffRoll1_1_Px + (R1.Next(10) - R1.Next(10)), ch_StaffRoll1_1_Py + 200 + (R1.Next(10) - R1.Next(10)))
                    Dim p4 As New Point(ch_StaffRoll1_1_Px + (R1.Next(10) - R1.Next(10)), ch_StaffRoll1_1_Py + 300 + (R1.Next(10) - R1.Next(10)))
                    Dim p5 As New Point(ch_StaffRoll1_1_Px + (R1.Next(10) - R1.Next(10)), ch_StaffRoll1_1_Py + 400 + (R1.Next(10) - R1.Next(10)))
                    Dim p6 As New Point(ch_StaffRoll1_1_Px + (R1.Next(10) - R1.Next(10)), ch_StaffRoll1_1_Py + 500 + (R1.Next(10) - R1.Next(10)))
                    Dim p7 As New Point(ch_StaffRoll1_1_Px + (R1.Next(10) - R1.Next(10)), ch_StaffRoll1_1_Py + 600 + (R1.Next(10) - R1.Next(10)))
                    Dim p8 As New Point(ch_StaffRoll1_1_Px + (R1.Next(10) - R1.Next(10)), ch_StaffRoll1_1_Py + 700 + (R1.Next(10) - R1.Next(10)))
                    Dim p9 As New Point(ch_StaffRoll1_1_Px + (R1.Next(10) - R1.Next(10)), ch_StaffRoll1_1_Py + 800 + (R1.Next(10) - R1.Next(10)))
                    Dim p10 As New Point(ch_StaffRoll1_1_Px + (R1.Next(10) - R1.Next(10)), ch_StaffRoll1_1_Py + 900 + (R1.Next(10) - R1.Next(10)))
                    Dim p11 As New Point(ch_StaffRoll1_1_Px + (R1.Next(10) - R1.Next(10)), ch_StaffRoll1_1_Py + 1000 + (R1.Next(10) - R1.Next(10)))
                    Dim p12 As New Point(ch_StaffRoll1_1_Px + (R1.Next(10) - R1.Next(10)), ch_StaffRoll1_1_Py + 1100 + (R1.Next(10) - R1.Next(10)))
                    Dim p13 As New Point(ch_StaffRoll1_1_Px + (R1.Next(10) - R1.Next(10)), ch_StaffRoll1_1_Py + 1200 + (R1.Next(10) - R1.Next(10)))
                    ' A single Graphics draws all the rows of this branch and is released right
                    ' after the last string.
                    gr = Graphics.FromImage(CanvasWork)
                    gr.DrawString("STAFF ROLL", f1, sb1, p1)
                    gr.DrawString("Programing   K. Morioka", f1, sb1, p2)
                    gr.DrawString("CG   Kenji Morioka", f1, sb1, p3)
                    gr.DrawString("BGM  Sorano Tone", f1, sb1, p4)
                    gr.DrawString("Produce  Hikaru Sora", f1, sb1, p5)
                    gr.DrawString("Text  Miro", f1, sb1, p6)
                    gr.DrawString("Test Play   Nova Lane", f1, sb1, p7)
                    gr.DrawString("Hp  FENNEFEN GAME WORLD", f1, sb1, p8)
                    gr.DrawString("Hp  FENNEFEN STG COM", f1, sb1, p9)
                    gr.DrawString("Hp  ONLINE NOVA LANE RHYTHM", f1, sb1, p10)
                    gr.DrawString("Blog  FENNEFEN BLOG", f1, sb1, p11)
                    gr.DrawString("Ci-en  FENNEFEN", f1, sb1, p12)
                    gr.DrawString("(c)2024  FENNEFEN", f1, sb1, p13)
                    gr.Dispose()
                    f1.Dispose()
                    f2.Dispose()
                    sb1.Dispose()
                End If
                ' Same layout again in Magenta, also without banners. An m_Jiki_No outside 1 to 3
                ' draws nothing, but the roll still moves.
                If m_Jiki_No = 3 Then
                    Dim f1 As Font = New System.Drawing.Font("Geneva", 11, FontStyle.Bold)
                    Dim f2 As Font = New System.Drawing.Font("Geneva", 12, FontStyle.Bold)
                    Dim sb1 As New SolidBrush(Color.Magenta)
                    Dim p1 As New Point(ch_StaffRoll1_1_Px + (R1.Next(10) - R1.Next(10)), ch_StaffRoll1_1_Py + (R1.Next(10) - R1.Next(10)))
                    Dim p2 As New Point(ch_StaffRoll1_1_Px + (R1.Next(10) - R1.Next(10)), ch_StaffRoll1_1_Py + 100 + (R1.Next(10) - R1.Next(10)))
                    Dim p3 As New Point(ch_StaffRoll1_1_Px + (R1.Next(10) - R1.Next(10)), ch_StaffRoll1_1_Py + 200 + (R1.Next(10) - R1.Next(10)))
                    Dim p4 As New Point(ch_StaffRoll1_1_Px + (R1.Next(10) - R1.Next(10)), ch_StaffRoll1_1_Py + 300 + (R1.Next(10) - R1.Next(10)))
                    Dim p5 As New Point(ch_StaffRoll1_1_Px + (R1.Next(10) - R1.Next(10)), ch_StaffRoll1_1_Py + 400 + (R1.Next(10) - R1.Next(10)))
                    Dim p6 As New Point(ch_StaffRoll1_1_Px + (R1.Next(10) - R1.Next(10)), ch_StaffRoll1_1_Py + 500 + (R1.Next(10) - R1.Next(10)))
                    Dim p7 As New Point(ch_StaffRoll1_1_Px + (R1.Next(10) - R1.Next(10)), ch_StaffRoll1_1_Py + 600 + (R1.Next(10) - R1.Next(10)))
                    Dim p8 As New Point(ch_StaffRoll1_1_Px + (R1.Next(10) - R1.Next(10)), ch_StaffRoll1_1_Py + 700 + (R1.Next(10) - R1.Next(10)))
                    Dim p9 As New Point(ch_StaffRoll1_1_Px + (R1.Next(10) - R1.Next(10)), ch_StaffRoll1_1_Py + 800 + (R1.Next(10) - R1.Next(10)))
                    Dim p10 As New Point(ch_StaffRoll1_1_Px + (R1.Next(10) - R1.Next(10)), ch_StaffRoll1_1_Py + 900 + (R1.Next(10) - R1.Next(10)))
                    Dim p11 As New Point(ch_StaffRoll1_1_Px + (R1.Next(10) - R1.Next(10)), ch_StaffRoll1_1_Py + 1000 + (R1.Next(10) - R1.Next(10)))
                    Dim p12 As New Point(ch_StaffRoll1_1_Px + (R1.Next(10) - R1.Next(10)), ch_StaffRoll1_1_Py + 1100 + (R1.Next(10) - R1.Next(10)))
                    Dim p13 As New Point(ch_StaffRoll1_1_Px + (R1.Next(10) - R1.Next(10)), ch_StaffRoll1_1_Py + 1200 + (R1.Next(10) - R1.Next(10)))
                    ' As in the other text branches, one Graphics covers all thirteen strings
                    ' before disposal.
                    gr = Graphics.FromImage(CanvasWork)
                    gr.DrawString("STAFF ROLL", f1, sb1, p1)
                    gr.DrawString("Programing   K. Morioka", f1, sb1, p2)
                    gr.DrawString("CG   Kenji Morioka", f1, sb1, p3)
                    gr.DrawString("BGM  Sorano Tone", f1, sb1, p4)
                    gr.DrawString("Produce  Hikaru Sora", f1, sb1, p5)
                    gr.DrawString("Text  Miro", f1, sb1, p6)
                    gr.DrawString("Test Play   Nova Lane", f1, sb1, p7)
                    gr.DrawString("Hp  FENNEFEN GAME WORLD", f1, sb1, p8)
                    gr.DrawString("Hp  FENNEFEN STG COM", f1, sb1, p9)
                    gr.DrawString("Hp  ONLINE NOVA LANE RHYTHM", f1, sb1, p10)
                    gr.DrawString("Blog  FENNEFEN BLOG", f1, sb1, p11)
                    gr.DrawString("Ci-en  FENNEFEN", f1, sb1, p12)
                    gr.DrawString("(c)2024  FENNEFEN", f1, sb1, p13)
                    gr.Dispose()
                    f1.Dispose()
                    f2.Dispose()
                    sb1.Dispose()
                End If
            End If
            ' Adding 0 leaves the horizontal anchor fixed, so only the per-frame jitter moves the
            ' text sideways.
            ch_StaffRoll1_1_Px += 0
            ' Every row is placed relative to this field, so the whole list rises 2 pixels per
            ' call inside the window. For example, with one call per tick over all 2001 ticks, the
            ' rows rise 4002 pixels, which puts the last row 2802 pixels above its starting offset
            ' of 1200.
            ch_StaffRoll1_1_Py += -2
        End If
    End Sub
End Class
