Namespace QuateRa
''' <summary>
''' Shared fields keep one copy of the user's data for the whole application, and every request and
''' page, such as VistaMissatge and VistaNoticia, reads that copy.
''' </summary>
Public Class UsuariActiu
    Public Shared idUsuari As String
    Public Shared nomUsuari As String
    Public Shared cognomUsuari As String
    Public Shared dirUsuari As String
    Public Shared telUsuari As String
    Public Shared mailUsuari As String
    Public Shared dataAlta As Date
    Public Shared estatUsuari As Integer
    Public Shared perfilUsuari As String
    Public Shared userUsuari As String
    Public Shared passUsuari As String
End Class
End Namespace
