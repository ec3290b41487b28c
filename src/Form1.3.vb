' Loads the game's artwork and starts the game, resets all game-object state, and moves the
' scrolling background layers and the player's ship each step. On load, the form is sized,
' centered and shown; every sprite is read from the images folder, InitData1_1 resets state, the
' background music loop starts, and Timer1 is enabled last. InitData1_1 parks objects at large
' negative coordinates so they sit outside the visible area, clears their counters, and calls a
' series of other Init routines. MoveBack0_0_0 and MoveJiki1_1 share state through form-level
' fields: they read m_GameTime, m_Back_No and m_Back_Speed_Level and update position, speed and
' animation-counter fields. The visible play area is B270 wide by B480 tall, and both movement
' routines clamp or wrap against those bounds.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs once when the form loads. Showing the form before the long run of image loads makes the
    ''' window appear first, and Timer1 is enabled only after every image, the game state and the
    ''' music are ready.
    ''' </summary>
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Size = New Size(456, 639)
        Me.StartPosition = FormStartPosition.CenterScreen

        Me.Show()
        PicOnScreen1.Left = 0
        PicOnScreen1.Top = 0
        ' The on-screen picture box is sized B270 by B480; MoveBack0_0_0 wraps its layers and
        ' MoveJiki1_1 clamps the ship against these same two values.
        PicOnScreen1.Size = New Size(B270, B480)

        ' Image.FromFile resolves these relative paths against the process's current directory. A
        ' missing or unreadable file throws, which stops the rest of this handler, so Timer1 is
        ' never enabled.
        Me.BackgroundImage = Image.FromFile("images/Kabegami03.png")

        PicTitle01.Image = Image.FromFile("images/" & "Op1.png")

        PicBack2_0_0_Arm1_1.Image = Image.FromFile("images/" & "Bback2t_Arm1_1.png")
        PicBack2_0_0_Arm1_2.Image = Image.FromFile("images/" & "Bback2t_Arm1_2.png")
        PicBack0_0_0.Image = Image.FromFile("images/" & "Bback8s.png")
        PicBack1_0_0.Image = Image.FromFile("images/" & "Bback1s.png")
        PicBack2_0_0.Image = Image.FromFile("images/" & "Bback2s.png")
        PicBack3_0_0.Image = Image.FromFile("images/" & "Bback2t.png")
        PicBack4_0_0.Image = Image.FromFile("images/" & "Bback3s.png")

        PicJiki1_1.Image = Image.FromFile("images/" & "Jiki1.png")
        PicMyshot1yg.Image = Image.FromFile("images/" & "Myshot1yg.png")
        PicFlhst1.Image = Image.FromFile("images/" & "Flhst1.png")
        PicSflh1_0.Image = Image.FromFile("images/" & "Sflh1.png")
        PicSflh1_1.Image = Image.FromFile("images/" & "Sflh2.png")
        PicSflh1_2.Image = Image.FromFile("images/" & "Sflh3.png")
        PicFlwst1.Image = Image.FromFile("images/" & "Flwst1.png")
        PicFlw1_0.Image = Image.FromFile("images/" & "Flw1_1.png")
        PicFlw1_1.Image = Image.FromFile("images/" & "Flw1_2.png")
        PicFlw1_2.Image = Image.FromFile("images/" & "Flw1_3.png")
        PicJbom1_1.Image = Image.FromFile("images/" & "Jbom1.png")
        PicJ_L_1_1.Image = Image.FromFile("images/" & "Val505.png")
        PicLockMk1_1.Image = Image.FromFile("images/" & "Rock1.png")
        PicLockPanel1_2.Image = Image.FromFile("images/" & "Rpanel2r.png")

        PicJiki1_Blade_C_0_1.Image = Image.FromFile("images/" & "Jiki1_Blade_C_01.png")

        PicMyshot1ygb.Image = Image.FromFile("images/" & "Myshot1ygb.png")
        PicMyshot1ygy.Image = Image.FromFile("images/" & "Myshot1ygy.png")
        PicMyshot1ygr_s.Image = Image.FromFile("images/" & "Myshot1ygr_s.png")

        PicTeki1_0_1.Image = Image.FromFile("images/" & "Szak1.png")
        PicTeki1_0_2.Image = Image.FromFile("images/" & "Szak2.png")
        PicTeki1_0_3.Image = Image.FromFile("images/" & "Szak3.png")
        PicTeki1_0_4.Image = Image.FromFile("images/" & "Szak4.png")
        PicTeki1_0_5.Image = Image.FromFile("images/" & "Szak5.png")
        PicTeki1_0_6.Image = Image.FromFile("images/" & "Szak6.png")
        PicTeki1_0_7.Image = Image.FromFile("images/" & "Szak7.png")
        PicTeki1_0_8.Image = Image.FromFile("images/" & "Szak8.png")
        PicTeki1_0_9.Image = Image.FromFile("images/" & "Szak9.png")
        PicTeki1_0_51.Image = Image.FromFile("images/" & "Szak50.png")
        PicTeki1_0_52.Image = Image.FromFile("images/" & "Szak51.png")
        PicTeki1_0_53.Image = Image.FromFile("images/" & "Szak52.png")
        PicTeki1_0_54.Image = Image.FromFile("images/" & "Szak53.png")

        PicTekiB1_0_1_Tj1_1.Image = Image.FromFile("images/" & "Boss11_Toujyou1_1.png")
        PicTekiB1_0_1_Tj1_1_Bkf1_1.Image = Image.FromFile("images/" & "Boss11_Toujyou_Bkf1_1.png")
        PicTekiB1_0_1_Tj1_1_Bkf1_2.Image = Image.FromFile("images/" & "Boss11_Toujyou_Bkf1_2.png")

        PicTekiB2_0_1_Tj1_1.Image = Image.FromFile("images/" & "Boss21_Toujyou1_1.png")
        PicTekiB2_0_1_Tj1_1_Bkf1_1.Image = Image.FromFile("images/" & "Boss21_Toujyou_Bkf1_1.png")
        PicTekiB2_0_1_Tj1_1_Bkf1_2.Image = Image.FromFile("images/" & "Boss21_Toujyou_Bkf1_2.png")
        PicTekiB2_0_1_Tj1_1_Bkf1_3.Image = Image.FromFile("images/" & "Boss21_Toujyou_Bkf1_3.png")

        PicTekiB3_0_1_Tj1_1.Image = Image.FromFile("images/" & "Boss31_Toujyou1_1.png")
        PicTekiB3_0_1_Tj1_1_Bkf1_1.Image = Image.FromFile("images/" & "Boss31_Toujyou_Bkf1_1.png")
        PicTekiB3_0_1_Tj1_1_Bkf1_2.Image = Image.FromFile("images/" & "Boss31_Toujyou_Bkf1_2.png")
        PicTekiB3_0_1_Tj1_1_Bkf1_3.Image = Image.FromFile("images/" & "Boss31_Toujyou_Bkf1_3.png")
        PicTekiB3_0_1_Tj1_1_Bkf1_4.Image = Image.FromFile("images/" & "Boss31_Toujyou_Bkf1_4.png")

        PicSzak_Hou_1_1.Image = Image.FromFile("images/" & "Szak_Hou_1_1.png")
        PicSzak_Hou_1_2.Image = Image.FromFile("images/" & "Szak_Hou_1_2.png")
        PicSzak_Hou_1_2_Val1_1.Image = Image.FromFile("images/" & "Szak_Hou_1_2_Val1_1.png")

        PicTekiB1_0_1.Image = Image.FromFile("images/" & "Boss11.png")
        PicTekiB2_0_1.Image = Image.FromFile("images/" & "Boss21.png")
        PicTekiB3_0_1.Image = Image.FromFile("images/" & "Boss31.png")


        PicVal1.Image = Image.FromFile("images/" & "Val1.png")
        PicVal5.Image = Image.FromFile("images/" & "Val5.png")
        PicVal9.Image = Image.FromFile("images/" & "Val9.png")
        PicVal501.Image = Image.FromFile("images/" & "Val501.png")
        PicVal503.Image = Image.FromFile("images/" & "Val503.png")
        PicVal504.Image = Image.FromFile("images/" & "Val504.png")

        PicBbom3.Image = Image.FromFile("images/" & "Bbom3.png")

        PicZbak5b.Image = Image.FromFile("images/" & "Zbak5b.png")
        PicZbak6b.Image = Image.FromFile("images/" & "Zbak6b.png")
        PicZbak5bb.Image = Image.FromFile("images/" & "Zbak5bb.png")

        PicItem1_1.Image = Image.FromFile("images/" & "Spower1_1.png")

        PicGameStart1_1.Image = Image.FromFile("images/" & "Text_GameStart_1_1.png")
        PicWarning1_1.Image = Image.FromFile("images/" & "Text_Warning_1_1.png")
        PicGameClear1_1.Image = Image.FromFile("images/" & "Text_GameClear_1_1.png")
        PicNextStage1_1.Image = Image.FromFile("images/" & "Text_NextStage_1_1.png")
        PicNextStage1_2.Image = Image.FromFile("images/" & "Text_NextStage_1_2.png")
        PicGameOver1_1.Image = Image.FromFile("images/" & "Text_GameOver_1_1.png")
        PicThankYou1_1.Image = Image.FromFile("images/" & "Text_ThankYou_1_1.png")
        PicGameOverCg01.Image = Image.FromFile("images/" & "GameOverCg01.png")
        PicText_GO_1_1.Image = Image.FromFile("images/" & "Text_GO_1_1.png")
        ' The three GO text boxes load the same file; each FromFile call creates its own Image
        ' object.
        PicText_GO_2_1.Image = Image.FromFile("images/" & "Text_GO_1_1.png")
        PicText_GO_3_1.Image = Image.FromFile("images/" & "Text_GO_1_1.png")
        PicKiroku0_1.Image = Image.FromFile("images/" & "Kiroku0_1.png")
        PicRanking0_1.Image = Image.FromFile("images/" & "Ranking0_1.png")
        PicStaffRollBana01.Image = Image.FromFile("images/" & "StaffRollBana01.png")

        PicText_FBM_0_0.Image = Image.FromFile("images/" & "Text_FBM_0_0.png")
        PicText_FBM_0_1.Image = Image.FromFile("images/" & "Text_FBM_0_1.png")
        PicRbkCg1.Image = Image.FromFile("images/" & "RbkCg1.png")
        PicRbkCg2.Image = Image.FromFile("images/" & "RbkCg2.png")

        ' State is reset after the images load and before the context menu, music and timer are
        ' set up.
        InitData1_1()

        PicOnScreen1.ContextMenuStrip = ContextMenuStrip1

        ' Any sound that is already playing is stopped first. BackgroundLoop then repeats the file
        ' without blocking until Audio.Stop is called again.
        My.Computer.Audio.Stop()
        My.Computer.Audio.Play("sound/" & "RBK1.wav", AudioPlayMode.BackgroundLoop)

        Timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' Puts every game object back into its starting state. Inactive objects get Active = 0 and
    ''' coordinates such as -5550 or -2550, far outside the 0..B270 by 0..B480 area. Some groups,
    ''' such as the explosion circles, lock-on marks, lasers, bullets and items, are reset by their
    ''' own Init routines rather than inline here.
    ''' </summary>
    Sub InitData1_1()
        '背景データ初期化
        ch_Back0_0_0_Py = 0
        ch_Back1_0_0_Py = 0
        ch_Back2_0_0_Py = 0

        '自機データ初期化
        InitAutoPlay_Jiki1_1()
        ' The ship starts far off-screen. MoveJiki1_1 later places it at its entry position when
        ' m_GameTime reaches the stage's entry window.
        ch_Jiki1_1_Px = -5550
        ch_Jiki1_1_Py = -6550
        ch_Jiki1_1_Dx = 0
        ch_Jiki1_1_Dy = 0
        ch_Jiki1_1_Sx1_1 = 0
        ch_Jiki1_1_Sx1_2 = 0
        ch_Jiki1_1_Sy1_1 = 0
        ch_Jiki1_1_Sy1_2 = 0

        ch_Jiki1_1_Acnt = 0
        ch_Jiki1_1_Acn = 0
        ch_Jiki1_1_BkfCt1_1 = 0
        ch_Jiki1_1_BkfCnt1_1 = 0

        ch_Jiki1_1_BonBon = 0
        ch_Jiki1_1_BonBon_Cnt = 0

        ' MoveJiki1_1 returns at once unless this is exactly 1, so the ship only moves while it is
        ' active.
        ch_Jiki1_1_Active = 1


        ' 自機1-1 爆発円データ初期化
        InitJiki1_1_Bakuhatuen1_1_0()

        ' The loops are inclusive of MAX, so each shot array needs MAX + 1 slots. Stb is
        ' two-dimensional, holding one flag per shot and enemy pair, and its inner loop must
        ' therefore cover every enemy index up to ch_Teki1_1_MAX.
        For i = 0 To ch_Jiki1_1_Shot1_1_MAX
            ch_Jiki1_1_Shot1_1_Px(i) = -5550
            ch_Jiki1_1_Shot1_1_Py(i) = -5550
            ch_Jiki1_1_Shot1_1_Dx(i) = 0
            ch_Jiki1_1_Shot1_1_Dy(i) = 0
            ch_Jiki1_1_Shot1_1_Drt(i) = 0
            ch_Jiki1_1_Shot1_1_Dr(i) = 0
            ch_Jiki1_1_Shot1_1_Active(i) = 0
            ch_Jiki1_1_Shot1_1_Acnt(i) = 0
            ch_Jiki1_1_Shot1_1_Stf(i) = 0
            For j = 0 To ch_Teki1_1_MAX
                ch_Jiki1_1_Shot1_1_Stb(i, j) = 0
            Next
        Next
        ch_Jiki1_1_Shot1_1_Py_Ft = 0
        ch_Jiki1_1_Shot1_1_Py_St = 0
        ' The per-enemy hit table for shot group 1_1 is reset after the per-shot arrays are
        ' cleared.
        InitJiki1_1_Stb1_1_Shot1_1()


        ' Shot group 1_7 gets the same reset as group 1_1, against the same enemy count.
        For i = 0 To ch_Jiki1_1_Shot1_7_MAX
            ch_Jiki1_1_Shot1_7_Px(i) = -5550
            ch_Jiki1_1_Shot1_7_Py(i) = -5550
            ch_Jiki1_1_Shot1_7_Dx(i) = 0
            ch_Jiki1_1_Shot1_7_Dy(i) = 0
            ch_Jiki1_1_Shot1_7_Drt(i) = 0
            ch_Jiki1_1_Shot1_7_Dr(i) = 0
            ch_Jiki1_1_Shot1_7_Active(i) = 0
            ch_Jiki1_1_Shot1_7_Acnt(i) = 0
            ch_Jiki1_1_Shot1_7_Stf(i) = 0
            For j = 0 To ch_Teki1_1_MAX
                ch_Jiki1_1_Shot1_7_Stb(i, j) = 0
            Next
        Next
        ch_Jiki1_1_Shot1_7_Py_Ft = 0
        ch_Jiki1_1_Shot1_7_Py_St = 0
        InitJiki1_1_Stb1_1_Shot1_7()

        ' 自機1-1 ロックオンマークデータ初期化
        InitJiki1_1_Lock1_1()

        ' 自機1-1 ロックオンレーザーデータ初期化
        InitJiki1_1_LockLaser1_1()

        ' 自機1 連射(STB)データ初期化
        InitJiki1_1_Stb1_1_RayShot1_1()

        ' 敵1 頂上の敵データ初期化
        InitTeki1_1_Toujyou1_1()

        '敵データ初期化
        For i = 0 To ch_Teki1_1_MAX
            ' Every enemy slot starts centered horizontally for a 30-pixel-wide sprite, (B270 −
            ' 30) / 2, but vertically far above the screen at -2550, with Active = 0.
            ch_Teki1_1_Px(i) = (B270 - 30) / 2
            ch_Teki1_1_Py(i) = -2550
            ch_Teki1_1_Dx(i) = 0
            ch_Teki1_1_Dy(i) = 0

            ch_Teki1_1_BonBon(i) = 0
            ch_Teki1_1_BonBon_Cnt(i) = 0

            ch_Teki1_1_Active(i) = 0

            ch_Teki1_1_Mrt1_1(i) = 0
            ch_Teki1_1_Mr1_1(i) = 0
            ' 敵1 移動角度 Drt1_1 移動範囲 Dr1_1
            ch_Teki1_1_Drt1_1(i) = 0
            ch_Teki1_1_Dr1_1(i) = 0.0
            ' 敵1 移動角度 Drt1_1 移動範囲 Dr1_1
            ch_Teki1_1_Drt1_1(i) = 0
            ch_Teki1_1_Dr1_1(i) = 0.0

            ch_Teki1_1_Rt1_1(i) = 0
            ch_Teki1_1_Rot1_1(i) = 0
            ch_Teki1_1_Rt1_2(i) = 0
            ch_Teki1_1_Rot1_2(i) = 0
            ch_Teki1_1_Rt1_3(i) = 0
            ch_Teki1_1_Rot1_3(i) = 0
            ch_Teki1_1_Rt1_4(i) = 0
            ch_Teki1_1_Rt1_5(i) = 0
            ch_Teki1_1_Rt1_6(i) = 0
            ch_Teki1_1_Rt1_7(i) = 0
            ch_Teki1_1_Rt1_8(i) = 0

            ' The rotation counters Rt1_1 to Rt1_8 and the shake values Sx and Sy all start at
            ' zero, so an enemy begins unrotated and unshaken.
            ch_Teki1_1_Sxyt1_1(i) = 0

            ch_Teki1_1_Sx1_1(i) = 0
            ch_Teki1_1_Sx1_2(i) = 0
            ch_Teki1_1_Sy1_1(i) = 0
            ch_Teki1_1_Sy1_2(i) = 0
            ch_Teki1_1_BkfCt1_1(i) = 0
            ch_Teki1_1_BkfCnt1_1(i) = 0

        Next

        ' 敵1 爆発円データ初期化
        InitTeki1_1_Bakuhatuen1_1_0()


        ' 敵1 爆発円データ初期化
        InitTeki1_1_54_Bakuhatuen1_1_0()


        ' 敵1 弾データ初期化
        InitTeki1_1_V4_Val0_0_0()
        InitTeki1_1_V4_Val0_0_1()
        InitTeki1_1_V6_Val0_0_0()
        InitTeki1_1_V8_1_Val0_0_0()
        InitTeki1_1_V36_Val0_0_0()
        InitTeki1_1_V36_Val0_0_1()
        InitTeki1_1_V36_En_Val0_0_0()
        InitTeki1_1_V36_En_Val0_0_1()


        ' 敵1 弾データ初期化
        InitTeki1_1_54_St1_V4_Val0_0_0()
        InitTeki1_1_54_St2_V4_Val0_0_0()
        InitTeki1_1_54_St3_V4_Val0_0_0()
        InitTeki1_1_54_St3_V4_Val1_0_0()
        InitTeki1_1_54_St3_V100_En_Val0_0_0()
        InitTeki1_1_54_St3_V100_En_Val0_0_1()

        ' アイテム1_1 アイテム1_1データ初期化
        InitItem1_1()


        ' The game-over counter restarts from zero, and the staff roll and game-over graphics
        ' below are parked off-screen with no velocity.
        ch_GameOver_Scnt = 0

        'スタッフロールデータ 初期化
        ch_StaffRoll1_1_Px = -2550
        ch_StaffRoll1_1_Py = -3550
        ch_StaffRoll1_1_Dx = 0
        ch_StaffRoll1_1_Dy = 0
        'ゲームオーバーデータ 初期化
        ch_GameOver1_1_Px = -2550
        ch_GameOver1_1_Py = -3550
        ch_GameOver1_1_Dx = 0
        ch_GameOver1_1_Dy = 0
        ch_GameOver1_1_Acnt = 0
        ch_GameOver1_1_Acn = 0

    End Sub

    '背景0-0 移動
    Sub MoveBack0_0_0()
        ' For m_GameTime of 200 or less nothing moves, and the layers keep the Py values set by
        ' InitData1_1.
        If m_GameTime <= 200 Then
            Return
        End If
        If m_GameTime >= 2501 And m_GameTime <= 4100 Then
            ch_Back0_0_0_Dx = 0
            ' Worked example: at m_GameTime 3001 with speed level 0, layer 0 moves 2 + 0 + 0.02 ×
            ' 500 = 12 per tick. The rise stops being applied after 4100, when Dy drops back to 2
            ' + level.
            ch_Back0_0_0_Dy = 2 + m_Back_Speed_Level + 0.02 * (m_GameTime - 2501)
            ' Px becomes 0 for any m_Back_No of 1 or more. The values listed in the next condition
            ' (20 to 70) are all in that range too, so X is pinned at 0 for every stage from 1 up.
            If (m_Back_No >= 1) Or (m_Back_No = 40) Then
                ch_Back0_0_0_Px = 0
            End If
            If (m_Back_No = 20) Or (m_Back_No = 30) Or (m_Back_No = 50) Or (m_Back_No = 60) Or (m_Back_No = 70) Then
                ch_Back0_0_0_Px = 0
            End If
            ch_Back0_0_0_Py += ch_Back0_0_0_Dy
            ' Py is reset to 0 instead of B480 being subtracted, so a layer moving 12 per tick
            ' from Py 475 jumps to 0, not to 7.
            If ch_Back0_0_0_Py >= B480 Then
                ch_Back0_0_0_Py = 0
            End If
        Else
            ch_Back0_0_0_Dx = 0
            ch_Back0_0_0_Dy = 2 + m_Back_Speed_Level
            If (m_Back_No >= 1) Or (m_Back_No = 40) Then
                ch_Back0_0_0_Px = 0
            End If
            If (m_Back_No = 20) Or (m_Back_No = 30) Or (m_Back_No = 50) Or (m_Back_No = 60) Or (m_Back_No = 70) Then
                ch_Back0_0_0_Px = 0
            End If
            ch_Back0_0_0_Py += ch_Back0_0_0_Dy
            If ch_Back0_0_0_Py >= B480 Then
                ch_Back0_0_0_Py = 0
            End If
        End If
        '背景1-0
        If m_GameTime >= 2501 And m_GameTime <= 4100 Then
            ch_Back1_0_0_Dx = 0
            ' Layer 1 runs on the same ramp as layer 0 with a base 2 higher, so the gap between
            ' the two layers stays at 2 per tick throughout the speed-up.
            ch_Back1_0_0_Dy = 4 + m_Back_Speed_Level + 0.02 * (m_GameTime - 2501)
            If (m_Back_No >= 1) Or (m_Back_No = 40) Then
                ch_Back1_0_0_Px = 0
            End If
            If (m_Back_No = 20) Or (m_Back_No = 30) Or (m_Back_No = 50) Or (m_Back_No = 60) Or (m_Back_No = 70) Then
                ch_Back1_0_0_Px = 0
            End If
            ch_Back1_0_0_Py += ch_Back1_0_0_Dy
            If ch_Back1_0_0_Py >= B480 Then
                ch_Back1_0_0_Py = 0
            End If
        Else
            ch_Back1_0_0_Dx = 0
            ch_Back1_0_0_Dy = 4 + m_Back_Speed_Level
            If (m_Back_No >= 1) Or (m_Back_No = 40) Then
                ch_Back1_0_0_Px = 0
            End If
            If (m_Back_No = 20) Or (m_Back_No = 30) Or (m_Back_No = 50) Or (m_Back_No = 60) Or (m_Back_No = 70) Then
                ch_Back1_0_0_Px = 0
            End If
            ch_Back1_0_0_Py += ch_Back1_0_0_Dy
            If ch_Back1_0_0_Py >= B480 Then
                ch_Back1_0_0_Py = 0
            End If
        End If
        '背景2-0
        If m_GameTime >= 2501 And m_GameTime <= 4100 Then
            ch_Back2_0_0_Dx = 0
            ' Layer 2 has base 6 and the same ramp, so it always moves 4 per tick faster than
            ' layer 0.
            ch_Back2_0_0_Dy = 6 + m_Back_Speed_Level + 0.02 * (m_GameTime - 2501)
            If (m_Back_No >= 1) Or (m_Back_No = 40) Then
                ch_Back2_0_0_Px = 0
            End If
            If (m_Back_No = 20) Or (m_Back_No = 30) Or (m_Back_No = 50) Or (m_Back_No = 60) Or (m_Back_No = 70) Then
                ch_Back2_0_0_Px = 0
            End If
            ch_Back2_0_0_Py += ch_Back2_0_0_Dy
            If ch_Back2_0_0_Py >= B480 Then
                ch_Back2_0_0_Py = 0
            End If
        Else
            ch_Back2_0_0_Dx = 0
            ch_Back2_0_0_Dy = 6 + m_Back_Speed_Level
            If (m_Back_No >= 1) Or (m_Back_No = 40) Then
                ch_Back2_0_0_Px = 0
            End If
            If (m_Back_No = 20) Or (m_Back_No = 30) Or (m_Back_No = 50) Or (m_Back_No = 60) Or (m_Back_No = 70) Then
                ch_Back2_0_0_Px = 0
            End If
            ch_Back2_0_0_Py += ch_Back2_0_0_Dy
            If ch_Back2_0_0_Py >= B480 Then
                ch_Back2_0_0_Py = 0
            End If
        End If


    End Sub


    ' 自機1 移動させる
    Sub MoveJiki1_1()
        If ch_Jiki1_1_Active <> 1 Then
            Return
        End If

        If m_Back_No = 1 Then
            If m_GameTime >= 0 And m_GameTime <= 550 Then
                ch_Jiki1_1_Px = (B270 - 50) / 2
                ' B480 − 300 + 80 + 114 + 3 is the stage-1 start height. The same expression is
                ' used as the lower limit for ticks 0–550 further down.
                ch_Jiki1_1_Py = B480 - 300 + 80 + 114 * 1 + 3
            End If
        End If
        If m_Back_No >= 2 Then
            If m_GameTime >= 201 And m_GameTime <= 220 Then
                ch_Jiki1_1_Px = (B270 - 50) / 2
                ' Worked example of the entry: the ship starts at B480 + 280, then rises 5 per
                ' tick for the 70 ticks from 221 to 290, a total of 350, and ends at B480 − 70.
                ' That is just above the B480 − 60 floor that applies from tick 291, so the floor
                ' does not move it.
                ch_Jiki1_1_Py = B480 + 280
            End If
            If m_GameTime >= 221 And m_GameTime <= 290 Then
                ch_Jiki1_1_Dx = 0
                If (m_Back_No = 1) Or (m_Back_No = 3) Or (m_Back_No = 5) Or (m_Back_No = 7) Then
                    ch_Jiki1_1_Dy = 0 - 5
                End If
                If (m_Back_No = 2) Or (m_Back_No = 4) Or (m_Back_No = 6) Or (m_Back_No = 8) Then
                    ch_Jiki1_1_Dy = 0 - 5
                End If
                ch_Jiki1_1_Px += ch_Jiki1_1_Dx
                ch_Jiki1_1_Py += ch_Jiki1_1_Dy
            End If
            ' Dy is zeroed at the end of tick 290 so that the general movement from tick 291 does
            ' not keep the ship rising.
            If m_GameTime = 290 Then
                ch_Jiki1_1_Dy = 0
            End If
        End If

        ' During ticks 3901–4000 the ship climbs 15 per tick. The 260 ceiling is enforced only up
        ' to tick 3900, so in this window the ship can rise past it.
        If m_GameTime >= 3901 And m_GameTime <= 4000 Then
            ch_Jiki1_1_Dy = 0 - 15
        End If

        If m_Back_No = 1 Then
            If m_GameTime >= 601 Then
                ch_Jiki1_1_Px += ch_Jiki1_1_Dx
                ch_Jiki1_1_Py += ch_Jiki1_1_Dy
            End If
        End If
        If m_Back_No >= 2 Then
            If m_GameTime >= 291 Then
                ch_Jiki1_1_Px += ch_Jiki1_1_Dx
                ch_Jiki1_1_Py += ch_Jiki1_1_Dy
            End If
        End If

        ' The shake counters Sx and Sy count down by 1 per tick and stop at 0. In this stage-1
        ' branch the ship is then kept between 0 and B270 − 50 horizontally (a 50-wide ship) and
        ' between 260 and B480 − 60 vertically. The block only runs from tick 551, so its 0–550
        ' clause never takes effect here.
        If m_Back_No = 1 And m_GameTime >= 551 Then
            ch_Jiki1_1_Sx1_1 -= 1
            If ch_Jiki1_1_Sx1_1 <= 0 Then
                ch_Jiki1_1_Sx1_1 = 0
            End If
            ch_Jiki1_1_Sy1_1 -= 1
            If ch_Jiki1_1_Sy1_1 <= 0 Then
                ch_Jiki1_1_Sy1_1 = 0
            End If
            ch_Jiki1_1_Sx1_2 -= 1
            If ch_Jiki1_1_Sx1_2 <= 0 Then
                ch_Jiki1_1_Sx1_2 = 0
            End If
            ch_Jiki1_1_Sy1_2 -= 1
            If ch_Jiki1_1_Sy1_2 <= 0 Then
                ch_Jiki1_1_Sy1_2 = 0
            End If

            If m_GameTime >= 551 Then
                If ch_Jiki1_1_Px <= 0 Then
                    ch_Jiki1_1_Px = 0
                End If
                If ch_Jiki1_1_Px >= B270 - 50 Then
                    ch_Jiki1_1_Px = B270 - 50
                End If
                If m_GameTime >= 551 And m_GameTime <= 3900 Then
                    If ch_Jiki1_1_Py <= 260 Then
                        ch_Jiki1_1_Py = 260
                    End If
                End If
                If m_GameTime >= 0 And m_GameTime <= 550 Then
                    If ch_Jiki1_1_Py >= B480 - 300 + 80 + 114 * 1 + 3 Then
                        ch_Jiki1_1_Py = B480 - 300 + 80 + 114 * 1 + 3
                    End If
                End If
                If m_GameTime >= 551 Then
                    If ch_Jiki1_1_Py >= B480 - 60 Then
                        ch_Jiki1_1_Py = B480 - 60
                    End If
                End If
            End If
            ' BkfCt runs through a 20-tick cycle. While it is 1–10, BkfCnt rises by 1 per tick;
            ' while it is 11–20, BkfCnt falls by 1 per tick. BkfCt then returns to 0, so BkfCnt
            ' swings up by 10 and back to its start every 20 ticks.
            If ch_Jiki1_1_BkfCt1_1 >= 0 And ch_Jiki1_1_BkfCt1_1 <= 20 Then
                ch_Jiki1_1_BkfCt1_1 += 1
            End If
            If ch_Jiki1_1_BkfCt1_1 >= 1 And ch_Jiki1_1_BkfCt1_1 <= 10 Then
                ch_Jiki1_1_BkfCnt1_1 += 1
            End If
            If ch_Jiki1_1_BkfCt1_1 >= 11 And ch_Jiki1_1_BkfCt1_1 <= 20 Then
                ch_Jiki1_1_BkfCnt1_1 -= 1
            End If
            If ch_Jiki1_1_BkfCt1_1 >= 20 Then
                ch_Jiki1_1_BkfCt1_1 = 0
            End If
        End If

        ' Later stages use the same countdowns, clamps and cycle as stage 1, keyed to ticks 221
        ' and 291. Until tick 290 the floor is B480 + 320, below the entry point at B480 + 280, so
        ' the ship can rise from below the screen without being pulled up to the normal B480 − 60
        ' floor.
        If m_Back_No >= 2 Then
            ch_Jiki1_1_Sx1_1 -= 1
            If ch_Jiki1_1_Sx1_1 <= 0 Then
                ch_Jiki1_1_Sx1_1 = 0
            End If
            ch_Jiki1_1_Sy1_1 -= 1
            If ch_Jiki1_1_Sy1_1 <= 0 Then
                ch_Jiki1_1_Sy1_1 = 0
            End If
            ch_Jiki1_1_Sx1_2 -= 1
            If ch_Jiki1_1_Sx1_2 <= 0 Then
                ch_Jiki1_1_Sx1_2 = 0
            End If
            ch_Jiki1_1_Sy1_2 -= 1
            If ch_Jiki1_1_Sy1_2 <= 0 Then
                ch_Jiki1_1_Sy1_2 = 0
            End If
            If m_GameTime >= 221 Then
                If ch_Jiki1_1_Px <= 0 Then
                    ch_Jiki1_1_Px = 0
                End If
                If ch_Jiki1_1_Px >= B270 - 50 Then
                    ch_Jiki1_1_Px = B270 - 50
                End If
                If m_GameTime >= 221 And m_GameTime <= 3900 Then
                    If ch_Jiki1_1_Py <= 260 Then
                        ch_Jiki1_1_Py = 260
                    End If
                End If
                If m_GameTime >= 0 And m_GameTime <= 290 Then
                    If ch_Jiki1_1_Py >= B480 + 320 Then
                        ch_Jiki1_1_Py = B480 + 320
                    End If
                End If
                If m_GameTime >= 291 Then
                    If ch_Jiki1_1_Py >= B480 - 60 Then
                        ch_Jiki1_1_Py = B480 - 60
                    End If
                End If
            End If

            If ch_Jiki1_1_BkfCt1_1 >= 0 And ch_Jiki1_1_BkfCt1_1 <= 20 Then
                ch_Jiki1_1_BkfCt1_1 += 1
            End If
            If ch_Jiki1_1_BkfCt1_1 >= 1 And ch_Jiki1_1_BkfCt1_1 <= 10 Then
                ch_Jiki1_1_BkfCnt1_1 += 1
            End If
            If ch_Jiki1_1_BkfCt1_1 >= 11 And ch_Jiki1_1_BkfCt1_1 <= 20 Then
                ch_Jiki1_1_BkfCnt1_1 -= 1
            End If
            If ch_Jiki1_1_BkfCt1_1 >= 20 Then
                ch_Jiki1_1_BkfCt1_1 = 0
            End If
        End If

    End Sub


    ' 自機1-1 爆発円データ初期化
    Sub InitJiki1_1_Bakuhatuen1_1_0()
        For i = 0 To 64
            ch_Jiki1_1_Bakuhatuen1_1_0_x(i) = -2550
            ch_Jiki1_1_Bakuhatuen1_1_0_y(i) = -3550
            ch_Jiki1_1_Bakuhatuen1_1_0_dx(i) = 0
            ch_Jiki1_1_Bakuhatuen1_1_0_dy(i) = 0
            ch_Jiki1_1_Bakuhatuen1_1_0_active(i) = 0
        Next
        ch_Jiki1_1_Bakuhatuen1_1_0_cnt = 0
    End Sub


End Class
