' Builds one frame of the game per timer tick and draws its overlays. Timer1_Tick sets the form
' size from igs1_1, advances m_GameTime and paints every layer onto a new bitmap in a fixed order.
' It then swaps that bitmap into PicOnScreen1 and runs movement, spawning and enemy-bullet
' routines, and changes stage through m_Back_No at set times. Draw_Gage1_1_1 and Draw_Score1_1_1
' are called after the playfield layers, so their HUD sits on top. Draw_Title1_1_1 is called last
' and blacks out the canvas while m_GameTime is 0–200. All state passes through form fields such
' as m_GameTime, m_Back_No, m_Game_Level and the ch_ arrays.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Math


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    '背景(ステージ)番号

    '自機の種類

    'ゲームタイマーのループ変数

    'スコア

    '撃墜数

    'アイテム取得数

    'コイン取得数

    'スコア算出数

    'ハイスコア

    '画面幅

    '画面高さ

    '描画幅

    '描画高さ

    '表示版(ノーマル、ダブル、クロススキャン)

    'ゲージ表示オンオフ

    'ゲーム難易度レベル

    '自機ブレードサークルのカウンタ

    'カウンタ

    '敵キャラクターのY座標

    'カウンタ

    '敵キャラクター最大数

    '画面表示用ピクチャーボックス

    'タイトル画像

    'ゲージ描画
    Sub Draw_Gage1_1_1(ByVal CanvasWork As Bitmap)
        'ゲームタイム
        'ゲーム開始のカウントダウン後
        If m_GameTime >= 201 Then
            'ゲージ表示オンのみ
            If m_Gage_On = 1 Then

                'ゲージの外円(シアン)の描画
                Dim penEllipse1 As Pen = New Pen(Color.Cyan, 2)
                ' Everything below is drawn in canvas pixels. The needle starts at 270° (pointing
                ' up, since screen Y grows downward) from centre (33,53) with radius 25. It turns
                ' 18° per unit of ch_Jiki1_1_BonBon_Cnt, so a count of 5 gives 360° and the tip
                ' sits at (58,53). A count of 20 completes a full turn back to the top.
                Dim g As Graphics = Graphics.FromImage(CanvasWork)
                'ゲージの外円を描画する
                g.DrawEllipse(penEllipse1, 5, 25, 56, 56)

                'メーターの内円を描画する
                g.DrawEllipse(penEllipse1, 8, 28, 50, 50)

                '主要な演算の数学関数はすべてラジアンで動作する為に
                'メーターの針の角度はラジアンで計算する
                g.DrawLine(penEllipse1, 33, 53, CSng(33 + 25 * Cos((270 * Math.PI / 180) + 18 * ch_Jiki1_1_BonBon_Cnt * Math.PI / 180)), CSng(53 + 25 * Sin((270 * Math.PI / 180) + 18 * ch_Jiki1_1_BonBon_Cnt * Math.PI / 180)))

                '「JIKI LIFE」の文字列を描く
                Dim myFont0 As System.Drawing.Font = New System.Drawing.Font("Geneva", 6, FontStyle.Bold)
                Dim myBrush0 As New SolidBrush(Color.Cyan)
                Dim myPoint0 As New Point(65, 25)
                g.DrawString("JIKI LIFE", myFont0, myBrush0, myPoint0)

                'ゲージ(青色)の描画
                Dim penLine1 As Pen = New Pen(Color.Blue, 8)
                'ゲージを描画する
                g.DrawLine(penLine1, 65, 53, 135, 53)

                'ゲージ(シアン)の描画
                Dim penLine2 As Pen = New Pen(Color.Cyan, 8)
                'ゲージを描画する
                g.DrawLine(penLine2, 65, 53, CSng(135 - 0.7 * ch_Jiki1_1_BonBon_Cnt), 53)

                '「GAME TIME」の文字列を描く
                Dim myFont2 As System.Drawing.Font = New System.Drawing.Font("Geneva", 6, FontStyle.Bold)
                ' The cyan life bar above is cut back by 0.7 px per unit of ch_Jiki1_1_BonBon_Cnt
                ' from x=135. A count of 0 fills the whole 65–135 track and a count of 20 ends it
                ' at 121.
                Dim myBrush2 As New SolidBrush(Color.Cyan)
                Dim myPoint2 As New Point(145, 40)
                g.DrawString("GAME TIME", myFont2, myBrush2, myPoint2)

                'ゲージ(紫色)の描画
                Dim penLine3 As Pen = New Pen(Color.Violet, 6)
                'ゲージを描画する
                g.DrawLine(penLine3, 140, 53, 248, 53)

                'ゲージ(シアン)の描画
                Dim penLine4 As Pen = New Pen(Color.Cyan, 2)
                'ゲージを描画する
                g.DrawLine(penLine4, 145, 53, CSng(145 + 0.45 * (60 + 0.025 * m_GameTime)), 53)

                '「PROCESS」の文字列を描く
                Dim myFont5 As System.Drawing.Font = New System.Drawing.Font("Geneva", 5, FontStyle.Bold)
                ' The thin game-time line above ends at 145 + 0.45*(60 + 0.025*m_GameTime). At
                ' time 201 that is about x=174.3 and at 4100 about 218.1, both inside the violet
                ' track that ends at 248.
                Dim myBrush5 As New SolidBrush(Color.Cyan)
                Dim myPoint5 As New Point(145, 60)
                g.DrawString("PROCESS", myFont5, myBrush5, myPoint5)

                '「SHOT」の文字列を描く
                Dim myFont As System.Drawing.Font = New System.Drawing.Font("Geneva", 5, FontStyle.Bold)
                ' This label and the ones below sit a fixed distance above the canvas bottom edge
                ' (B480 is the canvas height, as used for the Bitmap). Str puts a leading space
                ' before non-negative numbers, so the value prints one space further right.
                Dim myBrush As New SolidBrush(Color.Yellow)
                Dim myPoint As New Point(10, B480 - 35)
                g.DrawString("SHOT : " & Str(ch_Jiki1_1_Shot1_1_Py_St), myFont, myBrush, myPoint)

                'ゲージ(赤色)の描画
                Dim penLine5 As Pen = New Pen(Color.Red, 8)
                'ゲージを描画する
                g.DrawLine(penLine5, 10, B480 - 20, 80, B480 - 20)

                'ゲージ(黄色)の描画
                Dim penLine6 As Pen = New Pen(Color.Yellow, 8)
                'ゲージを描画する
                g.DrawLine(penLine6, 10, B480 - 20, CSng(10 + 2.7 * ch_Jiki1_1_Shot1_1_Py_St), B480 - 20)

                '「BladeCircle」の文字列を描く
                Dim myFont1 As System.Drawing.Font = New System.Drawing.Font("Geneva", 5, FontStyle.Bold)
                ' The yellow shot bar above grows 2.7 px per unit of ch_Jiki1_1_Shot1_1_Py_St from
                ' x=10. It reaches the end of the 70 px red track at about 26 units (10 + 2.7*26 =
                ' 80.2); nothing clips it there.
                Dim myBrush1 As New SolidBrush(Color.Yellow)
                Dim myPoint1 As New Point(90, B480 - 35)
                g.DrawString("BladeCircle : " & Str(ch_Jiki1_1_BonBon_Cnt), myFont1, myBrush1, myPoint1)

                'ゲージ(マゼンタ)の描画
                Dim penLine7 As Pen = New Pen(Color.Magenta, 8)
                'ゲージを描画する
                g.DrawLine(penLine7, 90, B480 - 20, 90 + 60, B480 - 20)

                'ゲージ(黄色)の描画
                Dim penLine8 As Pen = New Pen(Color.Yellow, 8)
                'ゲージを描画する
                If ch_Jiki1_1_BonBon_Cnt >= 0 And ch_Jiki1_1_BonBon_Cnt <= 10 Then
                    ' Counts 0–10 grow the bar 3 px per step, from x=90 to x=120.
                    g.DrawLine(penLine8, 90, B480 - 20, 90 + 3 * (ch_Jiki1_1_BonBon_Cnt), B480 - 20)
                End If

                'ゲージを描画する
                If ch_Jiki1_1_BonBon_Cnt >= 11 And ch_Jiki1_1_BonBon_Cnt <= 20 Then
                    ' Counts 11–20 draw from the far end and shrink: 11 reaches x=150 and 20
                    ' reaches x=123, so the bar jumps from 120 to 150 between 10 and 11. A count
                    ' outside 0–20 draws no yellow bar.
                    g.DrawLine(penLine8, 90, B480 - 20, 150 - 3 * (ch_Jiki1_1_BonBon_Cnt - 11), B480 - 20)
                End If

                '「BAKUHATU」の文字列とゲージを描く
                Dim myFont04 As System.Drawing.Font = New System.Drawing.Font("Geneva", 6, FontStyle.Bold)
                ' Red track from x=495 to 595. The magenta bars drawn over it start at 500.
                Dim myBrush04 As New SolidBrush(Color.Yellow)
                Dim myPoint04 As New Point(500, B480 - 35)
                Dim penLine04 As Pen = New Pen(Color.Red, 12)
                g.DrawLine(penLine04, 495, B480 - 20, 595, B480 - 20)

                'ゲージ(マゼンタ)の描画
                Dim penLine04b As Pen = New Pen(Color.Magenta, 8)
                Dim k01_2 As Integer
                ' Runs over indices 0 through ch_Teki1_1_MAX inclusive. The label is redrawn at
                ' the same point on every pass. Each enemy's bar starts at x=500 in the same
                ' colour, so what shows is the longest of them all.
                For k01_2 = 0 To ch_Teki1_1_MAX
                    '爆発の文字列を書く
                    g.DrawString("BAKUHATU", myFont04, myBrush04, myPoint04)
                    'ゲージを描画する
                    If ch_Teki1_1_BonBon_Cnt(k01_2) >= 0 And ch_Teki1_1_BonBon_Cnt(k01_2) <= 10 Then
                        ' 0–10 rises 9 px per step, up to x=590.
                        g.DrawLine(penLine04b, 500, B480 - 20, 500 + 9 * ch_Teki1_1_BonBon_Cnt(k01_2), B480 - 20)
                    End If
                    'ゲージを描画する
                    If ch_Teki1_1_BonBon_Cnt(k01_2) >= 11 And ch_Teki1_1_BonBon_Cnt(k01_2) <= 20 Then
                        ' 11–20 falls back from x=590 to 509.
                        g.DrawLine(penLine04b, 500, B480 - 20, 590 - 9 * (ch_Teki1_1_BonBon_Cnt(k01_2) - 11), B480 - 20)
                    End If
                Next k01_2
                ' The Graphics object, pens, fonts and brushes are created and disposed only
                ' inside this branch. When the gauge is off or the countdown is still running,
                ' nothing is allocated.
                g.Dispose()
                penEllipse1.Dispose() : penLine1.Dispose() : penLine2.Dispose() : penLine3.Dispose() : penLine4.Dispose() : penLine5.Dispose()
                penLine6.Dispose() : penLine7.Dispose() : penLine8.Dispose() : penLine04.Dispose() : penLine04b.Dispose()
                myFont0.Dispose() : myFont2.Dispose() : myFont5.Dispose() : myFont.Dispose() : myFont1.Dispose() : myFont04.Dispose()
                myBrush0.Dispose() : myBrush2.Dispose() : myBrush5.Dispose() : myBrush.Dispose() : myBrush1.Dispose() : myBrush04.Dispose()
            End If
        End If
    End Sub
    'スコア描画
    Sub Draw_Score1_1_1(ByVal CanvasWork As Bitmap)

        'ゲームタイム
        'ゲーム開始のカウントダウン後
        If m_GameTime >= 201 Then
            'ノーマル(標準)自機
            If m_Jiki_No = 1 Then
                'スコア表示
                Dim myFont As System.Drawing.Font = New System.Drawing.Font("Geneva", 6, FontStyle.Bold)
                ' m_Jiki_No selects only the text colour: 1 yellow, 2 orange-red, 3 magenta. Any
                ' other value draws no score. Score is at x=2 and the high score at x=135.
                Dim myBrush As New SolidBrush(Color.Yellow)
                Dim myPoint As New Point(2, 2)
                Dim g As Graphics = Graphics.FromImage(CanvasWork)
                g.DrawString("SCORE : " & Str(m_Score), myFont, myBrush, myPoint)
                Dim myBrush1 As New SolidBrush(Color.Yellow)
                Dim myPoint1 As New Point(135, 2)
                g.DrawString("HISCORE : " & Str(m_HiScore), myFont, myBrush1, myPoint1)
                g.Dispose() : myFont.Dispose() : myBrush.Dispose() : myBrush1.Dispose()
            End If
            'ワンランクパワーアップ自機
            If m_Jiki_No = 2 Then
                'スコア表示
                Dim myFont As System.Drawing.Font = New System.Drawing.Font("Geneva", 6, FontStyle.Bold)
                Dim myBrush As New SolidBrush(Color.OrangeRed)
                Dim myPoint As New Point(2, 2)
                Dim g As Graphics = Graphics.FromImage(CanvasWork)
                g.DrawString("SCORE : " & Str(m_Score), myFont, myBrush, myPoint)
                Dim myBrush1 As New SolidBrush(Color.OrangeRed)
                Dim myPoint1 As New Point(135, 2)
                g.DrawString("HISCORE : " & Str(m_HiScore), myFont, myBrush1, myPoint1)
                g.Dispose() : myFont.Dispose() : myBrush.Dispose() : myBrush1.Dispose()
            End If
            'ダブルサイズ自機
            If m_Jiki_No = 3 Then
                'スコア表示
                Dim myFont As System.Drawing.Font = New System.Drawing.Font("Geneva", 6, FontStyle.Bold)
                Dim myBrush As New SolidBrush(Color.Magenta)
                Dim myPoint As New Point(2, 2)
                Dim g As Graphics = Graphics.FromImage(CanvasWork)
                g.DrawString("SCORE : " & Str(m_Score), myFont, myBrush, myPoint)
                Dim myBrush1 As New SolidBrush(Color.Magenta)
                Dim myPoint1 As New Point(135, 2)
                g.DrawString("HISCORE : " & Str(m_HiScore), myFont, myBrush1, myPoint1)
                g.Dispose() : myFont.Dispose() : myBrush.Dispose() : myBrush1.Dispose()
            End If
        End If
    End Sub
    'タイトル描写
    Sub Draw_Title1_1_1(ByVal CanvasWork As Bitmap)

        'Back1
        If m_Back_No = 1 Or m_Back_No = 3 Or m_Back_No = 5 Or m_Back_No = 7 Then

            ' Runs only during the first 200 ticks after m_GameTime is reset. The black fill
            ' covers everything drawn earlier this tick, because this routine runs last.
            If m_GameTime >= 0 And m_GameTime <= 200 Then
                Dim g As Graphics = Graphics.FromImage(CanvasWork)
                'フィールド[CanvasWork]を黒で塗りつぶす
                g.FillRectangle(Brushes.Black, 0, 0, B270, B480)

                ' For the m_Back_No values accepted above, this test is always true.
                If m_Back_No >= 0 Then
                    ' Ticks 0–36 spin and grow the title image. The rotation is -10° per tick
                    ' about the canvas centre, so tick 36 has made a full 360° turn. The image
                    ' rectangle is 10t wide and 13.3t high and centred on the canvas: at t=10 it
                    ' is 100×133.
                    If m_GameTime >= 0 And m_GameTime <= 36 Then
                        Dim myMatrix As New System.Drawing.Drawing2D.Matrix()
                        myMatrix.RotateAt(-10 * (m_GameTime - 0), New Point(B270 / 2, B480 / 2))
                        With g
                            .Transform = myMatrix
                            myMatrix.Dispose()
                            '回転後の描画
                            .DrawImage(PicTitle01.Image, CSng(B270 / 2 - 5 * (m_GameTime - 0)), CSng(B480 / 2 - 6.65 * (m_GameTime - 0)), CSng(10 * (m_GameTime - 0)), CSng(13.3 * (m_GameTime - 0)))
                        End With
                    End If
                    ' From tick 37 the image is stretched over the whole canvas. Each tick creates
                    ' a new Graphics object, so no rotation carries over from the spin phase.
                    If m_GameTime >= 37 And m_GameTime <= 200 Then
                        g.DrawImage(PicTitle01.Image, 0, 0, B270, B480)
                    End If
                End If
                g.Dispose()
            End If
        End If
        'Back2
        If m_Back_No = 0 Or m_Back_No = 2 Or m_Back_No = 4 Or m_Back_No = 6 Or m_Back_No = 8 Then

            ' Same sequence as the odd-stage branch above, used for stage 0 and the other even
            ' m_Back_No values.
            If m_GameTime >= 0 And m_GameTime <= 200 Then
                Dim g As Graphics = Graphics.FromImage(CanvasWork)
                'フィールド[CanvasWork]を黒で塗りつぶす
                g.FillRectangle(Brushes.Black, 0, 0, B270, B480)

                If m_Back_No >= 0 Then
                    If m_GameTime >= 0 And m_GameTime <= 36 Then
                        Dim myMatrix As New System.Drawing.Drawing2D.Matrix()
                        ' Positive angle, so this spin turns the opposite way to the odd-stage
                        ' one.
                        myMatrix.RotateAt(10 * (m_GameTime - 0), New Point(B270 / 2, B480 / 2))
                        With g
                            .Transform = myMatrix
                            myMatrix.Dispose()
                            '回転後の描画
                            .DrawImage(PicTitle01.Image, CSng(B270 / 2 - 5 * (m_GameTime - 0)), CSng(B480 / 2 - 6.65 * (m_GameTime - 0)), CSng(10 * (m_GameTime - 0)), CSng(13.3 * (m_GameTime - 0)))
                        End With
                    End If
                    If m_GameTime >= 37 And m_GameTime <= 200 Then
                        g.DrawImage(PicTitle01.Image, 0, 0, B270, B480)
                    End If
                End If
                g.Dispose()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Each tick does, in order: resize, optional reset, draw all layers, display, update state,
    ''' change stage, then move enemies and bullets. Everything is drawn before it moves, so a frame
    ''' shows positions left by the previous tick's updates.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick

        'ノーマルサイズ
        If (igs1_1 = 0) Then
            ' An igs1_1 of 0 gives the fixed normal window size.
            Me.Size = New System.Drawing.Size(456, 639)
        End If

        'ダブル、ダブルアルファ、クロススキャン(シンプルモード)
        If (igs1_1 >= 1 And igs1_1 <= 10) Then
            ' igs1_1 from 1 to 10 uses the WG1366 × HG768 size. Any other value leaves the form
            ' size unchanged.
            Me.Size = New System.Drawing.Size(WG1366, HG768)
        End If

        'ゲームタイムが200のとき
        If m_GameTime = 200 Then
            'タイマリセット(再利用)
            InitData1_1()
        End If

        'Back1
        If m_Back_No = 1 Then
            ' Trace for a stage change: stage 0 sets m_Back_No=1 and time 200. On the next tick
            ' the time-200 check calls InitData1_1 and the increment makes the time 201. On the
            ' tick after that, this block clears the counters. The high score was already copied
            ' from m_Score, so it survives.
            If m_GameTime = 201 Then
                'スコア
                m_Score = 0
                '撃墜数
                m_Gekituisuu = 0
                'アイテム取得数
                m_Itemusuu = 0
                'コイン取得数
                m_CoinItemusuu = 0
                'スコア算出数
                m_Totalsuu = 0
            End If
        End If
        'タイマーループ
        Dim ChCanvas As New Bitmap(B270, B480)
        '時間のループ
        m_GameTime += 1

        '背景描画
        Draw_Back0_0_0(ChCanvas)

        '敵キャラクター描画
        Draw_Teki1_1_1_Toujyou1_1_1(ChCanvas)
        ' Draw calls are layer order: each call paints over the ones before it, starting with
        ' enemies and their effects.
        Draw_Teki1_1_1(ChCanvas)
        Draw_Teki1_1_Bakuhatuen1_1_0(ChCanvas)
        Draw_Teki1_1_54_Bakuhatuen1_1_0(ChCanvas)
        DrawTeki1_1_54_St1_V4_Val0_0_0(ChCanvas)
        DrawTeki1_1_54_St2_V4_Val0_0_0(ChCanvas)
        DrawTeki1_1_54_St3_V4_Val0_0_0(ChCanvas)
        DrawTeki1_1_54_St3_V4_Val1_0_0(ChCanvas)
        DrawTeki1_1_V6_Val0_0_0(ChCanvas)
        DrawTeki1_1_V4_Val0_0_0(ChCanvas)
        DrawTeki1_1_V4_Val0_0_1(ChCanvas)
        DrawTeki1_1_V8_1_Val0_0_0(ChCanvas)
        DrawTeki1_1_V36_En_Val0_0_0(ChCanvas)
        DrawTeki1_1_V36_En_Val0_0_1(ChCanvas)
        DrawTeki1_1_54_St3_V100_En_Val0_0_0(ChCanvas)
        DrawTeki1_1_54_St3_V100_En_Val0_0_1(ChCanvas)
        DrawTeki1_1_V36_Val0_0_0(ChCanvas)
        DrawTeki1_1_V36_Val0_0_1(ChCanvas)
        'アイテム描画
        Draw_Item1_1_1(ChCanvas)
        '自機ショット描画
        Draw_Jiki1_1_1_Shot1_7_1(ChCanvas)
        ' Player shots are drawn after items and before the player, so the player sprite covers
        ' its own shots.
        Draw_Jiki1_1_Stb1_1_Shot1_7_1(ChCanvas)
        Draw_Jiki1_1_1_Shot1_1_1(ChCanvas)
        Draw_Jiki1_1_Stb1_1_Shot1_1_1(ChCanvas)
        Draw_Jiki1_1_BladeCircele1_1_1(ChCanvas)
        '自機描画
        Draw_Jiki1_1_1(ChCanvas)
        ' Drawn after the player, so this layer covers the player.
        Draw_Back0_0_0_Tuuro_Hatch_St1(ChCanvas)
        Draw_Jiki1_1_LockLaser1_1_1(ChCanvas)
        Draw_Jiki1_1_Lock1_1_1(ChCanvas)
        Draw_Jiki1_1_LockPanel1_1_1(ChCanvas)
        '各画面描画
        Draw_StaffRoll1_1_1(ChCanvas)
        ' Full-screen sequences come after gameplay layers, and the gauge, score and title follow
        ' them.
        Draw_Kirokuhyou1_1_1(ChCanvas)
        Draw_ScoreRanking1_1_1(ChCanvas)
        Draw_RbkCg1_1_1(ChCanvas)
        Draw_EnemyRoll1_1_1(ChCanvas)
        Draw_GameStart1_1_1(ChCanvas)
        Draw_Warning1_1_1(ChCanvas)
        Draw_GameClear1_1_1(ChCanvas)
        Draw_NextStage1_1_1(ChCanvas)
        Draw_GameOver1_1_1(ChCanvas)
        Draw_CGOA1_1_1(ChCanvas)
        Draw_ThankYou1_1_1(ChCanvas)
        'ゲージ表示
        Draw_Gage1_1_1(ChCanvas)
        'スコア表示
        Draw_Score1_1_1(ChCanvas)
        'タイトル描画
        Draw_Title1_1_1(ChCanvas)
        'フォームにCanvasWork(レイヤー)のビットマップをセット
        Dim oldImage As Image = PicOnScreen1.Image
        ' The new bitmap is put in place before the old one is disposed, so the PictureBox never
        ' holds a disposed image. A new Bitmap is allocated every tick, so this disposal keeps
        ' memory from growing.
        PicOnScreen1.Image = ChCanvas
        If oldImage IsNot Nothing Then oldImage.Dispose()

        '背景移動
        MoveBack0_0_0()
        '自機移動
        MoveJiki1_1()
        '自機ショットの処理
        SetJiki1_1Shot1_1()
        ' State updates start here, after the frame is shown. Their results appear on the next
        ' tick's frame.
        MoveJiki1_1Shot1_1()
        MoveJiki1_1_Stb1_1_Shot1_1()
        SetJiki1_1Shot1_7()
        MoveJiki1_1Shot1_7()
        MoveJiki1_1_Stb1_1_Shot1_7()
        PutJiki1_1_Lock1_1()
        MoveJiki1_1_LockLaser1_1()
        MoveJiki1_1_Stb1_1_RayShot1_1()
        MoveJiki1_1_Bakuhatuen1_1_0()
        AutoPlay_Jiki1_1()
        '敵の出現パターン
        Put_Ptn_Teki_No_01()
        ' Spawning runs before the enemy movement below, so a newly placed enemy can move on the
        ' same tick.
        Ptn_MoveTeki1_1_Toujyou1_1()

        ' Each bullet block below has its own loop variable.
        Dim k02_1, k02_2, k02_3, k02_4, k02_5, k02_6 As Integer

        'タイトル画面
        If m_Back_No = 0 Then
            ' The high score follows m_Score on every tick of stages 0–4.
            If m_Score > m_HiScore Then m_HiScore = m_Score
            ' m_GameTime is incremented before this check, so the title stage shows ticks 1–200.
            ' Setting the time to 200 makes the next tick call InitData1_1. The stage checks use
            ' plain Ifs, but each jump resets the time below the next stage's limit, so one tick
            ' never passes two stages.
            If m_GameTime >= 200 Then
                m_Back_No += 1
                m_GameTime = 200
            End If
        End If
        'コース１～３
        If m_Back_No >= 1 And m_Back_No <= 3 Then
            If m_Score > m_HiScore Then m_HiScore = m_Score
            ' Stages 1–3 each run from 200 to 4100, which is 3900 ticks, and then move to the next
            ' m_Back_No.
            If m_GameTime >= 4100 Then
                m_Back_No += 1
                m_GameTime = 200
            End If
        End If
        'エンディング
        If m_Back_No = 4 Then
            If m_Score > m_HiScore Then m_HiScore = m_Score
            ' The ending runs to 3500, then returns to the title with time 0, so the title
            ' animation replays from its start.
            If m_GameTime >= 3500 Then
                m_GameTime = 0
                m_Back_No = 0
            End If
        End If

        '敵キャラクター処理
        MoveTeki1_1(0)
        ' Enemy slots are moved in this fixed list: 0–33, then 52, 50, 51, 40, 41, 54 and 130–139.
        ' Other indices are not moved here.
        MoveTeki1_1(1)
        MoveTeki1_1(2)
        MoveTeki1_1(3)
        MoveTeki1_1(4)
        MoveTeki1_1(5)
        MoveTeki1_1(6)
        MoveTeki1_1(7)
        MoveTeki1_1(8)
        MoveTeki1_1(9)
        MoveTeki1_1(10)
        MoveTeki1_1(11)
        MoveTeki1_1(12)
        MoveTeki1_1(13)
        MoveTeki1_1(14)
        MoveTeki1_1(15)
        MoveTeki1_1(16)
        MoveTeki1_1(17)
        MoveTeki1_1(18)
        MoveTeki1_1(19)
        MoveTeki1_1(20)
        MoveTeki1_1(21)
        MoveTeki1_1(22)
        MoveTeki1_1(23)
        MoveTeki1_1(24)
        MoveTeki1_1(25)
        MoveTeki1_1(26)
        MoveTeki1_1(27)
        MoveTeki1_1(28)
        MoveTeki1_1(29)
        MoveTeki1_1(30)
        MoveTeki1_1(31)
        MoveTeki1_1(32)
        MoveTeki1_1(33)
        MoveTeki1_1(52)
        MoveTeki1_1(50)
        MoveTeki1_1(51)
        MoveTeki1_1(40)
        MoveTeki1_1(41)
        MoveTeki1_1(54)
        MoveTeki1_1(130)
        MoveTeki1_1(131)
        MoveTeki1_1(132)
        MoveTeki1_1(133)
        MoveTeki1_1(134)
        MoveTeki1_1(135)
        MoveTeki1_1(136)
        MoveTeki1_1(137)
        MoveTeki1_1(138)
        MoveTeki1_1(139)
        ' Explosion effects update after all enemy moves on this tick.
        MoveTeki1_1_Bakuhatuen1_1_0()
        MoveTeki1_1_54_Bakuhatuen1_1_0()

        '敵弾の発射
        If m_Back_No = 1 Then
            ' Each bullet pattern pairs a Set call with a Move call. Set fires and is gated by
            ' stage, level, a time window and the enemy's Y band. Move runs on every tick of that
            ' stage, even below the level gate, so bullets already fired keep moving.
            If m_Game_Level >= 3 Then
                For k02_1 = 0 To ch_Teki1_1_MAX
                    ' Enemy k fires only while its Y is between 20 and 100 px above the canvas
                    ' bottom. Enemies near the top or the lower edge stay silent.
                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(k02_1) >= 20 And ch_Teki1_1_Py(k02_1) <= B480 - 100) Then SetTeki1_1_V6_Val0_0_0(k02_1)
                Next k02_1
            End If
            MoveTeki1_1_V6_Val0_0_0()
        End If
        If m_Back_No = 1 Then
            If m_Game_Level >= 3 Then
                For k02_2 = 0 To ch_Teki1_1_MAX
                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(k02_2) >= 40 And ch_Teki1_1_Py(k02_2) <= B480 - 100) Then
                        SetTeki1_1_V4_Val0_0_0(k02_2)
                        SetTeki1_1_V4_Val0_0_1(k02_2)
                    End If
                Next k02_2
            End If
            MoveTeki1_1_V4_Val0_0_0()
            MoveTeki1_1_V4_Val0_0_1()
        End If
        If m_Back_No = 1 Or m_Back_No = 2 Or m_Back_No = 3 Then
            If m_Game_Level >= 5 Then
                For k02_3 = 0 To ch_Teki1_1_MAX
                    If m_GameTime >= 200 And m_GameTime <= 3400 And (ch_Teki1_1_Py(k02_3) >= 50 And ch_Teki1_1_Py(k02_3) <= B480 - 100) Then SetTeki1_1_V36_Val0_0_0(k02_3)
                Next k02_3
            End If
            MoveTeki1_1_V36_Val0_0_0()
            ' This second pattern needs a level of exactly 5, while the pattern above needs 5 or
            ' more.
            If m_Game_Level = 5 Then
                For k02_4 = 0 To ch_Teki1_1_MAX
                    If m_GameTime >= 200 And m_GameTime <= 3400 And (ch_Teki1_1_Py(k02_4) >= 80 And ch_Teki1_1_Py(k02_4) <= B480 - 100) Then SetTeki1_1_V36_Val0_0_1(k02_4)
                Next k02_4
            End If
            MoveTeki1_1_V36_Val0_0_1()
        End If
        If m_Back_No = 1 Then
            If m_Game_Level >= 3 Then
                ' Uses only enemy slot 54, with a pattern specific to stage 1. Stages 2 and 3
                ' below use their own slot-54 patterns.
                If m_GameTime >= 200 And m_GameTime <= 5800 And (ch_Teki1_1_Py(54) >= 40 And ch_Teki1_1_Py(54) <= B480 - 100) Then SetTeki1_1_54_St1_V4_Val0_0_0()
            End If
            MoveTeki1_1_54_St1_V4_Val0_0_0()
        End If
        If m_Back_No = 2 Then
            If m_Game_Level >= 4 Then
                For k02_5 = 0 To ch_Teki1_1_MAX
                    ' Stage 2 lets enemies from Y=-20 fire, so an enemy just above the top edge
                    ' can shoot.
                    If m_GameTime >= 200 And m_GameTime <= 4900 And (ch_Teki1_1_Py(k02_5) >= -20 And ch_Teki1_1_Py(k02_5) <= B480 - 100) Then SetTeki1_1_V8_1_Val0_0_0(k02_5)
                Next k02_5
            End If
            MoveTeki1_1_V8_1_Val0_0_0()
        End If
        If m_Back_No = 2 Then
            If m_Game_Level >= 3 Then
                If m_GameTime >= 200 And m_GameTime <= 5800 And (ch_Teki1_1_Py(54) >= 40 And ch_Teki1_1_Py(54) <= B480 - 100) Then SetTeki1_1_54_St2_V4_Val0_0_0()
            End If
            MoveTeki1_1_54_St2_V4_Val0_0_0()
        End If
        If m_Back_No = 3 Then
            If m_Game_Level >= 3 Then
                ' Stage 3 also accepts slot 54 from Y=-20, and two separate patterns fire under
                ' the same gate.
                If m_GameTime >= 200 And m_GameTime <= 5800 And (ch_Teki1_1_Py(54) >= -20 And ch_Teki1_1_Py(54) <= B480 - 100) Then SetTeki1_1_54_St3_V4_Val0_0_0()
            End If
            MoveTeki1_1_54_St3_V4_Val0_0_0()
        End If
        If m_Back_No = 3 Then
            If m_Game_Level >= 3 Then
                If m_GameTime >= 200 And m_GameTime <= 5800 And (ch_Teki1_1_Py(54) >= -20 And ch_Teki1_1_Py(54) <= B480 - 100) Then SetTeki1_1_54_St3_V4_Val1_0_0()
            End If
            MoveTeki1_1_54_St3_V4_Val1_0_0()
        End If
        If m_Back_No = 3 Then
            If m_Game_Level >= 5 Then
                ' Both patterns fire together, and only from level 5, with slot 54's Y at 0 or
                ' more.
                If m_GameTime >= 200 And m_GameTime <= 4900 And (ch_Teki1_1_Py(54) >= 0 And ch_Teki1_1_Py(54) <= B480 - 100) Then
                    SetTeki1_1_54_St3_V100_En_Val0_0_0()
                    SetTeki1_1_54_St3_V100_En_Val0_0_1()
                End If
            End If
            MoveTeki1_1_54_St3_V100_En_Val0_0_0()
            MoveTeki1_1_54_St3_V100_En_Val0_0_1()
        End If
        ' Shared by all three course stages. Both patterns fire for each qualifying enemy on the
        ' same tick.
        If m_Back_No = 1 Or m_Back_No = 2 Or m_Back_No = 3 Then
            If m_Game_Level >= 3 Then
                For k02_6 = 0 To ch_Teki1_1_MAX
                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(k02_6) >= 20 And ch_Teki1_1_Py(k02_6) <= B480 - 100) Then
                        SetTeki1_1_V36_En_Val0_0_0(k02_6)
                        SetTeki1_1_V36_En_Val0_0_1(k02_6)
                    End If
                Next k02_6
            End If
            MoveTeki1_1_V36_En_Val0_0_0()
            MoveTeki1_1_V36_En_Val0_0_1()
        End If

        'アイテム移動
        MoveItem1_1()

    End Sub

End Class
