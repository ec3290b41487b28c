''' <summary>
''' Checks that the About menu item opens one visible VersionBox1 with filled-in labels, and that
''' its OK button leaves no VersionBox1 among the application's open forms.
''' </summary>
Public Class AboutTests
    <Fact>
    Public Sub AboutMenuOpensVersionBoxThatOkCloses()
        Using f = StartForm()
            Item(f, "AboutToolStripMenuItem").PerformClick()
            ' Single also fails the test if the click opened more than one box.
            Dim box = Application.OpenForms.OfType(Of RayBreakerVBG001.VersionBox1)().Single()
            Assert.True(box.Visible)
            Assert.StartsWith("Version ", CType(GetValue(box, "LabelVersion"), Label).Text)
            Assert.NotEqual("", CType(GetValue(box, "LabelTitle"), Label).Text)
            CType(GetValue(box, "OKButton"), Button).PerformClick()
            Assert.Empty(Application.OpenForms.OfType(Of RayBreakerVBG001.VersionBox1)())
        End Using
    End Sub
End Class
