Namespace QuateRa
Public Class GestorBustiaBD
    Private dc As New QuateRaDataContext()
    ''' <summary>
    ''' Now is read at each call, so every timestamp written through this instance (read, new
    ''' message, reply) carries the time of the call.
    ''' </summary>
    Private ReadOnly Property ara As Date
        Get
            Return Now
        End Get
    End Property

    ''' <summary>
    ''' Funció que retorna els missatges enviats per un usuari
    ''' </summary>
    ''' <param name="idUser">Identificador de l'usuari</param>
    ''' <returns>RecuperaMissatgesEnviatsResult</returns>
    Public Function RecuperaMissatgesEnviats(ByVal idUser As String) As System.Data.Linq.ISingleResult(Of RecuperaMissatgesEnviatsResult)
        Dim resultats As System.Data.Linq.ISingleResult(Of RecuperaMissatgesEnviatsResult)
        Try
            resultats = dc.RecuperaMissatgesEnviats(idUser)
        Catch ex As Exception
            MsgBox(Resources.Missatges.Error_GestorBustiaBD & ex.Message, MsgBoxStyle.Exclamation)
            resultats = Nothing
        End Try
        Return resultats
    End Function

    ''' <summary>
    ''' Funció que retorna els missatges rebuts d'un usuari
    ''' </summary>
    ''' <param name="idUser">Identificador de l'usuari</param>
    ''' <returns>RecuperaMissatgesRebutsResult</returns>
    Public Function RecuperaMissatgesRebuts(ByVal idUser As String) As System.Data.Linq.ISingleResult(Of RecuperaMissatgesRebutsResult)
        Dim resultats As System.Data.Linq.ISingleResult(Of RecuperaMissatgesRebutsResult)
        Try
            resultats = dc.RecuperaMissatgesRebuts(idUser)
        Catch ex As Exception
            MsgBox(Resources.Missatges.Error_GestorBustiaBD & ex.Message, MsgBoxStyle.Exclamation)
            resultats = Nothing
        End Try
        Return resultats
    End Function
    ''' <summary>
    ''' Funció que retorna un missatge concret
    ''' </summary>
    ''' <param name="IdMissatge">Identificador del missatge</param>
    ''' <returns>RecuperaMissatgeResult</returns>
    Public Function RecuperaMissatge(ByVal IdMissatge As Integer) As System.Data.Linq.ISingleResult(Of RecuperaMissatgeResult)
        Dim resultats As System.Data.Linq.ISingleResult(Of RecuperaMissatgeResult)
        Try
            resultats = dc.RecuperaMissatge(IdMissatge)
        Catch ex As Exception
            MsgBox(Resources.Missatges.Error_GestorBustiaBD & ex.Message, MsgBoxStyle.Exclamation)
            resultats = Nothing
        End Try
        Return resultats
    End Function
    ''' <summary>
    ''' Funció que retorna la data d'un missatge
    ''' Retorna la data en que s'ha enviat un missatge
    ''' </summary>
    ''' <param name="idMissatge">Identificador del missatge</param>
    ''' <param name="idUser">Identificador de l'usuari</param>
    ''' <returns>Date</returns>
    Public Function ObteDataEnviat(ByVal idMissatge As Integer, ByVal idUser As String) As Date
        Dim resultats As System.Data.Linq.ISingleResult(Of RecuperaHistorialResult)
        Try
            resultats = dc.RecuperaHistorial(idMissatge, idUser)
            Dim retorn As DateTime
            ' Scans the whole history. If several actions contain "Creat", the last row returned
            ' wins. Contains is case-sensitive.
            For Each resultat In resultats
                If resultat.Accio.Contains("Creat") Then
                    retorn = resultat.Data
                End If
            Next
            ' With no matching row, retorn keeps its default value, Date.MinValue.
            Return retorn
        Catch ex As Exception
            MsgBox(Resources.Missatges.Error_GestorBustiaBD & ex.Message, MsgBoxStyle.Exclamation)
            ' Nothing converted to Date is also Date.MinValue, so callers cannot tell a failure
            ' from a message without a creation entry.
            Return Nothing
        End Try
    End Function


    ''' <summary>
    ''' Marca el missatge com a llegit
    ''' </summary>
    ''' <param name="idMissatge">Identificador del missatge</param>
    ''' <param name="idUser">Identificador de l'usuari</param>
    Public Sub MarcaMissatgeComLlegit(ByVal idMissatge As Integer, ByVal idUser As String)
        Try
            dc.LlegeixMissatge(idMissatge, ara, idUser)
        Catch ex As Exception
            MsgBox(Resources.Missatges.Error_GestorBustiaBD & ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Crea un nou missatge
    ''' </summary>
    ''' <param name="idRemitent">Identificador de l'usuari Remitent</param>
    ''' <param name="idDestinatari">Identificador de l'usuari Destinatari</param>
    ''' <param name="assumpte">Assumpte</param>
    ''' <param name="cos">Cos del missatge</param>
    Public Sub NouMissatge(ByVal idRemitent As String, ByVal idDestinatari As String, ByVal assumpte As String, ByVal cos As String)
        ' A failure is shown as the other calls show theirs. If the insert succeeds but the history
        ' write fails, the message exists without a "Creat" entry, and ObteDataEnviat returns
        ' Date.MinValue for it.
        Try
            dc.NouMissatge(idRemitent, idDestinatari, assumpte, cos)
            ' The history entry needs the ID the insert just produced. The insert must come first,
            ' with the last-ID query right after it on the same context.
            Dim res As System.Data.Linq.ISingleResult(Of RetornaUltimIDMissatgeResult) = dc.RetornaUltimIDMissatge()
            For Each fila As RetornaUltimIDMissatgeResult In res
                ' Every row returned by the last-ID query gets its own history entry, keyed by
                ' Column1.
                dc.HistorialNouMissatge(fila.Column1, ara, idRemitent)
            Next
        Catch ex As Exception
            MsgBox(Resources.Missatges.Error_GestorBustiaBD & ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Funció que retorna l'historial d'un missatge determinat, si L'usuari ha rebut o no el missatge
    ''' </summary>
    ''' <param name="idMissatge">Identificador del missatge</param>
    ''' <param name="idUser">Identificador de l'usuari</param>
    ''' <returns>RecuperaHistorialResult</returns>
    Public Function RecuperaHistorial(ByVal idMissatge As Integer, ByVal idUser As String) As System.Data.Linq.ISingleResult(Of RecuperaHistorialResult)
        Dim resultats As System.Data.Linq.ISingleResult(Of RecuperaHistorialResult)
        Try
            resultats = dc.RecuperaHistorial(idMissatge, idUser)
            Return resultats
        Catch ex As Exception
            ' Returns Nothing on failure without showing any message.
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Respon un missatge
    ''' </summary>
    ''' <param name="idRemitent">Identificador del remitent</param>
    ''' <param name="idMissatge">Identificador del missatge</param>
    Public Sub ResponMissatge(ByVal idRemitent As String, ByVal idMissatge As Integer)
        Try
            ' The procedure takes the message ID first, then the time, then the sender.
            dc.ResponMissatge(idMissatge, ara, idRemitent)
        Catch ex As Exception
            MsgBox(Resources.Missatges.Error_GestorBustiaBD & ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub
End Class
End Namespace
