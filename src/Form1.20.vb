' Draws one frame of the ch_Teki1_1 slot table onto a caller's bitmap and, while drawing, moves
' each slot's animation and removal counters forward. Draw_Teki1_1_1 walks slots 0 to 125. For an
' active slot whose BonBon is 0, the slot index picks the image and layout, m_Back_No picks among
' variants, and D2_1D switches between a plain scaled draw and a split-half draw stretched by the
' Sx and Sy arrays. Every body sprite is laid out horizontally around Px+15, which is also the
' rotation pivot for slots 40 and 41. For a slot whose BonBon is positive, nothing is drawn; a
' countdown runs until the slot is deactivated, parked above the bitmap and added to m_Score and
' m_Gekituisuu. The Rt and BonBon counters advance on each call, so calling the method more than
' once per frame speeds up those sequences.
Partial Public Class Form1
    Inherits Form

    ''' <summary>
    ''' The caller's bitmap is the drawing target and is never disposed here; only the Graphics
    ''' objects created inside are released. The method reads Px, Py, Sx1_1, Sx1_2, Sy1_1, Sy1_2,
    ''' BkfCnt1_1 and Mr1_1 plus m_Back_No and D2_1D. It writes Rt1_1, Rt1_2 and Rt1_3 for animated
    ''' slots, and the position, flag and score fields for slots finishing removal. Within one slot
    ''' the two PicMyshot1yg strips are drawn first and the body last, so the body paints over the
    ''' strips.
    ''' </summary>
    Public Sub Draw_Teki1_1_1(ByVal CanvasWork As Bitmap)
        ' Every unrotated draw in the loop goes through this single Graphics, which is released
        ' once after the loop. Its Transform is never changed, so all coordinates passed to it are
        ' plain bitmap pixels.
        Dim g As Graphics = Graphics.FromImage(CanvasWork)
        Dim iL As Integer
        ' The loop covers 126 slots, 0 to 125 inclusive, so every ch_Teki1_1 array touched here
        ' must hold at least 126 entries. Slots 34 to 39, 44 to 49, 53 and 55 to 125 match none of
        ' the drawing branches below. When active they draw nothing, but they still run the
        ' removal countdown at the end of the loop body.
        For iL = 0 To 125
            ' Only the exact value 1 counts as active. Any other value skips the slot entirely,
            ' including its removal countdown.
            If ch_Teki1_1_Active(iL) = 1 Then
                ' A value of 0 means draw the slot normally; a positive value is handled by the
                ' removal block after all the drawing branches. A negative value matches neither
                ' test, so the slot is neither drawn nor counted down.
                If ch_Teki1_1_BonBon(iL) = 0 Then
                    ' Slots 0 to 2 always enter here. Slots 40 and 41 join them only when
                    ' m_Back_No is 6 or above; for 1 to 5 they are drawn by the rotating branch
                    ' further down. The layout inside still depends on m_Back_No, so for values
                    ' outside 1 to 8 this block draws nothing.
                    If (iL >= 0 And iL <= 2) Or (m_Back_No >= 6 And (iL = 40 Or iL = 41)) Then

                        ' Backgrounds 1 and 2 use the small layout: PicTeki1_0_1 at 60 by 60 with
                        ' no moving overlay, so the Rt counters stay untouched here.
                        If m_Back_No = 1 Or m_Back_No = 2 Then
                            If iL = 0 Or iL = 1 Or iL = 2 Or iL = 40 Or iL = 41 Then
                                ' When D2_1D is 1 (stretched mode), each image is cut into a left
                                ' and a right half by source pixels. The left half is widened by
                                ' Sx1_1 and made taller by Sy1_1, and the right half by Sx1_2 and
                                ' Sy1_2, independently. Any other value draws the whole images at
                                ' fixed sizes.
                                If D2_1D = 1 Then
                                    ' Left strip: its top rises 10 px per BkfCnt1_1 step while its
                                    ' height grows by the same amount, so its bottom edge stays
                                    ' put. Example with Py=100, Sy1_1=0 and BkfCnt1_1=3: top is
                                    ' 100-5-0-30=65, height is 1+0+30=31, bottom is 96. The halved
                                    ' terms are Doubles, and the whole coordinate is rounded to an
                                    ' Integer when the Point and Size are built, with ties going
                                    ' to even; for example, Sx1_1=5 gives a width of 10.5, stored
                                    ' as 10.
                                    g.DrawImage(PicMyshot1yg.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) + 11 - 10 - ch_Teki1_1_Sx1_1(iL), ch_Teki1_1_Py(iL) - 5 - ch_Teki1_1_Sy1_1(iL) / 2 - 10 * ch_Teki1_1_BkfCnt1_1(iL)), New Size(8 + ch_Teki1_1_Sx1_1(iL) / 2, 1 + ch_Teki1_1_Sy1_1(iL) + 10 * ch_Teki1_1_BkfCnt1_1(iL))), New Rectangle(New Point(0, 0), New Size(16, 8)), GraphicsUnit.Pixel)
                                    ' The right strip sits 20 px to the right of the left strip's
                                    ' unshifted position and uses the right-half values Sx1_2 and
                                    ' Sy1_2. It is not moved left by Sx1_2, so it only grows
                                    ' rightward.
                                    g.DrawImage(PicMyshot1yg.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) + 11 + 10, ch_Teki1_1_Py(iL) - 5 - ch_Teki1_1_Sy1_2(iL) / 2 - 10 * ch_Teki1_1_BkfCnt1_1(iL)), New Size(8 + ch_Teki1_1_Sx1_2(iL) / 2, 1 + ch_Teki1_1_Sy1_2(iL) + 10 * ch_Teki1_1_BkfCnt1_1(iL))), New Rectangle(New Point(0, 0), New Size(16, 8)), GraphicsUnit.Pixel)
                                    ' Left half of the body: source columns 0 to 29. The
                                    ' destination moves left by exactly the amount it widens, so
                                    ' its right edge stays on the seam at Px+15; vertically it
                                    ' grows by Sy1_1, split evenly above and below. Example with
                                    ' Px=200, Py=100, Sx1_1=10 and Sy1_1=8: the rectangle is at
                                    ' x=175, y=81, 40 by 68, right edge 215.
                                    g.DrawImage(PicTeki1_0_1.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) - 15 - ch_Teki1_1_Sx1_1(iL), ch_Teki1_1_Py(iL) - 15 - ch_Teki1_1_Sy1_1(iL) / 2), New Size(30 + ch_Teki1_1_Sx1_1(iL), 60 + ch_Teki1_1_Sy1_1(iL))), New Rectangle(New Point(0, 0), New Size(30, 60)), GraphicsUnit.Pixel)
                                    ' Right half: source columns 30 to 59, always placed with its
                                    ' left edge on the seam at Px+15, so Sx1_2 widens it only to
                                    ' the right. With all Sx and Sy values at 0, the two halves
                                    ' rebuild the same 60 by 60 box the plain branch draws.
                                    g.DrawImage(PicTeki1_0_1.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) - 15 + 30, ch_Teki1_1_Py(iL) - 15 - ch_Teki1_1_Sy1_2(iL) / 2), New Size(30 + ch_Teki1_1_Sx1_2(iL), 60 + ch_Teki1_1_Sy1_2(iL))), New Rectangle(New Point(30, 0), New Size(30, 60)), GraphicsUnit.Pixel)
                                Else
                                    ' Plain-mode strips are a fixed 10 px wide, at Px-1 and Px+21,
                                    ' stretched from the first 12 by 8 source pixels instead of 16
                                    ' by 8. The height rule matches stretched mode, so BkfCnt1_1=0
                                    ' gives a strip 1 px tall.
                                    g.DrawImage(PicMyshot1yg.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) + 10 - 11, ch_Teki1_1_Py(iL) - 5 - 10 * ch_Teki1_1_BkfCnt1_1(iL)), New Size(10, 1 + 10 * ch_Teki1_1_BkfCnt1_1(iL))), New Rectangle(New Point(0, 0), New Size(12, 8)), GraphicsUnit.Pixel)
                                    g.DrawImage(PicMyshot1yg.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) + 10 + 11, ch_Teki1_1_Py(iL) - 5 - 10 * ch_Teki1_1_BkfCnt1_1(iL)), New Size(10, 1 + 10 * ch_Teki1_1_BkfCnt1_1(iL))), New Rectangle(New Point(0, 0), New Size(12, 8)), GraphicsUnit.Pixel)
                                    ' This overload scales the whole image to 60 by 60. The box
                                    ' spans Px-15 to Px+45, centred on (Px+15, Py+15).
                                    g.DrawImage(PicTeki1_0_1.Image, ch_Teki1_1_Px(iL) - 15, ch_Teki1_1_Py(iL) - 15, 60, 60)
                                End If
                            End If
                        End If

                        ' Backgrounds 3 to 8 use a larger, animated layout: an 80 by 80 base plus
                        ' two PicTeki1_0_3 halves that slide apart and back together, driven by
                        ' the per-slot counters Rt1_1 and Rt1_2.
                        If m_Back_No >= 3 And m_Back_No <= 8 Then
                            If iL = 0 Or iL = 1 Or iL = 2 Or (m_Back_No >= 6 And (iL = 40 Or iL = 41)) Then
                                ' The counters run only while Py is between 60 and 860 inclusive.
                                ' Outside that band the halves freeze at their current spread but
                                ' are still drawn.
                                If ch_Teki1_1_Py(iL) >= 60 And ch_Teki1_1_Py(iL) <= 860 Then
                                    ' One cycle takes 32 calls. Starting from Rt1_1=0 and Rt1_2=0:
                                    ' counts 2 to 10 add 2 each, reaching Rt1_2=18; 11 to 21 hold;
                                    ' 22 to 30 subtract 2 each, back to 0; 31 holds; 32 wraps to
                                    ' 0. Rt1_2 ends each cycle where it began. The cycle is
                                    ' measured in calls, not in elapsed time.
                                    ch_Teki1_1_Rt1_1(iL) += 1
                                    If ch_Teki1_1_Rt1_1(iL) > 1 And ch_Teki1_1_Rt1_1(iL) <= 10 Then
                                        ch_Teki1_1_Rt1_2(iL) += 2
                                    End If
                                    If ch_Teki1_1_Rt1_1(iL) > 21 And ch_Teki1_1_Rt1_1(iL) <= 30 Then
                                        ch_Teki1_1_Rt1_2(iL) -= 2
                                    End If
                                    ' The wrap happens only once the counter passes 31, so 32
                                    ' becomes 0 and the next call starts the cycle again at 1.
                                    If ch_Teki1_1_Rt1_1(iL) > 31 Then ch_Teki1_1_Rt1_1(iL) = 0
                                End If
                                ' Strips in this layout sit 10 px lower than on backgrounds 1 and
                                ' 2 (Py+5 instead of Py-5), which fixes their bottom edge at Py+6.
                                If D2_1D = 1 Then
                                    g.DrawImage(PicMyshot1yg.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) + 11 - 10 - ch_Teki1_1_Sx1_1(iL), ch_Teki1_1_Py(iL) + 5 - ch_Teki1_1_Sy1_1(iL) / 2 - 10 * ch_Teki1_1_BkfCnt1_1(iL)), New Size(8 + ch_Teki1_1_Sx1_1(iL) / 2, 1 + ch_Teki1_1_Sy1_1(iL) + 10 * ch_Teki1_1_BkfCnt1_1(iL))), New Rectangle(New Point(0, 0), New Size(16, 8)), GraphicsUnit.Pixel)
                                    g.DrawImage(PicMyshot1yg.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) + 11 + 10, ch_Teki1_1_Py(iL) + 5 - ch_Teki1_1_Sy1_2(iL) / 2 - 10 * ch_Teki1_1_BkfCnt1_1(iL)), New Size(8 + ch_Teki1_1_Sx1_2(iL) / 2, 1 + ch_Teki1_1_Sy1_2(iL) + 10 * ch_Teki1_1_BkfCnt1_1(iL))), New Rectangle(New Point(0, 0), New Size(16, 8)), GraphicsUnit.Pixel)
                                    ' The base is drawn whole and unstretched even in stretched
                                    ' mode. At 80 by 80 from Px-25 it stays centred on Px+15, like
                                    ' the 60 by 60 version.
                                    g.DrawImage(PicTeki1_0_1.Image, ch_Teki1_1_Px(iL) - 25, ch_Teki1_1_Py(iL) - 25, 80, 80)
                                    ' Left overlay half: columns 0 to 39 of PicTeki1_0_3, moved
                                    ' further left by Rt1_2 on top of the Sx1_1 stretch. Example
                                    ' with Px=200, Sx1_1=0 and Rt1_2=18: x is 200-25-0-18=157, so
                                    ' the right edge is 197, leaving an 18 px gap left of the seam
                                    ' at 215.
                                    g.DrawImage(PicTeki1_0_3.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) - 25 - ch_Teki1_1_Sx1_1(iL) - ch_Teki1_1_Rt1_2(iL), ch_Teki1_1_Py(iL) - 25 - ch_Teki1_1_Sy1_1(iL) / 2), New Size(40 + ch_Teki1_1_Sx1_1(iL), 80 + ch_Teki1_1_Sy1_1(iL))), New Rectangle(New Point(0, 0), New Size(40, 80)), GraphicsUnit.Pixel)
                                    ' The right overlay half mirrors the left: its left edge
                                    ' starts at Px+15 and is pushed right by Rt1_2. At Rt1_2=18
                                    ' the halves stand 36 px apart, with the base showing between
                                    ' them.
                                    g.DrawImage(PicTeki1_0_3.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) - 25 + 40 + ch_Teki1_1_Rt1_2(iL), ch_Teki1_1_Py(iL) - 25 - ch_Teki1_1_Sy1_2(iL) / 2), New Size(40 + ch_Teki1_1_Sx1_2(iL), 80 + ch_Teki1_1_Sy1_2(iL))), New Rectangle(New Point(40, 0), New Size(40, 80)), GraphicsUnit.Pixel)
                                Else
                                    ' Plain-mode strips in this layout also sit at Py+5.
                                    g.DrawImage(PicMyshot1yg.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) + 10 - 11, ch_Teki1_1_Py(iL) + 5 - 10 * ch_Teki1_1_BkfCnt1_1(iL)), New Size(10, 1 + 10 * ch_Teki1_1_BkfCnt1_1(iL))), New Rectangle(New Point(0, 0), New Size(12, 8)), GraphicsUnit.Pixel)
                                    g.DrawImage(PicMyshot1yg.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) + 10 + 11, ch_Teki1_1_Py(iL) + 5 - 10 * ch_Teki1_1_BkfCnt1_1(iL)), New Size(10, 1 + 10 * ch_Teki1_1_BkfCnt1_1(iL))), New Rectangle(New Point(0, 0), New Size(12, 8)), GraphicsUnit.Pixel)
                                    g.DrawImage(PicTeki1_0_1.Image, ch_Teki1_1_Px(iL) - 25, ch_Teki1_1_Py(iL) - 25, 80, 80)
                                    ' Plain mode keeps both overlay halves at 40 by 80 and applies
                                    ' only the sideways Rt1_2 slide.
                                    g.DrawImage(PicTeki1_0_3.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) - 25 - ch_Teki1_1_Rt1_2(iL), ch_Teki1_1_Py(iL) - 25), New Size(40, 80)), New Rectangle(New Point(0, 0), New Size(40, 80)), GraphicsUnit.Pixel)
                                    g.DrawImage(PicTeki1_0_3.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) - 25 + 40 + ch_Teki1_1_Rt1_2(iL), ch_Teki1_1_Py(iL) - 25), New Size(40, 80)), New Rectangle(New Point(40, 0), New Size(40, 80)), GraphicsUnit.Pixel)
                                End If
                            End If
                        End If
                    End If

                    ' Slots 3 and 4 draw the same small PicTeki1_0_1 layout that slots 0 to 2 use
                    ' on backgrounds 1 and 2. They do so on every m_Back_No and never animate.
                    If iL = 3 Or iL = 4 Then
                        If D2_1D = 1 Then
                            g.DrawImage(PicMyshot1yg.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) + 11 - 10 - ch_Teki1_1_Sx1_1(iL), ch_Teki1_1_Py(iL) - 5 - ch_Teki1_1_Sy1_1(iL) / 2 - 10 * ch_Teki1_1_BkfCnt1_1(iL)), New Size(8 + ch_Teki1_1_Sx1_1(iL) / 2, 1 + ch_Teki1_1_Sy1_1(iL) + 10 * ch_Teki1_1_BkfCnt1_1(iL))), New Rectangle(New Point(0, 0), New Size(16, 8)), GraphicsUnit.Pixel)
                            g.DrawImage(PicMyshot1yg.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) + 11 + 10, ch_Teki1_1_Py(iL) - 5 - ch_Teki1_1_Sy1_2(iL) / 2 - 10 * ch_Teki1_1_BkfCnt1_1(iL)), New Size(8 + ch_Teki1_1_Sx1_2(iL) / 2, 1 + ch_Teki1_1_Sy1_2(iL) + 10 * ch_Teki1_1_BkfCnt1_1(iL))), New Rectangle(New Point(0, 0), New Size(16, 8)), GraphicsUnit.Pixel)
                            g.DrawImage(PicTeki1_0_1.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) - 15 - ch_Teki1_1_Sx1_1(iL), ch_Teki1_1_Py(iL) - 15 - ch_Teki1_1_Sy1_1(iL) / 2), New Size(30 + ch_Teki1_1_Sx1_1(iL), 60 + ch_Teki1_1_Sy1_1(iL))), New Rectangle(New Point(0, 0), New Size(30, 60)), GraphicsUnit.Pixel)
                            g.DrawImage(PicTeki1_0_1.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) - 15 + 30, ch_Teki1_1_Py(iL) - 15 - ch_Teki1_1_Sy1_2(iL) / 2), New Size(30 + ch_Teki1_1_Sx1_2(iL), 60 + ch_Teki1_1_Sy1_2(iL))), New Rectangle(New Point(30, 0), New Size(30, 60)), GraphicsUnit.Pixel)
                        Else
                            g.DrawImage(PicMyshot1yg.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) + 10 - 11, ch_Teki1_1_Py(iL) - 5 - 10 * ch_Teki1_1_BkfCnt1_1(iL)), New Size(10, 1 + 10 * ch_Teki1_1_BkfCnt1_1(iL))), New Rectangle(New Point(0, 0), New Size(12, 8)), GraphicsUnit.Pixel)
                            g.DrawImage(PicMyshot1yg.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) + 10 + 11, ch_Teki1_1_Py(iL) - 5 - 10 * ch_Teki1_1_BkfCnt1_1(iL)), New Size(10, 1 + 10 * ch_Teki1_1_BkfCnt1_1(iL))), New Rectangle(New Point(0, 0), New Size(12, 8)), GraphicsUnit.Pixel)
                            g.DrawImage(PicTeki1_0_1.Image, ch_Teki1_1_Px(iL) - 15, ch_Teki1_1_Py(iL) - 15, 60, 60)
                        End If
                    End If

                    ' This branch covers slots 5 to 17, 19 to 21, 42 and 43. Slot 18 is excluded
                    ' and drawn with a different image further down.
                    If (iL >= 5 And iL <= 14) Or (iL >= 15 And iL <= 17) Or (iL >= 19 And iL <= 21) Or iL = 42 Or iL = 43 Then
                        ' Backgrounds 1 and 2: PicTeki1_0_4 alone at 80 by 80, with strips at
                        ' Py+5. No counters move.
                        If m_Back_No >= 1 And m_Back_No <= 2 Then
                            If D2_1D = 1 Then
                                g.DrawImage(PicMyshot1yg.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) + 11 - 10 - ch_Teki1_1_Sx1_1(iL), ch_Teki1_1_Py(iL) + 5 - ch_Teki1_1_Sy1_1(iL) / 2 - 10 * ch_Teki1_1_BkfCnt1_1(iL)), New Size(8 + ch_Teki1_1_Sx1_1(iL) / 2, 1 + ch_Teki1_1_Sy1_1(iL) + 10 * ch_Teki1_1_BkfCnt1_1(iL))), New Rectangle(New Point(0, 0), New Size(16, 8)), GraphicsUnit.Pixel)
                                g.DrawImage(PicMyshot1yg.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) + 11 + 10, ch_Teki1_1_Py(iL) + 5 - ch_Teki1_1_Sy1_2(iL) / 2 - 10 * ch_Teki1_1_BkfCnt1_1(iL)), New Size(8 + ch_Teki1_1_Sx1_2(iL) / 2, 1 + ch_Teki1_1_Sy1_2(iL) + 10 * ch_Teki1_1_BkfCnt1_1(iL))), New Rectangle(New Point(0, 0), New Size(16, 8)), GraphicsUnit.Pixel)
                                ' PicTeki1_0_4 is cut into 40 by 80 halves (source columns 0 to 39
                                ' and 40 to 79) that meet on the seam at Px+15, the same way the
                                ' PicTeki1_0_1 halves do.
                                g.DrawImage(PicTeki1_0_4.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) - 25 - ch_Teki1_1_Sx1_1(iL), ch_Teki1_1_Py(iL) - 25 - ch_Teki1_1_Sy1_1(iL) / 2), New Size(40 + ch_Teki1_1_Sx1_1(iL), 80 + ch_Teki1_1_Sy1_1(iL))), New Rectangle(New Point(0, 0), New Size(40, 80)), GraphicsUnit.Pixel)
                                g.DrawImage(PicTeki1_0_4.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) - 25 + 40, ch_Teki1_1_Py(iL) - 25 - ch_Teki1_1_Sy1_2(iL) / 2), New Size(40 + ch_Teki1_1_Sx1_2(iL), 80 + ch_Teki1_1_Sy1_2(iL))), New Rectangle(New Point(40, 0), New Size(40, 80)), GraphicsUnit.Pixel)
                            Else
                                g.DrawImage(PicMyshot1yg.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) + 10 - 11, ch_Teki1_1_Py(iL) + 5 - 10 * ch_Teki1_1_BkfCnt1_1(iL)), New Size(10, 1 + 10 * ch_Teki1_1_BkfCnt1_1(iL))), New Rectangle(New Point(0, 0), New Size(12, 8)), GraphicsUnit.Pixel)
                                g.DrawImage(PicMyshot1yg.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) + 10 + 11, ch_Teki1_1_Py(iL) + 5 - 10 * ch_Teki1_1_BkfCnt1_1(iL)), New Size(10, 1 + 10 * ch_Teki1_1_BkfCnt1_1(iL))), New Rectangle(New Point(0, 0), New Size(12, 8)), GraphicsUnit.Pixel)
                                ' Here PicTeki1_0_4 is drawn whole on its own. On backgrounds 3 to
                                ' 8 its halves are instead laid over a 100 by 100 PicTeki1_0_1.
                                g.DrawImage(PicTeki1_0_4.Image, ch_Teki1_1_Px(iL) - 25, ch_Teki1_1_Py(iL) - 25, 80, 80)
                            End If
                        End If

                        ' Backgrounds 3 to 8 animate in a 62-call cycle with a second offset,
                        ' Rt1_3, for vertical movement. The halves open sideways, move down, move
                        ' back up, then close.
                        If m_Back_No >= 3 And m_Back_No <= 8 Then
                            If ch_Teki1_1_Py(iL) >= 60 And ch_Teki1_1_Py(iL) <= 860 Then
                                ' Trace from Rt1_1, Rt1_2 and Rt1_3 all at 0: counts 2 to 10 open
                                ' the halves to Rt1_2=18; 22 to 30 move them down to Rt1_3=18; 42
                                ' to 50 lift them back to Rt1_3=0; 52 to 60 close them to Rt1_2=0;
                                ' 62 wraps to 0. The counts in between (11 to 21, 31 to 41, 51 and
                                ' 61) hold each position. Both offsets end where they started.
                                ch_Teki1_1_Rt1_1(iL) += 1
                                If ch_Teki1_1_Rt1_1(iL) > 1 And ch_Teki1_1_Rt1_1(iL) <= 10 Then
                                    ch_Teki1_1_Rt1_2(iL) += 2
                                End If
                                If ch_Teki1_1_Rt1_1(iL) > 21 And ch_Teki1_1_Rt1_1(iL) <= 30 Then
                                    ' Rt1_3 changes only in this cycle. Slots 0 to 2 never touch
                                    ' it.
                                    ch_Teki1_1_Rt1_3(iL) += 2
                                End If
                                If ch_Teki1_1_Rt1_1(iL) > 41 And ch_Teki1_1_Rt1_1(iL) <= 50 Then
                                    ch_Teki1_1_Rt1_3(iL) -= 2
                                End If
                                If ch_Teki1_1_Rt1_1(iL) > 51 And ch_Teki1_1_Rt1_1(iL) <= 60 Then
                                    ch_Teki1_1_Rt1_2(iL) -= 2
                                End If
                                ' The wrap comes after 61 instead of 31, so this group's cycle is
                                ' nearly twice as long as that of slots 0 to 2, although both use
                                ' the same Rt1_1 array.
                                If ch_Teki1_1_Rt1_1(iL) > 61 Then ch_Teki1_1_Rt1_1(iL) = 0
                            End If

                            If D2_1D = 1 Then
                                g.DrawImage(PicMyshot1yg.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) + 11 - 10 - ch_Teki1_1_Sx1_1(iL), ch_Teki1_1_Py(iL) + 5 - ch_Teki1_1_Sy1_1(iL) / 2 - 10 * ch_Teki1_1_BkfCnt1_1(iL)), New Size(8 + ch_Teki1_1_Sx1_1(iL) / 2, 1 + ch_Teki1_1_Sy1_1(iL) + 10 * ch_Teki1_1_BkfCnt1_1(iL))), New Rectangle(New Point(0, 0), New Size(16, 8)), GraphicsUnit.Pixel)
                                g.DrawImage(PicMyshot1yg.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) + 11 + 10, ch_Teki1_1_Py(iL) + 5 - ch_Teki1_1_Sy1_2(iL) / 2 - 10 * ch_Teki1_1_BkfCnt1_1(iL)), New Size(8 + ch_Teki1_1_Sx1_2(iL) / 2, 1 + ch_Teki1_1_Sy1_2(iL) + 10 * ch_Teki1_1_BkfCnt1_1(iL))), New Rectangle(New Point(0, 0), New Size(16, 8)), GraphicsUnit.Pixel)
                                ' A 100 by 100 PicTeki1_0_1 base at Px-35, again centred on
                                ' (Px+15, Py+15), sits behind the moving halves. It does not move
                                ' with Rt1_3.
                                g.DrawImage(PicTeki1_0_1.Image, ch_Teki1_1_Px(iL) - 35, ch_Teki1_1_Py(iL) - 35, 100, 100)
                                ' The overlay halves shift sideways by Rt1_2 as before, and both
                                ' move down together by Rt1_3. Example with Py=100, Sy1_1=0 and
                                ' Rt1_3=18: the top is 100-25+18=93 instead of 75.
                                g.DrawImage(PicTeki1_0_4.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) - 25 - ch_Teki1_1_Sx1_1(iL) - ch_Teki1_1_Rt1_2(iL), ch_Teki1_1_Py(iL) - 25 + ch_Teki1_1_Rt1_3(iL) - ch_Teki1_1_Sy1_1(iL) / 2), New Size(40 + ch_Teki1_1_Sx1_1(iL), 80 + ch_Teki1_1_Sy1_1(iL))), New Rectangle(New Point(0, 0), New Size(40, 80)), GraphicsUnit.Pixel)
                                g.DrawImage(PicTeki1_0_4.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) - 25 + 40 + ch_Teki1_1_Rt1_2(iL), ch_Teki1_1_Py(iL) - 25 + ch_Teki1_1_Rt1_3(iL) - ch_Teki1_1_Sy1_2(iL) / 2), New Size(40 + ch_Teki1_1_Sx1_2(iL), 80 + ch_Teki1_1_Sy1_2(iL))), New Rectangle(New Point(40, 0), New Size(40, 80)), GraphicsUnit.Pixel)
                            Else
                                g.DrawImage(PicMyshot1yg.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) + 10 - 11, ch_Teki1_1_Py(iL) + 5 - 10 * ch_Teki1_1_BkfCnt1_1(iL)), New Size(10, 1 + 10 * ch_Teki1_1_BkfCnt1_1(iL))), New Rectangle(New Point(0, 0), New Size(12, 8)), GraphicsUnit.Pixel)
                                g.DrawImage(PicMyshot1yg.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) + 10 + 11, ch_Teki1_1_Py(iL) + 5 - 10 * ch_Teki1_1_BkfCnt1_1(iL)), New Size(10, 1 + 10 * ch_Teki1_1_BkfCnt1_1(iL))), New Rectangle(New Point(0, 0), New Size(12, 8)), GraphicsUnit.Pixel)
                                g.DrawImage(PicTeki1_0_1.Image, ch_Teki1_1_Px(iL) - 35, ch_Teki1_1_Py(iL) - 35, 100, 100)
                                ' Plain-mode halves stay a fixed 40 by 80 but take the same Rt1_2
                                ' and Rt1_3 offsets as in stretched mode.
                                g.DrawImage(PicTeki1_0_4.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) - 25 - ch_Teki1_1_Rt1_2(iL), ch_Teki1_1_Py(iL) - 25 + ch_Teki1_1_Rt1_3(iL)), New Size(40, 80)), New Rectangle(New Point(0, 0), New Size(40, 80)), GraphicsUnit.Pixel)
                                g.DrawImage(PicTeki1_0_4.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) - 25 + 40 + ch_Teki1_1_Rt1_2(iL), ch_Teki1_1_Py(iL) - 25 + ch_Teki1_1_Rt1_3(iL)), New Size(40, 80)), New Rectangle(New Point(40, 0), New Size(40, 80)), GraphicsUnit.Pixel)
                            End If
                        End If
                    End If

                    ' Slots 18 and 22 draw PicTeki1_0_53 at 200 by 160, centred on (Px+15, Py+15),
                    ' on every background.
                    If iL = 18 Or iL = 22 Then
                        If D2_1D = 1 Then
                            g.DrawImage(PicMyshot1yg.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) + 11 - 10 - ch_Teki1_1_Sx1_1(iL), ch_Teki1_1_Py(iL) - 5 - ch_Teki1_1_Sy1_1(iL) / 2 - 10 * ch_Teki1_1_BkfCnt1_1(iL)), New Size(8 + ch_Teki1_1_Sx1_1(iL) / 2, 1 + ch_Teki1_1_Sy1_1(iL) + 10 * ch_Teki1_1_BkfCnt1_1(iL))), New Rectangle(New Point(0, 0), New Size(16, 8)), GraphicsUnit.Pixel)
                            g.DrawImage(PicMyshot1yg.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) + 11 + 10, ch_Teki1_1_Py(iL) - 5 - ch_Teki1_1_Sy1_2(iL) / 2 - 10 * ch_Teki1_1_BkfCnt1_1(iL)), New Size(8 + ch_Teki1_1_Sx1_2(iL) / 2, 1 + ch_Teki1_1_Sy1_2(iL) + 10 * ch_Teki1_1_BkfCnt1_1(iL))), New Rectangle(New Point(0, 0), New Size(16, 8)), GraphicsUnit.Pixel)
                            ' The large sprite is cut into 100 by 160 halves. Example with Px=300,
                            ' Py=200, Sx1_1=20 and Sy1_1=10: the left half is at x=195, y=130, 120
                            ' by 170, and its right edge is still 315, which is Px+15.
                            g.DrawImage(PicTeki1_0_53.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) - 85 - ch_Teki1_1_Sx1_1(iL), ch_Teki1_1_Py(iL) - 65 - ch_Teki1_1_Sy1_1(iL) / 2), New Size(100 + ch_Teki1_1_Sx1_1(iL), 160 + ch_Teki1_1_Sy1_1(iL))), New Rectangle(New Point(0, 0), New Size(100, 160)), GraphicsUnit.Pixel)
                            g.DrawImage(PicTeki1_0_53.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) - 85 + 100, ch_Teki1_1_Py(iL) - 65 - ch_Teki1_1_Sy1_2(iL) / 2), New Size(100 + ch_Teki1_1_Sx1_2(iL), 160 + ch_Teki1_1_Sy1_2(iL))), New Rectangle(New Point(100, 0), New Size(100, 160)), GraphicsUnit.Pixel)
                        Else
                            g.DrawImage(PicMyshot1yg.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) + 10 - 11, ch_Teki1_1_Py(iL) - 5 - 10 * ch_Teki1_1_BkfCnt1_1(iL)), New Size(10, 1 + 10 * ch_Teki1_1_BkfCnt1_1(iL))), New Rectangle(New Point(0, 0), New Size(12, 8)), GraphicsUnit.Pixel)
                            g.DrawImage(PicMyshot1yg.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) + 10 + 11, ch_Teki1_1_Py(iL) - 5 - 10 * ch_Teki1_1_BkfCnt1_1(iL)), New Size(10, 1 + 10 * ch_Teki1_1_BkfCnt1_1(iL))), New Rectangle(New Point(0, 0), New Size(12, 8)), GraphicsUnit.Pixel)
                            ' Plain mode draws the sprite whole, matching the stretched halves
                            ' when all Sx and Sy values are 0.
                            g.DrawImage(PicTeki1_0_53.Image, ch_Teki1_1_Px(iL) - 85, ch_Teki1_1_Py(iL) - 65, 200, 160)
                        End If
                    End If

                    ' Slot 23 uses the largest regular sprite, PicTeki1_0_54 at 240 by 220. It is
                    ' centred horizontally on Px+15 but vertically on Py+25 (Py-85 plus half of
                    ' 220), 10 px lower than the other body sprites.
                    If iL = 23 Then
                        If D2_1D = 1 Then
                            g.DrawImage(PicMyshot1yg.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) + 11 - 10 - ch_Teki1_1_Sx1_1(iL), ch_Teki1_1_Py(iL) - 5 - ch_Teki1_1_Sy1_1(iL) / 2 - 10 * ch_Teki1_1_BkfCnt1_1(iL)), New Size(8 + ch_Teki1_1_Sx1_1(iL) / 2, 1 + ch_Teki1_1_Sy1_1(iL) + 10 * ch_Teki1_1_BkfCnt1_1(iL))), New Rectangle(New Point(0, 0), New Size(16, 8)), GraphicsUnit.Pixel)
                            g.DrawImage(PicMyshot1yg.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) + 11 + 10, ch_Teki1_1_Py(iL) - 5 - ch_Teki1_1_Sy1_2(iL) / 2 - 10 * ch_Teki1_1_BkfCnt1_1(iL)), New Size(8 + ch_Teki1_1_Sx1_2(iL) / 2, 1 + ch_Teki1_1_Sy1_2(iL) + 10 * ch_Teki1_1_BkfCnt1_1(iL))), New Rectangle(New Point(0, 0), New Size(16, 8)), GraphicsUnit.Pixel)
                            g.DrawImage(PicTeki1_0_54.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) - 105 - ch_Teki1_1_Sx1_1(iL), ch_Teki1_1_Py(iL) - 85 - ch_Teki1_1_Sy1_1(iL) / 2), New Size(120 + ch_Teki1_1_Sx1_1(iL), 220 + ch_Teki1_1_Sy1_1(iL))), New Rectangle(New Point(0, 0), New Size(120, 220)), GraphicsUnit.Pixel)
                            g.DrawImage(PicTeki1_0_54.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) - 105 + 120, ch_Teki1_1_Py(iL) - 85 - ch_Teki1_1_Sy1_2(iL) / 2), New Size(120 + ch_Teki1_1_Sx1_2(iL), 220 + ch_Teki1_1_Sy1_2(iL))), New Rectangle(New Point(120, 0), New Size(120, 220)), GraphicsUnit.Pixel)
                        Else
                            g.DrawImage(PicMyshot1yg.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) + 10 - 11, ch_Teki1_1_Py(iL) - 5 - 10 * ch_Teki1_1_BkfCnt1_1(iL)), New Size(10, 1 + 10 * ch_Teki1_1_BkfCnt1_1(iL))), New Rectangle(New Point(0, 0), New Size(12, 8)), GraphicsUnit.Pixel)
                            g.DrawImage(PicMyshot1yg.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) + 10 + 11, ch_Teki1_1_Py(iL) - 5 - 10 * ch_Teki1_1_BkfCnt1_1(iL)), New Size(10, 1 + 10 * ch_Teki1_1_BkfCnt1_1(iL))), New Rectangle(New Point(0, 0), New Size(12, 8)), GraphicsUnit.Pixel)
                            ' The whole 240 by 220 image is scaled into one box from (Px-105,
                            ' Py-85).
                            g.DrawImage(PicTeki1_0_54.Image, ch_Teki1_1_Px(iL) - 105, ch_Teki1_1_Py(iL) - 85, 240, 220)
                        End If
                    End If

                    ' Slots 24 and 25 use the same 200 by 160 geometry as slots 18 and 22, with
                    ' PicTeki1_0_52.
                    If iL = 24 Or iL = 25 Then
                        If D2_1D = 1 Then
                            g.DrawImage(PicMyshot1yg.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) + 11 - 10 - ch_Teki1_1_Sx1_1(iL), ch_Teki1_1_Py(iL) - 5 - ch_Teki1_1_Sy1_1(iL) / 2 - 10 * ch_Teki1_1_BkfCnt1_1(iL)), New Size(8 + ch_Teki1_1_Sx1_1(iL) / 2, 1 + ch_Teki1_1_Sy1_1(iL) + 10 * ch_Teki1_1_BkfCnt1_1(iL))), New Rectangle(New Point(0, 0), New Size(16, 8)), GraphicsUnit.Pixel)
                            g.DrawImage(PicMyshot1yg.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) + 11 + 10, ch_Teki1_1_Py(iL) - 5 - ch_Teki1_1_Sy1_2(iL) / 2 - 10 * ch_Teki1_1_BkfCnt1_1(iL)), New Size(8 + ch_Teki1_1_Sx1_2(iL) / 2, 1 + ch_Teki1_1_Sy1_2(iL) + 10 * ch_Teki1_1_BkfCnt1_1(iL))), New Rectangle(New Point(0, 0), New Size(16, 8)), GraphicsUnit.Pixel)
                            g.DrawImage(PicTeki1_0_52.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) - 85 - ch_Teki1_1_Sx1_1(iL), ch_Teki1_1_Py(iL) - 65 - ch_Teki1_1_Sy1_1(iL) / 2), New Size(100 + ch_Teki1_1_Sx1_1(iL), 160 + ch_Teki1_1_Sy1_1(iL))), New Rectangle(New Point(0, 0), New Size(100, 160)), GraphicsUnit.Pixel)
                            g.DrawImage(PicTeki1_0_52.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) - 85 + 100, ch_Teki1_1_Py(iL) - 65 - ch_Teki1_1_Sy1_2(iL) / 2), New Size(100 + ch_Teki1_1_Sx1_2(iL), 160 + ch_Teki1_1_Sy1_2(iL))), New Rectangle(New Point(100, 0), New Size(100, 160)), GraphicsUnit.Pixel)
                        Else
                            g.DrawImage(PicMyshot1yg.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) + 10 - 11, ch_Teki1_1_Py(iL) - 5 - 10 * ch_Teki1_1_BkfCnt1_1(iL)), New Size(10, 1 + 10 * ch_Teki1_1_BkfCnt1_1(iL))), New Rectangle(New Point(0, 0), New Size(12, 8)), GraphicsUnit.Pixel)
                            g.DrawImage(PicMyshot1yg.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) + 10 + 11, ch_Teki1_1_Py(iL) - 5 - 10 * ch_Teki1_1_BkfCnt1_1(iL)), New Size(10, 1 + 10 * ch_Teki1_1_BkfCnt1_1(iL))), New Rectangle(New Point(0, 0), New Size(12, 8)), GraphicsUnit.Pixel)
                            g.DrawImage(PicTeki1_0_52.Image, ch_Teki1_1_Px(iL) - 85, ch_Teki1_1_Py(iL) - 65, 200, 160)
                        End If
                    End If

                    ' Slots 26 and 27 use the same image and geometry as slots 18 and 22.
                    If iL = 26 Or iL = 27 Then
                        If D2_1D = 1 Then
                            g.DrawImage(PicMyshot1yg.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) + 11 - 10 - ch_Teki1_1_Sx1_1(iL), ch_Teki1_1_Py(iL) - 5 - ch_Teki1_1_Sy1_1(iL) / 2 - 10 * ch_Teki1_1_BkfCnt1_1(iL)), New Size(8 + ch_Teki1_1_Sx1_1(iL) / 2, 1 + ch_Teki1_1_Sy1_1(iL) + 10 * ch_Teki1_1_BkfCnt1_1(iL))), New Rectangle(New Point(0, 0), New Size(16, 8)), GraphicsUnit.Pixel)
                            g.DrawImage(PicMyshot1yg.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) + 11 + 10, ch_Teki1_1_Py(iL) - 5 - ch_Teki1_1_Sy1_2(iL) / 2 - 10 * ch_Teki1_1_BkfCnt1_1(iL)), New Size(8 + ch_Teki1_1_Sx1_2(iL) / 2, 1 + ch_Teki1_1_Sy1_2(iL) + 10 * ch_Teki1_1_BkfCnt1_1(iL))), New Rectangle(New Point(0, 0), New Size(16, 8)), GraphicsUnit.Pixel)
                            g.DrawImage(PicTeki1_0_53.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) - 85 - ch_Teki1_1_Sx1_1(iL), ch_Teki1_1_Py(iL) - 65 - ch_Teki1_1_Sy1_1(iL) / 2), New Size(100 + ch_Teki1_1_Sx1_1(iL), 160 + ch_Teki1_1_Sy1_1(iL))), New Rectangle(New Point(0, 0), New Size(100, 160)), GraphicsUnit.Pixel)
                            g.DrawImage(PicTeki1_0_53.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) - 85 + 100, ch_Teki1_1_Py(iL) - 65 - ch_Teki1_1_Sy1_2(iL) / 2), New Size(100 + ch_Teki1_1_Sx1_2(iL), 160 + ch_Teki1_1_Sy1_2(iL))), New Rectangle(New Point(100, 0), New Size(100, 160)), GraphicsUnit.Pixel)
                        Else
                            g.DrawImage(PicMyshot1yg.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) + 10 - 11, ch_Teki1_1_Py(iL) - 5 - 10 * ch_Teki1_1_BkfCnt1_1(iL)), New Size(10, 1 + 10 * ch_Teki1_1_BkfCnt1_1(iL))), New Rectangle(New Point(0, 0), New Size(12, 8)), GraphicsUnit.Pixel)
                            g.DrawImage(PicMyshot1yg.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) + 10 + 11, ch_Teki1_1_Py(iL) - 5 - 10 * ch_Teki1_1_BkfCnt1_1(iL)), New Size(10, 1 + 10 * ch_Teki1_1_BkfCnt1_1(iL))), New Rectangle(New Point(0, 0), New Size(12, 8)), GraphicsUnit.Pixel)
                            g.DrawImage(PicTeki1_0_53.Image, ch_Teki1_1_Px(iL) - 85, ch_Teki1_1_Py(iL) - 65, 200, 160)
                        End If
                    End If

                    ' Slots 28 to 30 draw PicTeki1_0_51 only on backgrounds 1 to 5. On any other
                    ' m_Back_No they stay active but draw nothing.
                    If iL = 28 Or iL = 29 Or iL = 30 Then
                        If m_Back_No >= 1 And m_Back_No <= 4 Then
                            If D2_1D = 1 Then
                                g.DrawImage(PicMyshot1yg.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) + 11 - 10 - ch_Teki1_1_Sx1_1(iL), ch_Teki1_1_Py(iL) - 5 - ch_Teki1_1_Sy1_1(iL) / 2 - 10 * ch_Teki1_1_BkfCnt1_1(iL)), New Size(8 + ch_Teki1_1_Sx1_1(iL) / 2, 1 + ch_Teki1_1_Sy1_1(iL) + 10 * ch_Teki1_1_BkfCnt1_1(iL))), New Rectangle(New Point(0, 0), New Size(16, 8)), GraphicsUnit.Pixel)
                                g.DrawImage(PicMyshot1yg.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) + 11 + 10, ch_Teki1_1_Py(iL) - 5 - ch_Teki1_1_Sy1_2(iL) / 2 - 10 * ch_Teki1_1_BkfCnt1_1(iL)), New Size(8 + ch_Teki1_1_Sx1_2(iL) / 2, 1 + ch_Teki1_1_Sy1_2(iL) + 10 * ch_Teki1_1_BkfCnt1_1(iL))), New Rectangle(New Point(0, 0), New Size(16, 8)), GraphicsUnit.Pixel)
                                g.DrawImage(PicTeki1_0_51.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) - 85 - ch_Teki1_1_Sx1_1(iL), ch_Teki1_1_Py(iL) - 65 - ch_Teki1_1_Sy1_1(iL) / 2), New Size(100 + ch_Teki1_1_Sx1_1(iL), 160 + ch_Teki1_1_Sy1_1(iL))), New Rectangle(New Point(0, 0), New Size(100, 160)), GraphicsUnit.Pixel)
                                g.DrawImage(PicTeki1_0_51.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) - 85 + 100, ch_Teki1_1_Py(iL) - 65 - ch_Teki1_1_Sy1_2(iL) / 2), New Size(100 + ch_Teki1_1_Sx1_2(iL), 160 + ch_Teki1_1_Sy1_2(iL))), New Rectangle(New Point(100, 0), New Size(100, 160)), GraphicsUnit.Pixel)
                            Else
                                g.DrawImage(PicMyshot1yg.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) + 10 - 11, ch_Teki1_1_Py(iL) - 5 - 10 * ch_Teki1_1_BkfCnt1_1(iL)), New Size(10, 1 + 10 * ch_Teki1_1_BkfCnt1_1(iL))), New Rectangle(New Point(0, 0), New Size(12, 8)), GraphicsUnit.Pixel)
                                g.DrawImage(PicMyshot1yg.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) + 10 + 11, ch_Teki1_1_Py(iL) - 5 - 10 * ch_Teki1_1_BkfCnt1_1(iL)), New Size(10, 1 + 10 * ch_Teki1_1_BkfCnt1_1(iL))), New Rectangle(New Point(0, 0), New Size(12, 8)), GraphicsUnit.Pixel)
                                g.DrawImage(PicTeki1_0_51.Image, ch_Teki1_1_Px(iL) - 85, ch_Teki1_1_Py(iL) - 65, 200, 160)
                            End If
                        End If

                        ' Background 5 gets the same image and geometry as backgrounds 1 to 4. The
                        ' two tests do not overlap, so each m_Back_No selects at most one block.
                        If m_Back_No = 5 Then
                            If D2_1D = 1 Then
                                g.DrawImage(PicMyshot1yg.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) + 11 - 10 - ch_Teki1_1_Sx1_1(iL), ch_Teki1_1_Py(iL) - 5 - ch_Teki1_1_Sy1_1(iL) / 2 - 10 * ch_Teki1_1_BkfCnt1_1(iL)), New Size(8 + ch_Teki1_1_Sx1_1(iL) / 2, 1 + ch_Teki1_1_Sy1_1(iL) + 10 * ch_Teki1_1_BkfCnt1_1(iL))), New Rectangle(New Point(0, 0), New Size(16, 8)), GraphicsUnit.Pixel)
                                g.DrawImage(PicMyshot1yg.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) + 11 + 10, ch_Teki1_1_Py(iL) - 5 - ch_Teki1_1_Sy1_2(iL) / 2 - 10 * ch_Teki1_1_BkfCnt1_1(iL)), New Size(8 + ch_Teki1_1_Sx1_2(iL) / 2, 1 + ch_Teki1_1_Sy1_2(iL) + 10 * ch_Teki1_1_BkfCnt1_1(iL))), New Rectangle(New Point(0, 0), New Size(16, 8)), GraphicsUnit.Pixel)
                                g.DrawImage(PicTeki1_0_51.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) - 85 - ch_Teki1_1_Sx1_1(iL), ch_Teki1_1_Py(iL) - 65 - ch_Teki1_1_Sy1_1(iL) / 2), New Size(100 + ch_Teki1_1_Sx1_1(iL), 160 + ch_Teki1_1_Sy1_1(iL))), New Rectangle(New Point(0, 0), New Size(100, 160)), GraphicsUnit.Pixel)
                                g.DrawImage(PicTeki1_0_51.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) - 85 + 100, ch_Teki1_1_Py(iL) - 65 - ch_Teki1_1_Sy1_2(iL) / 2), New Size(100 + ch_Teki1_1_Sx1_2(iL), 160 + ch_Teki1_1_Sy1_2(iL))), New Rectangle(New Point(100, 0), New Size(100, 160)), GraphicsUnit.Pixel)
                            Else
                                g.DrawImage(PicMyshot1yg.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) + 10 - 11, ch_Teki1_1_Py(iL) - 5 - 10 * ch_Teki1_1_BkfCnt1_1(iL)), New Size(10, 1 + 10 * ch_Teki1_1_BkfCnt1_1(iL))), New Rectangle(New Point(0, 0), New Size(12, 8)), GraphicsUnit.Pixel)
                                g.DrawImage(PicMyshot1yg.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) + 10 + 11, ch_Teki1_1_Py(iL) - 5 - 10 * ch_Teki1_1_BkfCnt1_1(iL)), New Size(10, 1 + 10 * ch_Teki1_1_BkfCnt1_1(iL))), New Rectangle(New Point(0, 0), New Size(12, 8)), GraphicsUnit.Pixel)
                                g.DrawImage(PicTeki1_0_51.Image, ch_Teki1_1_Px(iL) - 85, ch_Teki1_1_Py(iL) - 65, 200, 160)
                            End If
                        End If
                    End If

                    ' Slots 31 and 32 draw PicTeki1_0_8 at 80 by 100, spanning Py-35 to Py+65, so
                    ' its centre stays at Py+15.
                    If iL = 31 Or iL = 32 Then
                        If D2_1D = 1 Then
                            g.DrawImage(PicMyshot1yg.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) + 11 - 10 - ch_Teki1_1_Sx1_1(iL), ch_Teki1_1_Py(iL) - 5 - ch_Teki1_1_Sy1_1(iL) / 2 - 10 * ch_Teki1_1_BkfCnt1_1(iL)), New Size(8 + ch_Teki1_1_Sx1_1(iL) / 2, 1 + ch_Teki1_1_Sy1_1(iL) + 10 * ch_Teki1_1_BkfCnt1_1(iL))), New Rectangle(New Point(0, 0), New Size(16, 8)), GraphicsUnit.Pixel)
                            g.DrawImage(PicMyshot1yg.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) + 11 + 10, ch_Teki1_1_Py(iL) - 5 - ch_Teki1_1_Sy1_2(iL) / 2 - 10 * ch_Teki1_1_BkfCnt1_1(iL)), New Size(8 + ch_Teki1_1_Sx1_2(iL) / 2, 1 + ch_Teki1_1_Sy1_2(iL) + 10 * ch_Teki1_1_BkfCnt1_1(iL))), New Rectangle(New Point(0, 0), New Size(16, 8)), GraphicsUnit.Pixel)
                            g.DrawImage(PicTeki1_0_8.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) - 25 - ch_Teki1_1_Sx1_1(iL), ch_Teki1_1_Py(iL) - 35 - ch_Teki1_1_Sy1_1(iL) / 2), New Size(40 + ch_Teki1_1_Sx1_1(iL), 100 + ch_Teki1_1_Sy1_1(iL))), New Rectangle(New Point(0, 0), New Size(40, 100)), GraphicsUnit.Pixel)
                            g.DrawImage(PicTeki1_0_8.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) - 25 + 40, ch_Teki1_1_Py(iL) - 35 - ch_Teki1_1_Sy1_2(iL) / 2), New Size(40 + ch_Teki1_1_Sx1_2(iL), 100 + ch_Teki1_1_Sy1_2(iL))), New Rectangle(New Point(40, 0), New Size(40, 100)), GraphicsUnit.Pixel)
                        Else
                            g.DrawImage(PicMyshot1yg.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) + 10 - 11, ch_Teki1_1_Py(iL) - 5 - 10 * ch_Teki1_1_BkfCnt1_1(iL)), New Size(10, 1 + 10 * ch_Teki1_1_BkfCnt1_1(iL))), New Rectangle(New Point(0, 0), New Size(12, 8)), GraphicsUnit.Pixel)
                            g.DrawImage(PicMyshot1yg.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) + 10 + 11, ch_Teki1_1_Py(iL) - 5 - 10 * ch_Teki1_1_BkfCnt1_1(iL)), New Size(10, 1 + 10 * ch_Teki1_1_BkfCnt1_1(iL))), New Rectangle(New Point(0, 0), New Size(12, 8)), GraphicsUnit.Pixel)
                            g.DrawImage(PicTeki1_0_8.Image, ch_Teki1_1_Px(iL) - 25, ch_Teki1_1_Py(iL) - 35, 80, 100)
                        End If
                    End If

                    ' Slot 33 reuses the PicTeki1_0_53 layout of slots 18 and 22.
                    If iL = 33 Then
                        If D2_1D = 1 Then
                            g.DrawImage(PicMyshot1yg.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) + 11 - 10 - ch_Teki1_1_Sx1_1(iL), ch_Teki1_1_Py(iL) - 5 - ch_Teki1_1_Sy1_1(iL) / 2 - 10 * ch_Teki1_1_BkfCnt1_1(iL)), New Size(8 + ch_Teki1_1_Sx1_1(iL) / 2, 1 + ch_Teki1_1_Sy1_1(iL) + 10 * ch_Teki1_1_BkfCnt1_1(iL))), New Rectangle(New Point(0, 0), New Size(16, 8)), GraphicsUnit.Pixel)
                            g.DrawImage(PicMyshot1yg.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) + 11 + 10, ch_Teki1_1_Py(iL) - 5 - ch_Teki1_1_Sy1_2(iL) / 2 - 10 * ch_Teki1_1_BkfCnt1_1(iL)), New Size(8 + ch_Teki1_1_Sx1_2(iL) / 2, 1 + ch_Teki1_1_Sy1_2(iL) + 10 * ch_Teki1_1_BkfCnt1_1(iL))), New Rectangle(New Point(0, 0), New Size(16, 8)), GraphicsUnit.Pixel)
                            g.DrawImage(PicTeki1_0_53.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) - 85 - ch_Teki1_1_Sx1_1(iL), ch_Teki1_1_Py(iL) - 65 - ch_Teki1_1_Sy1_1(iL) / 2), New Size(100 + ch_Teki1_1_Sx1_1(iL), 160 + ch_Teki1_1_Sy1_1(iL))), New Rectangle(New Point(0, 0), New Size(100, 160)), GraphicsUnit.Pixel)
                            g.DrawImage(PicTeki1_0_53.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) - 85 + 100, ch_Teki1_1_Py(iL) - 65 - ch_Teki1_1_Sy1_2(iL) / 2), New Size(100 + ch_Teki1_1_Sx1_2(iL), 160 + ch_Teki1_1_Sy1_2(iL))), New Rectangle(New Point(100, 0), New Size(100, 160)), GraphicsUnit.Pixel)
                        Else
                            g.DrawImage(PicMyshot1yg.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) + 10 - 11, ch_Teki1_1_Py(iL) - 5 - 10 * ch_Teki1_1_BkfCnt1_1(iL)), New Size(10, 1 + 10 * ch_Teki1_1_BkfCnt1_1(iL))), New Rectangle(New Point(0, 0), New Size(12, 8)), GraphicsUnit.Pixel)
                            g.DrawImage(PicMyshot1yg.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) + 10 + 11, ch_Teki1_1_Py(iL) - 5 - 10 * ch_Teki1_1_BkfCnt1_1(iL)), New Size(10, 1 + 10 * ch_Teki1_1_BkfCnt1_1(iL))), New Rectangle(New Point(0, 0), New Size(12, 8)), GraphicsUnit.Pixel)
                            g.DrawImage(PicTeki1_0_53.Image, ch_Teki1_1_Px(iL) - 85, ch_Teki1_1_Py(iL) - 65, 200, 160)
                        End If
                    End If

                    ' Slots 40 and 41 on backgrounds 1 to 5. Only backgrounds 2 to 5 have a case
                    ' here. In stretched mode each case draws the sprite rotated by Mr1_1; in
                    ' plain mode it is drawn upright through g.
                    If m_Back_No >= 1 And m_Back_No <= 5 Then
                        If iL = 40 Or iL = 41 Then
                            If m_Back_No = 2 Then
                                If D2_1D = 1 Then
                                    ' A new matrix is built for each slot on each call, so angles
                                    ' never pile up between calls; the angle comes entirely from
                                    ' Mr1_1.
                                    Dim myMatrix As New System.Drawing.Drawing2D.Matrix()
                                    ' The rotation is 90 plus Mr1_1 degrees about (Px+15, Py+15),
                                    ' the same point the sprite is centred on, so it turns in
                                    ' place instead of swinging around a corner. Positive angles
                                    ' turn clockwise on screen because bitmap y grows downward.
                                    ' Mr1_1=0 gives a quarter turn; Mr1_1=-90 leaves the sprite
                                    ' upright.
                                    myMatrix.RotateAt(90 + ch_Teki1_1_Mr1_1(iL), New Point(ch_Teki1_1_Px(iL) + 15, ch_Teki1_1_Py(iL) + 15))

                                    ' Graphics.FromImage returns a new Graphics on every call. The
                                    ' Transform set here lives only on this object. Every other
                                    ' DrawImage in the loop goes through the unrotated g, so
                                    ' the rotation never carries over to later slots and there is
                                    ' nothing to restore afterwards.
                                    With Graphics.FromImage(CanvasWork)
                                        ' All rectangles below are written in unrotated
                                        ' coordinates, exactly as in the plain branches; the
                                        ' transform maps them around the pivot as they are drawn.
                                        .Transform = myMatrix
                                        If D2_1D = 1 Then
                                            .DrawImage(PicMyshot1yg.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) + 11 - 10 - ch_Teki1_1_Sx1_1(iL), ch_Teki1_1_Py(iL) - 5 - ch_Teki1_1_Sy1_1(iL) / 2 - 10 * ch_Teki1_1_BkfCnt1_1(iL)), New Size(8 + ch_Teki1_1_Sx1_1(iL) / 2, 1 + ch_Teki1_1_Sy1_1(iL) + 10 * ch_Teki1_1_BkfCnt1_1(iL))), New Rectangle(New Point(0, 0), New Size(16, 8)), GraphicsUnit.Pixel)
                                            .DrawImage(PicMyshot1yg.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) + 11 + 10, ch_Teki1_1_Py(iL) - 5 - ch_Teki1_1_Sy1_2(iL) / 2 - 10 * ch_Teki1_1_BkfCnt1_1(iL)), New Size(8 + ch_Teki1_1_Sx1_2(iL) / 2, 1 + ch_Teki1_1_Sy1_2(iL) + 10 * ch_Teki1_1_BkfCnt1_1(iL))), New Rectangle(New Point(0, 0), New Size(16, 8)), GraphicsUnit.Pixel)
                                            ' The seam at Px+15 passes through the pivot, so the
                                            ' split-half stretch and the rotation share the same
                                            ' centre line.
                                            .DrawImage(PicTeki1_0_8.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) - 25 - ch_Teki1_1_Sx1_1(iL), ch_Teki1_1_Py(iL) - 35 - ch_Teki1_1_Sy1_1(iL) / 2), New Size(40 + ch_Teki1_1_Sx1_1(iL), 100 + ch_Teki1_1_Sy1_1(iL))), New Rectangle(New Point(0, 0), New Size(40, 100)), GraphicsUnit.Pixel)
                                            .DrawImage(PicTeki1_0_8.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) - 25 + 40, ch_Teki1_1_Py(iL) - 35 - ch_Teki1_1_Sy1_2(iL) / 2), New Size(40 + ch_Teki1_1_Sx1_2(iL), 100 + ch_Teki1_1_Sy1_2(iL))), New Rectangle(New Point(40, 0), New Size(40, 100)), GraphicsUnit.Pixel)
                                        Else
                                            .DrawImage(PicMyshot1yg.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) + 10 - 11, ch_Teki1_1_Py(iL) - 5 - 10 * ch_Teki1_1_BkfCnt1_1(iL)), New Size(10, 1 + 10 * ch_Teki1_1_BkfCnt1_1(iL))), New Rectangle(New Point(0, 0), New Size(12, 8)), GraphicsUnit.Pixel)
                                            .DrawImage(PicMyshot1yg.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) + 10 + 11, ch_Teki1_1_Py(iL) - 5 - 10 * ch_Teki1_1_BkfCnt1_1(iL)), New Size(10, 1 + 10 * ch_Teki1_1_BkfCnt1_1(iL))), New Rectangle(New Point(0, 0), New Size(12, 8)), GraphicsUnit.Pixel)
                                            .DrawImage(PicTeki1_0_8.Image, ch_Teki1_1_Px(iL) - 25, ch_Teki1_1_Py(iL) - 35, 80, 100)
                                        End If
                                        ' Disposing inside the With block releases the rotated
                                        ' Graphics before the matrix it was given.
                                        .Dispose()
                                    End With
                                    ' The matrix is released only after the Graphics that used it,
                                    ' once for each rotated slot.
                                    myMatrix.Dispose()

                                Else
                                    ' Plain mode on background 2: the same PicTeki1_0_8 sprite is
                                    ' drawn upright on the shared g, and Mr1_1 is ignored.
                                    If D2_1D = 1 Then
                                        g.DrawImage(PicMyshot1yg.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) + 11 - 10 - ch_Teki1_1_Sx1_1(iL), ch_Teki1_1_Py(iL) - 5 - ch_Teki1_1_Sy1_1(iL) / 2 - 10 * ch_Teki1_1_BkfCnt1_1(iL)), New Size(8 + ch_Teki1_1_Sx1_1(iL) / 2, 1 + ch_Teki1_1_Sy1_1(iL) + 10 * ch_Teki1_1_BkfCnt1_1(iL))), New Rectangle(New Point(0, 0), New Size(16, 8)), GraphicsUnit.Pixel)
                                        g.DrawImage(PicMyshot1yg.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) + 11 + 10, ch_Teki1_1_Py(iL) - 5 - ch_Teki1_1_Sy1_2(iL) / 2 - 10 * ch_Teki1_1_BkfCnt1_1(iL)), New Size(8 + ch_Teki1_1_Sx1_2(iL) / 2, 1 + ch_Teki1_1_Sy1_2(iL) + 10 * ch_Teki1_1_BkfCnt1_1(iL))), New Rectangle(New Point(0, 0), New Size(16, 8)), GraphicsUnit.Pixel)
                                        g.DrawImage(PicTeki1_0_8.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) - 25 - ch_Teki1_1_Sx1_1(iL), ch_Teki1_1_Py(iL) - 35 - ch_Teki1_1_Sy1_1(iL) / 2), New Size(40 + ch_Teki1_1_Sx1_1(iL), 100 + ch_Teki1_1_Sy1_1(iL))), New Rectangle(New Point(0, 0), New Size(40, 100)), GraphicsUnit.Pixel)
                                        g.DrawImage(PicTeki1_0_8.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) - 25 + 40, ch_Teki1_1_Py(iL) - 35 - ch_Teki1_1_Sy1_2(iL) / 2), New Size(40 + ch_Teki1_1_Sx1_2(iL), 100 + ch_Teki1_1_Sy1_2(iL))), New Rectangle(New Point(40, 0), New Size(40, 100)), GraphicsUnit.Pixel)
                                    Else
                                        g.DrawImage(PicMyshot1yg.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) + 10 - 11, ch_Teki1_1_Py(iL) - 5 - 10 * ch_Teki1_1_BkfCnt1_1(iL)), New Size(10, 1 + 10 * ch_Teki1_1_BkfCnt1_1(iL))), New Rectangle(New Point(0, 0), New Size(12, 8)), GraphicsUnit.Pixel)
                                        g.DrawImage(PicMyshot1yg.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) + 10 + 11, ch_Teki1_1_Py(iL) - 5 - 10 * ch_Teki1_1_BkfCnt1_1(iL)), New Size(10, 1 + 10 * ch_Teki1_1_BkfCnt1_1(iL))), New Rectangle(New Point(0, 0), New Size(12, 8)), GraphicsUnit.Pixel)
                                        g.DrawImage(PicTeki1_0_8.Image, ch_Teki1_1_Px(iL) - 25, ch_Teki1_1_Py(iL) - 35, 80, 100)
                                    End If
                                End If
                            End If
                            ' Background 3 follows the same rotate-or-upright pattern but uses
                            ' PicTeki1_0_9: 80 by 60 from Py-15, cut into 40 by 60 halves, still
                            ' centred on the pivot.
                            If m_Back_No = 3 Then
                                If D2_1D = 1 Then
                                    Dim myMatrix As New System.Drawing.Drawing2D.Matrix()
                                    myMatrix.RotateAt(90 + ch_Teki1_1_Mr1_1(iL), New Point(ch_Teki1_1_Px(iL) + 15, ch_Teki1_1_Py(iL) + 15))

                                    With Graphics.FromImage(CanvasWork)
                                        .Transform = myMatrix
                                        If D2_1D = 1 Then
                                            .DrawImage(PicMyshot1yg.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) + 11 - 10 - ch_Teki1_1_Sx1_1(iL), ch_Teki1_1_Py(iL) - 5 - ch_Teki1_1_Sy1_1(iL) / 2 - 10 * ch_Teki1_1_BkfCnt1_1(iL)), New Size(8 + ch_Teki1_1_Sx1_1(iL) / 2, 1 + ch_Teki1_1_Sy1_1(iL) + 10 * ch_Teki1_1_BkfCnt1_1(iL))), New Rectangle(New Point(0, 0), New Size(16, 8)), GraphicsUnit.Pixel)
                                            .DrawImage(PicMyshot1yg.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) + 11 + 10, ch_Teki1_1_Py(iL) - 5 - ch_Teki1_1_Sy1_2(iL) / 2 - 10 * ch_Teki1_1_BkfCnt1_1(iL)), New Size(8 + ch_Teki1_1_Sx1_2(iL) / 2, 1 + ch_Teki1_1_Sy1_2(iL) + 10 * ch_Teki1_1_BkfCnt1_1(iL))), New Rectangle(New Point(0, 0), New Size(16, 8)), GraphicsUnit.Pixel)
                                            .DrawImage(PicTeki1_0_9.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) - 25 - ch_Teki1_1_Sx1_1(iL), ch_Teki1_1_Py(iL) - 15 - ch_Teki1_1_Sy1_1(iL) / 2), New Size(40 + ch_Teki1_1_Sx1_1(iL), 60 + ch_Teki1_1_Sy1_1(iL))), New Rectangle(New Point(0, 0), New Size(40, 60)), GraphicsUnit.Pixel)
                                            .DrawImage(PicTeki1_0_9.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) - 25 + 40, ch_Teki1_1_Py(iL) - 15 - ch_Teki1_1_Sy1_2(iL) / 2), New Size(40 + ch_Teki1_1_Sx1_2(iL), 60 + ch_Teki1_1_Sy1_2(iL))), New Rectangle(New Point(40, 0), New Size(40, 60)), GraphicsUnit.Pixel)
                                        Else
                                            .DrawImage(PicMyshot1yg.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) + 10 - 11, ch_Teki1_1_Py(iL) - 5 - 10 * ch_Teki1_1_BkfCnt1_1(iL)), New Size(10, 1 + 10 * ch_Teki1_1_BkfCnt1_1(iL))), New Rectangle(New Point(0, 0), New Size(12, 8)), GraphicsUnit.Pixel)
                                            .DrawImage(PicMyshot1yg.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) + 10 + 11, ch_Teki1_1_Py(iL) - 5 - 10 * ch_Teki1_1_BkfCnt1_1(iL)), New Size(10, 1 + 10 * ch_Teki1_1_BkfCnt1_1(iL))), New Rectangle(New Point(0, 0), New Size(12, 8)), GraphicsUnit.Pixel)
                                            .DrawImage(PicTeki1_0_9.Image, ch_Teki1_1_Px(iL) - 25, ch_Teki1_1_Py(iL) - 15, 80, 60)
                                        End If
                                        .Dispose()
                                    End With
                                    myMatrix.Dispose()
                                Else
                                    If D2_1D = 1 Then
                                        g.DrawImage(PicMyshot1yg.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) + 11 - 10 - ch_Teki1_1_Sx1_1(iL), ch_Teki1_1_Py(iL) - 5 - ch_Teki1_1_Sy1_1(iL) / 2 - 10 * ch_Teki1_1_BkfCnt1_1(iL)), New Size(8 + ch_Teki1_1_Sx1_1(iL) / 2, 1 + ch_Teki1_1_Sy1_1(iL) + 10 * ch_Teki1_1_BkfCnt1_1(iL))), New Rectangle(New Point(0, 0), New Size(16, 8)), GraphicsUnit.Pixel)
                                        g.DrawImage(PicMyshot1yg.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) + 11 + 10, ch_Teki1_1_Py(iL) - 5 - ch_Teki1_1_Sy1_2(iL) / 2 - 10 * ch_Teki1_1_BkfCnt1_1(iL)), New Size(8 + ch_Teki1_1_Sx1_2(iL) / 2, 1 + ch_Teki1_1_Sy1_2(iL) + 10 * ch_Teki1_1_BkfCnt1_1(iL))), New Rectangle(New Point(0, 0), New Size(16, 8)), GraphicsUnit.Pixel)
                                        g.DrawImage(PicTeki1_0_9.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) - 25 - ch_Teki1_1_Sx1_1(iL), ch_Teki1_1_Py(iL) - 15 - ch_Teki1_1_Sy1_1(iL) / 2), New Size(40 + ch_Teki1_1_Sx1_1(iL), 60 + ch_Teki1_1_Sy1_1(iL))), New Rectangle(New Point(0, 0), New Size(40, 60)), GraphicsUnit.Pixel)
                                        g.DrawImage(PicTeki1_0_9.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) - 25 + 40, ch_Teki1_1_Py(iL) - 15 - ch_Teki1_1_Sy1_2(iL) / 2), New Size(40 + ch_Teki1_1_Sx1_2(iL), 60 + ch_Teki1_1_Sy1_2(iL))), New Rectangle(New Point(40, 0), New Size(40, 60)), GraphicsUnit.Pixel)
                                    Else
                                        g.DrawImage(PicMyshot1yg.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) + 10 - 11, ch_Teki1_1_Py(iL) - 5 - 10 * ch_Teki1_1_BkfCnt1_1(iL)), New Size(10, 1 + 10 * ch_Teki1_1_BkfCnt1_1(iL))), New Rectangle(New Point(0, 0), New Size(12, 8)), GraphicsUnit.Pixel)
                                        g.DrawImage(PicMyshot1yg.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) + 10 + 11, ch_Teki1_1_Py(iL) - 5 - 10 * ch_Teki1_1_BkfCnt1_1(iL)), New Size(10, 1 + 10 * ch_Teki1_1_BkfCnt1_1(iL))), New Rectangle(New Point(0, 0), New Size(12, 8)), GraphicsUnit.Pixel)
                                        g.DrawImage(PicTeki1_0_9.Image, ch_Teki1_1_Px(iL) - 25, ch_Teki1_1_Py(iL) - 15, 80, 60)
                                    End If
                                End If
                            End If
                            ' Background 4 draws exactly what background 2 draws, with
                            ' PicTeki1_0_8 at 80 by 100.
                            If m_Back_No = 4 Then
                                If D2_1D = 1 Then
                                    Dim myMatrix As New System.Drawing.Drawing2D.Matrix()
                                    myMatrix.RotateAt(90 + ch_Teki1_1_Mr1_1(iL), New Point(ch_Teki1_1_Px(iL) + 15, ch_Teki1_1_Py(iL) + 15))

                                    With Graphics.FromImage(CanvasWork)
                                        .Transform = myMatrix
                                        If D2_1D = 1 Then
                                            .DrawImage(PicMyshot1yg.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) + 11 - 10 - ch_Teki1_1_Sx1_1(iL), ch_Teki1_1_Py(iL) - 5 - ch_Teki1_1_Sy1_1(iL) / 2 - 10 * ch_Teki1_1_BkfCnt1_1(iL)), New Size(8 + ch_Teki1_1_Sx1_1(iL) / 2, 1 + ch_Teki1_1_Sy1_1(iL) + 10 * ch_Teki1_1_BkfCnt1_1(iL))), New Rectangle(New Point(0, 0), New Size(16, 8)), GraphicsUnit.Pixel)
                                            .DrawImage(PicMyshot1yg.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) + 11 + 10, ch_Teki1_1_Py(iL) - 5 - ch_Teki1_1_Sy1_2(iL) / 2 - 10 * ch_Teki1_1_BkfCnt1_1(iL)), New Size(8 + ch_Teki1_1_Sx1_2(iL) / 2, 1 + ch_Teki1_1_Sy1_2(iL) + 10 * ch_Teki1_1_BkfCnt1_1(iL))), New Rectangle(New Point(0, 0), New Size(16, 8)), GraphicsUnit.Pixel)
                                            .DrawImage(PicTeki1_0_8.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) - 25 - ch_Teki1_1_Sx1_1(iL), ch_Teki1_1_Py(iL) - 35 - ch_Teki1_1_Sy1_1(iL) / 2), New Size(40 + ch_Teki1_1_Sx1_1(iL), 100 + ch_Teki1_1_Sy1_1(iL))), New Rectangle(New Point(0, 0), New Size(40, 100)), GraphicsUnit.Pixel)
                                            .DrawImage(PicTeki1_0_8.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) - 25 + 40, ch_Teki1_1_Py(iL) - 35 - ch_Teki1_1_Sy1_2(iL) / 2), New Size(40 + ch_Teki1_1_Sx1_2(iL), 100 + ch_Teki1_1_Sy1_2(iL))), New Rectangle(New Point(40, 0), New Size(40, 100)), GraphicsUnit.Pixel)
                                        Else
                                            .DrawImage(PicMyshot1yg.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) + 10 - 11, ch_Teki1_1_Py(iL) - 5 - 10 * ch_Teki1_1_BkfCnt1_1(iL)), New Size(10, 1 + 10 * ch_Teki1_1_BkfCnt1_1(iL))), New Rectangle(New Point(0, 0), New Size(12, 8)), GraphicsUnit.Pixel)
                                            .DrawImage(PicMyshot1yg.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) + 10 + 11, ch_Teki1_1_Py(iL) - 5 - 10 * ch_Teki1_1_BkfCnt1_1(iL)), New Size(10, 1 + 10 * ch_Teki1_1_BkfCnt1_1(iL))), New Rectangle(New Point(0, 0), New Size(12, 8)), GraphicsUnit.Pixel)
                                            .DrawImage(PicTeki1_0_8.Image, ch_Teki1_1_Px(iL) - 25, ch_Teki1_1_Py(iL) - 35, 80, 100)
                                        End If
                                        .Dispose()
                                    End With
                                    myMatrix.Dispose()
                                Else
                                    If D2_1D = 1 Then
                                        g.DrawImage(PicMyshot1yg.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) + 11 - 10 - ch_Teki1_1_Sx1_1(iL), ch_Teki1_1_Py(iL) - 5 - ch_Teki1_1_Sy1_1(iL) / 2 - 10 * ch_Teki1_1_BkfCnt1_1(iL)), New Size(8 + ch_Teki1_1_Sx1_1(iL) / 2, 1 + ch_Teki1_1_Sy1_1(iL) + 10 * ch_Teki1_1_BkfCnt1_1(iL))), New Rectangle(New Point(0, 0), New Size(16, 8)), GraphicsUnit.Pixel)
                                        g.DrawImage(PicMyshot1yg.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) + 11 + 10, ch_Teki1_1_Py(iL) - 5 - ch_Teki1_1_Sy1_2(iL) / 2 - 10 * ch_Teki1_1_BkfCnt1_1(iL)), New Size(8 + ch_Teki1_1_Sx1_2(iL) / 2, 1 + ch_Teki1_1_Sy1_2(iL) + 10 * ch_Teki1_1_BkfCnt1_1(iL))), New Rectangle(New Point(0, 0), New Size(16, 8)), GraphicsUnit.Pixel)
                                        g.DrawImage(PicTeki1_0_8.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) - 25 - ch_Teki1_1_Sx1_1(iL), ch_Teki1_1_Py(iL) - 35 - ch_Teki1_1_Sy1_1(iL) / 2), New Size(40 + ch_Teki1_1_Sx1_1(iL), 100 + ch_Teki1_1_Sy1_1(iL))), New Rectangle(New Point(0, 0), New Size(40, 100)), GraphicsUnit.Pixel)
                                        g.DrawImage(PicTeki1_0_8.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) - 25 + 40, ch_Teki1_1_Py(iL) - 35 - ch_Teki1_1_Sy1_2(iL) / 2), New Size(40 + ch_Teki1_1_Sx1_2(iL), 100 + ch_Teki1_1_Sy1_2(iL))), New Rectangle(New Point(40, 0), New Size(40, 100)), GraphicsUnit.Pixel)
                                    Else
                                        g.DrawImage(PicMyshot1yg.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) + 10 - 11, ch_Teki1_1_Py(iL) - 5 - 10 * ch_Teki1_1_BkfCnt1_1(iL)), New Size(10, 1 + 10 * ch_Teki1_1_BkfCnt1_1(iL))), New Rectangle(New Point(0, 0), New Size(12, 8)), GraphicsUnit.Pixel)
                                        g.DrawImage(PicMyshot1yg.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) + 10 + 11, ch_Teki1_1_Py(iL) - 5 - 10 * ch_Teki1_1_BkfCnt1_1(iL)), New Size(10, 1 + 10 * ch_Teki1_1_BkfCnt1_1(iL))), New Rectangle(New Point(0, 0), New Size(12, 8)), GraphicsUnit.Pixel)
                                        g.DrawImage(PicTeki1_0_8.Image, ch_Teki1_1_Px(iL) - 25, ch_Teki1_1_Py(iL) - 35, 80, 100)
                                    End If
                                End If
                            End If
                            ' Background 5 draws exactly what background 3 draws, with
                            ' PicTeki1_0_9 at 80 by 60.
                            If m_Back_No = 5 Then
                                If D2_1D = 1 Then
                                    Dim myMatrix As New System.Drawing.Drawing2D.Matrix()
                                    myMatrix.RotateAt(90 + ch_Teki1_1_Mr1_1(iL), New Point(ch_Teki1_1_Px(iL) + 15, ch_Teki1_1_Py(iL) + 15))

                                    With Graphics.FromImage(CanvasWork)
                                        .Transform = myMatrix
                                        If D2_1D = 1 Then
                                            .DrawImage(PicMyshot1yg.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) + 11 - 10 - ch_Teki1_1_Sx1_1(iL), ch_Teki1_1_Py(iL) - 5 - ch_Teki1_1_Sy1_1(iL) / 2 - 10 * ch_Teki1_1_BkfCnt1_1(iL)), New Size(8 + ch_Teki1_1_Sx1_1(iL) / 2, 1 + ch_Teki1_1_Sy1_1(iL) + 10 * ch_Teki1_1_BkfCnt1_1(iL))), New Rectangle(New Point(0, 0), New Size(16, 8)), GraphicsUnit.Pixel)
                                            .DrawImage(PicMyshot1yg.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) + 11 + 10, ch_Teki1_1_Py(iL) - 5 - ch_Teki1_1_Sy1_2(iL) / 2 - 10 * ch_Teki1_1_BkfCnt1_1(iL)), New Size(8 + ch_Teki1_1_Sx1_2(iL) / 2, 1 + ch_Teki1_1_Sy1_2(iL) + 10 * ch_Teki1_1_BkfCnt1_1(iL))), New Rectangle(New Point(0, 0), New Size(16, 8)), GraphicsUnit.Pixel)
                                            .DrawImage(PicTeki1_0_9.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) - 25 - ch_Teki1_1_Sx1_1(iL), ch_Teki1_1_Py(iL) - 15 - ch_Teki1_1_Sy1_1(iL) / 2), New Size(40 + ch_Teki1_1_Sx1_1(iL), 60 + ch_Teki1_1_Sy1_1(iL))), New Rectangle(New Point(0, 0), New Size(40, 60)), GraphicsUnit.Pixel)
                                            .DrawImage(PicTeki1_0_9.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) - 25 + 40, ch_Teki1_1_Py(iL) - 15 - ch_Teki1_1_Sy1_2(iL) / 2), New Size(40 + ch_Teki1_1_Sx1_2(iL), 60 + ch_Teki1_1_Sy1_2(iL))), New Rectangle(New Point(40, 0), New Size(40, 60)), GraphicsUnit.Pixel)
                                        Else
                                            .DrawImage(PicMyshot1yg.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) + 10 - 11, ch_Teki1_1_Py(iL) - 5 - 10 * ch_Teki1_1_BkfCnt1_1(iL)), New Size(10, 1 + 10 * ch_Teki1_1_BkfCnt1_1(iL))), New Rectangle(New Point(0, 0), New Size(12, 8)), GraphicsUnit.Pixel)
                                            .DrawImage(PicMyshot1yg.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) + 10 + 11, ch_Teki1_1_Py(iL) - 5 - 10 * ch_Teki1_1_BkfCnt1_1(iL)), New Size(10, 1 + 10 * ch_Teki1_1_BkfCnt1_1(iL))), New Rectangle(New Point(0, 0), New Size(12, 8)), GraphicsUnit.Pixel)
                                            .DrawImage(PicTeki1_0_9.Image, ch_Teki1_1_Px(iL) - 25, ch_Teki1_1_Py(iL) - 15, 80, 60)
                                        End If
                                        .Dispose()
                                    End With
                                    myMatrix.Dispose()
                                Else
                                    If D2_1D = 1 Then
                                        g.DrawImage(PicMyshot1yg.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) + 11 - 10 - ch_Teki1_1_Sx1_1(iL), ch_Teki1_1_Py(iL) - 5 - ch_Teki1_1_Sy1_1(iL) / 2 - 10 * ch_Teki1_1_BkfCnt1_1(iL)), New Size(8 + ch_Teki1_1_Sx1_1(iL) / 2, 1 + ch_Teki1_1_Sy1_1(iL) + 10 * ch_Teki1_1_BkfCnt1_1(iL))), New Rectangle(New Point(0, 0), New Size(16, 8)), GraphicsUnit.Pixel)
                                        g.DrawImage(PicMyshot1yg.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) + 11 + 10, ch_Teki1_1_Py(iL) - 5 - ch_Teki1_1_Sy1_2(iL) / 2 - 10 * ch_Teki1_1_BkfCnt1_1(iL)), New Size(8 + ch_Teki1_1_Sx1_2(iL) / 2, 1 + ch_Teki1_1_Sy1_2(iL) + 10 * ch_Teki1_1_BkfCnt1_1(iL))), New Rectangle(New Point(0, 0), New Size(16, 8)), GraphicsUnit.Pixel)
                                        g.DrawImage(PicTeki1_0_9.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) - 25 - ch_Teki1_1_Sx1_1(iL), ch_Teki1_1_Py(iL) - 15 - ch_Teki1_1_Sy1_1(iL) / 2), New Size(40 + ch_Teki1_1_Sx1_1(iL), 60 + ch_Teki1_1_Sy1_1(iL))), New Rectangle(New Point(0, 0), New Size(40, 60)), GraphicsUnit.Pixel)
                                        g.DrawImage(PicTeki1_0_9.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) - 25 + 40, ch_Teki1_1_Py(iL) - 15 - ch_Teki1_1_Sy1_2(iL) / 2), New Size(40 + ch_Teki1_1_Sx1_2(iL), 60 + ch_Teki1_1_Sy1_2(iL))), New Rectangle(New Point(40, 0), New Size(40, 60)), GraphicsUnit.Pixel)
                                    Else
                                        g.DrawImage(PicMyshot1yg.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) + 10 - 11, ch_Teki1_1_Py(iL) - 5 - 10 * ch_Teki1_1_BkfCnt1_1(iL)), New Size(10, 1 + 10 * ch_Teki1_1_BkfCnt1_1(iL))), New Rectangle(New Point(0, 0), New Size(12, 8)), GraphicsUnit.Pixel)
                                        g.DrawImage(PicMyshot1yg.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) + 10 + 11, ch_Teki1_1_Py(iL) - 5 - 10 * ch_Teki1_1_BkfCnt1_1(iL)), New Size(10, 1 + 10 * ch_Teki1_1_BkfCnt1_1(iL))), New Rectangle(New Point(0, 0), New Size(12, 8)), GraphicsUnit.Pixel)
                                        g.DrawImage(PicTeki1_0_9.Image, ch_Teki1_1_Px(iL) - 25, ch_Teki1_1_Py(iL) - 15, 80, 60)
                                    End If
                                End If
                            End If
                        End If
                    End If

                    ' Slots 50 and 51 draw PicTeki1_0_51 at 200 by 160 on every background, unlike
                    ' slots 28 to 30, which are limited to backgrounds 1 to 5.
                    If iL = 50 Or iL = 51 Then
                        If D2_1D = 1 Then
                            g.DrawImage(PicMyshot1yg.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) + 11 - 10 - ch_Teki1_1_Sx1_1(iL), ch_Teki1_1_Py(iL) - 5 - ch_Teki1_1_Sy1_1(iL) / 2 - 10 * ch_Teki1_1_BkfCnt1_1(iL)), New Size(8 + ch_Teki1_1_Sx1_1(iL) / 2, 1 + ch_Teki1_1_Sy1_1(iL) + 10 * ch_Teki1_1_BkfCnt1_1(iL))), New Rectangle(New Point(0, 0), New Size(16, 8)), GraphicsUnit.Pixel)
                            g.DrawImage(PicMyshot1yg.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) + 11 + 10, ch_Teki1_1_Py(iL) - 5 - ch_Teki1_1_Sy1_2(iL) / 2 - 10 * ch_Teki1_1_BkfCnt1_1(iL)), New Size(8 + ch_Teki1_1_Sx1_2(iL) / 2, 1 + ch_Teki1_1_Sy1_2(iL) + 10 * ch_Teki1_1_BkfCnt1_1(iL))), New Rectangle(New Point(0, 0), New Size(16, 8)), GraphicsUnit.Pixel)
                            g.DrawImage(PicTeki1_0_51.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) - 85 - ch_Teki1_1_Sx1_1(iL), ch_Teki1_1_Py(iL) - 65 - ch_Teki1_1_Sy1_1(iL) / 2), New Size(100 + ch_Teki1_1_Sx1_1(iL), 160 + ch_Teki1_1_Sy1_1(iL))), New Rectangle(New Point(0, 0), New Size(100, 160)), GraphicsUnit.Pixel)
                            g.DrawImage(PicTeki1_0_51.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) - 85 + 100, ch_Teki1_1_Py(iL) - 65 - ch_Teki1_1_Sy1_2(iL) / 2), New Size(100 + ch_Teki1_1_Sx1_2(iL), 160 + ch_Teki1_1_Sy1_2(iL))), New Rectangle(New Point(100, 0), New Size(100, 160)), GraphicsUnit.Pixel)
                        Else
                            g.DrawImage(PicMyshot1yg.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) + 10 - 11, ch_Teki1_1_Py(iL) - 5 - 10 * ch_Teki1_1_BkfCnt1_1(iL)), New Size(10, 1 + 10 * ch_Teki1_1_BkfCnt1_1(iL))), New Rectangle(New Point(0, 0), New Size(12, 8)), GraphicsUnit.Pixel)
                            g.DrawImage(PicMyshot1yg.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) + 10 + 11, ch_Teki1_1_Py(iL) - 5 - 10 * ch_Teki1_1_BkfCnt1_1(iL)), New Size(10, 1 + 10 * ch_Teki1_1_BkfCnt1_1(iL))), New Rectangle(New Point(0, 0), New Size(12, 8)), GraphicsUnit.Pixel)
                            g.DrawImage(PicTeki1_0_51.Image, ch_Teki1_1_Px(iL) - 85, ch_Teki1_1_Py(iL) - 65, 200, 160)
                        End If
                    End If

                    ' Slot 52 uses PicTeki1_0_53 at 200 by 160, the same layout as slots 18 and
                    ' 22.
                    If iL = 52 Then
                        If D2_1D = 1 Then
                            g.DrawImage(PicMyshot1yg.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) + 11 - 10 - ch_Teki1_1_Sx1_1(iL), ch_Teki1_1_Py(iL) - 5 - ch_Teki1_1_Sy1_1(iL) / 2 - 10 * ch_Teki1_1_BkfCnt1_1(iL)), New Size(8 + ch_Teki1_1_Sx1_1(iL) / 2, 1 + ch_Teki1_1_Sy1_1(iL) + 10 * ch_Teki1_1_BkfCnt1_1(iL))), New Rectangle(New Point(0, 0), New Size(16, 8)), GraphicsUnit.Pixel)
                            g.DrawImage(PicMyshot1yg.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) + 11 + 10, ch_Teki1_1_Py(iL) - 5 - ch_Teki1_1_Sy1_2(iL) / 2 - 10 * ch_Teki1_1_BkfCnt1_1(iL)), New Size(8 + ch_Teki1_1_Sx1_2(iL) / 2, 1 + ch_Teki1_1_Sy1_2(iL) + 10 * ch_Teki1_1_BkfCnt1_1(iL))), New Rectangle(New Point(0, 0), New Size(16, 8)), GraphicsUnit.Pixel)
                            g.DrawImage(PicTeki1_0_53.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) - 85 - ch_Teki1_1_Sx1_1(iL), ch_Teki1_1_Py(iL) - 65 - ch_Teki1_1_Sy1_1(iL) / 2), New Size(100 + ch_Teki1_1_Sx1_1(iL), 160 + ch_Teki1_1_Sy1_1(iL))), New Rectangle(New Point(0, 0), New Size(100, 160)), GraphicsUnit.Pixel)
                            g.DrawImage(PicTeki1_0_53.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) - 85 + 100, ch_Teki1_1_Py(iL) - 65 - ch_Teki1_1_Sy1_2(iL) / 2), New Size(100 + ch_Teki1_1_Sx1_2(iL), 160 + ch_Teki1_1_Sy1_2(iL))), New Rectangle(New Point(100, 0), New Size(100, 160)), GraphicsUnit.Pixel)
                        Else
                            g.DrawImage(PicMyshot1yg.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) + 10 - 11, ch_Teki1_1_Py(iL) - 5 - 10 * ch_Teki1_1_BkfCnt1_1(iL)), New Size(10, 1 + 10 * ch_Teki1_1_BkfCnt1_1(iL))), New Rectangle(New Point(0, 0), New Size(12, 8)), GraphicsUnit.Pixel)
                            g.DrawImage(PicMyshot1yg.Image, New Rectangle(New Point(ch_Teki1_1_Px(iL) + 10 + 11, ch_Teki1_1_Py(iL) - 5 - 10 * ch_Teki1_1_BkfCnt1_1(iL)), New Size(10, 1 + 10 * ch_Teki1_1_BkfCnt1_1(iL))), New Rectangle(New Point(0, 0), New Size(12, 8)), GraphicsUnit.Pixel)
                            g.DrawImage(PicTeki1_0_53.Image, ch_Teki1_1_Px(iL) - 85, ch_Teki1_1_Py(iL) - 65, 200, 160)
                        End If
                    End If

                    ' Slot 54 draws one large image chosen by m_Back_No 1, 2 or 3, always whole
                    ' and upright, with no strips and no D2_1D stretch. On any other background it
                    ' draws nothing.
                    If iL = 54 Then
                        If m_Back_No = 1 Then
                            ' The image fills 440 by 360 from (Px-205, Py-165), centred on (Px+15,
                            ' Py+15).
                            g.DrawImage(PicTekiB1_0_1.Image, ch_Teki1_1_Px(iL) - 205, ch_Teki1_1_Py(iL) - 165, 440, 360)
                        End If
                        If m_Back_No = 2 Then
                            ' Backgrounds 2 and 3 use a box 380 px tall, so its top moves up 10 px
                            ' to Py-175 to keep the vertical centre at Py+15.
                            g.DrawImage(PicTekiB2_0_1.Image, ch_Teki1_1_Px(iL) - 205, ch_Teki1_1_Py(iL) - 175, 440, 380)
                        End If
                        If m_Back_No = 3 Then
                            g.DrawImage(PicTekiB3_0_1.Image, ch_Teki1_1_Px(iL) - 205, ch_Teki1_1_Py(iL) - 175, 440, 380)
                        End If
                    End If

                End If

                ' The removal sequence runs on each call while BonBon is positive and takes the
                ' place of drawing, so the slot stays invisible for its whole length.
                If ch_Teki1_1_BonBon(iL) > 0 Then
                    ' Zeroing Dx and Dy on each call keeps the motion deltas at zero for as long
                    ' as the count runs.
                    ch_Teki1_1_Dx(iL) = 0
                    ch_Teki1_1_Dy(iL) = 0
                    ' Starting from 0, the 22nd call reaches 22 and finishes the removal, so the
                    ' sequence lasts 22 calls.
                    ch_Teki1_1_BonBon_Cnt(iL) += 1
                    If ch_Teki1_1_BonBon_Cnt(iL) >= 22 Then
                        ' This parks the slot so its sprite centre Px+15 lands at B270/2, because
                        ' (B270-30)/2 + 15 equals B270/2.
                        ch_Teki1_1_Px(iL) = (B270 - 30) / 2
                        ' At -2550 even the tallest box drawn here (380 px starting at Py-175)
                        ' ends well above row 0 of the bitmap. It also lies outside the 60 to 860
                        ' band that drives the Rt counters.
                        ch_Teki1_1_Py(iL) = -2550
                        ' This clears Mrt1_1 and Mr1_1, so if slot 40 or 41 is used again it
                        ' starts at the 90 degree base rotation.
                        ch_Teki1_1_Mrt1_1(iL) = 0
                        ch_Teki1_1_Mr1_1(iL) = 0
                        ' The count is left at 23, not 0. Whatever starts a new removal must reset
                        ' it; otherwise the next call counts 24, passes the 22 test and finishes
                        ' at once.
                        ch_Teki1_1_BonBon_Cnt(iL) = 23
                        ch_Teki1_1_BonBon(iL) = 0
                        ' Once Active is 0, both drawing and this countdown are skipped from the
                        ' next call onward.
                        ch_Teki1_1_Active(iL) = 0
                        ' The score grows with slot index, 32 times (iL+1): slot 0 adds 32, slot
                        ' 23 adds 768, and slot 54 adds 1760.
                        m_Score += 32 * (1 + iL)
                        ' m_Gekituisuu goes up once per finished removal, in the same call that
                        ' adds the score.
                        m_Gekituisuu += 1
                    End If
                End If

            End If
        Next iL
        ' This releases the shared Graphics; everything drawn remains in the bitmap, which stays
        ' with the caller.
        g.Dispose()
    End Sub

End Class
