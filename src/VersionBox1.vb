''' <summary>
''' The About box that menu About opens: the program's title and version from
''' My.Application.Info, and an OK button that closes it.
''' </summary>
Public Class VersionBox1
    Inherits System.Windows.Forms.Form

    Friend WithEvents LabelTitle As Label
    Friend WithEvents LabelVersion As Label
    Friend WithEvents OKButton As Button

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        LabelTitle = New Label()
        LabelVersion = New Label()
        OKButton = New Button()
        SuspendLayout()
        LabelTitle.Location = New Point(12, 12)
        LabelTitle.Size = New Size(260, 20)
        LabelVersion.Location = New Point(12, 40)
        LabelVersion.Size = New Size(260, 20)
        OKButton.Location = New Point(197, 72)
        OKButton.Size = New Size(75, 23)
        OKButton.Text = "OK"
        AcceptButton = OKButton
        ClientSize = New Size(284, 107)
        Controls.Add(LabelTitle)
        Controls.Add(LabelVersion)
        Controls.Add(OKButton)
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        StartPosition = FormStartPosition.CenterParent
        ResumeLayout(False)
    End Sub

    ''' <summary>
    ''' Caption and labels are read from My.Application.Info when the form loads, so they follow the
    ''' running assembly's title and version.
    ''' </summary>
    Private Sub VersionBox1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Text = "About " & My.Application.Info.Title
        LabelTitle.Text = My.Application.Info.Title
        LabelVersion.Text = "Version " & My.Application.Info.Version.ToString()
    End Sub

    ''' <summary>
    ''' Close alone ends the box; because AcceptButton is OKButton, Enter also runs this handler.
    ''' </summary>
    Private Sub OKButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OKButton.Click
        Close()
    End Sub
End Class
