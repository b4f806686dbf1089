''' <summary>
''' The about dialog: the program's name and version, closed with OK.
''' </summary>
Public Class AboutForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents OKButton As New Button

    Public Sub New()
        Dim info As New Label
        info.Text = My.Application.Info.ProductName & Environment.NewLine & "Version " & My.Application.Info.Version.ToString
        info.Dock = DockStyle.Fill
        info.TextAlign = ContentAlignment.MiddleCenter
        OKButton.Text = "OK"
        OKButton.Dock = DockStyle.Bottom
        ' When the form is shown with ShowDialog, clicking OK closes it and returns OK.
        OKButton.DialogResult = DialogResult.OK
        ' The fill label is added before the bottom-docked button so that the button docks first
        ' and the label fills only the space left above it.
        Controls.Add(info)
        Controls.Add(OKButton)
        ' Enter also presses OK.
        AcceptButton = OKButton
        Text = "About garvirio"
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterParent
        MaximizeBox = False
        MinimizeBox = False
        ClientSize = New Size(300, 140)
    End Sub

End Class
