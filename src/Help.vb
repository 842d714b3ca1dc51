'A short text on using the tabs
Public Class Help
    Inherits TextForm
End Class
