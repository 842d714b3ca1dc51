'How to translate the program into one's own language
Public Class TranslateIt
    Inherits TextForm
End Class
