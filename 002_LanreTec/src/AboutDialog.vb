''' <summary>
''' Help > About: shows the program's version.
''' </summary>
Friend NotInheritable Class AboutDialog
    Inherits System.Windows.Forms.Form

    Private Sub AboutDialog_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim versionLabel As New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter}
        ' Read from the open LanreTec window via GetState; First throws if none is open.
        versionLabel.Text = My.Application.Info.ProductName & " " & ApplicationHost.GetCurrent().GetState().VersionText
        ' With the label the only control, Dock Fill covers the whole 300 by 80 client area.
        Controls.Clear()
        Controls.Add(versionLabel)
        Text = My.Application.Info.Title
        ClientSize = New Size(300, 80)
        FormBorderStyle = FormBorderStyle.FixedDialog
    End Sub

End Class
