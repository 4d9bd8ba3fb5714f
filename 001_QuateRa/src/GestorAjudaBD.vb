Namespace QuateRa
''' <summary>
''' One DataContext is created with each manager and shared by all its calls. Failures are shown to
''' the user with MsgBox and reach the caller only as 1 or Nothing.
''' </summary>
Public Class GestorAjudaBD
    Private dc As New QuateRaDataContext

    ''' <summary>
    ''' Funció que permet afegir una nova FAQ a la base de dades. 
    ''' En funció del funcionament de la BBDD es retorna un codi d'error que s'ha de mostrar per pantalla o no.
    ''' </summary>
    ''' <param name="pregunta">Pregunta a afegir</param>
    ''' <param name="respuesta">Resposta de la pregunta</param>
    ''' <returns>Codi d'error</returns>
    Public Function NovaFAQ(ByVal pregunta As String, ByVal respuesta As String) As Integer
        Dim resultat As Integer
        Try
            dc.NovaFAQ(pregunta, respuesta)
            resultat = 0
        Catch ex As Exception
            ' The error is already shown here, so callers should not show it again. A return of 0
            ' means success and 1 means failure.
            MsgBox(Resources.Missatges.Error_GestorAjudaBD_NovaFAQ & ex.Message, MsgBoxStyle.Exclamation)
            resultat = 1
        End Try
        Return resultat
    End Function
    ''' <summary>
    ''' Funció que permet modificar una FAQ.
    ''' </summary>
    ''' <param name="id">Id de la FAQ que s'ha de modificar</param>
    ''' <param name="pregunta">Pregunta</param>
    ''' <param name="respuesta">Resposta de la pregunta</param>
    ''' <returns>Codi d'error</returns>
    Public Function ModificaFAQ(ByVal id As String, ByVal pregunta As String, ByVal respuesta As String)
        ' No return type is declared, so the function returns an Object holding the Integer code.
        ' Compare it as a number.
        Dim resultat As Integer
        Try
            dc.ModificaFAQ(id, pregunta, respuesta)
            resultat = 0
        Catch ex As Exception
            MsgBox(Resources.Missatges.Error_GestorAjudaBD_ModificaFAQ & ex.Message, MsgBoxStyle.OkOnly)
            resultat = 1
        End Try
        Return resultat
    End Function
    ''' <summary>
    ''' Funció que retorna la FAQ d'un id concret
    ''' </summary>
    ''' <param name="id">Identificador de la FAQ</param>
    ''' <returns>Retorna la informació d'una FAQ a partir de l'Identificador</returns>
    ''' <remarks>RetornaLlistaFAQ_IdResult</remarks>
    Public Function RetornaFAQ(ByVal id As Integer) As System.Data.Linq.ISingleResult(Of RetornaLlistaFAQ_IdResult)
        ' The result can be enumerated only once, so copy it to a list if it must be read twice.
        ' Nothing means the query failed and the error was already shown.
        Dim resultats As System.Data.Linq.ISingleResult(Of RetornaLlistaFAQ_IdResult)
        Try
            resultats = dc.RetornaLlistaFAQ_Id(id)
        Catch ex As Exception
            MsgBox(Resources.Missatges.Error_GestorAjudaBD_RetornaFAQ & ex.Message, MsgBoxStyle.Exclamation)
            resultats = Nothing
        End Try
        Return resultats
    End Function
    ''' <summary>
    ''' Funció que retorna la llista total de FAQ
    ''' </summary>
    ''' <returns>RetornaLlistaFAQResult</returns>
    Public Function RetornaLlistaFAQ() As System.Data.Linq.ISingleResult(Of RetornaLlistaFAQResult)
        Dim resultats As System.Data.Linq.ISingleResult(Of RetornaLlistaFAQResult)
        Try
            resultats = dc.RetornaLlistaFAQ()
        Catch ex As Exception
            MsgBox(Resources.Missatges.Error_GestorAjudaBD_RetornaFAQ & ex.Message, MsgBoxStyle.Exclamation)
            resultats = Nothing
        End Try
        Return resultats
    End Function
    ''' <summary>
    ''' Funció que elimina una FAQ
    ''' </summary>
    ''' <param name="id">Identificador de la FAQ</param>
    Public Sub EliminaFAQ(ByVal id As String)
        ' A failed delete is only shown on screen. The caller gets no indication.
        Try
            dc.EliminaFAQ(id)
        Catch ex As Exception
            MsgBox(Resources.Missatges.Error_GestorAjudaBD_EliminaFAQ & ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub
End Class
End Namespace
