' Draws timed animations onto a bitmap the caller supplies, one frame per call: a score ranking
' screen, a pair of scrolling pictures, a descending enemy roll with zooming captions, and a game
' start banner. Every method reads the shared frame counter m_GameTime and draws only the pieces
' whose frame window contains it, so the caller must advance m_GameTime and call again each frame.
' m_Back_No picks the scene: 4 for ranking, scroll and enemy roll, 1 to 3 for the start banner.
' B270 and B480 serve as the width and height that positions are centred on. All methods draw onto
' the same CanvasWork, so the caller's order of calls sets which image lands on top.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' Builds the ranking board: a title bar, then twelve row bars. Each row starts 20 frames after
    ''' the one above it and leaves 10 frames sooner, so rows appear top to bottom and vanish bottom
    ''' to top. A bar's text is drawn only while the bar is at its full 200 px width, so text never
    ''' sits on a bar that is still growing or shrinking.
    ''' </summary>
    Public Sub Draw_ScoreRanking1_1_1(ByVal CanvasWork As System.Drawing.Bitmap)
        ' The method returns before any Graphics is made, so scenes other than 4 cost nothing
        ' here.
        If m_Back_No <> 4 Then
            Return
        End If
        Dim g As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
        Dim StringzDrawFont As System.Drawing.Font
        Dim StringzDrawBrush As System.Drawing.SolidBrush
        StringzDrawFont = New System.Drawing.Font("Geneva", 10, System.Drawing.FontStyle.Bold)
        StringzDrawBrush = New System.Drawing.SolidBrush(System.Drawing.Color.Yellow)
        Dim StringzDrawPoint As New System.Drawing.Point(95, 30)

        ' Title bar grows 20 px per frame from its fixed left edge at x 75. At m_GameTime 215 it
        ' is 80 px wide. It holds at 200 px from 221 to 1120, then shrinks over 1121 to 1130 back
        ' down to 20 px.
        If (m_GameTime >= 211) And (m_GameTime <= 220) Then
            g.DrawImage(Me.PicRanking0_1.Image, 75, 27, 20 * (m_GameTime - 211), 22)
        End If
        If (m_GameTime >= 221) And (m_GameTime <= 1120) Then
            g.DrawImage(Me.PicRanking0_1.Image, 75, 27, 200, 22)
        End If
        If (m_GameTime >= 1121) And (m_GameTime <= 1130) Then
            g.DrawImage(Me.PicRanking0_1.Image, 75, 27, 200 - 20 * (m_GameTime - 1121), 22)
        End If

        If (m_GameTime >= 221) And (m_GameTime <= 1120) Then
            g.DrawString("SCORE RANKING", StringzDrawFont, StringzDrawBrush, StringzDrawPoint) 'ベースに文字書き込み
        End If

        Dim StringzDrawFont01 As System.Drawing.Font
        Dim StringzDrawFont02 As System.Drawing.Font
        Dim StringzDrawBrush01 As System.Drawing.SolidBrush

        StringzDrawFont01 = New System.Drawing.Font("Geneva", 8, System.Drawing.FontStyle.Bold)
        StringzDrawFont02 = New System.Drawing.Font("Geneva", 20, System.Drawing.FontStyle.Bold)

        StringzDrawBrush01 = New System.Drawing.SolidBrush(System.Drawing.Color.Cyan)

        ' The text anchors step 5 px right and 20 px down, which lays the rows out as a diagonal
        ' staircase. Each anchor sits 10 px right and 4 px below the top-left corner of its row
        ' bar, for example (25,60) against a bar at (15,56).
        Dim StringzDrawPoint01 As New System.Drawing.Point(25, 60)
        Dim StringzDrawPoint02 As New System.Drawing.Point(30, 80)
        Dim StringzDrawPoint03 As New System.Drawing.Point(35, 100)
        Dim StringzDrawPoint04 As New System.Drawing.Point(40, 120)
        Dim StringzDrawPoint05 As New System.Drawing.Point(45, 140)
        Dim StringzDrawPoint06 As New System.Drawing.Point(50, 160)
        Dim StringzDrawPoint07 As New System.Drawing.Point(55, 180)
        Dim StringzDrawPoint08 As New System.Drawing.Point(60, 200)
        Dim StringzDrawPoint09 As New System.Drawing.Point(65, 220)
        Dim StringzDrawPoint10 As New System.Drawing.Point(70, 240)
        Dim StringzDrawPoint11 As New System.Drawing.Point(75, 260)
        Dim StringzDrawPoint12 As New System.Drawing.Point(80, 280)

        ' Odd rows slide in from the right. The left edge is 215 - 20t and the width is 20t, so
        ' the right edge stays at 215, which is 15 + 200, while the bar extends leftward. At
        ' m_GameTime 236 (t = 5) the bar is drawn at x 115 with width 100.
        If (m_GameTime >= 231) And (m_GameTime <= 240) Then
            g.DrawImage(Me.PicRanking0_1.Image, 215 - 20 * (m_GameTime - 231), 56, 20 * (m_GameTime - 231), 22)
        End If
        If (m_GameTime >= 241) And (m_GameTime <= 1110) Then
            g.DrawImage(Me.PicRanking0_1.Image, 15, 56, 200, 22)
        End If
        ' The exit mirrors the entry: the left edge moves right 20 px per frame while the right
        ' edge stays at 215, so the bar collapses toward its right end.
        If (m_GameTime >= 1111) And (m_GameTime <= 1120) Then
            g.DrawImage(Me.PicRanking0_1.Image, 15 + 20 * (m_GameTime - 1111), 56, 200 - 20 * (m_GameTime - 1111), 22)
        End If

        ' Row n shows m_Score minus 322*(n-1). With m_Score 5000, row 1 shows 5000, row 2 shows
        ' 4678, and row 12 shows 1458. Str puts a leading space before non-negative numbers and a
        ' minus sign before negative ones.
        If (m_GameTime >= 241) And (m_GameTime <= 1110) Then
            g.DrawString("SC_NO_01 : " + Str(m_Score), StringzDrawFont01, StringzDrawBrush01, StringzDrawPoint01) 'ベースに文字書き込み
        End If

        ' Even rows grow rightward from a fixed left edge, unlike the odd rows, which grow from
        ' the right. The bars therefore alternate direction down the staircase.
        If (m_GameTime >= 251) And (m_GameTime <= 260) Then
            g.DrawImage(Me.PicRanking0_1.Image, 20, 76, 20 * (m_GameTime - 251), 22)
        End If
        If (m_GameTime >= 261) And (m_GameTime <= 1100) Then
            g.DrawImage(Me.PicRanking0_1.Image, 20, 76, 200, 22)
        End If
        If (m_GameTime >= 1101) And (m_GameTime <= 1110) Then
            g.DrawImage(Me.PicRanking0_1.Image, 20, 76, 200 - 20 * (m_GameTime - 1101), 22)
        End If

        If (m_GameTime >= 261) And (m_GameTime <= 1100) Then
            g.DrawString("SC_NO_02 : " + Str(m_Score - 322), StringzDrawFont01, StringzDrawBrush01, StringzDrawPoint02) 'ベースに文字書き込み
        End If

        If (m_GameTime >= 271) And (m_GameTime <= 280) Then
            g.DrawImage(Me.PicRanking0_1.Image, 225 - 20 * (m_GameTime - 271), 96, 20 * (m_GameTime - 271), 22)
        End If
        If (m_GameTime >= 281) And (m_GameTime <= 1090) Then
            g.DrawImage(Me.PicRanking0_1.Image, 25, 96, 200, 22)
        End If
        If (m_GameTime >= 1091) And (m_GameTime <= 1100) Then
            g.DrawImage(Me.PicRanking0_1.Image, 25 + 20 * (m_GameTime - 1091), 96, 200 - 20 * (m_GameTime - 1091), 22)
        End If

        If (m_GameTime >= 281) And (m_GameTime <= 1090) Then
            g.DrawString("SC_NO_03 : " + Str(m_Score - 644), StringzDrawFont01, StringzDrawBrush01, StringzDrawPoint03) 'ベースに文字書き込み
        End If

        If (m_GameTime >= 291) And (m_GameTime <= 300) Then
            g.DrawImage(Me.PicRanking0_1.Image, 30, 116, 20 * (m_GameTime - 291), 22)
        End If
        If (m_GameTime >= 301) And (m_GameTime <= 1080) Then
            g.DrawImage(Me.PicRanking0_1.Image, 30, 116, 200, 22)
        End If
        If (m_GameTime >= 1081) And (m_GameTime <= 1090) Then
            g.DrawImage(Me.PicRanking0_1.Image, 30, 116, 200 - 20 * (m_GameTime - 1081), 22)
        End If

        If (m_GameTime >= 301) And (m_GameTime <= 1080) Then
            g.DrawString("SC_NO_04 : " + Str(m_Score - 966), StringzDrawFont01, StringzDrawBrush01, StringzDrawPoint04) 'ベースに文字書き込み
        End If

        If (m_GameTime >= 311) And (m_GameTime <= 320) Then
            g.DrawImage(Me.PicRanking0_1.Image, 235 - 20 * (m_GameTime - 311), 136, 20 * (m_GameTime - 311), 22)
        End If
        If (m_GameTime >= 321) And (m_GameTime <= 1070) Then
            g.DrawImage(Me.PicRanking0_1.Image, 35, 136, 200, 22)
        End If
        If (m_GameTime >= 1071) And (m_GameTime <= 1080) Then
            g.DrawImage(Me.PicRanking0_1.Image, 35 + 20 * (m_GameTime - 1071), 136, 200 - 20 * (m_GameTime - 1071), 22)
        End If

        If (m_GameTime >= 321) And (m_GameTime <= 1070) Then
            g.DrawString("SC_NO_05 : " + Str(m_Score - 1288), StringzDrawFont01, StringzDrawBrush01, StringzDrawPoint05) 'ベースに文字書き込み
        End If

        If (m_GameTime >= 331) And (m_GameTime <= 340) Then
            g.DrawImage(Me.PicRanking0_1.Image, 40, 156, 20 * (m_GameTime - 331), 22)
        End If
        If (m_GameTime >= 341) And (m_GameTime <= 1060) Then
            g.DrawImage(Me.PicRanking0_1.Image, 40, 156, 200, 22)
        End If
        If (m_GameTime >= 1061) And (m_GameTime <= 1070) Then
            g.DrawImage(Me.PicRanking0_1.Image, 40, 156, 200 - 20 * (m_GameTime - 1061), 22)
        End If

        If (m_GameTime >= 341) And (m_GameTime <= 1060) Then
            g.DrawString("SC_NO_06 : " + Str(m_Score - 1610), StringzDrawFont01, StringzDrawBrush01, StringzDrawPoint06) 'ベースに文字書き込み
        End If

        If (m_GameTime >= 351) And (m_GameTime <= 360) Then
            g.DrawImage(Me.PicRanking0_1.Image, 245 - 20 * (m_GameTime - 351), 176, 20 * (m_GameTime - 351), 22)
        End If
        If (m_GameTime >= 361) And (m_GameTime <= 1050) Then
            g.DrawImage(Me.PicRanking0_1.Image, 45, 176, 200, 22)
        End If
        If (m_GameTime >= 1051) And (m_GameTime <= 1060) Then
            g.DrawImage(Me.PicRanking0_1.Image, 45 + 20 * (m_GameTime - 1051), 176, 200 - 20 * (m_GameTime - 1051), 22)
        End If

        If (m_GameTime >= 361) And (m_GameTime <= 1050) Then
            g.DrawString("SC_NO_07 : " + Str(m_Score - 1932), StringzDrawFont01, StringzDrawBrush01, StringzDrawPoint07) 'ベースに文字書き込み
        End If

        If (m_GameTime >= 371) And (m_GameTime <= 380) Then
            g.DrawImage(Me.PicRanking0_1.Image, 50, 196, 20 * (m_GameTime - 371), 22)
        End If
        If (m_GameTime >= 381) And (m_GameTime <= 1040) Then
            g.DrawImage(Me.PicRanking0_1.Image, 50, 196, 200, 22)
        End If
        If (m_GameTime >= 1041) And (m_GameTime <= 1050) Then
            g.DrawImage(Me.PicRanking0_1.Image, 50, 196, 200 - 20 * (m_GameTime - 1041), 22)
        End If

        If (m_GameTime >= 381) And (m_GameTime <= 1040) Then
            g.DrawString("SC_NO_08 : " + Str(m_Score - 2254), StringzDrawFont01, StringzDrawBrush01, StringzDrawPoint08) 'ベースに文字書き込み
        End If

        If (m_GameTime >= 391) And (m_GameTime <= 400) Then
            g.DrawImage(Me.PicRanking0_1.Image, 255 - 20 * (m_GameTime - 391), 216, 20 * (m_GameTime - 391), 22)
        End If
        If (m_GameTime >= 401) And (m_GameTime <= 1030) Then
            g.DrawImage(Me.PicRanking0_1.Image, 55, 216, 200, 22)
        End If
        If (m_GameTime >= 1031) And (m_GameTime <= 1040) Then
            g.DrawImage(Me.PicRanking0_1.Image, 55 + 20 * (m_GameTime - 1031), 216, 200 - 20 * (m_GameTime - 1031), 22)
        End If

        If (m_GameTime >= 401) And (m_GameTime <= 1030) Then
            g.DrawString("SC_NO_09 : " + Str(m_Score - 2576), StringzDrawFont01, StringzDrawBrush01, StringzDrawPoint09) 'ベースに文字書き込み
        End If

        If (m_GameTime >= 411) And (m_GameTime <= 420) Then
            g.DrawImage(Me.PicRanking0_1.Image, 60, 236, 20 * (m_GameTime - 411), 22)
        End If
        If (m_GameTime >= 421) And (m_GameTime <= 1020) Then
            g.DrawImage(Me.PicRanking0_1.Image, 60, 236, 200, 22)
        End If
        If (m_GameTime >= 1021) And (m_GameTime <= 1030) Then
            g.DrawImage(Me.PicRanking0_1.Image, 60, 236, 200 - 20 * (m_GameTime - 1021), 22)
        End If

        If (m_GameTime >= 421) And (m_GameTime <= 1020) Then
            g.DrawString("SC_NO_10 : " + Str(m_Score - 2898), StringzDrawFont01, StringzDrawBrush01, StringzDrawPoint10) 'ベースに文字書き込み
        End If

        If (m_GameTime >= 431) And (m_GameTime <= 440) Then
            g.DrawImage(Me.PicRanking0_1.Image, 265 - 20 * (m_GameTime - 431), 256, 20 * (m_GameTime - 431), 22)
        End If
        If (m_GameTime >= 441) And (m_GameTime <= 1010) Then
            g.DrawImage(Me.PicRanking0_1.Image, 65, 256, 200, 22)
        End If
        If (m_GameTime >= 1011) And (m_GameTime <= 1020) Then
            g.DrawImage(Me.PicRanking0_1.Image, 65 + 20 * (m_GameTime - 1011), 256, 200 - 20 * (m_GameTime - 1011), 22)
        End If

        If (m_GameTime >= 441) And (m_GameTime <= 1010) Then
            g.DrawString("SC_NO_11 : " + Str(m_Score - 3220), StringzDrawFont01, StringzDrawBrush01, StringzDrawPoint11) 'ベースに文字書き込み
        End If

        If (m_GameTime >= 451) And (m_GameTime <= 460) Then
            g.DrawImage(Me.PicRanking0_1.Image, 70, 276, 20 * (m_GameTime - 451), 22)
        End If
        If (m_GameTime >= 461) And (m_GameTime <= 1000) Then
            g.DrawImage(Me.PicRanking0_1.Image, 70, 276, 200, 22)
        End If
        If (m_GameTime >= 1001) And (m_GameTime <= 1010) Then
            g.DrawImage(Me.PicRanking0_1.Image, 70, 276, 200 - 20 * (m_GameTime - 1001), 22)
        End If

        If (m_GameTime >= 461) And (m_GameTime <= 1000) Then
            g.DrawString("SC_NO_12 : " + Str(m_Score - 3542), StringzDrawFont01, StringzDrawBrush01, StringzDrawPoint12) 'ベースに文字書き込み
        End If

        ' The Graphics and the fonts and brushes made in this call are released every frame. The
        ' canvas bitmap and the picture box images stay with their owners.
        g.Dispose()
        StringzDrawFont.Dispose() : StringzDrawBrush.Dispose() : StringzDrawFont01.Dispose() : StringzDrawFont02.Dispose() : StringzDrawBrush01.Dispose()
    End Sub

    ''' <summary>
    ''' For scene 4, shows two pictures in turn, each for 300 frames at 4 px per frame. PicRbkCg1
    ''' starts at x = B270 and moves left, reaching B270 - 1196 at frame 1500. PicRbkCg2 then enters
    ''' from x = -440, moving right, and reaches x 756 at frame 1800.
    ''' </summary>
    Public Sub Draw_RbkCg1_1_1(ByVal CanvasWork As System.Drawing.Bitmap)
        If m_Back_No <> 4 Then
            Return
        End If
        Dim g As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)

        If (m_GameTime >= 1201) And (m_GameTime <= 1500) Then
            g.DrawImage(Me.PicRbkCg1.Image, Me.B270 - 4 * (m_GameTime - 1201), 120, 440, 480)
        End If
        If (m_GameTime >= 1501) And (m_GameTime <= 1800) Then
            g.DrawImage(Me.PicRbkCg2.Image, -440 + 4 * (m_GameTime - 1501), 120, 440, 480)
        End If

        g.Dispose()
    End Sub

    ''' <summary>
    ''' Pops up one caption, with its whole schedule shifted by Suu200 frames. Suu_Y picks which
    ''' 240x160 band of Img_No02 is copied. This method does not check m_Back_No, so the caller
    ''' decides when it runs.
    ''' </summary>
    Public Sub Draw_EnemyRoll_Text1_1_1(ByVal CanvasWork As System.Drawing.Bitmap,
                                                 ByVal Img_No01 As System.Drawing.Image,
                                                 ByVal Img_No02 As System.Drawing.Image,
                                                 ByVal Suu200 As Integer, ByVal Suu_Y As Integer)
        Dim g As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)

        ' Img_No02 zooms out from the centre point (B270/2, B480/2) at 24x16 px per frame. At
        ' offset 5 the destination is 120x80 with its corner at (B270/2 - 60, B480/2 - 40), so the
        ' image stays centred. CInt rounds any half-pixel positions.
        If (m_GameTime >= 1841 + Suu200) And (m_GameTime <= 1850 + Suu200) Then
            g.DrawImage(Img_No02,
                 New System.Drawing.Rectangle(New System.Drawing.Point(CInt(Me.B270 / 2 - 24 / 2 * (m_GameTime - (1841 + Suu200))),
                                                                       CInt(Me.B480 / 2 - 16 / 2 * (m_GameTime - (1841 + Suu200)))),
                           New System.Drawing.Size(24 * (m_GameTime - (1841 + Suu200)), 16 * (m_GameTime - (1841 + Suu200)))),
                           New System.Drawing.Rectangle(New System.Drawing.Point(0, Suu_Y), New System.Drawing.Size(240, 160)),
                           System.Drawing.GraphicsUnit.Pixel)
        End If

        ' Between the grow and shrink phases, the band is held at its full 240x160 size, centred
        ' on the canvas, for 40 frames.
        If (m_GameTime >= 1851 + Suu200) And (m_GameTime <= 1890 + Suu200) Then
            g.DrawImage(Img_No02,
                New System.Drawing.Rectangle(New System.Drawing.Point(CInt((Me.B270 - 240) / 2), CInt((Me.B480 - 160) / 2)),
                           New System.Drawing.Size(240, 160)),
                           New System.Drawing.Rectangle(New System.Drawing.Point(0, Suu_Y), New System.Drawing.Size(240, 160)),
                           System.Drawing.GraphicsUnit.Pixel)
        End If

        ' Shrinks back toward the centre. The corner moves in by 12x8 px and the size drops by
        ' 24x16 px each frame, so the centre stays fixed. At offset 9 the image is 24x16.
        If (m_GameTime >= 1891 + Suu200) And (m_GameTime <= 1900 + Suu200) Then
            g.DrawImage(Img_No02,
                 New System.Drawing.Rectangle(New System.Drawing.Point(CInt((Me.B270 - 240) / 2 + 24 / 2 * (m_GameTime - (1891 + Suu200))),
                                                                       CInt((Me.B480 - 160) / 2 + 16 / 2 * (m_GameTime - (1891 + Suu200)))),
                           New System.Drawing.Size(240 - 24 * (m_GameTime - (1891 + Suu200)), 160 - 16 * (m_GameTime - (1891 + Suu200)))),
                           New System.Drawing.Rectangle(New System.Drawing.Point(0, Suu_Y), New System.Drawing.Size(240, 160)),
                           System.Drawing.GraphicsUnit.Pixel)
        End If

        ' Img_No01 grows more slowly, at 6x4 px per frame over 40 frames, starting 40 frames
        ' before Img_No02 appears. At offset 39 it is 234x156, and on the next frame it snaps to
        ' 240x160.
        If (m_GameTime >= 1801 + Suu200) And (m_GameTime <= 1840 + Suu200) Then
            g.DrawImage(Img_No01,
                 CInt(Me.B270 / 2 - 6 / 2 * (m_GameTime - (1801 + Suu200))),
                 CInt(Me.B480 / 2 - 4 / 2 * (m_GameTime - (1801 + Suu200))),
                 6 * (m_GameTime - (1801 + Suu200)), 4 * (m_GameTime - (1801 + Suu200)))
        End If

        ' Img_No01 is drawn after Img_No02, into the same centred 240x160 rectangle, for all 60
        ' frames of Img_No02's life. It therefore lands on top of Img_No02 in every one of those
        ' frames.
        If (m_GameTime >= 1841 + Suu200) And (m_GameTime <= 1900 + Suu200) Then
            g.DrawImage(Img_No01,
                 CInt((Me.B270 - 240) / 2),
                 CInt((Me.B480 - 160) / 2),
                 240, 160)
        End If

        ' Img_No01 shrinks about the centre over 40 frames, at the same rate it grew. It is 6x4 px
        ' on its last frame, 1940 + Suu200.
        If (m_GameTime >= 1901 + Suu200) And (m_GameTime <= 1940 + Suu200) Then
            g.DrawImage(Img_No01,
                 CInt((Me.B270 - 240) / 2 + 6 / 2 * (m_GameTime - (1901 + Suu200))),
                 CInt((Me.B480 - 160) / 2 + 4 / 2 * (m_GameTime - (1901 + Suu200))),
                 240 - 6 * (m_GameTime - (1901 + Suu200)), 160 - 4 * (m_GameTime - (1901 + Suu200)))
        End If


        g.Dispose()
    End Sub



    ''' <summary>
    ''' For scene 4, drops three enemy pictures in turn, 200 frames each, moving 10 px per frame
    ''' from y -400. On its last frame a picture is at y 1590. The method also places and moves
    ''' three enemies and schedules three captions.
    ''' </summary>
    Public Sub Draw_EnemyRoll1_1_1(ByVal CanvasWork As System.Drawing.Bitmap)

        If m_Back_No <> 4 Then
            Return
        End If
        Dim g As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)

        If (m_GameTime >= 1801) And (m_GameTime <= 2000) Then
            g.DrawImage(Me.PicTekiB1_0_1.Image, 0, -400 + 10 * (m_GameTime - 1801), 440, 360)
        End If
        If (m_GameTime >= 2001) And (m_GameTime <= 2200) Then
            g.DrawImage(Me.PicTekiB2_0_1.Image, 0, -400 + 10 * (m_GameTime - 2001), 440, 360)
        End If
        If (m_GameTime >= 2201) And (m_GameTime <= 2400) Then
            g.DrawImage(Me.PicTekiB3_0_1.Image, 0, -400 + 10 * (m_GameTime - 2201), 440, 360)
        End If

        ' Enemy slot 0 is placed only on the exact frame 2450, so if m_GameTime skips that value,
        ' the placement call is never made. The move call for the slot runs on every scene-4
        ' frame, including frames before the placement.
        If m_Back_No = 4 Then
            If (m_GameTime = 2450) Then
                ' The enemy starts at x (B270 - 30)/2 and y B480 + 400.
                Call PutTeki1_1_Toujyou1_1p(0, CInt((B270 - 30) / 2), B480 + 400, 8, 8)
            End If
            Call MoveTeki1_1_Toujyou1_1(0)
        End If

        ' Slots 1 and 2 repeat the same pattern as slot 0, placed at frames 2600 and 2800.
        If m_Back_No = 4 Then
            If (m_GameTime = 2600) Then
                Call PutTeki1_1_Toujyou1_1p(1, CInt((B270 - 30) / 2), B480 + 400, 8, 8)
            End If
            Call MoveTeki1_1_Toujyou1_1(1)
        End If

        If m_Back_No = 4 Then
            If (m_GameTime = 2800) Then
                Call PutTeki1_1_Toujyou1_1p(2, CInt((B270 - 30) / 2), B480 + 400, 8, 8)
            End If
            Call MoveTeki1_1_Toujyou1_1(2)
        End If


        ' Each caption starts 200 frames after the previous one and takes the next 160 px band of
        ' PicText_FBM_0_1. This lines up each caption with one falling picture: frames 1801 to
        ' 1940, 2001 to 2140, and 2201 to 2340.
        Call Draw_EnemyRoll_Text1_1_1(CanvasWork, Me.PicText_FBM_0_0.Image, Me.PicText_FBM_0_1.Image, 0, 0)
        Call Draw_EnemyRoll_Text1_1_1(CanvasWork, Me.PicText_FBM_0_0.Image, Me.PicText_FBM_0_1.Image, 200, 160)
        Call Draw_EnemyRoll_Text1_1_1(CanvasWork, Me.PicText_FBM_0_0.Image, Me.PicText_FBM_0_1.Image, 400, 320)

        ' The captions make and release their own Graphics, so g from this method only serves the
        ' three picture draws above.
        g.Dispose()
    End Sub

    ''' <summary>
    ''' For scenes 1 to 3, animates a 240x80 banner centred at ((B270-240)/2, (B480-80)/2). The
    ''' banner is split into an 80x80 left square (source x 0 to 80) and a 160x80 right part (source
    ''' x 80 to 240). Both parts zoom in over 20 frames, hold until 410, and zoom out over 20
    ''' frames. Only the square spins during the hold.
    ''' </summary>
    Public Sub Draw_GameStart1_1_1(ByVal CanvasWork As System.Drawing.Bitmap)
        If (m_Back_No >= 1) And (m_Back_No <= 3) Then
            ' The square grows about its own centre, which sits 40 px right and 40 px down from
            ' the banner's corner. Its size is 4t, and its corner is at centre minus 2t. At t = 10
            ' the square is 40x40 with its corner 20 px in.
            If (m_GameTime >= 210) And (m_GameTime <= 229) Then
                DrawImageOnCanvas(CanvasWork, Me.PicGameStart1_1.Image,
                     New System.Drawing.Rectangle(New System.Drawing.Point(CInt((Me.B270 - 240) / 2 + 40 - 2 * (m_GameTime - 210)),
                                                                      CInt((Me.B480 - 80) / 2 + 40 - 2 * (m_GameTime - 210))),
                               New System.Drawing.Size(4 * (m_GameTime - 210), 4 * (m_GameTime - 210))),
                           New System.Drawing.Rectangle(New System.Drawing.Point(0, 0), New System.Drawing.Size(80, 80)),
                           System.Drawing.GraphicsUnit.Pixel)
            End If

            If (m_GameTime >= 230) And (m_GameTime <= 410) Then
                Dim matrix As New System.Drawing.Drawing2D.Matrix
                ' Multiplying by PI/180 and then by 180/PI cancels out, so the angle is 4t
                ' degrees. At frame 410 (t = 180) this gives 720 degrees, two full turns. The
                ' square therefore ends upright, just as the unrotated shrink phase begins. The
                ' pivot is the square's centre, so the square spins in place.
                matrix.RotateAt(CInt(4 * (m_GameTime - 230) * Math.PI / 180 * 180 / Math.PI),
                                New System.Drawing.Point(CInt((Me.B270 - 240) / 2 + 40), CInt((Me.B480 - 80) / 2 + 40)))
                ' Each banner draw gets its own Graphics from FromImage, so the rotation set on g
                ' affects only the square drawn below. The other banner parts and any later
                ' drawing on CanvasWork are never rotated.
                Dim g As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                ' The transform must be set before DrawImage, because it maps the destination
                ' rectangle when the draw happens.
                g.Transform = matrix
                g.DrawImage(Me.PicGameStart1_1.Image,
                           New System.Drawing.Rectangle(New System.Drawing.Point(CInt((Me.B270 - 240) / 2),
                                                                                  CInt((Me.B480 - 80) / 2)),
                                                        New System.Drawing.Size(80, 80)),
                           New System.Drawing.Rectangle(New System.Drawing.Point(0, 0), New System.Drawing.Size(80, 80)),
                           System.Drawing.GraphicsUnit.Pixel)
                ' A new Graphics and Matrix are made and released on every frame of the spin.
                g.Dispose()
                matrix.Dispose()

            End If

            ' Shrinks about the same centre the square grew from: the corner moves in by 2t and
            ' the size drops by 4t, so the centre stays 40 px in. At t = 19 the square is 4x4.
            If (m_GameTime >= 411) And (m_GameTime <= 430) Then
                DrawImageOnCanvas(CanvasWork, Me.PicGameStart1_1.Image,
                 New System.Drawing.Rectangle(New System.Drawing.Point(CInt((Me.B270 - 240) / 2 + 2 * (m_GameTime - 411)), CInt((Me.B480 - 80) / 2 + 2 * (m_GameTime - 411))),
                           New System.Drawing.Size(80 - 4 * (m_GameTime - 411), 80 - 4 * (m_GameTime - 411))),
                           New System.Drawing.Rectangle(New System.Drawing.Point(0, 0), New System.Drawing.Size(80, 80)),
                           System.Drawing.GraphicsUnit.Pixel)
            End If

            ' The right part grows about its centre at 160 px from the banner's left edge. Its
            ' left edge is at 160 - 4t and its width is 8t, so at t = 19 it is 152x76 and still
            ' centred there.
            If (m_GameTime >= 210) And (m_GameTime <= 229) Then
                DrawImageOnCanvas(CanvasWork,
                     Me.PicGameStart1_1.Image,
                     New System.Drawing.Rectangle(New System.Drawing.Point(CInt((Me.B270 - 240) / 2 + 80 + 80 - 4 * (m_GameTime - 210)),
                                                                      CInt((Me.B480 - 80) / 2 + 40 - 2 * (m_GameTime - 210))),
                               New System.Drawing.Size(8 * (m_GameTime - 210), 4 * (m_GameTime - 210))),
                           New System.Drawing.Rectangle(New System.Drawing.Point(80, 0), New System.Drawing.Size(160, 80)),
                           System.Drawing.GraphicsUnit.Pixel)
            End If

            ' During the square's spin, the right part is held at its full size without rotation.
            ' It is drawn through DrawImageOnCanvas rather than the rotated Graphics.
            If (m_GameTime >= 230) And (m_GameTime <= 410) Then
                DrawImageOnCanvas(CanvasWork, Me.PicGameStart1_1.Image,
                           New System.Drawing.Rectangle(New System.Drawing.Point(CInt((Me.B270 - 240) / 2 + 80),
                                                                                  CInt((Me.B480 - 80) / 2)),
                                                        New System.Drawing.Size(160, 80)),
                           New System.Drawing.Rectangle(New System.Drawing.Point(80, 0), New System.Drawing.Size(160, 80)),
                           System.Drawing.GraphicsUnit.Pixel)
            End If

            ' The right part shrinks back toward its centre at 160 px, losing 8x4 px per frame as
            ' its corner moves in by 4t and 2t.
            If (m_GameTime >= 411) And (m_GameTime <= 430) Then
                DrawImageOnCanvas(CanvasWork, Me.PicGameStart1_1.Image,
                 New System.Drawing.Rectangle(New System.Drawing.Point(CInt((Me.B270 - 240) / 2 + 80 + 4 * (m_GameTime - 411)), CInt((Me.B480 - 80) / 2 + 2 * (m_GameTime - 411))),
                           New System.Drawing.Size(160 - 8 * (m_GameTime - 411), 80 - 4 * (m_GameTime - 411))),
                           New System.Drawing.Rectangle(New System.Drawing.Point(80, 0), New System.Drawing.Size(160, 80)),
                           System.Drawing.GraphicsUnit.Pixel)
            End If

        End If
    End Sub

End Class
