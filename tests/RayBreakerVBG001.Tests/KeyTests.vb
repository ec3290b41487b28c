''' <summary>
''' Drives Form1 through its KeyDown and KeyUp handlers to check what each key does. Arrows pick the
''' ship on the title and move it during play. Fire keys choose a shot type and hold it. Letter and
''' function keys set flag fields, S and A pause and resume Timer1, and Escape closes the form.
''' Held-key effects are read back from the Py_Ft flags and from Px/Py over a few ticks, and
''' SlotFiresWithin watches slot 0 of a shot array tick by tick.
''' </summary>
Public Class KeyTests
    <Fact>
    Public Sub ArrowsMoveTheShipUntilReleasedAndPickTheShipOnTheTitle()
        Using f = StartForm()
            ' At tick 150 the title is still up, since stage 1 begins on tick 200. Arrows
            ' therefore set m_Jiki_No: Right gives 2, Up gives 3 and Left gives 1.
            Tick(f, 150)
            For Each pick In {Tuple.Create(Keys.Right, 2), Tuple.Create(Keys.Up, 3), Tuple.Create(Keys.Left, 1)}
                Key(f, pick.Item1, True)
                Key(f, pick.Item1, False)
                Assert.Equal(pick.Item2, IntOf(f, "m_Jiki_No"))
            Next
            ' 500 more ticks put play well into stage 1, where the same arrows move the ship
            ' instead.
            Tick(f, 500)
            Dim px = IntOf(f, "ch_Jiki1_1_Px")
            Key(f, Keys.Left, True)
            Tick(f, 3)
            Assert.True(IntOf(f, "ch_Jiki1_1_Px") < px)
            Key(f, Keys.Left, False)
            px = IntOf(f, "ch_Jiki1_1_Px")
            Dim py = IntOf(f, "ch_Jiki1_1_Py")
            Key(f, Keys.Up, True)
            Tick(f, 3)
            Assert.True(IntOf(f, "ch_Jiki1_1_Py") < py)
            ' Up changes only Py; Px keeps the value it had when Left was released.
            Assert.Equal(px, IntOf(f, "ch_Jiki1_1_Px"))
            Key(f, Keys.Up, False)
            py = IntOf(f, "ch_Jiki1_1_Py")
            ' Once Up is released, Py holds over further ticks.
            Tick(f, 3)
            Assert.Equal(py, IntOf(f, "ch_Jiki1_1_Py"))
        End Using
    End Sub

    <Fact>
    Public Sub FireKeysShootTheirTypeWhileHeld()
        Using f = StartStageOne()
            ' Each fire key sets ch_Jiki1_1_Shot1_1_No on KeyDown and raises Py_Ft to 1; KeyUp
            ' drops Py_Ft to 0, all without a tick.
            For Each fire In {Tuple.Create(Keys.Space, 1), Tuple.Create(Keys.C, 2), Tuple.Create(Keys.V, 3), Tuple.Create(Keys.N, 4), Tuple.Create(Keys.M, 5)}
                Key(f, fire.Item1, True)
                Assert.Equal(fire.Item2, IntOf(f, "ch_Jiki1_1_Shot1_1_No"))
                Assert.Equal(1, IntOf(f, "ch_Jiki1_1_Shot1_1_Py_Ft"))
                Key(f, fire.Item1, False)
                Assert.Equal(0, IntOf(f, "ch_Jiki1_1_Shot1_1_Py_Ft"))
            Next
            Key(f, Keys.Space, True)
            Tick(f, 5)
            ' The first active slot after 5 ticks must move to a smaller Py on the next tick.
            Dim shots = CType(GetValue(f, "ch_Jiki1_1_Shot1_1_Active"), Integer())
            Dim slot = Array.IndexOf(shots, 1)
            Dim py = ElementOf(f, "ch_Jiki1_1_Shot1_1_Py", slot)
            Tick(f)
            Assert.True(ElementOf(f, "ch_Jiki1_1_Shot1_1_Py", slot) < py)
            Assert.True(SlotFiresWithin(f, "ch_Jiki1_1_Shot1_1_Active", 60), "the first group of the cycle")
            Key(f, Keys.Space, False)
            ' B fires into the Shot1_7 arrays instead, and its Py_Ft also clears on release.
            Key(f, Keys.B, True)
            Tick(f, 5)
            Assert.True(AnyActive(f, "ch_Jiki1_1_Shot1_7_Active"))
            Assert.True(SlotFiresWithin(f, "ch_Jiki1_1_Shot1_7_Active", 60), "the first wave of the cycle")
            Key(f, Keys.B, False)
            Assert.Equal(0, IntOf(f, "ch_Jiki1_1_Shot1_7_Py_Ft"))
        End Using
    End Sub

    ''' <summary>Whether slot 0, which only the first group of a firing cycle fills, flies within the ticks.</summary>
    Private Function SlotFiresWithin(ByVal f As Form, ByVal activeName As String, ByVal ticks As Integer) As Boolean
        ' Returns at the first tick where slot 0 is active, so a later firing cycle can still be
        ' caught within the limit. It returns false only after all ticks pass.
        For i As Integer = 1 To ticks
            Tick(f)
            If ElementOf(f, activeName, 0) = 1 Then Return True
        Next
        Return False
    End Function

    <Fact>
    Public Sub SwitchKeysSetTheirFlagsAndEscCloses()
        ' No Using here: Escape closes and disposes the form, which IsDisposed confirms.
        Dim f = StartForm()
        ' Each tuple is key, field and expected value. The keys come in pairs that drive one field
        ' to 0 and to 1, so every field ends on the second value of its pair.
        For Each switch In {Tuple.Create(Keys.W, "D2_1D", 0), Tuple.Create(Keys.Q, "D2_1D", 1),
                            Tuple.Create(Keys.E, "m_Lock_On", 0), Tuple.Create(Keys.R, "m_Lock_On", 1),
                            Tuple.Create(Keys.T, "m_Laser_On", 0), Tuple.Create(Keys.Y, "m_Laser_On", 1),
                            Tuple.Create(Keys.I, "m_Muteki_Mode", 1), Tuple.Create(Keys.U, "m_Muteki_Mode", 0),
                            Tuple.Create(Keys.O, "m_SpeedUp_On", 0), Tuple.Create(Keys.P, "m_SpeedUp_On", 1),
                            Tuple.Create(Keys.F2, "m_Gage_On", 1), Tuple.Create(Keys.F1, "m_Gage_On", 0),
                            Tuple.Create(Keys.F3, "m_Jiki_BladeCircle", 0), Tuple.Create(Keys.F4, "m_Jiki_BladeCircle", 1)}
            Key(f, switch.Item1, True)
            Assert.Equal(switch.Item3, IntOf(f, switch.Item2))
        Next
        Key(f, Keys.Escape, True)
        Assert.True(f.IsDisposed)
    End Sub

    <Fact>
    Public Sub PauseAndResumeBySAndAOrMenuStop()
        Using f = StartForm()
            Dim timer = CType(GetValue(f, "Timer1"), Timer)
            ' S disables Timer1 and A enables it again. A also resumes after the Stop menu item
            ' has paused the timer.
            Key(f, Keys.S, True)
            Assert.False(timer.Enabled)
            Key(f, Keys.A, True)
            Assert.True(timer.Enabled)
            Item(f, "StopToolStripMenuItem").PerformClick()
            Assert.False(timer.Enabled)
            Key(f, Keys.A, True)
            Assert.True(timer.Enabled)
        End Using
    End Sub
End Class
