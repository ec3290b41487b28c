' Paints sprites from parallel two-dimensional state tables onto the canvas bitmap passed in, with
' one public method per table family. Each method walks every row i from 0 through ch_Teki1_1_MAX
' and every slot j up to a fixed bound. It draws a slot only when that slot's active entry is 1
' and its bonbon entry is 0. The x, y and dr tables give position and heading, acnt picks the
' animation frame column, and m_Back_No chooses which picture box, if any, supplies the frames.
' Several methods also write acnt back, so these tables are both read and changed here. Every call
' composites onto the same bitmap, so a sprite drawn by a later call lands on top of earlier ones.
Partial Public Class Form1
    Inherits Form

#Region "Teki1_1の描画"

    ''' <summary>
    ''' Draws the smoke puffs for each row. Slot j picks one of four 80 by 80 frames from PicZbak5b
    ''' and a square that grows with j, centred on the slot's x and y. For example, j = 20 falls in
    ''' the second band, so the frame at source x 160 is shrunk into a 40 by 40 square running from
    ''' (x-20, y-20) to (x+20, y+20).
    ''' </summary>
    Public Sub Draw_Teki1_1_Bakuhatuen1_1_0(ByVal CanvasWork As Bitmap)

        ' The row bound ch_Teki1_1_MAX is inclusive, so every table indexed in this method needs a
        ' first dimension that reaches at least ch_Teki1_1_MAX.
        For i = 0 To ch_Teki1_1_MAX

            ' Slots run from 0 through 64 inclusive, so each Bakuhatuen1_1_0 table must reach
            ' index 64 in its second dimension. As a result the last band, 48 to 64, holds 17
            ' slots while each of the others holds 16.
            For j = 0 To 64
                If (ch_Teki1_1_Bakuhatuen1_1_0_active(i, j) = 1) Then
                    ' A slot is drawn only when active is 1 and bonbon is 0; any other value of
                    ' either skips it, and this method changes no state either way.
                    If (ch_Teki1_1_Bakuhatuen1_1_0_bonbon(i, j) = 0) Then

                        'スモーク
                        If (m_Back_No >= 1) Then
                            ' Smoke appears only when m_Back_No is 1 or more. The four j ranges do
                            ' not overlap, so each slot draws at most one frame. The source x
                            ' steps by 80 (80, 160, 240, 320) while the destination side grows by
                            ' 20 and the offset by 10, which keeps every puff centred on (x, y).
                            If (j >= 0 And j <= 15) Then
                                ' A fresh Graphics is opened on the canvas for each puff and
                                ' released by Using, so nothing set on it carries over to the next
                                ' slot.
                                Using g As Graphics = Graphics.FromImage(CanvasWork)
                                    g.DrawImage(PicZbak5b.Image, New Rectangle(New Point(ch_Teki1_1_Bakuhatuen1_1_0_x(i, j) - 10, ch_Teki1_1_Bakuhatuen1_1_0_y(i, j) - 10), New Size(20, 20)), New Rectangle(New Point(80, 0), New Size(80, 80)), GraphicsUnit.Pixel)
                                End Using
                            End If
                            If (j >= 16 And j <= 31) Then
                                Using g As Graphics = Graphics.FromImage(CanvasWork)
                                    g.DrawImage(PicZbak5b.Image, New Rectangle(New Point(ch_Teki1_1_Bakuhatuen1_1_0_x(i, j) - 20, ch_Teki1_1_Bakuhatuen1_1_0_y(i, j) - 20), New Size(40, 40)), New Rectangle(New Point(160, 0), New Size(80, 80)), GraphicsUnit.Pixel)
                                End Using
                            End If
                            If (j >= 32 And j <= 47) Then
                                Using g As Graphics = Graphics.FromImage(CanvasWork)
                                    g.DrawImage(PicZbak5b.Image, New Rectangle(New Point(ch_Teki1_1_Bakuhatuen1_1_0_x(i, j) - 30, ch_Teki1_1_Bakuhatuen1_1_0_y(i, j) - 30), New Size(60, 60)), New Rectangle(New Point(240, 0), New Size(80, 80)), GraphicsUnit.Pixel)
                                End Using
                            End If
                            If (j >= 48 And j <= 64) Then
                                Using g As Graphics = Graphics.FromImage(CanvasWork)
                                    ' In this band the destination is the full 80 by 80, so the
                                    ' frame at source x 320 is copied without scaling.
                                    g.DrawImage(PicZbak5b.Image, New Rectangle(New Point(ch_Teki1_1_Bakuhatuen1_1_0_x(i, j) - 40, ch_Teki1_1_Bakuhatuen1_1_0_y(i, j) - 40), New Size(80, 80)), New Rectangle(New Point(320, 0), New Size(80, 80)), GraphicsUnit.Pixel)
                                End Using
                            End If
                        End If
                    End If
                End If
            Next
        Next

    End Sub

    ''' <summary>
    ''' Draws one 8 by 40 frame from PicVal501 for each qualifying slot, rotated about the frame's
    ''' centre to match the slot's heading. Drawing happens only when m_Back_No is 1.
    ''' </summary>
    Public Sub DrawTeki1_1_V6_Val0_0_0(ByVal CanvasWork As Bitmap)


        For i = 0 To ch_Teki1_1_MAX

            For j = 0 To 35

                ' The same gate applies as in the smoke method: active must be 1 and bonbon must
                ' be 0 before the counter or the drawing is touched.
                If (ch_Teki1_1_V6_Val0_0_0_active(i, j) = 1) Then

                    If (ch_Teki1_1_V6_Val0_0_0_bonbon(i, j) = 0) Then
                        ' When m_Back_No is 100, the frame counter steps once per call and wraps.
                        ' A value from 0 to 11 is incremented, and any result of 11 or more
                        ' becomes 0, so 5 goes to 6 and 10 goes to 11 and then to 0. Under any
                        ' other m_Back_No the counter is left unchanged.
                        If (m_Back_No = 100) Then
                            If ch_Teki1_1_V6_Val0_0_0_acnt(i, j) >= 0 And ch_Teki1_1_V6_Val0_0_0_acnt(i, j) <= 11 Then
                                ch_Teki1_1_V6_Val0_0_0_acnt(i, j) += 1
                            End If
                            If (ch_Teki1_1_V6_Val0_0_0_acnt(i, j) >= 11) Then
                                ch_Teki1_1_V6_Val0_0_0_acnt(i, j) = 0
                            End If
                        End If

                        '鎌(2020/08/17)
                        If (m_Back_No = 1) Then
                            '画像回転
                            Dim myMatrix As New System.Drawing.Drawing2D.Matrix
                            ' The angle in degrees is -90 plus dr converted from radians, rounded
                            ' by CInt to a whole number. So dr = π/2 gives 0 and the sprite is
                            ' drawn unrotated, while dr = π gives 90. The pivot (x+5, y+5) is the
                            ' centre of the 8 by 40 destination, which spans x+1 to x+9 and y-15
                            ' to y+25, so the sprite turns in place.
                            myMatrix.RotateAt(CInt(-90 + ch_Teki1_1_V6_Val0_0_0_dr(i, j) * 180 / Math.PI), New Point(ch_Teki1_1_V6_Val0_0_0_x(i, j) + 5, ch_Teki1_1_V6_Val0_0_0_y(i, j) - 10 + 15))

                            ' Each slot gets its own Graphics, so the rotation set on Transform
                            ' applies only to this one DrawImage. No later draw on the canvas
                            ' inherits it.
                            With Graphics.FromImage(CanvasWork)
                                .Transform = myMatrix
                                ' The source frame is the 8-pixel-wide column at x = 8 * acnt in a
                                ' strip 40 pixels high; for example, acnt = 3 reads source pixels
                                ' 24 to 31.
                                .DrawImage(PicVal501.Image, New Rectangle(New Point(ch_Teki1_1_V6_Val0_0_0_x(i, j) + 1, ch_Teki1_1_V6_Val0_0_0_y(i, j) - 15), New Size(8, 40)), New Rectangle(New Point(8 * ch_Teki1_1_V6_Val0_0_0_acnt(i, j), 0), New Size(8, 40)), GraphicsUnit.Pixel)
                                .Dispose()
                            End With
                            ' The matrix is released only after the Graphics that used it has been
                            ' disposed.
                            myMatrix.Dispose()
                        End If
                    End If
                End If
            Next
        Next
    End Sub
    ''' <summary>
    ''' Follows DrawTeki1_1_V6_Val0_0_0 step for step, but reads the V4_Val0_0_0 tables and takes
    ''' its frames from PicVal504.
    ''' </summary>
    Public Sub DrawTeki1_1_V4_Val0_0_0(ByVal CanvasWork As Bitmap)


        For i = 0 To ch_Teki1_1_MAX

            For j = 0 To 35

                If (ch_Teki1_1_V4_Val0_0_0_active(i, j) = 1) Then

                    If (ch_Teki1_1_V4_Val0_0_0_bonbon(i, j) = 0) Then
                        ' The counter advances only under m_Back_No 100, while drawing happens
                        ' under m_Back_No 1, where the frame column is taken from acnt unchanged.
                        If (m_Back_No = 100) Then
                            If ch_Teki1_1_V4_Val0_0_0_acnt(i, j) >= 0 And ch_Teki1_1_V4_Val0_0_0_acnt(i, j) <= 11 Then
                                ch_Teki1_1_V4_Val0_0_0_acnt(i, j) += 1
                            End If
                            If (ch_Teki1_1_V4_Val0_0_0_acnt(i, j) >= 11) Then
                                ch_Teki1_1_V4_Val0_0_0_acnt(i, j) = 0
                            End If
                        End If

                        '鎌(2020/08/17)
                        If (m_Back_No = 1) Then
                            '画像回転
                            Dim myMatrix As New System.Drawing.Drawing2D.Matrix
                            ' The same centre-pivot rule applies here: the 8 by 40 box at (x+1,
                            ' y-15) has its middle at (x+5, y+5), which is where RotateAt turns
                            ' it.
                            myMatrix.RotateAt(CInt(-90 + ch_Teki1_1_V4_Val0_0_0_dr(i, j) * 180 / Math.PI), New Point(ch_Teki1_1_V4_Val0_0_0_x(i, j) + 5, ch_Teki1_1_V4_Val0_0_0_y(i, j) - 10 + 15))

                            With Graphics.FromImage(CanvasWork)
                                .Transform = myMatrix
                                .DrawImage(PicVal504.Image, New Rectangle(New Point(ch_Teki1_1_V4_Val0_0_0_x(i, j) + 1, ch_Teki1_1_V4_Val0_0_0_y(i, j) - 15), New Size(8, 40)), New Rectangle(New Point(8 * ch_Teki1_1_V4_Val0_0_0_acnt(i, j), 0), New Size(8, 40)), GraphicsUnit.Pixel)
                                .Dispose()
                            End With
                            myMatrix.Dispose()
                        End If
                    End If
                End If
            Next
        Next
    End Sub
    ''' <summary>
    ''' Matches DrawTeki1_1_V4_Val0_0_0 in logic and image, but every read and every acnt update go
    ''' to the V4_Val0_0_1 tables, so the two table sets animate independently.
    ''' </summary>
    Public Sub DrawTeki1_1_V4_Val0_0_1(ByVal CanvasWork As Bitmap)


        For i = 0 To ch_Teki1_1_MAX

            For j = 0 To 35

                If (ch_Teki1_1_V4_Val0_0_1_active(i, j) = 1) Then

                    If (ch_Teki1_1_V4_Val0_0_1_bonbon(i, j) = 0) Then
                        If (m_Back_No = 100) Then
                            If ch_Teki1_1_V4_Val0_0_1_acnt(i, j) >= 0 And ch_Teki1_1_V4_Val0_0_1_acnt(i, j) <= 11 Then
                                ch_Teki1_1_V4_Val0_0_1_acnt(i, j) += 1
                            End If
                            If (ch_Teki1_1_V4_Val0_0_1_acnt(i, j) >= 11) Then
                                ch_Teki1_1_V4_Val0_0_1_acnt(i, j) = 0
                            End If
                        End If

                        '鎌(2020/08/17)
                        If (m_Back_No = 1) Then
                            '画像回転
                            Dim myMatrix As New System.Drawing.Drawing2D.Matrix
                            myMatrix.RotateAt(CInt(-90 + ch_Teki1_1_V4_Val0_0_1_dr(i, j) * 180 / Math.PI), New Point(ch_Teki1_1_V4_Val0_0_1_x(i, j) + 5, ch_Teki1_1_V4_Val0_0_1_y(i, j) - 10 + 15))

                            With Graphics.FromImage(CanvasWork)
                                .Transform = myMatrix
                                ' Frames come from PicVal504 with the same 8-pixel step, so the
                                ' source column is 8 * acnt of this table.
                                .DrawImage(PicVal504.Image, New Rectangle(New Point(ch_Teki1_1_V4_Val0_0_1_x(i, j) + 1, ch_Teki1_1_V4_Val0_0_1_y(i, j) - 15), New Size(8, 40)), New Rectangle(New Point(8 * ch_Teki1_1_V4_Val0_0_1_acnt(i, j), 0), New Size(8, 40)), GraphicsUnit.Pixel)
                                .Dispose()
                            End With
                            myMatrix.Dispose()
                        End If
                    End If
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Draws a single fixed 16 by 16 frame from PicVal1, and only when m_Back_No is 2. This method
    ''' never reads or writes acnt, so the image does not animate here.
    ''' </summary>
    Public Sub DrawTeki1_1_V8_1_Val0_0_0(ByVal CanvasWork As Bitmap)



        For i = 0 To ch_Teki1_1_MAX

            For j = 0 To 35

                If (ch_Teki1_1_V8_1_Val0_0_0_active(i, j) = 1) Then

                    If (ch_Teki1_1_V8_1_Val0_0_0_bonbon(i, j) = 0) Then

                        '鎌(2020/08/17)
                        If (m_Back_No = 2) Then
                            '画像回転
                            Dim myMatrix As New System.Drawing.Drawing2D.Matrix
                            ' The 16 by 16 box runs from (x-3, y-3) to (x+13, y+13), so its centre
                            ' is (x+5, y+5). That matches this pivot, and rotating by the heading
                            ' keeps the sprite in place.
                            myMatrix.RotateAt(CInt(-90 + ch_Teki1_1_V8_1_Val0_0_0_dr(i, j) * 180 / Math.PI), New Point(ch_Teki1_1_V8_1_Val0_0_0_x(i, j) + 5, ch_Teki1_1_V8_1_Val0_0_0_y(i, j) + 5))

                            With Graphics.FromImage(CanvasWork)
                                .Transform = myMatrix
                                ' The source is always the 16 by 16 corner at (0, 0) of PicVal1.
                                .DrawImage(PicVal1.Image, New Rectangle(New Point(ch_Teki1_1_V8_1_Val0_0_0_x(i, j) - 3, ch_Teki1_1_V8_1_Val0_0_0_y(i, j) - 3), New Size(16, 16)), New Rectangle(New Point(0, 0), New Size(16, 16)), GraphicsUnit.Pixel)
                                .Dispose()
                            End With
                            myMatrix.Dispose()
                        End If

                    End If
                End If
            Next
        Next
    End Sub


    ''' <summary>
    ''' Chooses one of three frame sets by m_Back_No. A value of 1 draws 14-wide frames from
    ''' PicVal503, but only for rows 50 through 54; 2 draws 8-wide frames from PicVal501; 3 draws
    ''' 8-wide frames from PicVal504. Any other value draws nothing.
    ''' </summary>
    Public Sub DrawTeki1_1_V36_Val0_0_0(ByVal CanvasWork As Bitmap)


        For i = 0 To ch_Teki1_1_MAX

            For j = 0 To 35

                If (ch_Teki1_1_V36_Val0_0_0_active(i, j) = 1) Then

                    If (ch_Teki1_1_V36_Val0_0_0_bonbon(i, j) = 0) Then

                        ' For m_Back_No 1 to 3, acnt is not incremented in this method. Any value
                        ' of 11 or more is set back to 0 before it picks a frame column.
                        If (m_Back_No = 1) Or (m_Back_No = 2) Or (m_Back_No = 3) Then
                            If ch_Teki1_1_V36_Val0_0_0_acnt(i, j) >= 0 And ch_Teki1_1_V36_Val0_0_0_acnt(i, j) <= 11 Then
                            End If
                            If (ch_Teki1_1_V36_Val0_0_0_acnt(i, j) >= 11) Then
                                ch_Teki1_1_V36_Val0_0_0_acnt(i, j) = 0
                            End If
                        End If

                        '鎌(2020/08/17)
                        If m_Back_No = 1 Then
                            ' Under m_Back_No 1, rows outside 50 to 54 draw nothing, even when
                            ' they are active and not bonbon.
                            If (i >= 50 And i <= 54) Then
                                '画像回転
                                Dim myMatrix As New System.Drawing.Drawing2D.Matrix
                                myMatrix.RotateAt(CInt(-90 + ch_Teki1_1_V36_Val0_0_0_dr(i, j) * 180 / Math.PI), New Point(ch_Teki1_1_V36_Val0_0_0_x(i, j) + 5, ch_Teki1_1_V36_Val0_0_0_y(i, j) - 10 + 15))

                                With Graphics.FromImage(CanvasWork)
                                    .Transform = myMatrix
                                    ' The 14 by 40 box at (x-2, y-15) reaches (x+12, y+25), so its
                                    ' centre is again (x+5, y+5). Frames step 14 pixels, so acnt =
                                    ' 2 reads source x 28 to 41.
                                    .DrawImage(PicVal503.Image, New Rectangle(New Point(ch_Teki1_1_V36_Val0_0_0_x(i, j) - 2, ch_Teki1_1_V36_Val0_0_0_y(i, j) - 15), New Size(14, 40)), New Rectangle(New Point(14 * ch_Teki1_1_V36_Val0_0_0_acnt(i, j), 0), New Size(14, 40)), GraphicsUnit.Pixel)
                                    .Dispose()
                                End With
                                myMatrix.Dispose()
                            End If
                        End If
                        '鎌
                        If (m_Back_No = 2) Then
                            '画像回転
                            Dim myMatrix As New System.Drawing.Drawing2D.Matrix
                            myMatrix.RotateAt(CInt(-90 + ch_Teki1_1_V36_Val0_0_0_dr(i, j) * 180 / Math.PI), New Point(ch_Teki1_1_V36_Val0_0_0_x(i, j) + 5, ch_Teki1_1_V36_Val0_0_0_y(i, j) - 10 + 15))

                            With Graphics.FromImage(CanvasWork)
                                .Transform = myMatrix
                                ' Under m_Back_No 2, the 8-wide PicVal501 strip is used with the
                                ' same geometry as DrawTeki1_1_V6_Val0_0_0.
                                .DrawImage(PicVal501.Image, New Rectangle(New Point(ch_Teki1_1_V36_Val0_0_0_x(i, j) + 1, ch_Teki1_1_V36_Val0_0_0_y(i, j) - 15), New Size(8, 40)), New Rectangle(New Point(8 * ch_Teki1_1_V36_Val0_0_0_acnt(i, j), 0), New Size(8, 40)), GraphicsUnit.Pixel)
                                .Dispose()
                            End With
                            myMatrix.Dispose()
                        End If

                        '鎌(2020/08/17)

                        If (m_Back_No = 3) Then

                            '画像回転
                            Dim myMatrix As New System.Drawing.Drawing2D.Matrix
                            myMatrix.RotateAt(CInt(-90 + ch_Teki1_1_V36_Val0_0_0_dr(i, j) * 180 / Math.PI), New Point(ch_Teki1_1_V36_Val0_0_0_x(i, j) + 5, ch_Teki1_1_V36_Val0_0_0_y(i, j) - 10 + 15))

                            With Graphics.FromImage(CanvasWork)
                                .Transform = myMatrix
                                ' Under m_Back_No 3, frames come from PicVal504 instead; only the
                                ' image differs from the m_Back_No 2 branch.
                                .DrawImage(PicVal504.Image, New Rectangle(New Point(ch_Teki1_1_V36_Val0_0_0_x(i, j) + 1, ch_Teki1_1_V36_Val0_0_0_y(i, j) - 15), New Size(8, 40)), New Rectangle(New Point(8 * ch_Teki1_1_V36_Val0_0_0_acnt(i, j), 0), New Size(8, 40)), GraphicsUnit.Pixel)
                                .Dispose()
                            End With
                            myMatrix.Dispose()
                        End If

                    End If
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Applies the same branching and the same row filter for m_Back_No 1 as
    ''' DrawTeki1_1_V36_Val0_0_0, but to the V36_Val0_0_1 tables.
    ''' </summary>
    Public Sub DrawTeki1_1_V36_Val0_0_1(ByVal CanvasWork As Bitmap)


        For i = 0 To ch_Teki1_1_MAX

            For j = 0 To 35

                If (ch_Teki1_1_V36_Val0_0_1_active(i, j) = 1) Then

                    If (ch_Teki1_1_V36_Val0_0_1_bonbon(i, j) = 0) Then

                        ' The counter here is only reset when it reaches 11 or more, the same rule
                        ' as in the _0 method.
                        If (m_Back_No = 1) Or (m_Back_No = 2) Or (m_Back_No = 3) Then
                            If ch_Teki1_1_V36_Val0_0_1_acnt(i, j) >= 0 And ch_Teki1_1_V36_Val0_0_1_acnt(i, j) <= 11 Then
                            End If
                            If (ch_Teki1_1_V36_Val0_0_1_acnt(i, j) >= 11) Then
                                ch_Teki1_1_V36_Val0_0_1_acnt(i, j) = 0
                            End If
                        End If

                        '鎌(2020/08/17)
                        If m_Back_No = 1 Then
                            If (i >= 50 And i <= 54) Then
                                '画像回転
                                Dim myMatrix As New System.Drawing.Drawing2D.Matrix
                                myMatrix.RotateAt(CInt(-90 + ch_Teki1_1_V36_Val0_0_1_dr(i, j) * 180 / Math.PI), New Point(ch_Teki1_1_V36_Val0_0_1_x(i, j) + 5, ch_Teki1_1_V36_Val0_0_1_y(i, j) - 10 + 15))

                                With Graphics.FromImage(CanvasWork)
                                    .Transform = myMatrix
                                    .DrawImage(PicVal503.Image, New Rectangle(New Point(ch_Teki1_1_V36_Val0_0_1_x(i, j) - 2, ch_Teki1_1_V36_Val0_0_1_y(i, j) - 15), New Size(14, 40)), New Rectangle(New Point(14 * ch_Teki1_1_V36_Val0_0_1_acnt(i, j), 0), New Size(14, 40)), GraphicsUnit.Pixel)
                                    .Dispose()
                                End With
                                myMatrix.Dispose()
                            End If
                        End If
                        '鎌
                        If (m_Back_No = 2) Then
                            '画像回転
                            Dim myMatrix As New System.Drawing.Drawing2D.Matrix
                            myMatrix.RotateAt(CInt(-90 + ch_Teki1_1_V36_Val0_0_1_dr(i, j) * 180 / Math.PI), New Point(ch_Teki1_1_V36_Val0_0_1_x(i, j) + 5, ch_Teki1_1_V36_Val0_0_1_y(i, j) - 10 + 15))

                            With Graphics.FromImage(CanvasWork)
                                .Transform = myMatrix
                                .DrawImage(PicVal501.Image, New Rectangle(New Point(ch_Teki1_1_V36_Val0_0_1_x(i, j) + 1, ch_Teki1_1_V36_Val0_0_1_y(i, j) - 15), New Size(8, 40)), New Rectangle(New Point(8 * ch_Teki1_1_V36_Val0_0_1_acnt(i, j), 0), New Size(8, 40)), GraphicsUnit.Pixel)
                                .Dispose()
                            End With
                            myMatrix.Dispose()
                        End If

                        '鎌(2020/08/17)

                        If (m_Back_No = 3) Then

                            '画像回転
                            Dim myMatrix As New System.Drawing.Drawing2D.Matrix
                            myMatrix.RotateAt(CInt(-90 + ch_Teki1_1_V36_Val0_0_1_dr(i, j) * 180 / Math.PI), New Point(ch_Teki1_1_V36_Val0_0_1_x(i, j) + 5, ch_Teki1_1_V36_Val0_0_1_y(i, j) - 10 + 15))

                            With Graphics.FromImage(CanvasWork)
                                .Transform = myMatrix
                                .DrawImage(PicVal504.Image, New Rectangle(New Point(ch_Teki1_1_V36_Val0_0_1_x(i, j) + 1, ch_Teki1_1_V36_Val0_0_1_y(i, j) - 15), New Size(8, 40)), New Rectangle(New Point(8 * ch_Teki1_1_V36_Val0_0_1_acnt(i, j), 0), New Size(8, 40)), GraphicsUnit.Pixel)
                                .Dispose()
                            End With
                            myMatrix.Dispose()
                        End If

                    End If
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Walks a wider slot range and draws according to m_Back_No. A value of 1 uses 14 by 20 frames
    ''' from PicVal9, 2 uses 14 by 40 frames from PicVal503, and 3 uses 30 by 30 frames from
    ''' PicVal5.
    ''' </summary>
    Public Sub DrawTeki1_1_V36_En_Val0_0_0(ByVal CanvasWork As Bitmap)

        For i = 0 To ch_Teki1_1_MAX

            ' Slots run from 0 through 71, so every V36_En_Val0_0_0 table needs a second dimension
            ' that reaches index 71; otherwise the array access throws IndexOutOfRangeException.
            For j = 0 To 71

                If (ch_Teki1_1_V36_En_Val0_0_0_active(i, j) = 1) Then

                    If (ch_Teki1_1_V36_En_Val0_0_0_bonbon(i, j) = 0) Then
                        ' As in the V6 and V4 methods, acnt advances only under m_Back_No 100 and
                        ' wraps from 11 to 0. The drawing branches below read it without changing
                        ' it.
                        If (m_Back_No = 100) Then
                            If ch_Teki1_1_V36_En_Val0_0_0_acnt(i, j) >= 0 And ch_Teki1_1_V36_En_Val0_0_0_acnt(i, j) <= 11 Then
                                ch_Teki1_1_V36_En_Val0_0_0_acnt(i, j) += 1
                            End If
                            If (ch_Teki1_1_V36_En_Val0_0_0_acnt(i, j) >= 11) Then
                                ch_Teki1_1_V36_En_Val0_0_0_acnt(i, j) = 0
                            End If
                        End If

                        '矛(2020/08/16)
                        If (m_Back_No = 1) Then
                            '画像回転
                            Dim myMatrix As New System.Drawing.Drawing2D.Matrix
                            ' The 14 by 20 box at (x-2, y-5) reaches (x+12, y+15), so it is
                            ' centred on the pivot (x+5, y+5); its frames step 14 pixels across
                            ' PicVal9.
                            myMatrix.RotateAt(CInt(-90 + ch_Teki1_1_V36_En_Val0_0_0_dr(i, j) * 180 / Math.PI), New Point(ch_Teki1_1_V36_En_Val0_0_0_x(i, j) + 5, ch_Teki1_1_V36_En_Val0_0_0_y(i, j) + 5))

                            With Graphics.FromImage(CanvasWork)
                                .Transform = myMatrix
                                .DrawImage(PicVal9.Image, New Rectangle(New Point(ch_Teki1_1_V36_En_Val0_0_0_x(i, j) - 2, ch_Teki1_1_V36_En_Val0_0_0_y(i, j) - 5), New Size(14, 20)), New Rectangle(New Point(14 * ch_Teki1_1_V36_En_Val0_0_0_acnt(i, j), 0), New Size(14, 20)), GraphicsUnit.Pixel)
                                .Dispose()
                            End With
                            myMatrix.Dispose()
                        End If

                        '鎌
                        If (m_Back_No = 2) Then
                            '画像回転
                            Dim myMatrix As New System.Drawing.Drawing2D.Matrix
                            myMatrix.RotateAt(CInt(-90 + ch_Teki1_1_V36_En_Val0_0_0_dr(i, j) * 180 / Math.PI), New Point(ch_Teki1_1_V36_En_Val0_0_0_x(i, j) + 5, ch_Teki1_1_V36_En_Val0_0_0_y(i, j) + 5))

                            With Graphics.FromImage(CanvasWork)
                                .Transform = myMatrix
                                ' The pivot stays at (x+5, y+5), and the taller 14 by 40 box at
                                ' (x-2, y-15) is centred there as well.
                                .DrawImage(PicVal503.Image, New Rectangle(New Point(ch_Teki1_1_V36_En_Val0_0_0_x(i, j) - 2, ch_Teki1_1_V36_En_Val0_0_0_y(i, j) - 15), New Size(14, 40)), New Rectangle(New Point(14 * ch_Teki1_1_V36_En_Val0_0_0_acnt(i, j), 0), New Size(14, 40)), GraphicsUnit.Pixel)
                                .Dispose()
                            End With
                            myMatrix.Dispose()
                        End If

                        'miku(2020/08/16)
                        If (m_Back_No = 3) Then
                            '画像回転
                            Dim myMatrix As New System.Drawing.Drawing2D.Matrix
                            myMatrix.RotateAt(CInt(-90 + (ch_Teki1_1_V36_En_Val0_0_0_dr(i, j)) * 180 / Math.PI), New Point(ch_Teki1_1_V36_En_Val0_0_0_x(i, j) + 5, ch_Teki1_1_V36_En_Val0_0_0_y(i, j) + 5))

                            With Graphics.FromImage(CanvasWork)
                                .Transform = myMatrix
                                ' The 30 by 30 frame spans (x-10, y-10) to (x+20, y+20), centred
                                ' on the pivot. Its source column is 30 * acnt, so acnt = 4 reads
                                ' x 120 to 149.
                                .DrawImage(PicVal5.Image, New Rectangle(New Point(ch_Teki1_1_V36_En_Val0_0_0_x(i, j) - 10, ch_Teki1_1_V36_En_Val0_0_0_y(i, j) - 10), New Size(30, 30)), New Rectangle(New Point(30 * ch_Teki1_1_V36_En_Val0_0_0_acnt(i, j), 0), New Size(30, 30)), GraphicsUnit.Pixel)
                                .Dispose()
                            End With
                            myMatrix.Dispose()
                        End If

                    End If
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Mirrors DrawTeki1_1_V36_En_Val0_0_0 over the V36_En_Val0_0_1 tables, with the same images,
    ''' sizes, slot range and counter rule.
    ''' </summary>
    Public Sub DrawTeki1_1_V36_En_Val0_0_1(ByVal CanvasWork As Bitmap)

        For i = 0 To ch_Teki1_1_MAX

            For j = 0 To 71

                If (ch_Teki1_1_V36_En_Val0_0_1_active(i, j) = 1) Then

                    If (ch_Teki1_1_V36_En_Val0_0_1_bonbon(i, j) = 0) Then
                        ' This counter belongs to the _1 tables only, so stepping it leaves the _0
                        ' tables' frames unchanged.
                        If (m_Back_No = 100) Then
                            If ch_Teki1_1_V36_En_Val0_0_1_acnt(i, j) >= 0 And ch_Teki1_1_V36_En_Val0_0_1_acnt(i, j) <= 11 Then
                                ch_Teki1_1_V36_En_Val0_0_1_acnt(i, j) += 1
                            End If
                            If (ch_Teki1_1_V36_En_Val0_0_1_acnt(i, j) >= 11) Then
                                ch_Teki1_1_V36_En_Val0_0_1_acnt(i, j) = 0
                            End If
                        End If

                        '矛(2020/08/16)
                        If (m_Back_No = 1) Then
                            '画像回転
                            Dim myMatrix As New System.Drawing.Drawing2D.Matrix
                            myMatrix.RotateAt(CInt(-90 + ch_Teki1_1_V36_En_Val0_0_1_dr(i, j) * 180 / Math.PI), New Point(ch_Teki1_1_V36_En_Val0_0_1_x(i, j) + 5, ch_Teki1_1_V36_En_Val0_0_1_y(i, j) + 5))

                            With Graphics.FromImage(CanvasWork)
                                .Transform = myMatrix
                                .DrawImage(PicVal9.Image, New Rectangle(New Point(ch_Teki1_1_V36_En_Val0_0_1_x(i, j) - 2, ch_Teki1_1_V36_En_Val0_0_1_y(i, j) - 5), New Size(14, 20)), New Rectangle(New Point(14 * ch_Teki1_1_V36_En_Val0_0_1_acnt(i, j), 0), New Size(14, 20)), GraphicsUnit.Pixel)
                                .Dispose()
                            End With
                            myMatrix.Dispose()
                        End If

                        '鎌
                        If (m_Back_No = 2) Then
                            '画像回転
                            Dim myMatrix As New System.Drawing.Drawing2D.Matrix
                            myMatrix.RotateAt(CInt(-90 + ch_Teki1_1_V36_En_Val0_0_1_dr(i, j) * 180 / Math.PI), New Point(ch_Teki1_1_V36_En_Val0_0_1_x(i, j) + 5, ch_Teki1_1_V36_En_Val0_0_1_y(i, j) + 5))

                            With Graphics.FromImage(CanvasWork)
                                .Transform = myMatrix
                                .DrawImage(PicVal503.Image, New Rectangle(New Point(ch_Teki1_1_V36_En_Val0_0_1_x(i, j) - 2, ch_Teki1_1_V36_En_Val0_0_1_y(i, j) - 15), New Size(14, 40)), New Rectangle(New Point(14 * ch_Teki1_1_V36_En_Val0_0_1_acnt(i, j), 0), New Size(14, 40)), GraphicsUnit.Pixel)
                                .Dispose()
                            End With
                            myMatrix.Dispose()
                        End If

                        'miku(2020/08/16)
                        If (m_Back_No = 3) Then
                            '画像回転
                            Dim myMatrix As New System.Drawing.Drawing2D.Matrix
                            myMatrix.RotateAt(CInt(-90 + (ch_Teki1_1_V36_En_Val0_0_1_dr(i, j)) * 180 / Math.PI), New Point(ch_Teki1_1_V36_En_Val0_0_1_x(i, j) + 5, ch_Teki1_1_V36_En_Val0_0_1_y(i, j) + 5))

                            With Graphics.FromImage(CanvasWork)
                                .Transform = myMatrix
                                ' As in the _0 method, the 30-pixel frame column at 30 * acnt is
                                ' drawn centred on (x+5, y+5).
                                .DrawImage(PicVal5.Image, New Rectangle(New Point(ch_Teki1_1_V36_En_Val0_0_1_x(i, j) - 10, ch_Teki1_1_V36_En_Val0_0_1_y(i, j) - 10), New Size(30, 30)), New Rectangle(New Point(30 * ch_Teki1_1_V36_En_Val0_0_1_acnt(i, j), 0), New Size(30, 30)), GraphicsUnit.Pixel)
                                .Dispose()
                            End With
                            myMatrix.Dispose()
                        End If

                    End If
                End If
            Next
        Next
    End Sub

#End Region


End Class
