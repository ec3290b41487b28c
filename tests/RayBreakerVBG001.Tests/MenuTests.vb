''' <summary>
''' Clicks the right-click menu's items through the Driver and checks the field or control each one
''' changes. Radio-style submenus go through Choose, which also asserts that the clicked item is the
''' only checked one in its submenu. On/off items go through ClickTwiceCheckFollowsFeature, which
''' compares the check mark with a 0/1 field before each of two clicks. NumberIn reads the number at
''' the end of an item's text, so lives and timer items are checked against what they display.
''' </summary>
Public Class MenuTests
    Private Shared Function NumberIn(ByVal text As String) As Integer
        ' Takes the last space-separated word, so a text ending in " 5" gives 5. If the text has
        ' no trailing number, CInt throws.
        Return CInt(text.Split(" "c).Last())
    End Function

    ''' <summary>Each click flips the feature, and the check mark shows it on.</summary>
    Private Shared Sub ClickTwiceCheckFollowsFeature(ByVal f As Form, ByVal itemName As String, ByVal field As String)
        ' Two passes cover both directions, 0 to 1 and back or 1 to 0 and back, and the check mark
        ' must agree with the field before each click.
        For i As Integer = 1 To 2
            Dim before = IntOf(f, field)
            Assert.Equal(If(Item(f, itemName).Checked, 1, 0), before)
            Item(f, itemName).PerformClick()
            Assert.Equal(1 - before, IntOf(f, field))
        Next
    End Sub

    <Fact>
    Public Sub ExitClosesTheWindow()
        ' No Using, since the item closes and disposes the form.
        Dim f = StartForm()
        Item(f, "ExitToolStripMenuItem").PerformClick()
        Assert.True(f.IsDisposed)
    End Sub

    <Fact>
    Public Sub JikiSuuItemsSetTheLivesAndKeepOneItemChecked()
        Using f = StartForm()
            ' Each Player item is chosen in turn, and m_Jiki_Suu must equal the number its text
            ' ends with.
            For Each choice In SubItems(f, "PlayerToolStripMenuItem")
                Choose(choice)
                Assert.Equal(NumberIn(choice.Text), IntOf(f, "m_Jiki_Suu"))
            Next
        End Using
    End Sub

    <Fact>
    Public Sub TimerItemsSetTheTickIntervalAndKeepOneItemChecked()
        Using f = StartForm()
            ' Each Timer item must set Timer1.Interval to the number its text ends with.
            For Each choice In SubItems(f, "TimerToolStripMenuItem")
                Choose(choice)
                Assert.Equal(NumberIn(choice.Text), CType(GetValue(f, "Timer1"), Timer).Interval)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub StageSelectRestartsOnThatStageAndClearsWhatPlayLeftBehind()
        Using f = StartStageOne()
            ' 50 ticks of held Space leave shots flying, and two bullet flags of enemy slot 5 are
            ' set by hand, so the stage switch has something to clear.
            Key(f, Keys.Space, True)
            Tick(f, 50)
            Assert.True(AnyActive(f, "ch_Jiki1_1_Shot1_1_Active"))
            SetElement(f, "ch_Teki1_1_54_St3_V100_En_Val0_0_0_active", 1, 5)
            SetElement(f, "ch_Teki1_1_54_St3_V100_En_Val0_0_1_active", 1, 5)
            ' Stage3 jumps straight to m_Back_No 3 at m_GameTime 0. It clears the shots and both
            ' bullet flags and puts the ship at Px -5550.
            Choose(Item(f, "Stage3ToolStripMenuItem"))
            Assert.Equal(3, IntOf(f, "m_Back_No"))
            Assert.Equal(0, IntOf(f, "m_GameTime"))
            Assert.False(AnyActive(f, "ch_Jiki1_1_Shot1_1_Active"))
            Assert.Equal(0, ElementOf(f, "ch_Teki1_1_54_St3_V100_En_Val0_0_0_active", 5))
            Assert.Equal(0, ElementOf(f, "ch_Teki1_1_54_St3_V100_En_Val0_0_1_active", 5))
            Assert.Equal(-5550, IntOf(f, "ch_Jiki1_1_Px"))
            ' StageAll returns to m_Back_No 0, and 200 ticks later stage 1 begins, just as after a
            ' fresh start.
            Choose(Item(f, "StageAllToolStripMenuItem"))
            Assert.Equal(0, IntOf(f, "m_Back_No"))
            Tick(f, 200)
            Assert.Equal(1, IntOf(f, "m_Back_No"))
        End Using
    End Sub

    <Fact>
    Public Sub OptionItemsTurnTheirFeatureOnAndOffWithTheCheckMark()
        Using f = StartForm()
            ' Bgm starts checked; only its check mark is tested, with no field read.
            Dim bgm = Item(f, "BgmToolStripMenuItem")
            Assert.True(bgm.Checked)
            bgm.PerformClick()
            Assert.False(bgm.Checked)
            ClickTwiceCheckFollowsFeature(f, "GageToolStripMenuItem", "m_Gage_On")
            ClickTwiceCheckFollowsFeature(f, "DToolStripMenuItem", "D2_1D")
            ClickTwiceCheckFollowsFeature(f, "StaffRollToolStripMenuItem", "m_StaffRoll_On")
            Dim timer = CType(GetValue(f, "Timer1"), Timer)
            ' Stop toggles: the first click disables Timer1 and a second click re-enables it.
            Item(f, "StopToolStripMenuItem").PerformClick()
            Assert.False(timer.Enabled)
            Item(f, "StopToolStripMenuItem").PerformClick()
            Assert.True(timer.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub PlayStyleItemsTurnTheirFeatureOnAndOffWithTheCheckMark()
        Using f = StartForm()
            ClickTwiceCheckFollowsFeature(f, "LockMarkToolStripMenuItem", "m_Lock_On")
            ClickTwiceCheckFollowsFeature(f, "LockLaserToolStripMenuItem", "m_Laser_On")
            ClickTwiceCheckFollowsFeature(f, "BladeCircleToolStripMenuItem", "m_Jiki_BladeCircle")
            ClickTwiceCheckFollowsFeature(f, "SpeedUpToolStripMenuItem", "m_SpeedUp_On")
            ClickTwiceCheckFollowsFeature(f, "MutekiModeToolStripMenuItem", "m_Muteki_Mode")
            ClickTwiceCheckFollowsFeature(f, "MousePlayToolStripMenuItem", "m_Mouse_On")
        End Using
    End Sub

    <Fact>
    Public Sub ShotItemsMakeTheShipFireThatType()
        Using f = StartStageOne()
            ' Expected Shot1_1_No and Shot1_7_No for each item in menu order. Five items set
            ' Shot1_1_No to 1 through 5 with Shot1_7_No 0, while the fourth item sets Shot1_7_No 1
            ' and Shot1_1_No 0.
            Dim expected = {Tuple.Create(1, 0), Tuple.Create(2, 0), Tuple.Create(3, 0), Tuple.Create(0, 1), Tuple.Create(4, 0), Tuple.Create(5, 0)}
            Dim items = SubItems(f, "ShotToolStripMenuItem")
            For i As Integer = 0 To 5
                Choose(items(i))
                Assert.Equal(expected(i).Item1, IntOf(f, "ch_Jiki1_1_Shot1_1_No"))
                Assert.Equal(expected(i).Item2, IntOf(f, "ch_Jiki1_1_Shot1_7_No"))
            Next
            ' Back on the fourth item, ten ticks with no key held are enough for the Shot1_7
            ' arrays to have an active shot.
            Choose(items(3))
            Tick(f, 10)
            Assert.True(AnyActive(f, "ch_Jiki1_1_Shot1_7_Active"))
        End Using
    End Sub

    <Fact>
    Public Sub ScreenItemsResizeAndPlaceThePicture()
        Using f = StartForm()
            Dim pic = CType(GetValue(f, "PicOnScreen1"), PictureBox)
            ' Each Screen item gives PicOnScreen1 a fixed rectangle and sets igs1_1 to the item's
            ' 1-based position.
            Dim expected = {New Rectangle(463, 84, 440, 600), New Rectangle(419, 24, 528, 720), New Rectangle(401, 0, 564, 768)}
            Dim items = SubItems(f, "ScreenToolStripMenuItem")
            For i As Integer = 0 To 2
                Choose(items(i))
                Assert.Equal(expected(i), pic.Bounds)
                Assert.Equal(i + 1, IntOf(f, "igs1_1"))
            Next
        End Using
    End Sub

    <Fact>
    Public Sub AutoPlayThreeMovesTheShipByItselfAndOffStopsIt()
        Using f = StartStageOne()
            Key(f, Keys.I, True)
            Choose(Item(f, "AutoPlay3ToolStripMenuItem"))
            Assert.Equal(3, IntOf(f, "m_AutoPlay_On"))
            Tick(f, 400)
            Dim py = IntOf(f, "ch_Jiki1_1_Py")
            Tick(f, 5)
            Assert.NotEqual(py, IntOf(f, "ch_Jiki1_1_Py"))
            ' With AutoPlayOff, m_AutoPlay_On is 0 and Py stays fixed over 10 ticks, since no key
            ' is held.
            Choose(Item(f, "AutoPlayOffToolStripMenuItem"))
            Assert.Equal(0, IntOf(f, "m_AutoPlay_On"))
            py = IntOf(f, "ch_Jiki1_1_Py")
            Tick(f, 10)
            Assert.Equal(py, IntOf(f, "ch_Jiki1_1_Py"))
        End Using
    End Sub

    <Fact>
    Public Sub TitleBarItemsSetTheBorder()
        Using f = StartForm()
            ' TitleBarOff gives a borderless form and TitleBarOn restores Sizable.
            Choose(Item(f, "TitleBarOffToolStripMenuItem"))
            Assert.Equal(FormBorderStyle.None, f.FormBorderStyle)
            Choose(Item(f, "TitleBarOnToolStripMenuItem"))
            Assert.Equal(FormBorderStyle.Sizable, f.FormBorderStyle)
        End Using
    End Sub
End Class
