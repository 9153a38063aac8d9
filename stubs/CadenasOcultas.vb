' Stand-in for the program's hidden strings. They are read from a table that is not part of this
' repository, so every lookup gives an empty string.
Public Class clsObtenerCodigo
    Public Function ObtenerCodigo(numero As Integer) As String
        Return ""
    End Function
End Class

Public Class clsNameForm
    Public Function ObtenerNameForm(numero As Integer) As String
        Return ""
    End Function
End Class

Public Module CadenasOcultas
    Public g_clsObtenerCodigo As New clsObtenerCodigo
    Public g_clsNameForm As New clsNameForm
End Module
