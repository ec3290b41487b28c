Public Class MenuTests
    <Fact>
    Public Sub OptionAndPlayStyleItemsStartCheckedAndTheFirstClickTurnsTheirFeatureOff()
        Using f = StartForm()
            Assert.True(Item(f, "BgmToolStripMenuItem").Checked)
            For Each pair In {Tuple.Create("DToolStripMenuItem", "D2_1D"), Tuple.Create("StaffRollToolStripMenuItem", "m_StaffRoll_On"),
                              Tuple.Create("LockMarkToolStripMenuItem", "m_Lock_On"), Tuple.Create("LockLaserToolStripMenuItem", "m_Laser_On"),
                              Tuple.Create("BladeCircleToolStripMenuItem", "m_Jiki_BladeCircle"), Tuple.Create("SpeedUpToolStripMenuItem", "m_SpeedUp_On")}
                Assert.True(Item(f, pair.Item1).Checked, pair.Item1)
                Assert.Equal(1, IntOf(f, pair.Item2))
                Item(f, pair.Item1).PerformClick()
                Assert.False(Item(f, pair.Item1).Checked, pair.Item1)
                Assert.Equal(0, IntOf(f, pair.Item2))
            Next
        End Using
    End Sub

    <Fact>
    Public Sub AutoPlayThreeMovesTheShipByItselfAndOffStopsIt()
        Using f = StartStageOne()
            Key(f, Keys.I, True)
            Item(f, "AutoPlay3ToolStripMenuItem").PerformClick()
            Assert.Equal(3, IntOf(f, "m_AutoPlay_On"))
            Tick(f, 400)
            Dim py = IntOf(f, "ch_Jiki1_1_Py")
            Tick(f, 5)
            Assert.NotEqual(py, IntOf(f, "ch_Jiki1_1_Py"))
            Item(f, "AutoPlayOffToolStripMenuItem").PerformClick()
            Assert.Equal(0, IntOf(f, "m_AutoPlay_On"))
            Assert.False(Item(f, "AutoPlay3ToolStripMenuItem").Checked)
            py = IntOf(f, "ch_Jiki1_1_Py")
            Tick(f, 10)
            Assert.Equal(py, IntOf(f, "ch_Jiki1_1_Py"))
        End Using
    End Sub

    <Fact>
    Public Sub StageSelectRestartsOnThatStageAndClearsTheBossBulletSets()
        Using f = StartStageOne()
            Tick(f, 50)
            SetElement(f, "ch_Teki1_1_54_St3_V100_En_Val0_0_0_active", 5, 1)
            SetElement(f, "ch_Teki1_1_54_St3_V100_En_Val0_0_1_active", 5, 1)
            Item(f, "Stage3ToolStripMenuItem").PerformClick()
            Assert.Equal(3, IntOf(f, "m_Back_No"))
            Assert.Equal(0, IntOf(f, "m_GameTime"))
            Assert.Equal(0, CType(GetValue(f, "ch_Teki1_1_54_St3_V100_En_Val0_0_0_active"), Integer())(5))
            Assert.Equal(0, CType(GetValue(f, "ch_Teki1_1_54_St3_V100_En_Val0_0_1_active"), Integer())(5))
        End Using
    End Sub
End Class
