'The program's title and version
Public Class About
    Inherits TextForm

    Public Sub New()
        Label1.Text = My.Application.Info.Title & " " & My.Application.Info.Version.ToString
    End Sub
End Class
