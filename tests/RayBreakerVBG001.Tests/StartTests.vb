''' <summary>
''' Checks start-up: the title picture has an image and Timer1 runs, the 200th tick moves m_Back_No
''' from 0 to 1, and the next tick replaces PicOnScreen1's image.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub StartLoadsArtRunsTimerAndEntersStageOneAfterTitle()
        Using f = StartForm()
            Assert.NotNull(CType(GetValue(f, "PicTitle01"), PictureBox).Image)
            Assert.True(CType(GetValue(f, "Timer1"), Timer).Enabled)
            Tick(f, 199)
            Assert.Equal(0, CInt(GetValue(f, "m_Back_No")))
            Tick(f)
            Assert.Equal(1, CInt(GetValue(f, "m_Back_No")))
            Dim screen = CType(GetValue(f, "PicOnScreen1"), PictureBox)
            Dim frame = screen.Image
            Tick(f)
            Assert.NotSame(frame, screen.Image)
            ' Reading Width of the replaced frame throws ArgumentException, which shows the old
            ' image was disposed when it was swapped out.
            Assert.Throws(Of ArgumentException)(Function() frame.Width)
        End Using
    End Sub
End Class
