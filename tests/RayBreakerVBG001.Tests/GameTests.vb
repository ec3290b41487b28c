''' <summary>
''' Plays Form1 forward with the Driver's ticks and pokes its private arrays by reflection to check
''' the game loop: stage changes, scoring, lives and bomb hits. Each test starts from StartStageOne,
''' so stage 1 is already set up. Enemies, bullets or shots are then placed straight into their slot
''' arrays before ticking, so that a hit lands within a known number of ticks. Stage clocks are
''' forced by writing m_GameTime and ticking once.
''' </summary>
Public Class GameTests
    <Fact>
    Public Sub StagesRunWithEnemiesThenTheEndingThenTheTitle()
        Using f = StartStageOne()
            ' By 450 ticks into stage 1 at least one enemy slot must be active; otherwise IndexOf
            ' returns -1 and the next assert fails.
            Tick(f, 450)
            Dim enemy = Array.IndexOf(CType(GetValue(f, "ch_Teki1_1_Active"), Integer()), 1)
            Assert.True(enemy >= 0)
            Dim py = ElementOf(f, "ch_Teki1_1_Py", enemy)
            Tick(f)
            Assert.NotEqual(py, ElementOf(f, "ch_Teki1_1_Py", enemy))
            ' Passes if any one of the four bullet arrays holds an active slot.
            Assert.True(AnyActive(f, "ch_Teki1_1_V36_En_Val0_0_0_active") Or AnyActive(f, "ch_Teki1_1_V6_Val0_0_0_active") Or
                        AnyActive(f, "ch_Teki1_1_V4_Val0_0_0_active") Or AnyActive(f, "ch_Teki1_1_V36_Val0_0_0_active"))
            ' Setting m_GameTime to 4099 and ticking once moves to the next stage, with m_GameTime
            ' restarting at 200. The extra tick runs the new stage once before the clock is forced
            ' again.
            For Each stage In {2, 3, 4}
                SetValue(f, "m_GameTime", 4099)
                Tick(f)
                Assert.Equal(stage, IntOf(f, "m_Back_No"))
                Assert.Equal(200, IntOf(f, "m_GameTime"))
                Tick(f)
            Next
            ' From stage 4 the threshold is 3499: one tick returns to m_Back_No 0 and m_GameTime
            ' 0, the state StartForm begins in.
            SetValue(f, "m_GameTime", 3499)
            Tick(f)
            Assert.Equal(0, IntOf(f, "m_Back_No"))
            Assert.Equal(0, IntOf(f, "m_GameTime"))
        End Using
    End Sub

    <Fact>
    Public Sub ShotDestroyingAnEnemyRaisesTheScoreAndTheHiScoreFollows()
        Using f = StartStageOne()
            Tick(f, 100)
            ' Enemy slot 60 is made active at 205,300, in the path of the held Space shots. The
            ' loop stops as soon as m_Gekituisuu reaches 1, or after 60 ticks.
            SetElement(f, "ch_Teki1_1_Active", 1, 60)
            SetElement(f, "ch_Teki1_1_Px", 205, 60)
            SetElement(f, "ch_Teki1_1_Py", 300, 60)
            Dim score = IntOf(f, "m_Score")
            Key(f, Keys.Space, True)
            For i As Integer = 1 To 60
                Tick(f)
                If IntOf(f, "m_Gekituisuu") = 1 Then Exit For
            Next
            Assert.Equal(1, IntOf(f, "m_Gekituisuu"))
            ' A kill must add at least 32 * 61 = 1952 points, and m_HiScore must have been raised
            ' to match the score.
            Assert.True(IntOf(f, "m_Score") >= score + 32 * 61)
            Assert.Equal(IntOf(f, "m_Score"), IntOf(f, "m_HiScore"))
        End Using
    End Sub

    <Fact>
    Public Sub BulletHitsCostALifeAndTheLastOneEndsInGameOverAndFreshLives()
        Using f = StartStageOne()
            Tick(f, 20)
            ' hit puts bullet 0,0 of the V4 arrays 20 right of and 30 below the ship's Px/Py and
            ' makes it active for one tick. It then deactivates the bullet, parks it at x -1000,
            ' and ticks 100 more so the lost life plays out before the next check.
            Dim hit = Sub()
                          SetElement(f, "ch_Teki1_1_V4_Val0_0_0_x", IntOf(f, "ch_Jiki1_1_Px") + 20, 0, 0)
                          SetElement(f, "ch_Teki1_1_V4_Val0_0_0_y", IntOf(f, "ch_Jiki1_1_Py") + 30, 0, 0)
                          SetElement(f, "ch_Teki1_1_V4_Val0_0_0_active", 1, 0, 0)
                          Tick(f)
                          SetElement(f, "ch_Teki1_1_V4_Val0_0_0_active", 0, 0, 0)
                          SetElement(f, "ch_Teki1_1_V4_Val0_0_0_x", -1000, 0, 0)
                          Tick(f, 100)
                      End Sub
            hit()
            ' One hit leaves m_Jiki_Suu at 4. JikiSuu1 then sets a single life, so the second hit
            ' leaves 0.
            Assert.Equal(4, IntOf(f, "m_Jiki_Suu"))
            Item(f, "JikiSuu1ToolStripMenuItem").PerformClick()
            hit()
            Assert.Equal(0, IntOf(f, "m_Jiki_Suu"))
            ' With no lives left, ch_Jiki1_1_Active is 2. After 120 more ticks it is back to 1 and
            ' m_Jiki_Suu is reset to 5.
            Assert.Equal(2, IntOf(f, "ch_Jiki1_1_Active"))
            Tick(f, 120)
            Assert.Equal(1, IntOf(f, "ch_Jiki1_1_Active"))
            Assert.Equal(5, IntOf(f, "m_Jiki_Suu"))
        End Using
    End Sub

    <Fact>
    Public Sub BombHitsTheStageBossBelowY360()
        Using f = StartStageOne()
            ' After 3000 ticks, T sets m_Laser_On to 0. Shot-7 slot 0 is then placed motionless 20
            ' below enemy 54 at 200,200; one tick must spend the shot and set BonBon for slot 54.
            Tick(f, 3000)
            Key(f, Keys.T, True)
            SetElement(f, "ch_Teki1_1_Px", 200, 54)
            SetElement(f, "ch_Teki1_1_Py", 200, 54)
            SetElement(f, "ch_Jiki1_1_Shot1_7_Px", 200, 0)
            SetElement(f, "ch_Jiki1_1_Shot1_7_Py", 220, 0)
            SetElement(f, "ch_Jiki1_1_Shot1_7_Dx", 0, 0)
            SetElement(f, "ch_Jiki1_1_Shot1_7_Dy", 0, 0)
            SetElement(f, "ch_Jiki1_1_Shot1_7_Active", 1, 0)
            Tick(f)
            Assert.Equal(0, ElementOf(f, "ch_Jiki1_1_Shot1_7_Active", 0))
            Assert.Equal(1, ElementOf(f, "ch_Teki1_1_BonBon", 54))
        End Using
    End Sub
End Class
