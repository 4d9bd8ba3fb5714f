Namespace QuateRa
''' <summary>
''' All fields are Shared, so every caller reads and overwrites one set of values.
''' </summary>
Public Class NoticiaActiva

    Public Shared id As Integer
    Public Shared contingut As String
    Public Shared titol As String
    Public Shared perfil As String
    Public Shared data As Date

End Class
End Namespace
