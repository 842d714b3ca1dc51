'Shown when a file is missing or a tool failed
Public Class FileError
    Inherits TextForm
End Class
