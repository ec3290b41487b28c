' Draws several sets of sprites onto a caller-supplied bitmap, one method per set, reading
' form-level parallel arrays by slot index. Each method walks fixed slot ranges and skips slots
' whose _active value is not 1. The enemy sets also skip slots whose _bonbon value is not 0 and
' draw only for certain m_Back_No values. Every drawn slot gets a fresh Graphics on the bitmap,
' draws a cropped region of a PictureBox image placed from the slot's x and y, and then disposes
' that Graphics, so a rotation set for one slot never carries over to the next. The rotating sets
' turn each sprite about a point derived from x and y, using the slot's dr value in radians.
Option Explicit On
Option Strict On
Imports System.Drawing.Drawing2D
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Draws each active slot as a square scaled from an 80x80 cell in the top row of PicZbak5b.
    ''' The slot index picks the size and cell in bands of 40: 20 px from cell 1, 40 px from cell 2,
    ''' 60 px from cell 3 and 80 px from cell 5, with the cycle repeating from index 160. The second
    ''' band ends at ch_Jiki1_1_Shot1_7_MAX and the last band ends at the loop maximum.
    ''' </summary>
    Public Sub Draw_Teki1_1_54_Bakuhatuen1_1_0(ByVal CanvasWork As Bitmap)
        Dim ch_cnt1 As Integer
        For ch_cnt1 = 0 To ch_Teki1_1_54_Bakuhatuen1_1_0_MAX Step 1

            If ch_Teki1_1_54_Bakuhatuen1_1_0_active(ch_cnt1) = 1 Then

                If ch_Teki1_1_54_Bakuhatuen1_1_0_bonbon(ch_cnt1) = 0 Then
                    ' Unlike the rotating sets below, which each require one exact value, this set
                    ' only needs m_Back_No to be at least 1.
                    If m_Back_No >= 1 Then
                        If ch_cnt1 >= 0 And ch_cnt1 <= 39 Then

                            Dim g As Graphics = Graphics.FromImage(CanvasWork)
                            ' Integer division binds tighter than subtraction, so x - 20 \ 2 is x
                            ' - 10. The 20x20 box therefore spans x-10 to x+10 and is centred on
                            ' (x, y). The source cell starts at 1 * 80 = 80 px and is scaled down
                            ' from 80x80.
                            g.DrawImage(Me.PicZbak5b.Image, New Rectangle(New Point(ch_Teki1_1_54_Bakuhatuen1_1_0_x(ch_cnt1) - 20 \ 2, ch_Teki1_1_54_Bakuhatuen1_1_0_y(ch_cnt1) - 20 \ 2), New Size(20, 20)), New Rectangle(New Point(1 * 80, 0), New Size(80, 80)), GraphicsUnit.Pixel)
                            g.Dispose()

                        End If
                        If ch_cnt1 >= 40 And ch_cnt1 <= ch_Jiki1_1_Shot1_7_MAX Then

                            Dim g As Graphics = Graphics.FromImage(CanvasWork)
                            ' This band uses the same centring with half of 40. For example, a
                            ' slot at (100, 50) fills (80, 30) to (120, 70), drawn from the cell
                            ' at source x 160.
                            g.DrawImage(Me.PicZbak5b.Image, New Rectangle(New Point(ch_Teki1_1_54_Bakuhatuen1_1_0_x(ch_cnt1) - 40 \ 2, ch_Teki1_1_54_Bakuhatuen1_1_0_y(ch_cnt1) - 40 \ 2), New Size(40, 40)), New Rectangle(New Point(2 * 80, 0), New Size(80, 80)), GraphicsUnit.Pixel)
                            g.Dispose()

                        End If
                        If ch_cnt1 >= 80 And ch_cnt1 <= 119 Then

                            Dim g As Graphics = Graphics.FromImage(CanvasWork)
                            ' The 60 px box is centred by subtracting 30, and its source cell
                            ' starts at x 240.
                            g.DrawImage(Me.PicZbak5b.Image, New Rectangle(New Point(ch_Teki1_1_54_Bakuhatuen1_1_0_x(ch_cnt1) - 60 \ 2, ch_Teki1_1_54_Bakuhatuen1_1_0_y(ch_cnt1) - 60 \ 2), New Size(60, 60)), New Rectangle(New Point(3 * 80, 0), New Size(80, 80)), GraphicsUnit.Pixel)
                            g.Dispose()

                        End If
                        If ch_cnt1 >= 120 And ch_cnt1 <= 159 Then

                            Dim g As Graphics = Graphics.FromImage(CanvasWork)
                            ' The 80 px box is drawn at source scale from the cell at x 400. No
                            ' band here uses the cell at x 320.
                            g.DrawImage(Me.PicZbak5b.Image, New Rectangle(New Point(ch_Teki1_1_54_Bakuhatuen1_1_0_x(ch_cnt1) - 80 \ 2, ch_Teki1_1_54_Bakuhatuen1_1_0_y(ch_cnt1) - 80 \ 2), New Size(80, 80)), New Rectangle(New Point(5 * 80, 0), New Size(80, 80)), GraphicsUnit.Pixel)
                            g.Dispose()

                        End If
                        If ch_cnt1 >= 160 And ch_cnt1 <= 199 Then

                            Dim g As Graphics = Graphics.FromImage(CanvasWork)
                            ' From index 160 the four sizes and cells repeat exactly as in bands 0
                            ' to 159.
                            g.DrawImage(Me.PicZbak5b.Image, New Rectangle(New Point(ch_Teki1_1_54_Bakuhatuen1_1_0_x(ch_cnt1) - 20 \ 2, ch_Teki1_1_54_Bakuhatuen1_1_0_y(ch_cnt1) - 20 \ 2), New Size(20, 20)), New Rectangle(New Point(1 * 80, 0), New Size(80, 80)), GraphicsUnit.Pixel)
                            g.Dispose()

                        End If
                        If ch_cnt1 >= 200 And ch_cnt1 <= 239 Then

                            Dim g As Graphics = Graphics.FromImage(CanvasWork)
                            g.DrawImage(Me.PicZbak5b.Image, New Rectangle(New Point(ch_Teki1_1_54_Bakuhatuen1_1_0_x(ch_cnt1) - 40 \ 2, ch_Teki1_1_54_Bakuhatuen1_1_0_y(ch_cnt1) - 40 \ 2), New Size(40, 40)), New Rectangle(New Point(2 * 80, 0), New Size(80, 80)), GraphicsUnit.Pixel)
                            g.Dispose()

                        End If
                        If ch_cnt1 >= 240 And ch_cnt1 <= 279 Then

                            Dim g As Graphics = Graphics.FromImage(CanvasWork)
                            g.DrawImage(Me.PicZbak5b.Image, New Rectangle(New Point(ch_Teki1_1_54_Bakuhatuen1_1_0_x(ch_cnt1) - 60 \ 2, ch_Teki1_1_54_Bakuhatuen1_1_0_y(ch_cnt1) - 60 \ 2), New Size(60, 60)), New Rectangle(New Point(3 * 80, 0), New Size(80, 80)), GraphicsUnit.Pixel)
                            g.Dispose()

                        End If
                        ' This band runs up to the loop's own upper limit, so every index from 280
                        ' upward gets the 80 px sprite.
                        If ch_cnt1 >= 280 And ch_cnt1 <= ch_Teki1_1_54_Bakuhatuen1_1_0_MAX Then

                            Dim g As Graphics = Graphics.FromImage(CanvasWork)
                            g.DrawImage(Me.PicZbak5b.Image, New Rectangle(New Point(ch_Teki1_1_54_Bakuhatuen1_1_0_x(ch_cnt1) - 80 \ 2, ch_Teki1_1_54_Bakuhatuen1_1_0_y(ch_cnt1) - 80 \ 2), New Size(80, 80)), New Rectangle(New Point(5 * 80, 0), New Size(80, 80)), GraphicsUnit.Pixel)
                            g.Dispose()

                        End If

                    End If
                End If
            End If
        Next

    End Sub
    ''' <summary>
    ''' Draws up to 40 slots, only when m_Back_No is exactly 1. Each slot is a rotated 20x50 sprite
    ''' taken from the top-left of PicBbom3.
    ''' </summary>
    Public Sub DrawTeki1_1_54_St1_V4_Val0_0_0(ByVal CanvasWork As Bitmap)
        Dim yj_i As Integer
        For yj_i = 0 To 39 Step 1
            If ch_Teki1_1_54_St1_V4_Val0_0_0_active(yj_i) = 1 Then
                If ch_Teki1_1_54_St1_V4_Val0_0_0_bonbon(yj_i) = 0 Then
                    If m_Back_No = 1 Then
                        Dim mat As New Matrix
                        ' The angle is dr converted from radians to degrees, minus 90, then
                        ' rounded to whole degrees by CInt. For example, dr = PI/2 gives 0
                        ' (upright) and dr = 0 gives -90. The pivot is (x+5, y+5) because 20 \ 2 \
                        ' 2 is 5.
                        mat.RotateAt(CInt(-90.0# + ch_Teki1_1_54_St1_V4_Val0_0_0_dr(yj_i) * 180.0 / Math.PI), New Point(ch_Teki1_1_54_St1_V4_Val0_0_0_x(yj_i) + 20 \ 2 \ 2, ch_Teki1_1_54_St1_V4_Val0_0_0_y(yj_i) + 20 \ 2 \ 2))
                        With Graphics.FromImage(CanvasWork)
                            .Transform = mat
                            ' Since 80 \ 2 \ 2 is 20 and 100 \ 2 is 50, the box spans (x-5, y-20)
                            ' to (x+15, y+30). Its centre is (x+5, y+5), which is the pivot, so
                            ' the sprite spins in place.
                            .DrawImage(Me.PicBbom3.Image, New Rectangle(New Point(ch_Teki1_1_54_St1_V4_Val0_0_0_x(yj_i) - 20 \ 2 \ 2, ch_Teki1_1_54_St1_V4_Val0_0_0_y(yj_i) - 80 \ 2 \ 2), New Size(20, 100 \ 2)), New Rectangle(New Point(0 * 20, 0 * 100 \ 2), New Size(20, 100 \ 2)), GraphicsUnit.Pixel)
                            ' Disposing the With-block Graphics discards its transform, so the
                            ' next slot starts unrotated.
                            .Dispose()
                        End With
                    End If
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Matches DrawTeki1_1_54_St1_V4_Val0_0_0 in layout and rotation, but reads the St2 arrays and
    ''' draws only when m_Back_No is 2.
    ''' </summary>
    Public Sub DrawTeki1_1_54_St2_V4_Val0_0_0(ByVal CanvasWork As Bitmap)
        Dim yj_i As Integer
        For yj_i = 0 To 39 Step 1
            If ch_Teki1_1_54_St2_V4_Val0_0_0_active(yj_i) = 1 Then
                If ch_Teki1_1_54_St2_V4_Val0_0_0_bonbon(yj_i) = 0 Then
                    If m_Back_No = 2 Then
                        Dim mat As New Matrix
                        mat.RotateAt(CInt(-90.0# + ch_Teki1_1_54_St2_V4_Val0_0_0_dr(yj_i) * 180.0 / Math.PI), New Point(ch_Teki1_1_54_St2_V4_Val0_0_0_x(yj_i) + 20 \ 2 \ 2, ch_Teki1_1_54_St2_V4_Val0_0_0_y(yj_i) + 20 \ 2 \ 2))
                        With Graphics.FromImage(CanvasWork)
                            .Transform = mat
                            .DrawImage(Me.PicBbom3.Image, New Rectangle(New Point(ch_Teki1_1_54_St2_V4_Val0_0_0_x(yj_i) - 20 \ 2 \ 2, ch_Teki1_1_54_St2_V4_Val0_0_0_y(yj_i) - 80 \ 2 \ 2), New Size(20, 100 \ 2)), New Rectangle(New Point(0 * 20, 0 * 100 \ 2), New Size(20, 100 \ 2)), GraphicsUnit.Pixel)
                            .Dispose()
                        End With
                    End If
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Uses the same layout, reads the St3 arrays, and draws only when m_Back_No is 3.
    ''' </summary>
    Public Sub DrawTeki1_1_54_St3_V4_Val0_0_0(ByVal CanvasWork As Bitmap)
        Dim yj_i As Integer
        For yj_i = 0 To 39 Step 1
            If ch_Teki1_1_54_St3_V4_Val0_0_0_active(yj_i) = 1 Then
                If ch_Teki1_1_54_St3_V4_Val0_0_0_bonbon(yj_i) = 0 Then
                    If m_Back_No = 3 Then
                        Dim mat As New Matrix
                        mat.RotateAt(CInt(-90.0# + ch_Teki1_1_54_St3_V4_Val0_0_0_dr(yj_i) * 180.0 / Math.PI), New Point(ch_Teki1_1_54_St3_V4_Val0_0_0_x(yj_i) + 20 \ 2 \ 2, ch_Teki1_1_54_St3_V4_Val0_0_0_y(yj_i) + 20 \ 2 \ 2))
                        With Graphics.FromImage(CanvasWork)
                            .Transform = mat
                            .DrawImage(Me.PicBbom3.Image, New Rectangle(New Point(ch_Teki1_1_54_St3_V4_Val0_0_0_x(yj_i) - 20 \ 2 \ 2, ch_Teki1_1_54_St3_V4_Val0_0_0_y(yj_i) - 80 \ 2 \ 2), New Size(20, 100 \ 2)), New Rectangle(New Point(0 * 20, 0 * 100 \ 2), New Size(20, 100 \ 2)), GraphicsUnit.Pixel)
                            .Dispose()
                        End With
                    End If
                End If
            End If
        Next
    End Sub


    ''' <summary>
    ''' Shares the sprite, size, pivot and m_Back_No value 3 with DrawTeki1_1_54_St3_V4_Val0_0_0. It
    ''' keeps its own 40 slots in the Val1 arrays, so both sets can be drawn in the same frame.
    ''' </summary>
    Public Sub DrawTeki1_1_54_St3_V4_Val1_0_0(ByVal CanvasWork As Bitmap)
        Dim yj_i As Integer
        For yj_i = 0 To 39 Step 1
            If ch_Teki1_1_54_St3_V4_Val1_0_0_active(yj_i) = 1 Then
                If ch_Teki1_1_54_St3_V4_Val1_0_0_bonbon(yj_i) = 0 Then
                    If m_Back_No = 3 Then
                        Dim mat As New Matrix
                        mat.RotateAt(CInt(-90.0# + ch_Teki1_1_54_St3_V4_Val1_0_0_dr(yj_i) * 180.0 / Math.PI), New Point(ch_Teki1_1_54_St3_V4_Val1_0_0_x(yj_i) + 20 \ 2 \ 2, ch_Teki1_1_54_St3_V4_Val1_0_0_y(yj_i) + 20 \ 2 \ 2))
                        With Graphics.FromImage(CanvasWork)
                            .Transform = mat
                            .DrawImage(Me.PicBbom3.Image, New Rectangle(New Point(ch_Teki1_1_54_St3_V4_Val1_0_0_x(yj_i) - 20 \ 2 \ 2, ch_Teki1_1_54_St3_V4_Val1_0_0_y(yj_i) - 80 \ 2 \ 2), New Size(20, 100 \ 2)), New Rectangle(New Point(0 * 20, 0 * 100 \ 2), New Size(20, 100 \ 2)), GraphicsUnit.Pixel)
                            .Dispose()
                        End With
                    End If
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Draws up to 100 slots of a narrow 8x40 sprite from the top-left of PicVal501 when m_Back_No
    ''' is 3.
    ''' </summary>
    Public Sub DrawTeki1_1_54_St3_V100_En_Val0_0_0(ByVal CanvasWork As Bitmap)
        Dim yj_i As Integer
        For yj_i = 0 To 99 Step 1
            If ch_Teki1_1_54_St3_V100_En_Val0_0_0_active(yj_i) = 1 Then
                If ch_Teki1_1_54_St3_V100_En_Val0_0_0_bonbon(yj_i) = 0 Then
                    If m_Back_No = 3 Then
                        Dim mat As New Matrix
                        ' The pivot is (x+5, y+5) because 20 \ 4 \ 1 is 5. The angle follows the
                        ' same radians-to-degrees minus 90 rule as the 40-slot sets.
                        mat.RotateAt(CInt(-90.0# + ch_Teki1_1_54_St3_V100_En_Val0_0_0_dr(yj_i) * 180.0 / Math.PI), New Point(ch_Teki1_1_54_St3_V100_En_Val0_0_0_x(yj_i) + 20 \ 4 \ 1, ch_Teki1_1_54_St3_V100_En_Val0_0_0_y(yj_i) + 20 \ 4 \ 1))
                        With Graphics.FromImage(CanvasWork)
                            .Transform = mat
                            ' Since 1 \ 1 \ 1 is 1 and 60 \ 4 \ 1 is 15, the box spans (x+1, y-15)
                            ' to (x+9, y+25) and is centred on the pivot. For example, a slot at
                            ' (200, 100) rotates about (205, 105).
                            .DrawImage(Me.PicVal501.Image, New Rectangle(New Point(ch_Teki1_1_54_St3_V100_En_Val0_0_0_x(yj_i) + 1 \ 1 \ 1, ch_Teki1_1_54_St3_V100_En_Val0_0_0_y(yj_i) - 60 \ 4 \ 1), New Size(8, 80 \ 2)), New Rectangle(New Point(0 * 8, 0 * 80 \ 2), New Size(8, 80 \ 2)), GraphicsUnit.Pixel)
                            .Dispose()
                        End With
                    End If
                End If
            End If
        Next
    End Sub


    ''' <summary>
    ''' Does the same drawing as DrawTeki1_1_54_St3_V100_En_Val0_0_0, but over a separate 100-slot
    ''' set held in the _0_1 arrays.
    ''' </summary>
    Public Sub DrawTeki1_1_54_St3_V100_En_Val0_0_1(ByVal CanvasWork As Bitmap)
        Dim yj_i As Integer
        For yj_i = 0 To 99 Step 1
            If ch_Teki1_1_54_St3_V100_En_Val0_0_1_active(yj_i) = 1 Then
                If ch_Teki1_1_54_St3_V100_En_Val0_0_1_bonbon(yj_i) = 0 Then
                    If m_Back_No = 3 Then
                        Dim mat As New Matrix
                        mat.RotateAt(CInt(-90.0# + ch_Teki1_1_54_St3_V100_En_Val0_0_1_dr(yj_i) * 180.0 / Math.PI), New Point(ch_Teki1_1_54_St3_V100_En_Val0_0_1_x(yj_i) + 20 \ 4 \ 1, ch_Teki1_1_54_St3_V100_En_Val0_0_1_y(yj_i) + 20 \ 4 \ 1))
                        With Graphics.FromImage(CanvasWork)
                            .Transform = mat
                            .DrawImage(Me.PicVal501.Image, New Rectangle(New Point(ch_Teki1_1_54_St3_V100_En_Val0_0_1_x(yj_i) + 1 \ 1 \ 1, ch_Teki1_1_54_St3_V100_En_Val0_0_1_y(yj_i) - 60 \ 4 \ 1), New Size(8, 80 \ 2)), New Rectangle(New Point(0 * 8, 0 * 80 \ 2), New Size(8, 80 \ 2)), GraphicsUnit.Pixel)
                            .Dispose()
                        End With
                    End If
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Draws items from a two-dimensional grid: nine item slots for each first index from 0 to
    ''' ch_Teki1_1_MAX. There is no m_Back_No or _bonbon check in this method.
    ''' </summary>
    Public Sub Draw_Item1_1_1(ByVal CanvasWork As Bitmap)
        Dim ch_cnt1, ino_cnt As Integer
        For ch_cnt1 = 0 To ch_Teki1_1_MAX Step 1
            For ino_cnt = 0 To 8 Step 1
                ' Or evaluates both arrays every time, and either flag alone being 1 is enough to
                ' draw the slot.
                If ch_Item1_1_Active(ch_cnt1, ino_cnt) = 1 Or
                    ch_Item1_1_Active2(ch_cnt1, ino_cnt) = 1 Then
                    ' The frame counter is set to 0 just before it is used. As a result the source
                    ' is always the first 32x32 cell at x 0, and any value written elsewhere is
                    ' overwritten whenever the slot is drawn.
                    ch_Item1_1_acnt(ch_cnt1, ino_cnt) = 0
                    Dim mat As New Matrix
                    ' The pivot (x+16, y+16) is the centre of the unscaled 32x32 sprite.
                    mat.RotateAt(CInt(-90.0# + ch_Item1_1_dr1_1(ch_cnt1, ino_cnt) * 180.0 / Math.PI), New Point(ch_Item1_1_x(ch_cnt1, ino_cnt) + 32 \ 2, ch_Item1_1_y(ch_cnt1, ino_cnt) + 32 \ 2))
                    With Graphics.FromImage(CanvasWork)
                        .Transform = mat
                        ' cn1_1 enlarges the box only toward the left and top. With cn = 8 the box
                        ' is 40x40, from (x-8, y-8) to (x+32, y+32), so its centre (x+12, y+12) no
                        ' longer matches the pivot. With cn = 0 the sprite draws at its natural
                        ' 32x32 size.
                        .DrawImage(Me.PicItem1_1.Image, New Rectangle(New Point(ch_Item1_1_x(ch_cnt1, ino_cnt) - ch_Item1_1_cn1_1(ch_cnt1, ino_cnt) * 1, ch_Item1_1_y(ch_cnt1, ino_cnt) - ch_Item1_1_cn1_1(ch_cnt1, ino_cnt) * 1), New Size(32 + ch_Item1_1_cn1_1(ch_cnt1, ino_cnt), 32 + ch_Item1_1_cn1_1(ch_cnt1, ino_cnt))), New Rectangle(New Point(ch_Item1_1_acnt(ch_cnt1, ino_cnt) * 32, 0), New Size(32, 32)), GraphicsUnit.Pixel)
                        ' Disposing the Graphics drops the rotation before the next slot is drawn.
                        .Dispose()
                    End With
                End If
            Next
        Next
    End Sub

End Class
