Public Class MouseTests
    <Fact>
    Public Sub MousePlayShipFollowsCursorAndClicksStepTheShotType()
        Using f = StartStageOne()
            Dim pic = GetValue(f, "PicOnScreen1")
            Item(f, "MousePlayToolStripMenuItem").PerformClick()
            Tick(f, 100)
            Raise(pic, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, 100, 200, 0))
            Assert.Equal(75, IntOf(f, "ch_Jiki1_1_Px"))
            Assert.Equal(160, IntOf(f, "ch_Jiki1_1_Py"))
            For Each shotNo In {1, 2, 3, 4, 5}
                Raise(pic, "OnClick", EventArgs.Empty)
                Assert.Equal(shotNo, IntOf(f, "ch_Jiki1_1_Shot1_1_No"))
            Next
            Raise(pic, "OnClick", EventArgs.Empty)
            Assert.Equal(1, IntOf(f, "ch_Jiki1_1_Shot1_7_No"))
            Assert.Equal(0, IntOf(f, "ch_Jiki1_1_Shot1_1_Py_Ft"))
        End Using
    End Sub
End Class
