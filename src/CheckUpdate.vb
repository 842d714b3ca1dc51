'Reads the newest version number from My.Settings.UpdateUrl and compares it with the program's:
'Groen when it is up to date, Rood when a newer one exists
Public Class CheckUpdate
    Inherits TextForm
    Friend WithEvents PictureBox1 As New PictureBox With {.Dock = DockStyle.Left, .SizeMode = PictureBoxSizeMode.CenterImage}
    Friend WithEvents CheckBox1 As New CheckBox With {.Dock = DockStyle.Bottom}

    Public Sub New()
        Me.Controls.AddRange({PictureBox1, CheckBox1})
        ' Setting the state can fire CheckedChanged, which only writes the same value back to the
        ' setting.
        CheckBox1.CheckState = My.Settings.CheckStatus
        ' TextForm's constructor ran Localize before these fields were set, so it runs again here
        ' to reach the picture and the check box.
        Localize(Me)
    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox1.CheckedChanged
        My.Settings.CheckStatus = CheckBox1.CheckState
    End Sub

    Private Sub CheckUpdate_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Dim resources As New ComponentModel.ComponentResourceManager(GetType(CheckUpdate))
        Try
            Using WC As New Net.WebClient
                ' Equal versions give False and Groen, 99.0 against any lower major version gives
                ' True and Rood, and text that is not a version throws into the Catch below.
                Dim newer As Boolean = New Version(WC.DownloadString(My.Settings.UpdateUrl).Trim) > My.Application.Info.Version
                PictureBox1.Image = If(newer, My.Resources.Rood, My.Resources.Groen)
                Label1.Text = resources.GetString(If(newer, "Rood", "Groen"))
            End Using
        Catch ex As Exception
            Label1.Text = resources.GetString("Failed")
        End Try
    End Sub
End Class
