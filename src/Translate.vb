'Which languages the program has and where to pick one
Public Class Translate
    Inherits TextForm
End Class
