Namespace QuateRa
Public Class GestorCalendariBD
    ''' <summary>
    ''' One DataContext is shared by all calls on this manager. Errors are shown with MsgBox and
    ''' reported as 1 or Nothing.
    ''' </summary>
    Private dc As New QuateRaDataContext()

    ''' <summary>
    ''' Afegeix un event al Calendari de la escola.
    ''' </summary>
    ''' <param name="descripcio">Descripció de l'event a afegir</param>
    ''' <param name="perfil">Perfil</param>
    ''' <param name="curs">Curs</param>
    ''' <param name="data">Data a la qual s'afegeix l'event</param>
    ''' <returns>Codi d'error</returns>
    Public Function NouEvent(ByVal descripcio As String, _
                             ByVal perfil As String, _
                             ByVal curs As String, _
                             ByVal data As Date)
        ' No return type is declared, so this returns an Object holding 0 on success or 1 on
        ' failure.
        Dim resultat As Integer
        Try
            ' The procedure takes the date second, before perfil and curs, which differs from this
            ' method's parameter order.
            dc.NouEvent(descripcio, data, perfil, curs)
            resultat = 0
        Catch ex As Exception
            MsgBox(Resources.Missatges.Error_GestorCalendariBD_NouEvent & ex.Message, MsgBoxStyle.Exclamation)
            resultat = 1
        End Try
        Return resultat
    End Function
    ''' <summary>
    ''' Allows you to modify an Event of the BBDD.
    ''' </summary>
    Public Function ModificaEvent(ByVal id As String, _
                             ByVal descripcio As String, _
                             ByVal perfil As String, _
                             ByVal curs As String, _
                             ByVal data As Date)
        Dim resultat As Integer
        Try
            ' The same reordering applies here: id, descripcio, data, perfil, curs.
            dc.ModificaEvent(id, descripcio, data, perfil, curs)
            resultat = 0
        Catch ex As Exception
            MsgBox(Resources.Missatges.Error_GestorCalendariBD_ModificaEvent & ex.Message, MsgBoxStyle.OkOnly)
            resultat = 1
        End Try
        Return resultat
    End Function
    ''' <summary>
    ''' Devuelve la llista de tots els Events del calendari.
    ''' </summary>
    ''' <returns>Retorna el total d'Events del calendari en forma d'una Query</returns>
    ''' <remarks>RetornaLlistaEventsResult</remarks>
    Public Function RetornaLlistaEvents() As System.Data.Linq.ISingleResult(Of QuateRa.RetornaLlistaEventsResult)
        Dim resultats As System.Data.Linq.ISingleResult(Of RetornaLlistaEventsResult)
        Try
            resultats = dc.RetornaLlistaEvents()
        Catch ex As Exception
            MsgBox(Resources.Missatges.Error_GestorCalendariBD_RetornaLlistaEvents & ex.Message, MsgBoxStyle.Exclamation)
            resultats = Nothing
        End Try
        Return resultats
    End Function

    ''' <summary>
    ''' Devuelve la llista de tots els Events d'un curs determinat.
    ''' </summary>
    ''' <param name="idCurs">Identificador del Curs</param>
    ''' <returns>Retorna una Query amb els Events del calendari que pertanyen al idcurs</returns>
    Public Function RetornaLlistaEvents(ByVal idCurs As Integer) As System.Data.Linq.ISingleResult(Of RetornaLlistaEventsCursResult)
        Dim resultats As System.Data.Linq.ISingleResult(Of RetornaLlistaEventsCursResult)
        Try
            resultats = dc.RetornaLlistaEventsCurs(idCurs)
        Catch ex As Exception
            MsgBox(Resources.Missatges.Error_GestorCalendariBD_RetornaLlistaEvents & ex.Message, MsgBoxStyle.Exclamation)
            resultats = Nothing
        End Try
        Return resultats
    End Function



    ''' <summary>
    ''' Devuelve la llista dels Events que pertanyen al Usuari concret.
    ''' </summary>
    ''' <param name="id">Identificador del Usuari que volem recuperar els events</param>
    ''' <returns>Retorna la llista d'events del calendari d'un usuari</returns>
    ''' <remarks>RetornaLlistaEventsUsuari, RetornaLlistaEventsTutor</remarks>
    Public Function RetornaLlistaEventsUsuari(ByVal id As String)
        ' Declared as Object because the two branches return different result types. Callers must
        ' cast according to the profile.
        Dim resultats As Object
        Try
            ' The branch depends on the logged-in user's profile, not on id. Alumne is tested
            ' first, so a profile containing both words is treated as Alumne. Any other profile
            ' gets Nothing without a message.
            If UsuariActiu.perfilUsuari.Contains("Alumne") Then
                resultats = dc.RetornaLlistaEventsUsuari(id)
            ElseIf UsuariActiu.perfilUsuari.Contains("Tutor") Then
                resultats = dc.RetornaLlistaEventsTutor(id)
            Else
                resultats = Nothing
            End If
        Catch ex As Exception
            MsgBox(Resources.Missatges.Error_GestorCalendariBD_RetornaLlistaEvents & ex.Message, MsgBoxStyle.Exclamation)
            resultats = Nothing
        End Try
        Return resultats
    End Function
    ''' <summary>
    ''' Devuelve la información d'un event a partir del seu Identificador.
    ''' </summary>
    ''' <param name="idEvent">Identificador de l'Event</param>
    ''' <returns>Retorna la informació d'un Event a partir de l'Identificador</returns>
    Public Function RetornaLlistaEventsId(ByVal idEvent As Integer) As System.Data.Linq.ISingleResult(Of RetornaLlistaEvents_IdResult)
        Dim resultats As System.Data.Linq.ISingleResult(Of RetornaLlistaEvents_IdResult)
        Try
            resultats = dc.RetornaLlistaEvents_Id(idEvent)
        Catch ex As Exception
            MsgBox(Resources.Missatges.Error_GestorCalendariBD_RetornaLlistaEvents & ex.Message, MsgBoxStyle.Exclamation)
            resultats = Nothing
        End Try
        Return resultats
    End Function

    ''' <summary>
    ''' Funció que retorna els Events d'un mes ordenats pel dia del mes
    ''' </summary>
    ''' <param name="idUsuari">Identificador de l'Usuari</param>
    ''' <param name="data">Data</param>
    ''' <returns>RetornaLlistaEventsMes</returns>
    Public Function RetornaLlistaEventsMes(ByVal idUsuari As String, ByVal data As Date) As Object

        ' Builds the first day of the month of data, and of the following month, as day/month/year
        ' strings. The String-to-Date conversion uses the current culture, which must read the
        ' first part as the day. These conversions run before the Try, so a failure reaches the
        ' caller instead of a MsgBox.
        Dim dataInicial As Date = "01/" & data.Month.ToString & "/" & data.Year.ToString
        Dim dataFinal As Date = "01" & "/" & data.AddMonths(1).Month.ToString & "/" & data.Year.ToString
        'no és un gran hackeo però funciona
        If dataFinal.Month.Equals(1) Then
            dataFinal = dataFinal.AddYears(1)
        End If
        Try
            If UsuariActiu.perfilUsuari.Contains("Alumne") Then
                Return dc.RetornaLlistaEventsMes(idUsuari, dataInicial, dataFinal)
            ElseIf UsuariActiu.perfilUsuari.Contains("Tutor") Then
                Return dc.RetornaLlistaEventsMesTutor(idUsuari, dataInicial, dataFinal)
            Else
                Return Nothing
            End If
        Catch ex As Exception
            MsgBox(Resources.Missatges.Error_GestorCalendariBD_RetornaLlistaEvents & ex.Message, MsgBoxStyle.Exclamation)
            Return Nothing
        End Try
    End Function


    ''' <summary>
    ''' Allows you to remove an Event from the database.
    ''' </summary>
    ''' <param name="id">Identificador de l'Event que s'ha d'eliminar</param>
    Public Sub EliminaEvent(ByVal id As String)

        ' A failed delete is only shown on screen. The caller is not told.
        Try
            dc.EliminaEvent(id)
        Catch ex As Exception
            MsgBox(Resources.Missatges.Error_GestorCalendariBD_EliminaEvent & ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub
End Class
End Namespace
