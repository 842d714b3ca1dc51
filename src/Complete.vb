'Shown when a tool has done its work
Public Class Complete
    Inherits TextForm
End Class
