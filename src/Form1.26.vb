' Draws timed pop-in, spin and pop-out effects onto a caller-supplied Bitmap for a warning banner,
' a final-clear banner, a next-stage banner and a game-over screen, and handles the menu items
' that exit, show the version box and choose the value of m_Jiki_Suu. Each Draw method reads a
' shared frame counter (m_GameTime, or ch_GameOver_Scnt for game over) and picks a phase from
' fixed ranges, so the caller must advance that counter and call the method once per frame. Every
' banner image is used as two parts: an 80x80 square on the left, which spins, and a 160x80 strip
' to its right, which only scales. Each draw opens its own Graphics on the bitmap and disposes it,
' so a rotation set for one draw never reaches the next. Only DisplayGameOverCG_Ptn1_1_1 writes
' game state: it resets its counter, ch_Jiki1_1_Active and m_Jiki_Suu once the sequence ends.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Draws the warning banner only while m_Back_No is 1 to 3, in three phases of m_GameTime:
    ''' 2210-2229 grow, 2230-2410 hold, 2411-2430 shrink. Outside 2210-2430 nothing is drawn. The
    ''' left square is drawn first and the strip after it, so the strip covers the square wherever
    ''' they overlap. (B270 - 240) / 2 and (B480 - 80) / 2 place the 240x80 band, made of the
    ''' 80-pixel square and the 160-pixel strip, in the middle of a B270 by B480 area. CInt rounds
    ''' the Double that VB's / returns.
    ''' </summary>
    Public Sub Draw_Warning1_1_1(ByVal CanvasWork As Bitmap)
        'tに関しての図形描画命令 警報１－１
        If m_Back_No >= 1 And m_Back_No <= 3 Then
            ' Grow phase for the left square. Its size is 4 per tick from zero, and it moves its
            ' corner back by half that, so its centre stays at base + 40 on both axes.
            If m_GameTime >= 2210 And m_GameTime <= 2229 Then         '警報演出１
                Dim g As Graphics
                g = Graphics.FromImage(CanvasWork)
                ' Worked example: t = 2220 gives size 40 and corner base + 40 - 20 = base + 20. At
                ' t = 2229 the size is 76, so the phase ends 4 pixels short of the full 80 that
                ' the hold phase draws.
                g.DrawImage(PicWarning1_1.Image, New Rectangle(New Point(CInt((B270 - 240) / 2 + 40 - (2 * (m_GameTime - 2210))), CInt((B480 - 80) / 2 + 40 - (2 * (m_GameTime - 2210)))), New Size(4 * (m_GameTime - 2210), 4 * (m_GameTime - 2210))), New Rectangle(New Point(0, 0), New Size(80, 80)), GraphicsUnit.Pixel)
                g.Dispose()
            End If
            If m_GameTime >= 2230 And m_GameTime <= 2410 Then         '警報演出2
                Dim g As System.Drawing.Graphics
                Dim m As System.Drawing.Drawing2D.Matrix = New System.Drawing.Drawing2D.Matrix()
                ' Multiplying by PI / 180 and then by 180 / PI cancels out, so the angle is 4 * (t
                ' - 2230) degrees, and CInt drops any rounding residue. The square turns about its
                ' own centre: t = 2275 gives 180 degrees and t = 2410 gives 720 degrees. After
                ' exactly two turns it is upright again when the shrink phase starts.
                m.RotateAt(CInt((4 * ((m_GameTime - 2230)) * Math.PI / 180) * (180 / Math.PI)), New Point(CInt((B270 - 240) / 2 + 40), CInt((B480 - 80) / 2 + 40)))
                g = Graphics.FromImage(CanvasWork)
                ' The rotation is set on this Graphics only, which is disposed straight after the
                ' draw, so the strip drawn below stays level.
                g.Transform = m
                g.DrawImage(PicWarning1_1.Image, New Rectangle(New Point(CInt((B270 - 240) / 2), CInt((B480 - 80) / 2)), New Size(80, 80)), New Rectangle(New Point(0, 0), New Size(80, 80)), GraphicsUnit.Pixel)
                g.Dispose()
                m.Dispose()
            End If
            If m_GameTime >= 2411 And m_GameTime <= 2430 Then         '警報演出3
                Dim g As Graphics
                g = Graphics.FromImage(CanvasWork)
                ' Shrink phase, the mirror of the grow phase. The size is 80 - 4 * (t - 2411) and
                ' the corner moves forward by half that loss, so the centre stays fixed. At t =
                ' 2430 the square is 4x4.
                g.DrawImage(PicWarning1_1.Image, New Rectangle(New Point(CInt((B270 - 240) / 2 + (2 * (m_GameTime - 2411))), CInt((B480 - 80) / 2 + (2 * (m_GameTime - 2411)))), New Size(80 - (4 * (m_GameTime - 2411)), 80 - (4 * (m_GameTime - 2411)))), New Rectangle(New Point(0, 0), New Size(80, 80)), GraphicsUnit.Pixel)
                g.Dispose()
            End If
            '＝＝＝＝＝
            If m_GameTime >= 2210 And m_GameTime <= 2229 Then         '警報演出１
                ' Strip, grow phase. It takes source pixels 80-239 of the image and grows 8 wide
                ' by 4 high per tick, keeping its 2:1 shape about its centre at base + 160
                ' horizontally. At t = 2220 it is 80x40 at x = base + 120.
                Dim g As Graphics
                g = Graphics.FromImage(CanvasWork)
                g.DrawImage(PicWarning1_1.Image, New Rectangle(New Point(CInt((B270 - 240) / 2 + 80 + 80 - (4 * (m_GameTime - 2210))), CInt((B480 - 80) / 2 + 40 - (2 * (m_GameTime - 2210)))), New Size(8 * (m_GameTime - 2210), 4 * (m_GameTime - 2210))), New Rectangle(New Point(80, 0), New Size(160, 80)), GraphicsUnit.Pixel)
                g.Dispose()
            End If
            If m_GameTime >= 2230 And m_GameTime <= 2410 Then         '警報演出2
                Dim g As System.Drawing.Graphics
                g = Graphics.FromImage(CanvasWork)
                ' Strip, hold phase. It is drawn at full 160x80 right beside the square and never
                ' rotated, while the square spins.
                g.DrawImage(PicWarning1_1.Image, New Rectangle(New Point(CInt((B270 - 240) / 2 + 80), CInt((B480 - 80) / 2)), New Size(160, 80)), New Rectangle(New Point(80, 0), New Size(160, 80)), GraphicsUnit.Pixel)
                g.Dispose()
            End If
            If m_GameTime >= 2411 And m_GameTime <= 2430 Then         '警報演出3
                Dim g As Graphics
                g = Graphics.FromImage(CanvasWork)
                ' Strip, shrink phase. Width loses 8 and height 4 per tick about the same centre,
                ' so at t = 2430 it is 8x4.
                g.DrawImage(PicWarning1_1.Image, New Rectangle(New Point(CInt((B270 - 240) / 2 + 80 + (4 * (m_GameTime - 2411))), CInt((B480 - 80) / 2 + (2 * (m_GameTime - 2411)))), New Size(160 - (8 * (m_GameTime - 2411)), 80 - (4 * (m_GameTime - 2411)))), New Rectangle(New Point(80, 0), New Size(160, 80)), GraphicsUnit.Pixel)
                g.Dispose()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same three-phase square-and-strip effect as the warning banner, using PicGameClear1_1. Every
    ''' range is moved 1000 ticks later (3210-3430) and the same m_Back_No 1 to 3 guard applies. The
    ''' geometry and the 4-degree-per-tick spin are identical.
    ''' </summary>
    Public Sub Draw_GameClear1_1_1(ByVal CanvasWork As Bitmap)
        'tに関しての図形描画命令 最終ステージクリア
        If m_Back_No >= 1 And m_Back_No <= 3 Then
            '＝＝＝＝＝
            If m_GameTime >= 3210 And m_GameTime <= 3229 Then         '警報演出１
                Dim g As Graphics
                g = Graphics.FromImage(CanvasWork)
                ' At t = 3229 the square is 76x76, centred at base + 40, as in the warning grow
                ' phase.
                g.DrawImage(PicGameClear1_1.Image, New Rectangle(New Point(CInt((B270 - 240) / 2 + 40 - (2 * (m_GameTime - 3210))), CInt((B480 - 80) / 2 + 40 - (2 * (m_GameTime - 3210)))), New Size(4 * (m_GameTime - 3210), 4 * (m_GameTime - 3210))), New Rectangle(New Point(0, 0), New Size(80, 80)), GraphicsUnit.Pixel)
                g.Dispose()
            End If
            If m_GameTime >= 3230 And m_GameTime <= 3410 Then         '警報演出2
                Dim g As System.Drawing.Graphics
                Dim m As System.Drawing.Drawing2D.Matrix = New System.Drawing.Drawing2D.Matrix()
                ' The angle is 4 * (t - 3230) degrees, reaching 720 at t = 3410. That is two full
                ' turns, so the shrink phase starts from upright.
                m.RotateAt(CInt((4 * ((m_GameTime - 3230)) * Math.PI / 180) * (180 / Math.PI)), New Point(CInt((B270 - 240) / 2 + 40), CInt((B480 - 80) / 2 + 40)))
                g = Graphics.FromImage(CanvasWork)
                g.Transform = m
                g.DrawImage(PicGameClear1_1.Image, New Rectangle(New Point(CInt((B270 - 240) / 2), CInt((B480 - 80) / 2)), New Size(80, 80)), New Rectangle(New Point(0, 0), New Size(80, 80)), GraphicsUnit.Pixel)
                g.Dispose()
                m.Dispose()
            End If
            If m_GameTime >= 3411 And m_GameTime <= 3430 Then         '警報演出3
                Dim g As Graphics
                g = Graphics.FromImage(CanvasWork)
                ' At t = 3430 the shrinking square is 4x4, centred where it grew.
                g.DrawImage(PicGameClear1_1.Image, New Rectangle(New Point(CInt((B270 - 240) / 2 + (2 * (m_GameTime - 3411))), CInt((B480 - 80) / 2 + (2 * (m_GameTime - 3411)))), New Size(80 - (4 * (m_GameTime - 3411)), 80 - (4 * (m_GameTime - 3411)))), New Rectangle(New Point(0, 0), New Size(80, 80)), GraphicsUnit.Pixel)
                g.Dispose()
            End If
            '＝＝＝＝＝
            If m_GameTime >= 3210 And m_GameTime <= 3230 Then         '警報演出１
                ' The strip's grow range runs to 3230 inclusive. At 3230 its size is 8 * 20 = 160
                ' by 4 * 20 = 80 at x = base + 160 - 80 = base + 80, which is the same rectangle
                ' the hold block below draws on that tick.
                Dim g As Graphics
                g = Graphics.FromImage(CanvasWork)
                g.DrawImage(PicGameClear1_1.Image, New Rectangle(New Point(CInt((B270 - 240) / 2 + 80 + 80 - (4 * (m_GameTime - 3210))), CInt((B480 - 80) / 2 + 40 - (2 * (m_GameTime - 3210)))), New Size(8 * (m_GameTime - 3210), 4 * (m_GameTime - 3210))), New Rectangle(New Point(80, 0), New Size(160, 80)), GraphicsUnit.Pixel)
                g.Dispose()
            End If
            If m_GameTime >= 3230 And m_GameTime <= 3410 Then         '警報演出2
                Dim g As System.Drawing.Graphics
                g = Graphics.FromImage(CanvasWork)
                ' Strip held level at full size while the square rotates.
                g.DrawImage(PicGameClear1_1.Image, New Rectangle(New Point(CInt((B270 - 240) / 2 + 80), CInt((B480 - 80) / 2)), New Size(160, 80)), New Rectangle(New Point(80, 0), New Size(160, 80)), GraphicsUnit.Pixel)
                g.Dispose()
            End If
            If m_GameTime >= 3411 And m_GameTime <= 3430 Then         '警報演出3
                Dim g As Graphics
                g = Graphics.FromImage(CanvasWork)
                ' The strip shrinks 8 by 4 per tick about its centre and is 8x4 at t = 3430.
                g.DrawImage(PicGameClear1_1.Image, New Rectangle(New Point(CInt((B270 - 240) / 2 + 80 + (4 * (m_GameTime - 3411))), CInt((B480 - 80) / 2 + (2 * (m_GameTime - 3411)))), New Size(160 - (8 * (m_GameTime - 3411)), 80 - (4 * (m_GameTime - 3411)))), New Rectangle(New Point(80, 0), New Size(160, 80)), GraphicsUnit.Pixel)
                g.Dispose()
            End If
        End If


    End Sub
    ''' <summary>
    ''' Next-stage banner for m_GameTime 3961-4100 while m_Back_No is 1 to 3. The square grows for
    ''' 40 ticks and then spins for 100, with a second image widening beside it. There is no shrink
    ''' phase, so the banner vanishes as soon as t passes 4100. The outer range check already bounds
    ''' every inner block.
    ''' </summary>
    Public Sub Draw_NextStage1_1_1(ByVal CanvasWork As Bitmap)
        '次のステージへ行くき表示（m_Game_ClearState3 から ち1_1_Active_ＣＧへ）（４－８）
        If m_Back_No >= 1 And m_Back_No <= 3 And m_GameTime >= 3961 And m_GameTime <= 4100 Then  'NEXTSTAGE情報１－１
            If m_GameTime >= 3961 And m_GameTime <= 4000 Then         'NEXTSTAGE1枚目の演出１
                Dim g As Graphics
                g = Graphics.FromImage(CanvasWork)
                ' This grows at half the warning rate, 2 per tick with a 1-pixel corner shift. At
                ' t = 4000 the square is 78x78 centred at base + 40.
                g.DrawImage(PicNextStage1_1.Image, New Rectangle(New Point(CInt((B270 - 240) / 2 + 40 - (1 * (m_GameTime - 3961))), CInt((B480 - 80) / 2 + 40 - (1 * (m_GameTime - 3961)))), New Size(2 * (m_GameTime - 3961), 2 * (m_GameTime - 3961))), New Rectangle(New Point(0, 0), New Size(80, 80)), GraphicsUnit.Pixel)
                g.Dispose()
            End If
            If m_GameTime >= 4001 And m_GameTime <= 4100 Then         'NEXTSTAGE1枚目の演出２
                Dim g As System.Drawing.Graphics
                Dim m As System.Drawing.Drawing2D.Matrix = New System.Drawing.Drawing2D.Matrix()
                ' The conversions cancel, leaving 10.8 * (t - 4001) degrees rounded by CInt. t =
                ' 4051 gives 540, and t = 4100 gives CInt(1069.2) = 1069, just under three turns.
                m.RotateAt(CInt((10.8 * ((m_GameTime - 4001)) * Math.PI / 180) * (180 / Math.PI)), New Point(CInt((B270 - 240) / 2 + 40), CInt((B480 - 80) / 2 + 40)))
                g = Graphics.FromImage(CanvasWork)
                g.Transform = m
                g.DrawImage(PicNextStage1_1.Image, New Rectangle(New Point(CInt((B270 - 240) / 2), CInt((B480 - 80) / 2)), New Size(80, 80)), New Rectangle(New Point(0, 0), New Size(80, 80)), GraphicsUnit.Pixel)
                g.Dispose()
                m.Dispose()
            End If
            If m_GameTime >= 4001 And m_GameTime <= 4100 Then         'NEXTSTAGE2枚目の演出２
                Dim g As Graphics
                g = Graphics.FromImage(CanvasWork)
                ' The whole 120x18 source of PicNextStage1_2 is squeezed into a destination
                ' CInt(1.2 * (t - 4001)) wide. It stretches from 0 at t = 4001 to 119 at t = 4100
                ' rather than being revealed, and stays at base + 88, base + 31 with a fixed
                ' height of 18.
                g.DrawImage(PicNextStage1_2.Image, New Rectangle(New Point(CInt((B270 - 240) / 2 + 88), CInt((B480 - 80) / 2 + 31)), New Size(CInt((1.2 * (m_GameTime - 4001))), 18)), New Rectangle(New Point(0, 0), New Size(120, 18)), GraphicsUnit.Pixel)
                g.Dispose()
            End If
            '＝＝＝＝＝
            If m_GameTime >= 3961 And m_GameTime <= 4000 Then         'NEXTSTAGE1枚目の演出１
                Dim g As Graphics
                g = Graphics.FromImage(CanvasWork)
                ' The strip grows 4 by 2 per tick about a centre at base + 160. At t = 4000 it is
                ' 156x78.
                g.DrawImage(PicNextStage1_1.Image, New Rectangle(New Point(CInt((B270 - 240) / 2 + 80 + 80 - (2 * (m_GameTime - 3961))), CInt((B480 - 80) / 2 + 40 - (1 * (m_GameTime - 3961)))), New Size(4 * (m_GameTime - 3961), 2 * (m_GameTime - 3961))), New Rectangle(New Point(80, 0), New Size(160, 80)), GraphicsUnit.Pixel)
                g.Dispose()
            End If
            If m_GameTime >= 4001 And m_GameTime <= 4100 Then         'NEXTSTAGE1枚目の演出2
                Dim g As System.Drawing.Graphics
                g = Graphics.FromImage(CanvasWork)
                ' Strip held level at full size for the whole spin phase. The widening image drawn
                ' earlier in this method is painted over wherever the strip covers it.
                g.DrawImage(PicNextStage1_1.Image, New Rectangle(New Point(CInt((B270 - 240) / 2 + 80), CInt((B480 - 80) / 2)), New Size(160, 80)), New Rectangle(New Point(80, 0), New Size(160, 80)), GraphicsUnit.Pixel)
                g.Dispose()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Game-over animation driven by ch_GameOver_Scnt instead of m_GameTime: 41-80 grow, 81-140
    ''' hold, 141-180 shrink. Img supplies the square and strip, drawn 176 pixels above the banner
    ''' position the other methods use. Img2 is a 320x240 picture centred in the area and drawn
    ''' last, so it covers Img wherever they overlap. This method only reads the counter until it
    ''' reaches 181, when it ends the sequence.
    ''' </summary>
    Public Sub DisplayGameOverCG_Ptn1_1_1(ByVal CanvasWork As Bitmap, ByVal Img As Image, Img2 As Image)
        'ＧＡＭＥＯＶＥＲ表示パターン2（m_Game_ClearState3 から ち1_1_Active_ＣＧへ）
        If ch_GameOver_Scnt >= 41 And ch_GameOver_Scnt <= 80 Then
            Dim g As Graphics
            g = Graphics.FromImage(CanvasWork)
            ' The square grows 2 per tick around its centre at (base + 40, base - 176 + 40). At 60
            ' it is 38x38, and at 80 it is 78x78.
            g.DrawImage(Img, New Rectangle(New Point(CInt((B270 - 240) / 2 + 40 - (1 * (ch_GameOver_Scnt - 41))), CInt((B480 - 80) / 2 - 176 + 40 - (1 * (ch_GameOver_Scnt - 41)))), New Size(2 * (ch_GameOver_Scnt - 41), 2 * (ch_GameOver_Scnt - 41))), New Rectangle(New Point(0, 0), New Size(80, 80)), GraphicsUnit.Pixel)
            g.Dispose()
        End If
        If ch_GameOver_Scnt >= 81 And ch_GameOver_Scnt <= 140 Then
            Dim g As System.Drawing.Graphics
            Dim m As System.Drawing.Drawing2D.Matrix = New System.Drawing.Drawing2D.Matrix()
            ' The angle is 6 * (n - 81) degrees. n = 111 gives 180, and n = 140 gives 354, so the
            ' square is 6 degrees short of a full turn when the unrotated shrink phase takes over.
            m.RotateAt(CInt((6 * ((ch_GameOver_Scnt - 81)) * Math.PI / 180) * (180 / Math.PI)), New Point(CInt((B270 - 240) / 2 + 40), CInt((B480 - 80) / 2 - 176 + 40)))
            g = Graphics.FromImage(CanvasWork)
            g.Transform = m
            g.DrawImage(Img, New Rectangle(New Point(CInt((B270 - 240) / 2), CInt((B480 - 80) / 2 - 176)), New Size(80, 80)), New Rectangle(New Point(0, 0), New Size(80, 80)), GraphicsUnit.Pixel)
            g.Dispose()
            m.Dispose()
        End If
        If ch_GameOver_Scnt >= 141 And ch_GameOver_Scnt <= 180 Then
            Dim g As Graphics
            g = Graphics.FromImage(CanvasWork)
            ' The square shrinks 2 per tick with a 1-pixel corner shift, keeping its centre. At n
            ' = 180 it is 2x2.
            g.DrawImage(Img, New Rectangle(New Point(CInt((B270 - 240) / 2 + (1 * (ch_GameOver_Scnt - 141))), CInt((B480 - 80) / 2 - 176 + (1 * (ch_GameOver_Scnt - 141)))), New Size(80 - (2 * (ch_GameOver_Scnt - 141)), 80 - (2 * (ch_GameOver_Scnt - 141)))), New Rectangle(New Point(0, 0), New Size(80, 80)), GraphicsUnit.Pixel)
            g.Dispose()
        End If
        '＝＝＝＝＝
        If ch_GameOver_Scnt >= 41 And ch_GameOver_Scnt <= 80 Then
            Dim g As Graphics
            g = Graphics.FromImage(CanvasWork)
            ' The strip grows 4 by 2 per tick about x = base + 160, 176 pixels higher than the
            ' other banners' strips.
            g.DrawImage(Img, New Rectangle(New Point(CInt((B270 - 240) / 2 + 80 + 80 - (2 * (ch_GameOver_Scnt - 41))), CInt((B480 - 80) / 2 - 176 + 40 - (1 * (ch_GameOver_Scnt - 41)))), New Size(4 * (ch_GameOver_Scnt - 41), 2 * (ch_GameOver_Scnt - 41))), New Rectangle(New Point(80, 0), New Size(160, 80)), GraphicsUnit.Pixel)
            g.Dispose()
        End If
        If ch_GameOver_Scnt >= 81 And ch_GameOver_Scnt <= 140 Then
            Dim g As System.Drawing.Graphics
            g = Graphics.FromImage(CanvasWork)
            ' Strip held level at full 160x80 beside the spinning square.
            g.DrawImage(Img, New Rectangle(New Point(CInt((B270 - 240) / 2 + 80), CInt((B480 - 80) / 2 - 176)), New Size(160, 80)), New Rectangle(New Point(80, 0), New Size(160, 80)), GraphicsUnit.Pixel)
            g.Dispose()
        End If
        If ch_GameOver_Scnt >= 141 And ch_GameOver_Scnt <= 180 Then
            Dim g As Graphics
            g = Graphics.FromImage(CanvasWork)
            ' At n = 180 the strip is 160 - 156 = 4 wide and 80 - 78 = 2 high.
            g.DrawImage(Img, New Rectangle(New Point(CInt((B270 - 240) / 2 + 80 + (2 * (ch_GameOver_Scnt - 141))), CInt((B480 - 80) / 2 - 176 + (1 * (ch_GameOver_Scnt - 141)))), New Size(160 - (4 * (ch_GameOver_Scnt - 141)), 80 - (2 * (ch_GameOver_Scnt - 141)))), New Rectangle(New Point(80, 0), New Size(160, 80)), GraphicsUnit.Pixel)
            g.Dispose()
        End If
        'NEXTSTAGEに移行
        If ch_GameOver_Scnt >= 41 And ch_GameOver_Scnt <= 80 Then
            Dim g As Graphics
            g = Graphics.FromImage(CanvasWork)
            ' Img2 grows 8 by 6 per tick, keeping the 4:3 shape of its 320x240 source, about the
            ' centre ((B270 - 320) / 2 + 160, (B480 - 240) / 2 + 120). At n = 80 it is 312x234.
            g.DrawImage(Img2, New Rectangle(New Point(CInt((B270 - 320) / 2 + 160 - (4 * (ch_GameOver_Scnt - 41))), CInt((B480 - 240) / 2 + 120 - (3 * (ch_GameOver_Scnt - 41)))), New Size(8 * (ch_GameOver_Scnt - 41), 6 * (ch_GameOver_Scnt - 41))), New Rectangle(New Point(0, 0), New Size(320, 240)), GraphicsUnit.Pixel)
            g.Dispose()
        End If
        If ch_GameOver_Scnt >= 81 And ch_GameOver_Scnt <= 140 Then
            Dim g As System.Drawing.Graphics
            g = Graphics.FromImage(CanvasWork)
            ' Img2 is held at full 320x240 while the square spins.
            g.DrawImage(Img2, New Rectangle(New Point(CInt((B270 - 320) / 2), CInt((B480 - 240) / 2)), New Size(320, 240)), New Rectangle(New Point(0, 0), New Size(320, 240)), GraphicsUnit.Pixel)
            g.Dispose()
        End If
        If ch_GameOver_Scnt >= 141 And ch_GameOver_Scnt <= 180 Then
            Dim g As Graphics
            g = Graphics.FromImage(CanvasWork)
            ' Img2 shrinks 8 by 6 per tick about the same centre and is 8x6 at n = 180.
            g.DrawImage(Img2, New Rectangle(New Point(CInt((B270 - 320) / 2 + (4 * (ch_GameOver_Scnt - 141))), CInt((B480 - 240) / 2 + (3 * (ch_GameOver_Scnt - 141)))), New Size(320 - (8 * (ch_GameOver_Scnt - 141)), 240 - (6 * (ch_GameOver_Scnt - 141)))), New Rectangle(New Point(0, 0), New Size(320, 240)), GraphicsUnit.Pixel)
            g.Dispose()
        End If
        ' Once the counter passes the last drawn tick, it goes back to 0 so the sequence can run
        ' again, ch_Jiki1_1_Active is set to 1, and m_Jiki_Suu becomes 5 whatever the menu had
        ' chosen. Nothing is drawn on this tick.
        If ch_GameOver_Scnt >= 181 Then
            ch_GameOver_Scnt = 0
            ch_Jiki1_1_Active = 1
            m_Jiki_Suu = 5
        End If
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        ' Closing the main form ends the usual form-closing sequence, which normally ends a
        ' WinForms application.
        Me.Close()
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        ' Shows the default instance of VersionBox1 without blocking, so the game form stays
        ' usable while it is open.
        My.Forms.VersionBox1.Show()
    End Sub

    ''' <summary>
    ''' Makes the count items act like radio buttons. The clicked item supplies its number to
    ''' m_Jiki_Suu, and every other item is cleared. Each handler repeats the same list, so a new
    ''' count item needs its own handler and a line in every existing handler.
    ''' </summary>
    Private Sub JikiSuu1ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JikiSuu1ToolStripMenuItem.Click
        ' m_Jiki_Suu changes only when the item reads checked at this point. If it reads
        ' unchecked, the old value stays, yet the loop below still clears the others, so no item
        ' may show checked.
        If JikiSuu1ToolStripMenuItem.Checked Then
            m_Jiki_Suu = 1
        End If
        ' The clicked item is left out of the list, so its own check mark is untouched.
        JikiSuu2ToolStripMenuItem.Checked = False
        JikiSuu3ToolStripMenuItem.Checked = False
        JikiSuu4ToolStripMenuItem.Checked = False
        JikiSuu5ToolStripMenuItem.Checked = False
        JikiSuu10ToolStripMenuItem.Checked = False
        JikiSuu15ToolStripMenuItem.Checked = False
        JikiSuu20ToolStripMenuItem.Checked = False
        JikiSuu25ToolStripMenuItem.Checked = False
        JikiSuu50ToolStripMenuItem.Checked = False
        JikiSuu100ToolStripMenuItem.Checked = False
        JikiSuu200ToolStripMenuItem.Checked = False
        JikiSuu300ToolStripMenuItem.Checked = False
        JikiSuu400ToolStripMenuItem.Checked = False
        JikiSuu500ToolStripMenuItem.Checked = False
        JikiSuu1000ToolStripMenuItem.Checked = False
        JikiSuu5000ToolStripMenuItem.Checked = False
        JikiSuu10000ToolStripMenuItem.Checked = False
        JikiSuu50000ToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' Same pattern, setting m_Jiki_Suu to 2 and clearing every other count item.
    ''' </summary>
    Private Sub JikiSuu2ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JikiSuu2ToolStripMenuItem.Click
        If JikiSuu2ToolStripMenuItem.Checked Then
            m_Jiki_Suu = 2
        End If
        JikiSuu1ToolStripMenuItem.Checked = False
        JikiSuu3ToolStripMenuItem.Checked = False
        JikiSuu4ToolStripMenuItem.Checked = False
        JikiSuu5ToolStripMenuItem.Checked = False
        JikiSuu10ToolStripMenuItem.Checked = False
        JikiSuu15ToolStripMenuItem.Checked = False
        JikiSuu20ToolStripMenuItem.Checked = False
        JikiSuu25ToolStripMenuItem.Checked = False
        JikiSuu50ToolStripMenuItem.Checked = False
        JikiSuu100ToolStripMenuItem.Checked = False
        JikiSuu200ToolStripMenuItem.Checked = False
        JikiSuu300ToolStripMenuItem.Checked = False
        JikiSuu400ToolStripMenuItem.Checked = False
        JikiSuu500ToolStripMenuItem.Checked = False
        JikiSuu1000ToolStripMenuItem.Checked = False
        JikiSuu5000ToolStripMenuItem.Checked = False
        JikiSuu10000ToolStripMenuItem.Checked = False
        JikiSuu50000ToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' Same pattern for 3.
    ''' </summary>
    Private Sub JikiSuu3ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JikiSuu3ToolStripMenuItem.Click
        If JikiSuu3ToolStripMenuItem.Checked Then
            m_Jiki_Suu = 3
        End If
        JikiSuu1ToolStripMenuItem.Checked = False
        JikiSuu2ToolStripMenuItem.Checked = False
        JikiSuu4ToolStripMenuItem.Checked = False
        JikiSuu5ToolStripMenuItem.Checked = False
        JikiSuu10ToolStripMenuItem.Checked = False
        JikiSuu15ToolStripMenuItem.Checked = False
        JikiSuu20ToolStripMenuItem.Checked = False
        JikiSuu25ToolStripMenuItem.Checked = False
        JikiSuu50ToolStripMenuItem.Checked = False
        JikiSuu100ToolStripMenuItem.Checked = False
        JikiSuu200ToolStripMenuItem.Checked = False
        JikiSuu300ToolStripMenuItem.Checked = False
        JikiSuu400ToolStripMenuItem.Checked = False
        JikiSuu500ToolStripMenuItem.Checked = False
        JikiSuu1000ToolStripMenuItem.Checked = False
        JikiSuu5000ToolStripMenuItem.Checked = False
        JikiSuu10000ToolStripMenuItem.Checked = False
        JikiSuu50000ToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' Same pattern for 4.
    ''' </summary>
    Private Sub JikiSuu4ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JikiSuu4ToolStripMenuItem.Click
        If JikiSuu4ToolStripMenuItem.Checked Then
            m_Jiki_Suu = 4
        End If
        JikiSuu1ToolStripMenuItem.Checked = False
        JikiSuu2ToolStripMenuItem.Checked = False
        JikiSuu3ToolStripMenuItem.Checked = False
        JikiSuu5ToolStripMenuItem.Checked = False
        JikiSuu10ToolStripMenuItem.Checked = False
        JikiSuu15ToolStripMenuItem.Checked = False
        JikiSuu20ToolStripMenuItem.Checked = False
        JikiSuu25ToolStripMenuItem.Checked = False
        JikiSuu50ToolStripMenuItem.Checked = False
        JikiSuu100ToolStripMenuItem.Checked = False
        JikiSuu200ToolStripMenuItem.Checked = False
        JikiSuu300ToolStripMenuItem.Checked = False
        JikiSuu400ToolStripMenuItem.Checked = False
        JikiSuu500ToolStripMenuItem.Checked = False
        JikiSuu1000ToolStripMenuItem.Checked = False
        JikiSuu5000ToolStripMenuItem.Checked = False
        JikiSuu10000ToolStripMenuItem.Checked = False
        JikiSuu50000ToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' Same pattern for 5, the value that DisplayGameOverCG_Ptn1_1_1 also writes after game over.
    ''' It does this without updating any check marks.
    ''' </summary>
    Private Sub JikiSuu5ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JikiSuu5ToolStripMenuItem.Click
        If JikiSuu5ToolStripMenuItem.Checked Then
            m_Jiki_Suu = 5
        End If
        JikiSuu1ToolStripMenuItem.Checked = False
        JikiSuu2ToolStripMenuItem.Checked = False
        JikiSuu3ToolStripMenuItem.Checked = False
        JikiSuu4ToolStripMenuItem.Checked = False
        JikiSuu10ToolStripMenuItem.Checked = False
        JikiSuu15ToolStripMenuItem.Checked = False
        JikiSuu20ToolStripMenuItem.Checked = False
        JikiSuu25ToolStripMenuItem.Checked = False
        JikiSuu50ToolStripMenuItem.Checked = False
        JikiSuu100ToolStripMenuItem.Checked = False
        JikiSuu200ToolStripMenuItem.Checked = False
        JikiSuu300ToolStripMenuItem.Checked = False
        JikiSuu400ToolStripMenuItem.Checked = False
        JikiSuu500ToolStripMenuItem.Checked = False
        JikiSuu1000ToolStripMenuItem.Checked = False
        JikiSuu5000ToolStripMenuItem.Checked = False
        JikiSuu10000ToolStripMenuItem.Checked = False
        JikiSuu50000ToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' Same pattern for 10.
    ''' </summary>
    Private Sub JikiSuu10ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JikiSuu10ToolStripMenuItem.Click
        If JikiSuu10ToolStripMenuItem.Checked Then
            m_Jiki_Suu = 10
        End If
        JikiSuu1ToolStripMenuItem.Checked = False
        JikiSuu2ToolStripMenuItem.Checked = False
        JikiSuu3ToolStripMenuItem.Checked = False
        JikiSuu4ToolStripMenuItem.Checked = False
        JikiSuu5ToolStripMenuItem.Checked = False
        JikiSuu15ToolStripMenuItem.Checked = False
        JikiSuu20ToolStripMenuItem.Checked = False
        JikiSuu25ToolStripMenuItem.Checked = False
        JikiSuu50ToolStripMenuItem.Checked = False
        JikiSuu100ToolStripMenuItem.Checked = False
        JikiSuu200ToolStripMenuItem.Checked = False
        JikiSuu300ToolStripMenuItem.Checked = False
        JikiSuu400ToolStripMenuItem.Checked = False
        JikiSuu500ToolStripMenuItem.Checked = False
        JikiSuu1000ToolStripMenuItem.Checked = False
        JikiSuu5000ToolStripMenuItem.Checked = False
        JikiSuu10000ToolStripMenuItem.Checked = False
        JikiSuu50000ToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' Same pattern for 15, clearing items 1 to 10 and 20 to 50000.
    ''' </summary>
    Private Sub JikiSuu15ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JikiSuu15ToolStripMenuItem.Click
        If JikiSuu15ToolStripMenuItem.Checked Then
            m_Jiki_Suu = 15
        End If
        JikiSuu1ToolStripMenuItem.Checked = False
        JikiSuu2ToolStripMenuItem.Checked = False
        JikiSuu3ToolStripMenuItem.Checked = False
        JikiSuu4ToolStripMenuItem.Checked = False
        JikiSuu5ToolStripMenuItem.Checked = False
        JikiSuu10ToolStripMenuItem.Checked = False
        JikiSuu20ToolStripMenuItem.Checked = False
        JikiSuu25ToolStripMenuItem.Checked = False
        JikiSuu50ToolStripMenuItem.Checked = False
        JikiSuu100ToolStripMenuItem.Checked = False
        JikiSuu200ToolStripMenuItem.Checked = False
        JikiSuu300ToolStripMenuItem.Checked = False
        JikiSuu400ToolStripMenuItem.Checked = False
        JikiSuu500ToolStripMenuItem.Checked = False
        JikiSuu1000ToolStripMenuItem.Checked = False
        JikiSuu5000ToolStripMenuItem.Checked = False
        JikiSuu10000ToolStripMenuItem.Checked = False
        JikiSuu50000ToolStripMenuItem.Checked = False
    End Sub


End Class
