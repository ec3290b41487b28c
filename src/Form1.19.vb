' Draws enemy sprites onto a caller-supplied bitmap and, for the second group, also advances their
' per-frame state, so each call counts as one animation step. Draw_Teki1_1_1_Toujyou1_1_1 handles
' the three ch_Teki1_1_Toujyou slots: it draws a set of secondary images whose heights scale with
' ch_Teki1_1_Toujyou_BkfCn1_1, then a large body image on top, all turned by a heading held in
' radians. Draw_Teki1_1_1_Hou1_1_1 handles slots 130 to 139 of the ch_Teki1_1 arrays. It draws a
' swinging, extending image assembly and then runs the destruction countdown that deactivates the
' slot and adds to m_Score and m_Gekituisuu.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' Only slots that are active and not in the BonBon state are drawn, and each of the three
    ''' slots has its own images and offsets. Images are drawn in call order, so the body image
    ''' drawn last in each branch covers everything drawn before it. A Graphics object is created
    ''' per slot on CanvasWork and disposed at the end of its branch.
    ''' </summary>
    Public Sub Draw_Teki1_1_1_Toujyou1_1_1(ByVal CanvasWork As Bitmap)

        Dim i As Integer
        For i = 0 To 2

            If ch_Teki1_1_Toujyou_Active(i) = 1 Then
                If ch_Teki1_1_Toujyou_BonBon(i) = 0 Then

                    If i = 0 Then

                        Dim myMatrix5 As New Drawing2D.Matrix
                        ' The heading ch_Teki1_1_Toujyou_Dr1_1 is in radians and is converted to
                        ' degrees plus 90, rounded to a whole degree by CInt. For example, Dr1_1 =
                        ' π/2 gives 90 + 90 = 180 degrees. The pivot is (Px+15, Py+15), which lies
                        ' inside the body rectangle drawn later.
                        myMatrix5.RotateAt(CInt(90 + ch_Teki1_1_Toujyou_Dr1_1(i) * 180 / Math.PI), New Drawing.Point(ch_Teki1_1_Toujyou_Px(i) + 15, ch_Teki1_1_Toujyou_Py(i) + 15))

                        Dim g5 As Graphics = Graphics.FromImage(CanvasWork)
                        g5.Transform = myMatrix5

                        ' The offsets reduce to x = Px-54 and y = Py+14, and the paired call below
                        ' is at Px+62. The height is 6 times BkfCn1_1, so a count of 0 draws
                        ' nothing and a count of 2 gives 12 pixels.
                        g5.DrawImage(Me.PicTekiB1_0_1_Tj1_1_Bkf1_1.Image, ch_Teki1_1_Toujyou_Px(i) - 205 + 209 - 58, ch_Teki1_1_Toujyou_Py(i) - 165 + 180 - 1, 22, 6 * ch_Teki1_1_Toujyou_BkfCn1_1(i))

                        g5.DrawImage(Me.PicTekiB1_0_1_Tj1_1_Bkf1_1.Image, ch_Teki1_1_Toujyou_Px(i) - 205 + 209 + 58, ch_Teki1_1_Toujyou_Py(i) - 165 + 180 - 1, 22, 6 * ch_Teki1_1_Toujyou_BkfCn1_1(i))

                        Dim myMatrix6 As New Drawing2D.Matrix
                        ' This matrix is a fixed 10 degree tilt and does not include the Dr1_1
                        ' heading, so the two images drawn through g6 and g7 do not turn with the
                        ' body. The pivot reduces to (Px-98, Py+29), which is the horizontal
                        ' centre of the 30-wide image's top edge at Px-113.
                        myMatrix6.RotateAt(10, New Drawing.Point(ch_Teki1_1_Toujyou_Px(i) - 205 + 205 - 113 + 15, ch_Teki1_1_Toujyou_Py(i) - 165 + 180 + 14))

                        Dim g6 As Graphics = Graphics.FromImage(CanvasWork)
                        g6.Transform = myMatrix6

                        g6.DrawImage(Me.PicTekiB1_0_1_Tj1_1_Bkf1_2.Image, ch_Teki1_1_Toujyou_Px(i) - 205 + 205 - 113, ch_Teki1_1_Toujyou_Py(i) - 165 + 180 + 14, 30, 17 * ch_Teki1_1_Toujyou_BkfCn1_1(i))
                        ' g6 is disposed at once, but g5 stays open so that the remaining rotated
                        ' images and the body can still be drawn through it afterwards.
                        g6.Dispose()

                        Dim myMatrix7 As New Drawing2D.Matrix
                        ' This is the mirror of the previous tilt, at -10 degrees, around (Px+128,
                        ' Py+29) for the image at Px+113.
                        myMatrix7.RotateAt(-10, New Drawing.Point(ch_Teki1_1_Toujyou_Px(i) - 205 + 205 + 113 + 15, ch_Teki1_1_Toujyou_Py(i) - 165 + 180 + 14))

                        Dim g7 As Graphics = Graphics.FromImage(CanvasWork)
                        g7.Transform = myMatrix7

                        g7.DrawImage(Me.PicTekiB1_0_1_Tj1_1_Bkf1_2.Image, ch_Teki1_1_Toujyou_Px(i) - 205 + 205 + 113, ch_Teki1_1_Toujyou_Py(i) - 165 + 180 + 14, 30, 17 * ch_Teki1_1_Toujyou_BkfCn1_1(i))
                        g7.Dispose()

                        ' These two images are 26 pixels apart, at Px-13 and Px+13, at y = Py+131.
                        ' Their height is 16 times the count.
                        g5.DrawImage(Me.PicTekiB1_0_1_Tj1_1_Bkf1_2.Image, ch_Teki1_1_Toujyou_Px(i) - 205 + 205 - 13, ch_Teki1_1_Toujyou_Py(i) - 165 + 180 + 116, 30, 16 * ch_Teki1_1_Toujyou_BkfCn1_1(i))

                        g5.DrawImage(Me.PicTekiB1_0_1_Tj1_1_Bkf1_2.Image, ch_Teki1_1_Toujyou_Px(i) - 205 + 205 + 13, ch_Teki1_1_Toujyou_Py(i) - 165 + 180 + 116, 30, 16 * ch_Teki1_1_Toujyou_BkfCn1_1(i))

                        g5.DrawImage(Me.PicTekiB1_0_1_Tj1_1_Bkf1_2.Image, ch_Teki1_1_Toujyou_Px(i) - 205 + 205 - 100, ch_Teki1_1_Toujyou_Py(i) - 165 + 180 + 34, 30, 33 * ch_Teki1_1_Toujyou_BkfCn1_1(i))

                        g5.DrawImage(Me.PicTekiB1_0_1_Tj1_1_Bkf1_2.Image, ch_Teki1_1_Toujyou_Px(i) - 205 + 205 + 100, ch_Teki1_1_Toujyou_Py(i) - 165 + 180 + 34, 30, 33 * ch_Teki1_1_Toujyou_BkfCn1_1(i))

                        ' The body is drawn last as 440x360 with its top-left corner at (Px-205,
                        ' Py-165), so it sits over every secondary image of this slot.
                        g5.DrawImage(Me.PicTekiB1_0_1_Tj1_1.Image, ch_Teki1_1_Toujyou_Px(i) - 205, ch_Teki1_1_Toujyou_Py(i) - 165, 440, 360)
                        g5.Dispose()

                    End If
                    ' Slot 1 uses Py-175 as its vertical base and a 440x380 body. Its offsets
                    ' reduce, for example, to y = Py+102 for the first images.
                    If i = 1 Then

                        Dim myMatrix5 As New Drawing2D.Matrix
                        myMatrix5.RotateAt(CInt(90 + ch_Teki1_1_Toujyou_Dr1_1(i) * 180 / Math.PI), New Drawing.Point(ch_Teki1_1_Toujyou_Px(i) + 15, ch_Teki1_1_Toujyou_Py(i) + 15))

                        Dim g5 As Graphics = Graphics.FromImage(CanvasWork)
                        g5.Transform = myMatrix5

                        g5.DrawImage(Me.PicTekiB2_0_1_Tj1_1_Bkf1_1.Image, ch_Teki1_1_Toujyou_Px(i) - 205 + 214, ch_Teki1_1_Toujyou_Py(i) - 175 + 190 + 87, 12, 12 * ch_Teki1_1_Toujyou_BkfCn1_1(i))

                        g5.DrawImage(Me.PicTekiB2_0_1_Tj1_1_Bkf1_1.Image, ch_Teki1_1_Toujyou_Px(i) - 205 + 214, ch_Teki1_1_Toujyou_Py(i) - 175 + 190 + 87, 12, 12 * ch_Teki1_1_Toujyou_BkfCn1_1(i))

                        g5.DrawImage(Me.PicTekiB2_0_1_Tj1_1_Bkf1_2.Image, ch_Teki1_1_Toujyou_Px(i) - 205 + 205 - 44, ch_Teki1_1_Toujyou_Py(i) - 175 + 190 + 119, 30, 14 * ch_Teki1_1_Toujyou_BkfCn1_1(i))

                        g5.DrawImage(Me.PicTekiB2_0_1_Tj1_1_Bkf1_2.Image, ch_Teki1_1_Toujyou_Px(i) - 205 + 205 + 44, ch_Teki1_1_Toujyou_Py(i) - 175 + 190 + 119, 30, 14 * ch_Teki1_1_Toujyou_BkfCn1_1(i))

                        g5.DrawImage(Me.PicTekiB2_0_1_Tj1_1_Bkf1_3.Image, ch_Teki1_1_Toujyou_Px(i) - 205 + 195 - 89, ch_Teki1_1_Toujyou_Py(i) - 175 + 190 + 155, 50, 28 * ch_Teki1_1_Toujyou_BkfCn1_1(i))

                        g5.DrawImage(Me.PicTekiB2_0_1_Tj1_1_Bkf1_3.Image, ch_Teki1_1_Toujyou_Px(i) - 205 + 195 + 89, ch_Teki1_1_Toujyou_Py(i) - 175 + 190 + 155, 50, 28 * ch_Teki1_1_Toujyou_BkfCn1_1(i))

                        g5.DrawImage(Me.PicTekiB2_0_1_Tj1_1.Image, ch_Teki1_1_Toujyou_Px(i) - 205, ch_Teki1_1_Toujyou_Py(i) - 175, 440, 380)
                        g5.Dispose()

                    End If
                    ' Slot 2 uses the same 440x380 body frame as slot 1 but draws four kinds of
                    ' secondary images.
                    If i = 2 Then

                        Dim myMatrix5 As New Drawing2D.Matrix
                        myMatrix5.RotateAt(CInt(90 + ch_Teki1_1_Toujyou_Dr1_1(i) * 180 / Math.PI), New Drawing.Point(ch_Teki1_1_Toujyou_Px(i) + 15, ch_Teki1_1_Toujyou_Py(i) + 15))

                        Dim g5 As Graphics = Graphics.FromImage(CanvasWork)
                        g5.Transform = myMatrix5

                        g5.DrawImage(Me.PicTekiB3_0_1_Tj1_1_Bkf1_1.Image, ch_Teki1_1_Toujyou_Px(i) - 205 + 202 - 14, ch_Teki1_1_Toujyou_Py(i) - 175 + 190 + 96, 36, 27 * ch_Teki1_1_Toujyou_BkfCn1_1(i))

                        g5.DrawImage(Me.PicTekiB3_0_1_Tj1_1_Bkf1_1.Image, ch_Teki1_1_Toujyou_Px(i) - 205 + 202 + 14, ch_Teki1_1_Toujyou_Py(i) - 175 + 190 + 96, 36, 27 * ch_Teki1_1_Toujyou_BkfCn1_1(i))

                        g5.DrawImage(Me.PicTekiB3_0_1_Tj1_1_Bkf1_2.Image, ch_Teki1_1_Toujyou_Px(i) - 205 + 207 - 68, ch_Teki1_1_Toujyou_Py(i) - 175 + 190 + 138, 26, 17 * ch_Teki1_1_Toujyou_BkfCn1_1(i))


                        g5.DrawImage(Me.PicTekiB3_0_1_Tj1_1_Bkf1_2.Image, ch_Teki1_1_Toujyou_Px(i) - 205 + 207 + 68, ch_Teki1_1_Toujyou_Py(i) - 175 + 190 + 138, 26, 17 * ch_Teki1_1_Toujyou_BkfCn1_1(i))

                        g5.DrawImage(Me.PicTekiB3_0_1_Tj1_1_Bkf1_3.Image, ch_Teki1_1_Toujyou_Px(i) - 205 + 197 - 124, ch_Teki1_1_Toujyou_Py(i) - 175 + 190 + 160, 46, 34 * ch_Teki1_1_Toujyou_BkfCn1_1(i))

                        g5.DrawImage(Me.PicTekiB3_0_1_Tj1_1_Bkf1_3.Image, ch_Teki1_1_Toujyou_Px(i) - 205 + 197 + 124, ch_Teki1_1_Toujyou_Py(i) - 175 + 190 + 160, 46, 34 * ch_Teki1_1_Toujyou_BkfCn1_1(i))

                        ' These three images form a stair. The x values reduce to Px-155, Px-173
                        ' and Px-195, and the y values reduce to Py+103, Py+111 and Py+119. Each
                        ' step moves 18 toward the centre and 8 up.
                        g5.DrawImage(Me.PicTekiB3_0_1_Tj1_1_Bkf1_4.Image, ch_Teki1_1_Toujyou_Px(i) - 205 + 211 - 201 + 22 + 18, ch_Teki1_1_Toujyou_Py(i) - 175 + 190 + 104 - 8 - 8, 18, 18 * ch_Teki1_1_Toujyou_BkfCn1_1(i))
                        g5.DrawImage(Me.PicTekiB3_0_1_Tj1_1_Bkf1_4.Image, ch_Teki1_1_Toujyou_Px(i) - 205 + 211 - 201 + 22, ch_Teki1_1_Toujyou_Py(i) - 175 + 190 + 104 - 8, 18, 18 * ch_Teki1_1_Toujyou_BkfCn1_1(i))
                        g5.DrawImage(Me.PicTekiB3_0_1_Tj1_1_Bkf1_4.Image, ch_Teki1_1_Toujyou_Px(i) - 205 + 211 - 201, ch_Teki1_1_Toujyou_Py(i) - 175 + 190 + 104, 18, 18 * ch_Teki1_1_Toujyou_BkfCn1_1(i))

                        ' This is the mirror stair at Px+167, Px+185 and Px+207, with the same y
                        ' values as the left stair.
                        g5.DrawImage(Me.PicTekiB3_0_1_Tj1_1_Bkf1_4.Image, ch_Teki1_1_Toujyou_Px(i) - 205 + 211 + 201 - 22 - 18, ch_Teki1_1_Toujyou_Py(i) - 175 + 190 + 104 - 8 - 8, 18, 18 * ch_Teki1_1_Toujyou_BkfCn1_1(i))
                        g5.DrawImage(Me.PicTekiB3_0_1_Tj1_1_Bkf1_4.Image, ch_Teki1_1_Toujyou_Px(i) - 205 + 211 + 201 - 22, ch_Teki1_1_Toujyou_Py(i) - 175 + 190 + 104 - 8, 18, 18 * ch_Teki1_1_Toujyou_BkfCn1_1(i))
                        g5.DrawImage(Me.PicTekiB3_0_1_Tj1_1_Bkf1_4.Image, ch_Teki1_1_Toujyou_Px(i) - 205 + 211 + 201, ch_Teki1_1_Toujyou_Py(i) - 175 + 190 + 104, 18, 18 * ch_Teki1_1_Toujyou_BkfCn1_1(i))

                        g5.DrawImage(Me.PicTekiB3_0_1_Tj1_1.Image, ch_Teki1_1_Toujyou_Px(i) - 205, ch_Teki1_1_Toujyou_Py(i) - 175, 440, 380)
                        g5.Dispose()

                    End If

                End If
            End If
        Next i

    End Sub


    ''' <summary>
    ''' This routine covers slots 130 to 139, and they are drawn only while m_Back_No is between 1
    ''' and 3. However, the BonBon countdown below runs whatever the value of m_Back_No. Slots 130
    ''' to 134 swing with a negative angle and slots 135 to 139 with a positive one, so the two
    ''' groups move as mirror images.
    ''' </summary>
    Public Sub Draw_Teki1_1_1_Hou1_1_1(ByVal CanvasWork As Bitmap)

        Dim i As Integer
        For i = 130 To 139

            'ch_Teki1_1_Active(i) = 0 なら非アクティブ（編集行いたくない場合）　１ならアクティブ
            If ch_Teki1_1_Active(i) = 1 Then
                If ch_Teki1_1_BonBon(i) = 0 Then

                    If (130 <= i And i <= 134) Then

                        If (1 <= m_Back_No And m_Back_No <= 3) Then

                            Dim g5 As Graphics = Graphics.FromImage(CanvasWork)
                            g5.DrawImage(Me.PicSzak_Hou_1_1.Image, ch_Teki1_1_Px(i) - 45, ch_Teki1_1_Py(i) - 45, 120, 120)


                            ' Rt1_1 counts calls once Py reaches 140. On reaching 200 it is set to
                            ' 201, and every later call goes 202 and back to 201, so it stays at
                            ' 201. It sets the spacing of the ten column segments below.
                            If ch_Teki1_1_Py(i) >= 140 Then
                                ch_Teki1_1_Rt1_1(i) += 1
                                If ch_Teki1_1_Rt1_1(i) >= 200 Then ch_Teki1_1_Rt1_1(i) = 201
                            End If

                            ' This swing runs from Py 130, counting from 0. Rot1_2 rises by 1 over
                            ' Rot1_1 counts 1 to 10, reaching +10, and falls over counts 51 to 60,
                            ' back to 0. It falls again over counts 101 to 110, reaching -10, and
                            ' rises over counts 151 to 160, back to 0. After that Rot1_1 is held
                            ' at 201 and the swing stops.
                            If ch_Teki1_1_Py(i) >= 130 Then

                                ch_Teki1_1_Rot1_1(i) += 1
                                If (1 <= ch_Teki1_1_Rot1_1(i) And ch_Teki1_1_Rot1_1(i) <= 10) Then ch_Teki1_1_Rot1_2(i) += 1
                                If (51 <= ch_Teki1_1_Rot1_1(i) And ch_Teki1_1_Rot1_1(i) <= 60) Then ch_Teki1_1_Rot1_2(i) -= 1
                                If (101 <= ch_Teki1_1_Rot1_1(i) And ch_Teki1_1_Rot1_1(i) <= 110) Then ch_Teki1_1_Rot1_2(i) -= 1
                                If (151 <= ch_Teki1_1_Rot1_1(i) And ch_Teki1_1_Rot1_1(i) <= 160) Then ch_Teki1_1_Rot1_2(i) += 1
                                If ch_Teki1_1_Rot1_1(i) >= 200 Then ch_Teki1_1_Rot1_1(i) = 201

                            End If

                            Dim myMatrix5 As New Drawing2D.Matrix
                            ' The angle is -4 degrees per Rot1_2 step, so Rot1_2 = 10 gives -40
                            ' degrees. The pivot reduces to (Px+15, Py+5).
                            myMatrix5.RotateAt(-4 * ch_Teki1_1_Rot1_2(i), New Drawing.Point(ch_Teki1_1_Px(i) - 45 + 60, ch_Teki1_1_Py(i) - 45 + 50))

                            ' The first Graphics object had no transform, so the base image stays
                            ' upright. It is replaced by one that carries the swing rotation for
                            ' everything drawn after it.
                            g5.Dispose()
                            g5 = Graphics.FromImage(CanvasWork)
                            g5.Transform = myMatrix5

                            Dim B As Integer
                            For B = 0 To 9
                                ' There are two columns of 6x40 images, at x = Px+7 and Px+23.
                                ' Segment B sits 8*B*Rt1_1 below Py+5. For example, with Rt1_1 = 2
                                ' the last segment (B = 9) is 144 pixels down, and at the cap of
                                ' 201 it is 14472 pixels down.
                                g5.DrawImage(Me.PicSzak_Hou_1_2_Val1_1.Image, ch_Teki1_1_Px(i) + 15 - 8, ch_Teki1_1_Py(i) - 45 + 50 + B * 8 * ch_Teki1_1_Rt1_1(i), 6, 40)
                                g5.DrawImage(Me.PicSzak_Hou_1_2_Val1_1.Image, ch_Teki1_1_Px(i) + 15 + 8, ch_Teki1_1_Py(i) - 45 + 50 + B * 8 * ch_Teki1_1_Rt1_1(i), 6, 40)
                            Next B


                            ' The top image uses the same 120x120 rectangle as the base image but
                            ' is rotated, and it is drawn over the columns.
                            g5.DrawImage(Me.PicSzak_Hou_1_2.Image, ch_Teki1_1_Px(i) - 45, ch_Teki1_1_Py(i) - 45, 120, 120)
                            g5.Dispose()

                        End If
                    End If


                    If (135 <= i And i <= 139) Then

                        If (1 <= m_Back_No And m_Back_No <= 3) Then

                            Dim g5 As Graphics = Graphics.FromImage(CanvasWork)
                            g5.DrawImage(Me.PicSzak_Hou_1_1.Image, ch_Teki1_1_Px(i) - 45, ch_Teki1_1_Py(i) - 45, 120, 120)

                            If ch_Teki1_1_Py(i) >= 140 Then
                                ch_Teki1_1_Rt1_1(i) += 1
                                If ch_Teki1_1_Rt1_1(i) >= 200 Then ch_Teki1_1_Rt1_1(i) = 201
                            End If

                            If ch_Teki1_1_Py(i) >= 130 Then
                                ch_Teki1_1_Rot1_1(i) += 1
                                If (1 <= ch_Teki1_1_Rot1_1(i) And ch_Teki1_1_Rot1_1(i) <= 10) Then ch_Teki1_1_Rot1_2(i) += 1
                                If (51 <= ch_Teki1_1_Rot1_1(i) And ch_Teki1_1_Rot1_1(i) <= 60) Then ch_Teki1_1_Rot1_2(i) -= 1
                                If (101 <= ch_Teki1_1_Rot1_1(i) And ch_Teki1_1_Rot1_1(i) <= 110) Then ch_Teki1_1_Rot1_2(i) -= 1
                                If (151 <= ch_Teki1_1_Rot1_1(i) And ch_Teki1_1_Rot1_1(i) <= 160) Then ch_Teki1_1_Rot1_2(i) += 1
                                If ch_Teki1_1_Rot1_1(i) >= 200 Then ch_Teki1_1_Rot1_1(i) = 201
                            End If

                            Dim myMatrix5 As New Drawing2D.Matrix
                            ' This uses a positive angle, the mirror of the swing for slots 130 to
                            ' 134. It has the same pivot and the same counter schedule.
                            myMatrix5.RotateAt(4 * ch_Teki1_1_Rot1_2(i), New Drawing.Point(ch_Teki1_1_Px(i) - 45 + 60, ch_Teki1_1_Py(i) - 45 + 50))

                            ' As in the first group, the upright Graphics object is swapped for a
                            ' rotated one after the base image is drawn.
                            g5.Dispose()
                            g5 = Graphics.FromImage(CanvasWork)
                            g5.Transform = myMatrix5

                            Dim B As Integer
                            For B = 0 To 9
                                g5.DrawImage(Me.PicSzak_Hou_1_2_Val1_1.Image, ch_Teki1_1_Px(i) + 15 - 8, ch_Teki1_1_Py(i) - 45 + 50 + B * 8 * ch_Teki1_1_Rt1_1(i), 6, 40)
                                g5.DrawImage(Me.PicSzak_Hou_1_2_Val1_1.Image, ch_Teki1_1_Px(i) + 15 + 8, ch_Teki1_1_Py(i) - 45 + 50 + B * 8 * ch_Teki1_1_Rt1_1(i), 6, 40)
                            Next B

                            g5.DrawImage(Me.PicSzak_Hou_1_2.Image, ch_Teki1_1_Px(i) - 45, ch_Teki1_1_Py(i) - 45, 120, 120)
                            g5.Dispose()

                        End If
                    End If
                End If

                ' This branch cannot run in the same call as the drawing branch above, because
                ' that branch does not change BonBon. It stops the slot's motion and counts calls
                ' in the BonBon state.
                If ch_Teki1_1_BonBon(i) > 0 Then
                    ch_Teki1_1_Dx(i) = 0
                    ch_Teki1_1_Dy(i) = 0
                    ch_Teki1_1_BonBon_Cnt(i) += 1
                    ' The reset happens on the call where the count reaches 22. The slot is moved
                    ' off-screen, its counters are cleared, and it is deactivated. BonBon_Cnt is
                    ' left at 23, not 0.
                    If ch_Teki1_1_BonBon_Cnt(i) >= 22 Then
                        '共通変数の消去と未使用化
                        ch_Teki1_1_Px(i) = CInt((B270 - 30) / 2)
                        ' A y of -2550 is far above the top edge of the canvas.
                        ch_Teki1_1_Py(i) = -2550
                        ch_Teki1_1_Mrt1_1(i) = 0
                        ch_Teki1_1_Mr1_1(i) = 0
                        ch_Teki1_1_BonBon_Cnt(i) = 23
                        ch_Teki1_1_BonBon(i) = 0
                        ch_Teki1_1_Active(i) = 0
                        ' The score depends on the slot index. For example, slot 130 adds 131*32 =
                        ' 4192, and slot 139 adds 140*32 = 4480.
                        m_Score += (1 + i) * 32
                        m_Gekituisuu += 1

                    End If
                End If
            End If
        Next i

    End Sub

End Class
