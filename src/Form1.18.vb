' Draws the player's weapon effects onto the work bitmap that the caller passes in: rotated
' Shot1_7 sprites with their hit bursts, standby shot and ray particles, lock-laser rays, lock-on
' cursors, the lock panel and the spinning blade circle. Each Draw_ method reads the shared Form1
' arrays and mode fields, such as m_Jiki_No, m_Back_No, m_GameTime and the On flags. Each one
' opens its own Graphics on the bitmap and disposes it before it moves on. Only the Shot1_7 method
' writes state back, so it changes what later frames see. All methods paint the same bitmap, so
' the caller's call order sets which effect lies on top. System.Math supplies the PI used to turn
' radians into degrees.
Imports System.Math


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    '画像オブジェクトの追加方法（VBNET_001_Add_Picture　を参照).

    '―――――――――――――――――――――――――――――――――――――
    '　変数のデフォルト設定
    '―――――――――――――――――――――――――――――――――――――

    '背景NO
    '自機NO
    'ロック開始フラグ
    'レーザー開始フラグ
    'ゲーム時間

    'テキスト爆弾の爆炎を生成するフラグ

    'ブレイクサークル


    '―――――――――――――――――――――――――――――――――――――
    '　変数宣言 (1_1_1)
    '―――――――――――――――――――――――――――――――――――――

    'キャラクター.自機1_1_Px, Py

    'ボンバー残数

    '　キャラクター.自機1_1_Shot1_1_Px,Py,active

    '  キャラクター.自機1_1_Shot1_7_Px,Py,Dr,active
    '　　効果発揮フラグ

    'キャラクター.自機1_1_スペシャル.レイショット2_全方位.レイ1_x, レイ1_y, active(N, b_N)
    'レイ1向きDr, レイ1向きDr2(N, b_N)

    'キャラクター.自機1_1_スタンバイ1_1_レイショット1_1_Px, Py, active

    'キャラクター.自機1_1_ロック1_1_x, y, cn, active(n)

    'キャラクター.敵1_1_Px, Py, BonBon, BonBon_Cnt, active

    'ピクチャーオブジェクト

    '―――――――――――――――――――――――――――――――――――――
    '　描画処理 (1_1_1)
    '―――――――――――――――――――――――――――――――――――――


    Sub Draw_Jiki1_1_1_Shot1_7_1(ByVal CanvasWork As Bitmap)
        '描画処理
        'キャラクター.自機1_1_Shot1_7_Px,Py,Dr,active

        '回転させて描画する


        For i = 0 To ch_Jiki1_1_Shot1_7_MAX
            ' Only shots flagged active are drawn and hit-checked. Inactive slots cost nothing
            ' beyond the flag test.
            If (ch_Jiki1_1_Shot1_7_Active(i) = 1) Then

                ' Player numbers other than 1, 2 and 3 skip the shot entirely, including the hit
                ' handling below.
                If (m_Jiki_No = 1 Or m_Jiki_No = 2 Or m_Jiki_No = 3) Then

                    ' RotateAt takes degrees while Dr holds radians, hence the *180/PI; the extra
                    ' 90 turns the sprite art to face along Dr. The pivot Px-25+40 is the centre
                    ' of the 80x80 sprite drawn at Px-25. Example: Dr = PI/2 gives 90+90 = 180
                    ' degrees about (Px+15, Py+15).
                    Dim matrix_Ch As New System.Drawing.Drawing2D.Matrix()
                    matrix_Ch.RotateAt(90 + ch_Jiki1_1_Shot1_7_Dr(i) * 180 / PI _
                                       , New System.Drawing.Point(ch_Jiki1_1_Shot1_7_Px(i) - 25 + 40, ch_Jiki1_1_Shot1_7_Py(i) - 25 + 40))


                    Dim g_Ch As Graphics
                    g_Ch = Graphics.FromImage(CanvasWork)
                    ' The transform stays on g_Ch for every later DrawImage in this pass, so the
                    ' four burst sprites below are also rotated about the shot's centre.
                    g_Ch.Transform = matrix_Ch

                    ' Only shot type 1 draws its sprite and resolves hits. For other types the
                    ' Graphics is created and disposed with nothing drawn.
                    If (ch_Jiki1_1_Shot1_7_No = 1) Then
                        g_Ch.DrawImage(PicJbom1_1.Image _
                                        , ch_Jiki1_1_Shot1_7_Px(i) - 25, ch_Jiki1_1_Shot1_7_Py(i) - 25 _
                                        , 80, 80)

                        '効果発揮.フラグ=0にする.
                        If (ch_Jiki1_1_Shot1_7_Stf(i) = 1) Then
                            ' Stf is cleared every time the shot is drawn, so a 1 set elsewhere
                            ' lasts until the next drawn frame.
                            ch_Jiki1_1_Shot1_7_Stf(i) = 0
                        End If

                        '当った場合の爆発
                        For j = 0 To ch_Teki1_1_MAX
                            ' Stb(i, j) is a per-pair flag for shot i against enemy j. Only pairs
                            ' already flagged are tested for overlap here.
                            If (ch_Jiki1_1_Shot1_7_Stb(i, j) = 1) Then
                                ' The hit box needs the enemy below y = -120 and not yet exploding
                                ' (BonBon 0). The shot must lie within 30 of the enemy
                                ' horizontally and from 30 above to 60 below it. Example: enemy
                                ' (100, 200) and shot (120, 250) give 150>=100, 120<=130, 280>=200
                                ' and 250<=260, so it counts as a hit.
                                If (ch_Teki1_1_Py(j) >= -120 And ch_Teki1_1_BonBon(j) = 0 _
                                    And ch_Jiki1_1_Shot1_7_Px(i) + 30 >= ch_Teki1_1_Px(j) _
                                    And ch_Jiki1_1_Shot1_7_Px(i) <= ch_Teki1_1_Px(j) + 30 _
                                    And ch_Jiki1_1_Shot1_7_Py(i) + 30 >= ch_Teki1_1_Py(j) _
                                    And ch_Jiki1_1_Shot1_7_Py(i) <= ch_Teki1_1_Py(j) + 60) Then

                                    '爆発グラフィック外1
                                    g_Ch.DrawImage(PicMyshot1yg.Image _
                                        , ch_Jiki1_1_Shot1_7_Px(i) - 24, ch_Teki1_1_Py(j) + 30 _
                                        , 30, 38)
                                    '爆発グラフィック外2
                                    g_Ch.DrawImage(PicMyshot1yg.Image _
                                        , ch_Jiki1_1_Shot1_7_Px(i) + 24, ch_Teki1_1_Py(j) + 30 _
                                        , 30, 38)
                                    '爆発グラフィック内3
                                    g_Ch.DrawImage(PicMyshot1yg.Image _
                                        , ch_Jiki1_1_Shot1_7_Px(i) - 12, ch_Teki1_1_Py(j) + 20 _
                                        , 30, 38)
                                    '爆発グラフィック内4
                                    g_Ch.DrawImage(PicMyshot1yg.Image _
                                        , ch_Jiki1_1_Shot1_7_Px(i) + 12, ch_Teki1_1_Py(j) + 20 _
                                        , 30, 38)

                                    ' The shot and its pair flag are cleared on a hit. The j loop
                                    ' keeps running, so another flagged, overlapping enemy in the
                                    ' same pass still draws its burst.
                                    ch_Jiki1_1_Shot1_7_Active(i) = 0
                                    ch_Jiki1_1_Shot1_7_Stb(i, j) = 0
                                End If
                            End If
                        Next j
                    End If
                    ' The Graphics and matrix are released per shot, since a new pair is built for
                    ' each active shot.
                    g_Ch.Dispose()
                    matrix_Ch.Dispose()

                End If
            End If
        Next i

    End Sub

    ''' <summary>
    ''' Draws standby shot particles only while m_Teki_Bakuen_On is 1. They are indexed by enemy
    ''' b_N, shot n and a size step an from 0 to 6.
    ''' </summary>
    Sub Draw_Jiki1_1_Stb1_1_Shot1_1_1(ByVal CanvasWork As Bitmap)
        If (m_Teki_Bakuen_On = 1) Then

            '描画処理.キャラクター.自機1_1_スタンバイ1_1_Shot1_1_Px, Py, active
            For b_N = 0 To ch_Teki1_1_MAX
                For n = 0 To ch_Jiki1_1_Shot1_1_MAX
                    '自機1_1_スタンバイ1_1_ショット1_1_Shot 主砲1のチェック
                    For an = 0 To 6
                        If (ch_Jiki1_1_Stb1_1_Shot1_1_Active(b_N, n, an) = 1) Then

                            Dim g As Graphics
                            g = Graphics.FromImage(CanvasWork)

                            ' The side is 4+2*an and the offset is 2+an, so each square stays
                            ' centred on (Px, Py) as an grows. Example: an = 3 gives a 10x10 image
                            ' at Px-5, Py-5.
                            g.DrawImage(PicMyshot1ygr_s.Image _
                                        , ch_Jiki1_1_Stb1_1_Shot1_1_Px(b_N, n, an) - 2 - an, ch_Jiki1_1_Stb1_1_Shot1_1_Py(b_N, n, an) - 2 - an _
                                        , 4 + 2 * an, 4 + 2 * an)
                            g.Dispose()

                        End If
                    Next an
                Next n
            Next b_N

        End If

    End Sub

    ''' <summary>
    ''' Mirrors the Shot1_1 standby routine over the Shot1_7 arrays, with the same m_Teki_Bakuen_On
    ''' gate, index ranges and centred 4+2*an sizing.
    ''' </summary>
    Sub Draw_Jiki1_1_Stb1_1_Shot1_7_1(ByVal CanvasWork As Bitmap)

        '描画処理.キャラクター.自機1_1_スタンバイ1_1_Shot1_7_Px, Py, active
        If (m_Teki_Bakuen_On = 1) Then

            For b_N = 0 To ch_Teki1_1_MAX
                For n = 0 To ch_Jiki1_1_Shot1_7_MAX
                    '自機1_1_スタンバイ1_1_ショット1_7_Shot 主砲1のチェック
                    For an = 0 To 6
                        If (ch_Jiki1_1_Stb1_1_Shot1_7_Active(b_N, n, an) = 1) Then

                            Dim g As Graphics
                            g = Graphics.FromImage(CanvasWork)

                            ' The same centring holds here. Example: an = 6 gives a 16x16 image
                            ' whose corner is at Px-8, Py-8.
                            g.DrawImage(PicMyshot1ygr_s.Image _
                                        , ch_Jiki1_1_Stb1_1_Shot1_7_Px(b_N, n, an) - 2 - an, ch_Jiki1_1_Stb1_1_Shot1_7_Py(b_N, n, an) - 2 - an _
                                        , 4 + 2 * an, 4 + 2 * an)
                            g.Dispose()
                        End If
                    Next an
                Next n
            Next b_N

        End If

    End Sub

    ''' <summary>
    ''' Draws the lock laser only once m_GameTime reaches 201 and m_Laser_On is 1. The rays are
    ''' painted first and the standby ray particles second, so the particles land on top. b_N is
    ''' fixed at 0 to 55 here rather than taken from ch_Teki1_1_MAX.
    ''' </summary>
    Sub Draw_Jiki1_1_LockLaser1_1_1(ByVal CanvasWork As Bitmap)
        '描画処理
        'キャラクター.自機1_1_スペシャル.レイショット2_全方位.レイ1_x, レイ1_y, active(N, b_N)
        'レイ1向きDr, レイ1向きDr2(N, b_N)

        If (Not (m_GameTime < 201)) Then
            If (m_Laser_On = 1) Then

                '1.レイショット部分.描画処理
                For b_N = 0 To 55
                    'レイ1_b_N
                    For N = 0 To 18
                        'レイ80個
                        '(一時的に18個)
                        'N=1は.eax1分のレイショット.

                        If (N >= 1 And N <= 16) Then

                            ' A ray is drawn only while the enemy sharing its b_N index is active
                            ' and not exploding. The ray arrays are indexed per enemy, and only N
                            ' from 1 to 16 are used.
                            If (sp_bl_1y_Ray2_ww1_active(b_N, N) = 1 _
                                And ch_Teki1_1_Active(b_N) = 1 _
                                And ch_Teki1_1_BonBon(b_N) = 0) Then

                                '追加された！！.3段目管理.
                                If (m_Jiki_No = 1) Then
                                    ' The heading is the sum of the two radian angles Dr and Dr2,
                                    ' turned into degrees plus 90, and the ray point itself is the
                                    ' pivot. Example: Dr = 0 and Dr2 = PI give 270 degrees.
                                    Dim matrix_Ch As New System.Drawing.Drawing2D.Matrix()
                                    matrix_Ch.RotateAt(90 + (bl_Ray2_ww1_Dr(b_N, N) + bl_Ray2_ww1_Dr2(b_N, N)) * 180 / PI _
                                                   , New System.Drawing.Point(CInt(sp_bl_1y_Ray2_ww1_x(b_N, N)), CInt(sp_bl_1y_Ray2_ww1_y(b_N, N))))

                                    Dim g_Ch As Graphics
                                    g_Ch = Graphics.FromImage(CanvasWork)
                                    g_Ch.Transform = matrix_Ch

                                    'メタル部分は青を描く
                                    g_Ch.DrawImage(PicJ_L_1_1.Image _
                                                    , CInt(sp_bl_1y_Ray2_ww1_x(b_N, N) - 4), CInt(sp_bl_1y_Ray2_ww1_y(b_N, N) - 20) _
                                                    , 8, 40)
                                    g_Ch.Dispose()
                                    matrix_Ch.Dispose()
                                End If

                                '2_b_Nの場合
                                If (m_Jiki_No = 2) Then
                                    Dim matrix_Ch As New System.Drawing.Drawing2D.Matrix()
                                    matrix_Ch.RotateAt(90 + (bl_Ray2_ww1_Dr(b_N, N) + bl_Ray2_ww1_Dr2(b_N, N)) * 180 / PI _
                                                   , New System.Drawing.Point(CInt(sp_bl_1y_Ray2_ww1_x(b_N, N)), CInt(sp_bl_1y_Ray2_ww1_y(b_N, N))))

                                    Dim g_Ch As Graphics
                                    g_Ch = Graphics.FromImage(CanvasWork)
                                    g_Ch.Transform = matrix_Ch
                                    g_Ch.Dispose()
                                    matrix_Ch.Dispose()

                                End If

                                '3_b_Nの場合
                                If (m_Jiki_No = 3) Then
                                    Dim matrix_Ch As New System.Drawing.Drawing2D.Matrix()
                                    matrix_Ch.RotateAt(90 + (bl_Ray2_ww1_Dr(b_N, N) + bl_Ray2_ww1_Dr2(b_N, N)) * 180 / PI _
                                                   , New System.Drawing.Point(CInt(sp_bl_1y_Ray2_ww1_x(b_N, N)), CInt(sp_bl_1y_Ray2_ww1_y(b_N, N))))

                                    Dim g_Ch As Graphics
                                    g_Ch = Graphics.FromImage(CanvasWork)
                                    g_Ch.Transform = matrix_Ch
                                    g_Ch.Dispose()
                                    matrix_Ch.Dispose()

                                End If
                            End If
                        End If
                    Next N
                Next b_N


                '2.スタンバイのレイショット.描画処理.'キャラクター.自機1_1_スタンバイ1_1_レイショット1_1_Px, Py, active(b_N, N, c)
                For b_N = 0 To 55
                    For N = 0 To 18
                        'N=1は.eax1分のレイショット.
                        '３カ所発射点で、レイブレットを制御
                        For c = 0 To 6
                            'レイ7つ
                            If (N >= 1 And N <= 16) Then
                                ' Standby ray particles use the same N range of 1 to 16 and seven
                                ' size steps c. The sprite colour is picked by m_Jiki_No: ygb for
                                ' 1, yg for 2 and ygy for 3.
                                If (ch_Jiki1_1_Stb1_1_RayShot1_1_Active(b_N, N, c) = 1) Then

                                    If (m_Jiki_No = 1) Then
                                        Dim g As Graphics
                                        g = Graphics.FromImage(CanvasWork)
                                        ' The side is 2*c and the offset is c, which centres the
                                        ' square on (Px, Py). Example: c = 6 gives 12x12 at Px-6,
                                        ' Py-6, and c = 0 gives a zero-size image.
                                        g.DrawImage(PicMyshot1ygb.Image _
                                                        , ch_Jiki1_1_Stb1_1_RayShot1_1_Px(b_N, N, c) - c, ch_Jiki1_1_Stb1_1_RayShot1_1_Py(b_N, N, c) - c _
                                                        , 2 * c, 2 * c)
                                        g.Dispose()
                                    End If
                                    If (m_Jiki_No = 2) Then
                                        Dim g As Graphics
                                        g = Graphics.FromImage(CanvasWork)
                                        g.DrawImage(PicMyshot1yg.Image _
                                                        , ch_Jiki1_1_Stb1_1_RayShot1_1_Px(b_N, N, c) - c, ch_Jiki1_1_Stb1_1_RayShot1_1_Py(b_N, N, c) - c _
                                                        , 2 * c, 2 * c)
                                        g.Dispose()
                                    End If
                                    If (m_Jiki_No = 3) Then
                                        Dim g As Graphics
                                        g = Graphics.FromImage(CanvasWork)
                                        g.DrawImage(PicMyshot1ygy.Image _
                                                        , ch_Jiki1_1_Stb1_1_RayShot1_1_Px(b_N, N, c) - c, ch_Jiki1_1_Stb1_1_RayShot1_1_Py(b_N, N, c) - c _
                                                        , 2 * c, 2 * c)
                                        g.Dispose()
                                    End If
                                End If
                            End If
                        Next c
                    Next N
                Next b_N

            End If
        End If
    End Sub

    ''' <summary>
    ''' Draws lock-on cursors while m_Lock_On is 1, one per enemy slot with an active lock. A cursor
    ''' shows only while that enemy's BonBon_Cnt is between 0 and 20, and only for player 1.
    ''' </summary>
    Sub Draw_Jiki1_1_Lock1_1_1(ByVal CanvasWork As Bitmap)
        '描画処理
        '　　キャラクター.自機1_1_ロック1_1.x,y,cn,active(n)

        If (m_Lock_On = 1) Then

            For n = 0 To ch_Teki1_1_MAX
                If (ch_Jiki1_1_Lock1_1_Active(n) = 1) Then
                    '１度だけ爆発.
                    If (ch_Teki1_1_BonBon_Cnt(n) >= 0 And ch_Teki1_1_BonBon_Cnt(n) <= 20) Then

                        '自機1_1.行動No_例外として、敵キャラ:ボス１_2__繰り返し第１形態
                        If (m_Jiki_No = 1) Then
                            ' When m_Back_No is 1, 3, 5 or 7, the cursor spins 18 degrees per cn
                            ' step about the lock point; any other background draws it unrotated.
                            If (m_Back_No = 1 Or m_Back_No = 3 Or m_Back_No = 5 Or m_Back_No = 7) Then
                                Dim matrix_LockChar As New System.Drawing.Drawing2D.Matrix()
                                matrix_LockChar.RotateAt(18 * ch_Jiki1_1_Lock1_1_cn(n) _
                                                        , New System.Drawing.Point(ch_Jiki1_1_Lock1_1_x(n), ch_Jiki1_1_Lock1_1_y(n)))

                                Dim g_LockChar As Graphics
                                g_LockChar = Graphics.FromImage(CanvasWork)
                                g_LockChar.Transform = matrix_LockChar

                                'ロック中カーソル
                                '大きさと速度の関数
                                g_LockChar.DrawImage(PicLockMk1_1.Image _
                                                            , CInt(ch_Jiki1_1_Lock1_1_x(n) - 1.5 * ch_Jiki1_1_Lock1_1_cn(n) + 1.5 * ch_Teki1_1_BonBon_Cnt(n)) _
                                                            , CInt(ch_Jiki1_1_Lock1_1_y(n) - 1.5 * ch_Jiki1_1_Lock1_1_cn(n) + 1.5 * ch_Teki1_1_BonBon_Cnt(n)) _
                                                            , 3 * ch_Jiki1_1_Lock1_1_cn(n) - 3 * ch_Teki1_1_BonBon_Cnt(n) _
                                                            , 3 * ch_Jiki1_1_Lock1_1_cn(n) - 3 * ch_Teki1_1_BonBon_Cnt(n))
                                g_LockChar.Dispose()
                                matrix_LockChar.Dispose()

                            Else
                                'ロック中カーソル
                                '大きさと速度の関数
                                Dim g_LockChar As Graphics
                                g_LockChar = Graphics.FromImage(CanvasWork)
                                g_LockChar.DrawImage(PicLockMk1_1.Image _
                                                            , CInt(ch_Jiki1_1_Lock1_1_x(n) - 1.5 * ch_Jiki1_1_Lock1_1_cn(n) + 1.5 * ch_Teki1_1_BonBon_Cnt(n)) _
                                                            , CInt(ch_Jiki1_1_Lock1_1_y(n) - 1.5 * ch_Jiki1_1_Lock1_1_cn(n) + 1.5 * ch_Teki1_1_BonBon_Cnt(n)) _
                                                            , 3 * ch_Jiki1_1_Lock1_1_cn(n) - 3 * ch_Teki1_1_BonBon_Cnt(n) _
                                                            , 3 * ch_Jiki1_1_Lock1_1_cn(n) - 3 * ch_Teki1_1_BonBon_Cnt(n))
                                g_LockChar.Dispose()

                            End If

                        End If

                    End If

                End If
            Next n
        End If
    End Sub

    ''' <summary>
    ''' Animates the lock panel above the player from m_GameTime alone while m_Lock_On is 1. It
    ''' grows over times 301–400, holds over 401–3800 and shrinks over 3801–3900, and nothing is
    ''' drawn outside those ranges.
    ''' </summary>
    Sub Draw_Jiki1_1_LockPanel1_1_1(ByVal CanvasWork As Bitmap)

        If (m_Lock_On = 1) Then
            'キャラクター.自機1_1_ロックパネル1_1描画

            If (m_GameTime >= 301 And m_GameTime <= 400) Then

                Dim g_Ch As Graphics
                g_Ch = Graphics.FromImage(CanvasWork)
                ' With k = m_GameTime - 301, the size is 3k by 2.4k and the offsets of 1.5k and
                ' 1.2k are half of that, so growth stays centred at (Px+25, Py-130). Example: k =
                ' 50 gives 150x120 at Px-50, Py-190.
                g_Ch.DrawImage(PicLockPanel1_2.Image _
                           , CInt(ch_Jiki1_1_Px + 25 - 1.5 * (m_GameTime - 301)), CInt(ch_Jiki1_1_Py - 130 - 1.2 * (m_GameTime - 301)) _
                           , 3 * (m_GameTime - 301), CInt(2.4 * (m_GameTime - 301)))
                g_Ch.Dispose()

            End If

            If (m_GameTime >= 401 And m_GameTime <= 3800) Then

                Dim g_Ch As Graphics
                g_Ch = Graphics.FromImage(CanvasWork)
                ' This fixed 300x240 frame is centred horizontally on Px+25 and tracks the
                ' player's current position each frame.
                g_Ch.DrawImage(PicLockPanel1_2.Image _
                           , ch_Jiki1_1_Px - 125, ch_Jiki1_1_Py - 260 _
                           , 300, 240)
                g_Ch.Dispose()
            End If
            If (m_GameTime >= 3801 And m_GameTime <= 3900) Then

                Dim g_Ch As Graphics
                g_Ch = Graphics.FromImage(CanvasWork)
                ' With k = m_GameTime - 3801, the panel starts at the full 300x240 and loses 3 by
                ' 2.4 per tick about the same centre. At k = 99 it is 3 wide and CInt(2.4) = 2
                ' high.
                g_Ch.DrawImage(PicLockPanel1_2.Image _
                           , CInt(ch_Jiki1_1_Px - 125 + 1.5 * (m_GameTime - 3801)), CInt(ch_Jiki1_1_Py - 260 + 1.2 * (m_GameTime - 3801)) _
                           , 300 - 3 * (m_GameTime - 3801), CInt(240 - 2.4 * (m_GameTime - 3801)))
                g_Ch.Dispose()
            End If

        End If

    End Sub

    ''' <summary>
    ''' Draws blades rotating about the player while m_Jiki_BladeCircle is 1 and
    ''' ch_Jiki1_1_BonBon_Cnt is 1 to 21, for player 1 only. The count of blades follows m_Back_No:
    ''' one for 1, two for 2 and four for 3. Other values draw none.
    ''' </summary>
    Sub Draw_Jiki1_1_BladeCircele1_1_1(ByVal CanvasWork As Bitmap)
        '描画処理
        If (m_Jiki_BladeCircle = 1) Then
            'ブレイクサークル1
            If (m_Back_No = 1) Then
                'キャラクター.自機1_1_ブレード1_1_ブレードサークル1_1
                If (ch_Jiki1_1_BonBon_Cnt >= 1 And ch_Jiki1_1_BonBon_Cnt <= 21) Then
                    'Stock数１以上.

                    '追加された！！.3段目管理.
                    If (m_Jiki_No = 1) Then
                        ' The angle 18*(Cnt-1) runs from 0 at Cnt 1 to 360 at Cnt 21, so the
                        ' counter range makes exactly one full turn. The pivot is the point 25,25
                        ' from the player position.
                        Dim matrix_Ch As New System.Drawing.Drawing2D.Matrix()
                        matrix_Ch.RotateAt(18 * (ch_Jiki1_1_BonBon_Cnt - 1) _
                                       , New System.Drawing.Point(ch_Jiki1_1_Px + 25, ch_Jiki1_1_Py + 25))

                        Dim g_Ch As Graphics
                        g_Ch = Graphics.FromImage(CanvasWork)
                        g_Ch.Transform = matrix_Ch
                        ' The 140x220 blade spans Px-45 to Px+95, which centres it horizontally on
                        ' the pivot, and it reaches from Py-220 down to Py, so it sweeps outward
                        ' from the pivot.
                        g_Ch.DrawImage(PicJiki1_Blade_C_0_1.Image _
                                    , ch_Jiki1_1_Px - 45, ch_Jiki1_1_Py - 220 _
                                    , 140, 220)
                        g_Ch.Dispose()
                        matrix_Ch.Dispose()

                    End If

                End If
            End If

            'ブレイクサークル2
            If (m_Back_No = 2) Then
                'キャラクター.自機1_1_ブレード1_1_ブレードサークル1_1
                If (ch_Jiki1_1_BonBon_Cnt >= 1 And ch_Jiki1_1_BonBon_Cnt <= 21) Then
                    'Stock数１以上.

                    '追加された！！.3段目管理.
                    If (m_Jiki_No = 1) Then
                        Dim matrix_Ch As New System.Drawing.Drawing2D.Matrix()
                        matrix_Ch.RotateAt(18 * (ch_Jiki1_1_BonBon_Cnt - 1) _
                                       , New System.Drawing.Point(ch_Jiki1_1_Px + 25, ch_Jiki1_1_Py + 25))

                        Dim g_Ch As Graphics
                        g_Ch = Graphics.FromImage(CanvasWork)
                        g_Ch.Transform = matrix_Ch
                        g_Ch.DrawImage(PicJiki1_Blade_C_0_1.Image _
                                    , ch_Jiki1_1_Px - 45, ch_Jiki1_1_Py - 220 _
                                    , 140, 220)

                        Dim matrix_Ch2 As New System.Drawing.Drawing2D.Matrix()
                        ' The second blade turns by the negated angle, so the two blades sweep in
                        ' mirror image from the same start.
                        matrix_Ch2.RotateAt(-18 * (ch_Jiki1_1_BonBon_Cnt - 1) _
                                       , New System.Drawing.Point(ch_Jiki1_1_Px + 25, ch_Jiki1_1_Py + 25))

                        Dim g_Ch2 As Graphics
                        g_Ch2 = Graphics.FromImage(CanvasWork)
                        g_Ch2.Transform = matrix_Ch2
                        g_Ch2.DrawImage(PicJiki1_Blade_C_0_1.Image _
                                    , ch_Jiki1_1_Px - 45, ch_Jiki1_1_Py - 220 _
                                    , 140, 220)
                        ' Both Graphics and matrices are released only after both blades are
                        ' drawn, since each blade keeps its own transform.
                        g_Ch.Dispose()
                        matrix_Ch.Dispose()
                        g_Ch2.Dispose()
                        matrix_Ch2.Dispose()

                    End If

                End If
            End If

            'ブレイクサークル3
            If (m_Back_No = 3) Then
                'キャラクター.自機1_1_ブレード1_1_ブレードサークル1_1
                If (ch_Jiki1_1_BonBon_Cnt >= 1 And ch_Jiki1_1_BonBon_Cnt <= 21) Then
                    'Stock数１以上.

                    '追加された！！.3段目管理.
                    If (m_Jiki_No = 1) Then
                        Dim matrix_Ch As New System.Drawing.Drawing2D.Matrix()
                        matrix_Ch.RotateAt(18 * (ch_Jiki1_1_BonBon_Cnt - 1) _
                                       , New System.Drawing.Point(ch_Jiki1_1_Px + 25, ch_Jiki1_1_Py + 25))

                        Dim g_Ch As Graphics
                        g_Ch = Graphics.FromImage(CanvasWork)
                        g_Ch.Transform = matrix_Ch
                        g_Ch.DrawImage(PicJiki1_Blade_C_0_1.Image _
                                    , ch_Jiki1_1_Px - 45, ch_Jiki1_1_Py - 220 _
                                    , 140, 220)

                        Dim matrix_Ch2 As New System.Drawing.Drawing2D.Matrix()
                        matrix_Ch2.RotateAt(-18 * (ch_Jiki1_1_BonBon_Cnt - 1) _
                                       , New System.Drawing.Point(ch_Jiki1_1_Px + 25, ch_Jiki1_1_Py + 25))

                        Dim g_Ch2 As Graphics
                        g_Ch2 = Graphics.FromImage(CanvasWork)
                        g_Ch2.Transform = matrix_Ch2
                        g_Ch2.DrawImage(PicJiki1_Blade_C_0_1.Image _
                                    , ch_Jiki1_1_Px - 45, ch_Jiki1_1_Py - 220 _
                                    , 140, 220)

                        Dim matrix_Ch3 As New System.Drawing.Drawing2D.Matrix()
                        ' The third and fourth blades start at +135 and -135 degrees and turn in
                        ' opposite senses, which spreads four blades around the player.
                        matrix_Ch3.RotateAt(135 + 18 * (ch_Jiki1_1_BonBon_Cnt - 1) _
                                           , New System.Drawing.Point(ch_Jiki1_1_Px + 25, ch_Jiki1_1_Py + 25))

                        Dim g_Ch3 As Graphics
                        g_Ch3 = Graphics.FromImage(CanvasWork)
                        g_Ch3.Transform = matrix_Ch3
                        g_Ch3.DrawImage(PicJiki1_Blade_C_0_1.Image _
                                    , ch_Jiki1_1_Px - 45, ch_Jiki1_1_Py - 220 _
                                    , 140, 220)

                        Dim matrix_Ch4 As New System.Drawing.Drawing2D.Matrix()
                        matrix_Ch4.RotateAt(-135 - 18 * (ch_Jiki1_1_BonBon_Cnt - 1) _
                                           , New System.Drawing.Point(ch_Jiki1_1_Px + 25, ch_Jiki1_1_Py + 25))

                        Dim g_Ch4 As Graphics
                        g_Ch4 = Graphics.FromImage(CanvasWork)
                        g_Ch4.Transform = matrix_Ch4
                        g_Ch4.DrawImage(PicJiki1_Blade_C_0_1.Image _
                                    , ch_Jiki1_1_Px - 45, ch_Jiki1_1_Py - 220 _
                                    , 140, 220)
                        ' All four Graphics and matrices are disposed together once every blade
                        ' has been drawn.
                        g_Ch.Dispose()
                        matrix_Ch.Dispose()
                        g_Ch2.Dispose()
                        matrix_Ch2.Dispose()
                        g_Ch3.Dispose()
                        matrix_Ch3.Dispose()
                        g_Ch4.Dispose()
                        matrix_Ch4.Dispose()

                    End If

                End If
            End If

        End If

    End Sub

End Class
