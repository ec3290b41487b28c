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
        End Using
    End Sub
End Class
