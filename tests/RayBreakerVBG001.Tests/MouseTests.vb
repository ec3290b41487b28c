''' <summary>
''' Raises PicOnScreen1's mouse events and the form's Click through Driver.Raise to check mouse
''' play, screen layouts and the title-bar switch. One raw window message sent to the picture checks
''' the context menu.
''' </summary>
Public Class MouseTests
    <Fact>
    Public Sub MousePlayShipFollowsCursorAndClicksStepTheShotType()
        Using f = StartStageOne()
            Dim pic = GetValue(f, "PicOnScreen1")
            Item(f, "MousePlayToolStripMenuItem").PerformClick()
            Tick(f, 100)
            ' With mouse play on, a move to 100,200 puts the ship at Px 75 and Py 160, an offset
            ' of -25 and -40 from the cursor.
            Raise(pic, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, 100, 200, 0))
            Assert.Equal(75, IntOf(f, "ch_Jiki1_1_Px"))
            Assert.Equal(160, IntOf(f, "ch_Jiki1_1_Py"))
            ' Five clicks step Shot1_1_No from 1 to 5. The sixth click switches to Shot1_7_No 1
            ' and leaves Shot1_1's Py_Ft at 0.
            For Each shotNo In {1, 2, 3, 4, 5}
                Raise(pic, "OnClick", EventArgs.Empty)
                Assert.Equal(shotNo, IntOf(f, "ch_Jiki1_1_Shot1_1_No"))
            Next
            Raise(pic, "OnClick", EventArgs.Empty)
            Assert.Equal(1, IntOf(f, "ch_Jiki1_1_Shot1_7_No"))
            Assert.Equal(0, IntOf(f, "ch_Jiki1_1_Shot1_1_Py_Ft"))
        End Using
    End Sub

    <Fact>
    Public Sub DoubleClicksCycleTheLayoutsAndWindowClicksToggleTheTitleBar()
        Using f = StartForm()
            Dim pic = CType(GetValue(f, "PicOnScreen1"), PictureBox)
            ' Double-clicks pass through the three menu layouts and then a fourth at the origin;
            ' the fifth double-click sets igs1_1 back to 0.
            For Each bounds In {New Rectangle(463, 84, 440, 600), New Rectangle(419, 24, 528, 720), New Rectangle(401, 0, 564, 768), New Rectangle(0, 0, 440, 600)}
                Raise(pic, "OnDoubleClick", EventArgs.Empty)
                Assert.Equal(bounds, pic.Bounds)
            Next
            Raise(pic, "OnDoubleClick", EventArgs.Empty)
            Assert.Equal(0, IntOf(f, "igs1_1"))
            ' Clicking the form itself toggles between no border and Sizable.
            Raise(f, "OnClick", EventArgs.Empty)
            Assert.Equal(FormBorderStyle.None, f.FormBorderStyle)
            Raise(f, "OnClick", EventArgs.Empty)
            Assert.Equal(FormBorderStyle.Sizable, f.FormBorderStyle)
        End Using
    End Sub

    <Fact>
    Public Sub RightClickOnThePictureOpensTheMenu()
        Using f = StartForm()
            Dim pic = CType(GetValue(f, "PicOnScreen1"), PictureBox)
            Dim menu = CType(GetValue(f, "ContextMenuStrip1"), ContextMenuStrip)
            ' The message goes straight to the picture's WndProc. The menu must then be visible
            ' with 11 top-level items, and the test closes it afterwards.
            Raise(pic, "WndProc", Message.Create(pic.Handle, &H7B, pic.Handle, New IntPtr(&H640064)))
            Assert.True(menu.Visible)
            Assert.Equal(11, menu.Items.Count)
            menu.Close()
        End Using
    End Sub
End Class
