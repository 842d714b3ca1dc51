'Asks for a donation
Public Class Donate
    Inherits TextForm
    Friend WithEvents PictureBox1 As New PictureBox With {.Dock = DockStyle.Bottom, .SizeMode = PictureBoxSizeMode.CenterImage, .Image = My.Resources.btn_donate_LG}

    Public Sub New()
        ' Label1, docked Fill and added first, takes the space above this bottom-docked picture.
        Me.Controls.Add(PictureBox1)
    End Sub
End Class
