Namespace QuateRa
Public Class Utils
    ''' <summary>
    ''' Shared flag that stays False until assigned, with one value for the whole application.
    ''' </summary>
    Public Shared esReposta As Boolean = False
End Class
End Namespace
