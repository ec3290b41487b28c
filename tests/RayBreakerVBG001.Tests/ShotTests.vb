Public Class ShotTests
    <Fact>
    Public Sub BombHitsTheStageBossBelowY360()
        Using f = StartStageOne()
            Tick(f, 3000)
            Key(f, Keys.T, True)
            SetElement(f, "ch_Teki1_1_Px", 54, 200)
            SetElement(f, "ch_Teki1_1_Py", 54, 200)
            SetElement(f, "ch_Jiki1_1_Shot1_7_Px", 0, 200)
            SetElement(f, "ch_Jiki1_1_Shot1_7_Py", 0, 220)
            SetElement(f, "ch_Jiki1_1_Shot1_7_Dx", 0, 0)
            SetElement(f, "ch_Jiki1_1_Shot1_7_Dy", 0, 0)
            SetElement(f, "ch_Jiki1_1_Shot1_7_Active", 0, 1)
            Tick(f)
            Assert.Equal(0, CType(GetValue(f, "ch_Jiki1_1_Shot1_7_Active"), Integer())(0))
            Assert.Equal(1, CType(GetValue(f, "ch_Teki1_1_BonBon"), Integer())(54))
        End Using
    End Sub
End Class
