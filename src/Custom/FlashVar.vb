' Holds a path string paired with a variable string.
Namespace Custom
    Public Class FlashVar
        Public Property strPath As String
        Public Property strVar As String
    End Class
End Namespace
