Namespace QuateRa
''' <summary>
''' Wraps the data context's stored procedures and a few LINQ queries for courses, student
''' enrolments and grades, contents, resources and tests. Every call sits in a Try. On failure it
''' shows a message box with the exception text, and then writes return 1 while reads return
''' Nothing, an empty string, 0.0 or False. Writes that succeed return 0. The Assigna methods for
''' students, contents and tests first read the course's current list through the same procedures
''' the read methods wrap.
''' </summary>
Public Class GestorCursosBD
    ''' <summary>
    ''' One data context per manager instance is shared by every method, so the rows and queries a
    ''' method hands back stay tied to it. A LINQ to SQL data context is not thread-safe, so an
    ''' instance should not serve several threads at once.
    ''' </summary>
    Private dc As New QuateRaDataContext()

    ' ---------------------------------------------------------------- Cursos

    ''' <summary>
    ''' Funció que retorna un curs a partir del seu identificador
    ''' </summary>
    Public Function RetornaCurs(ByVal id As String) As System.Data.Linq.ISingleResult(Of RetornaCursResult)
        Try
            ' A LINQ to SQL procedure result can be enumerated only once, so a caller that binds
            ' it and then loops over it again must call this method a second time.
            Return dc.RetornaCurs(id)
        Catch ex As Exception
            MsgBox(Resources.Missatges.Error_GestorCursosBD_RetornaCurs & ex.Message, MsgBoxStyle.Exclamation)
            ' Every failure of this method yields Nothing, so callers must test for it before
            ' binding or looping.
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Funció que retorna els cursos que contenen el nom cercat
    ''' </summary>
    Public Function RetornaCursosNom(ByVal nom As String) As IEnumerable
        Try
            ' Builds a deferred query over the Curs table: nothing runs until the caller
            ' enumerates it. At that point Contains is sent as a LIKE match on Nom, so the
            ' database's collation decides case sensitivity.
            Return From cursosCercats In dc.Curs Where cursosCercats.Nom.Contains(nom) Select cursosCercats
        Catch ex As Exception
            MsgBox(Resources.Missatges.Error_GestorCursosBD_RetornaCurs & ex.Message, MsgBoxStyle.Exclamation)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Funció que retorna tots els cursos
    ''' </summary>
    Public Function RetornaLlistaCursos() As System.Data.Linq.ISingleResult(Of RetornaLlistaCursosResult)
        Try
            Return dc.RetornaLlistaCursos()
        Catch ex As Exception
            MsgBox(Resources.Missatges.Error_GestorCursosBD_RetornaCurs & ex.Message, MsgBoxStyle.Exclamation)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Funció que retorna els cursos d'un tutor
    ''' </summary>
    Public Function RetornaLlistaCursosTutor(ByVal idTutor As String) As System.Data.Linq.ISingleResult(Of RetornaLlistaCursosTutorResult)
        Try
            Return dc.RetornaLlistaCursosTutor(idTutor)
        Catch ex As Exception
            MsgBox(Resources.Missatges.Error_GestorCursosBD_RetornaCurs & ex.Message, MsgBoxStyle.Exclamation)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Funció que retorna els cursos on està assignat un alumne
    ''' </summary>
    Public Function RetornaLlistaCursosAlumne(ByVal idAlumne As String) As System.Data.Linq.ISingleResult(Of RetornaLlistaCursosAlumneResult)
        Try
            Return dc.RetornaLlistaCursosAlumne(idAlumne)
        Catch ex As Exception
            MsgBox(Resources.Missatges.Error_GestorCursosBD_RetornaCurs & ex.Message, MsgBoxStyle.Exclamation)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Funció que afegeix un curs nou. Retorna 0 si no hi ha hagut error
    ''' </summary>
    Public Function NouCurs(ByVal id As String, ByVal nom As String, ByVal descripcio As String, ByVal idTutor As String, ByVal inici As Date, ByVal fi As Date) As Integer
        Try
            ' The procedure's own return value is ignored: 0 means only that no exception came
            ' back, not that a row was written.
            dc.NouCurs(id, nom, descripcio, idTutor, inici, fi)
            Return 0
        Catch ex As Exception
            MsgBox(Resources.Missatges.Error_GestorCursosBD_NouCurs & ex.Message, MsgBoxStyle.Exclamation)
            ' Every exception, whatever its cause, collapses into 1; the cause survives only in
            ' the message box text.
            Return 1
        End Try
    End Function

    ''' <summary>
    ''' Funció que elimina un curs
    ''' </summary>
    Public Function EliminaCurs(ByVal id As String) As Integer
        Try
            dc.EliminaCurs(id)
            Return 0
        Catch ex As Exception
            MsgBox(Resources.Missatges.Error_GestorCursosBD_EliminaCurs & ex.Message, MsgBoxStyle.Exclamation)
            Return 1
        End Try
    End Function

    ' ---------------------------------------------------------------- Alumnes i notes

    ''' <summary>
    ''' Funció que retorna els alumnes d'un curs
    ''' </summary>
    Public Function RetornaLlistaAlumnesCurs(ByVal idCurs As String) As System.Data.Linq.ISingleResult(Of RetornaLlistaAlumnesCursResult)
        Try
            Return dc.RetornaLlistaAlumnesCurs(idCurs)
        Catch ex As Exception
            MsgBox(Resources.Missatges.Error_GestorCursosBD_RetornaLlistaAlumnesCurs & ex.Message, MsgBoxStyle.Exclamation)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Funció que assigna un alumne a un curs. Retorna 0 si l'ha assignat
    ''' </summary>
    Public Function AssignaAlumne(ByVal idAlumne As String, ByVal idCurs As String) As Integer
        Try
            ' Reads the course's enrolled students through the same procedure as
            ' RetornaLlistaAlumnesCurs, so the check sees the database as it stands just before
            ' the insert.
            For Each assignat As RetornaLlistaAlumnesCursResult In dc.RetornaLlistaAlumnesCurs(idCurs)
                ' Both IDs lose leading and trailing spaces before the case-sensitive Equals. A
                ' stored 'G0000007A  ' still matches 'G0000007A', while 'g0000007a' would not.
                If assignat.Alumne.Trim(" ").Equals(idAlumne.Trim(" ")) Then
                    MsgBox(Resources.Missatges.Info_GestorCursosBD_AssignaAlumne_Alumne_ja_existeix, MsgBoxStyle.Information)
                    ' A duplicate returns 1 just like an error, but it shows an information box
                    ' instead of the error one and never reaches the procedure. Callers cannot
                    ' tell the two cases apart from the return value.
                    Return 1
                End If
            Next
            ' Reached only after the whole list was scanned without a match; an empty course comes
            ' straight here.
            dc.AssignaAlumne_a_Curs(idAlumne, idCurs)
            Return 0
        Catch ex As Exception
            MsgBox(Resources.Missatges.Error_GestorCursosBD_AssignaAlumne & ex.Message, MsgBoxStyle.Exclamation)
            Return 1
        End Try
    End Function

    ''' <summary>
    ''' Funció que treu un alumne d'un curs
    ''' </summary>
    Public Function EliminaAssignacioAlumne(ByVal idAlumne As String, ByVal idCurs As String) As Integer
        Try
            ' el procediment rep primer el curs i després l'alumne
            dc.EsborraAssignacioAlumne_a_curs(idCurs, idAlumne)
            Return 0
        Catch ex As Exception
            MsgBox(Resources.Missatges.Error_GestorCursosBD_EliminaAssignacioAlumne & ex.Message, MsgBoxStyle.Exclamation)
            Return 1
        End Try
    End Function

    ''' <summary>
    ''' Funció que retorna la nota d'un alumne en un curs
    ''' </summary>
    Public Function RetornaNotaAlumne(ByVal idAlumne As String, ByVal idCurs As String) As String
        ' Starts as an empty string, so an unenrolled student, an empty course and a failed call
        ' all yield "".
        Dim nota As String = ""
        Try
            For Each assignat As RetornaLlistaAlumnesCursResult In dc.RetornaLlistaAlumnesCurs(idCurs)
                ' There is no Exit For, so if the list held the student twice, the grade from the
                ' later row is the one returned.
                If assignat.Alumne.Trim(" ").Equals(idAlumne.Trim(" ")) Then nota = assignat.Nota
            Next
        Catch ex As Exception
            MsgBox(Resources.Missatges.Error_GestorCursosBD_RetornaNotaAlumne & ex.Message, MsgBoxStyle.Exclamation)
        End Try
        Return nota
    End Function

    ''' <summary>
    ''' Funció que assigna la nota d'un alumne en un curs, amb els arguments en l'ordre del seu caller
    ''' </summary>
    Public Function AssignaNota(ByVal idCurs As String, ByVal idAlumne As String, ByVal nota As String) As Integer
        Try
            ' This method takes the course first but the procedure wants the student first, hence
            ' the swap; changing one order without the other would write grades to the wrong
            ' student and course.
            dc.AssignaNota(idAlumne, idCurs, nota)
            Return 0
        Catch ex As Exception
            MsgBox(Resources.Missatges.Error_GestorCursosBD_AssignaNota & ex.Message, MsgBoxStyle.Exclamation)
            Return 1
        End Try
    End Function

    ' ---------------------------------------------------------------- Continguts

    Public Function RetornaContingut(ByVal id As String) As System.Data.Linq.ISingleResult(Of RetornaContingutResult)
        Try
            Return dc.RetornaContingut(id)
        Catch ex As Exception
            MsgBox(Resources.Missatges.Error_GestorCursosBD_RetornaContingut & ex.Message, MsgBoxStyle.Exclamation)
            Return Nothing
        End Try
    End Function

    Public Function RetornaContingutNom(ByVal nom As String) As IEnumerable
        Try
            ' Same deferred pattern as RetornaCursosNom, over the Continguts table and filtering
            ' on Nom.
            Return From contingutsCercats In dc.Continguts Where contingutsCercats.Nom.Contains(nom) Select contingutsCercats
        Catch ex As Exception
            MsgBox(Resources.Missatges.Error_GestorCursosBD_RetornaContingut & ex.Message, MsgBoxStyle.Exclamation)
            Return Nothing
        End Try
    End Function

    Public Function RetornaLlistaContinguts() As System.Data.Linq.ISingleResult(Of RetornaLlistaContingutsResult)
        Try
            Return dc.RetornaLlistaContinguts()
        Catch ex As Exception
            MsgBox(Resources.Missatges.Error_GestorCursosBD_RetornaContingut & ex.Message, MsgBoxStyle.Exclamation)
            Return Nothing
        End Try
    End Function

    Public Function RetornaLlistaContingutsCurs(ByVal idCurs As String) As System.Data.Linq.ISingleResult(Of RetornaLlistaContingutsCursResult)
        Try
            Return dc.RetornaLlistaContingutsCurs(idCurs)
        Catch ex As Exception
            MsgBox(Resources.Missatges.Error_GestorCursosBD_RetornaLlistaContingutsCurs & ex.Message, MsgBoxStyle.Exclamation)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Funció que afegeix un contingut nou. El procediment rep la ruta abans que el tipus
    ''' </summary>
    Public Function NouContingut(ByVal nom As String, ByVal descripcio As String, ByVal tipus As String, ByVal ruta As String) As Integer
        Try
            dc.NouContingut(nom, descripcio, ruta, tipus)
            Return 0
        Catch ex As Exception
            MsgBox(Resources.Missatges.Error_GestorCursosBD_NouContingut & ex.Message, MsgBoxStyle.Exclamation)
            Return 1
        End Try
    End Function

    Public Function ModificaContingut(ByVal id As Integer, ByVal nom As String, ByVal descripcio As String, ByVal tipus As String, ByVal ruta As String) As Integer
        Try
            ' The ID is an Integer here, while the other content methods take string IDs; after
            ' it, ruta goes before tipus as in NouContingut.
            dc.ModificaContingut(id, nom, descripcio, ruta, tipus)
            Return 0
        Catch ex As Exception
            MsgBox(Resources.Missatges.Error_GestorCursosBD_ModificaContingut & ex.Message, MsgBoxStyle.Exclamation)
            Return 1
        End Try
    End Function

    Public Function EliminaContingut(ByVal id As String) As Integer
        Try
            dc.EliminaContingut(id)
            Return 0
        Catch ex As Exception
            MsgBox(Resources.Missatges.Error_GestorCursosBD_EliminaContingut & ex.Message, MsgBoxStyle.Exclamation)
            Return 1
        End Try
    End Function

    Public Function AssignaContingut(ByVal idContingut As String, ByVal idCurs As String) As Integer
        Try
            For Each assignat As RetornaLlistaContingutsCursResult In dc.RetornaLlistaContingutsCurs(idCurs)
                ' CInt converts idContingut for each row compared. A non-numeric ID throws on the
                ' first row and ends in the error box and 1. In an empty course the loop never
                ' runs, so the string goes straight to the procedure.
                If assignat.Contingut = CInt(idContingut) Then
                    MsgBox(Resources.Missatges.Info_GestorCursosBD_AssignaContingut_Contingut_ja_existeix, MsgBoxStyle.Information)
                    Return 1
                End If
            Next
            ' idContingut is passed on as the string received, while the check above compared its
            ' integer value; for example '07' matches a stored 7.
            dc.AssignaContingut(idContingut, idCurs)
            Return 0
        Catch ex As Exception
            MsgBox(Resources.Missatges.Error_GestorCursosBD_AssignaContingut & ex.Message, MsgBoxStyle.Exclamation)
            Return 1
        End Try
    End Function

    Public Function EliminaAssignacioContingut(ByVal idContingut As String, ByVal idCurs As String) As Integer
        Try
            ' Unlike the student and test removals, this procedure takes the content before the
            ' course, the same order as this method's parameters.
            dc.EsborraAssignacioContingut(idContingut, idCurs)
            Return 0
        Catch ex As Exception
            MsgBox(Resources.Missatges.Error_GestorCursosBD_EliminaAssignacioContingut & ex.Message, MsgBoxStyle.Exclamation)
            Return 1
        End Try
    End Function

    ' ---------------------------------------------------------------- Recursos

    Public Function RetornaRecurs(ByVal id As String) As System.Data.Linq.ISingleResult(Of RetornaRecursResult)
        Try
            Return dc.RetornaRecurs(id)
        Catch ex As Exception
            MsgBox(Resources.Missatges.Error_GestorCursosBD_RetornaRecurs & ex.Message, MsgBoxStyle.Exclamation)
            Return Nothing
        End Try
    End Function

    Public Function RetornaRecursNom(ByVal nom As String) As IEnumerable
        Try
            ' Deferred query over the Recurs table, as in RetornaCursosNom.
            Return From recursosCercats In dc.Recurs Where recursosCercats.Nom.Contains(nom) Select recursosCercats
        Catch ex As Exception
            MsgBox(Resources.Missatges.Error_GestorCursosBD_RetornaRecurs & ex.Message, MsgBoxStyle.Exclamation)
            Return Nothing
        End Try
    End Function

    Public Function RetornaLlistaRecursos() As System.Data.Linq.ISingleResult(Of RetornaLlistaRecursosResult)
        Try
            Return dc.RetornaLlistaRecursos()
        Catch ex As Exception
            MsgBox(Resources.Missatges.Error_GestorCursosBD_RetornaRecurs & ex.Message, MsgBoxStyle.Exclamation)
            Return Nothing
        End Try
    End Function

    Public Function RetornaLlistaRecursosCurs(ByVal idCurs As String) As System.Data.Linq.ISingleResult(Of RetornaLlistaRecursosCursResult)
        Try
            Return dc.RetornaLlistaRecursosCurs(idCurs)
        Catch ex As Exception
            MsgBox(Resources.Missatges.Error_GestorCursosBD_RetornaLlistaRecursosCurs & ex.Message, MsgBoxStyle.Exclamation)
            Return Nothing
        End Try
    End Function

    Public Function NouRecurs(ByVal nom As String, ByVal descripcio As String, ByVal tipus As String, ByVal ruta As String) As Integer
        Try
            ' Same ruta-before-tipus order as NouContingut.
            dc.NouRecurs(nom, descripcio, ruta, tipus)
            Return 0
        Catch ex As Exception
            MsgBox(Resources.Missatges.Error_GestorCursosBD_NouRecurs & ex.Message, MsgBoxStyle.Exclamation)
            Return 1
        End Try
    End Function

    Public Function ModificaRecurs(ByVal id As Integer, ByVal nom As String, ByVal descripcio As String, ByVal tipus As String, ByVal ruta As String) As Integer
        Try
            ' Same argument order as ModificaContingut: the Integer ID first, then ruta before
            ' tipus.
            dc.ModificaRecurs(id, nom, descripcio, ruta, tipus)
            Return 0
        Catch ex As Exception
            MsgBox(Resources.Missatges.Error_GestorCursosBD_ModificaRecurs & ex.Message, MsgBoxStyle.Exclamation)
            Return 1
        End Try
    End Function

    Public Function EliminaRecurs(ByVal id As String) As Integer
        Try
            dc.EliminaRecurs(id)
            Return 0
        Catch ex As Exception
            MsgBox(Resources.Missatges.Error_GestorCursosBD_EliminaRecurs & ex.Message, MsgBoxStyle.Exclamation)
            Return 1
        End Try
    End Function

    Public Function AssignaRecurs(ByVal idRecurs As String, ByVal idCurs As String) As Integer
        Try
            ' Unlike the other Assigna methods, no list check precedes this call. A repeated
            ' assignment reaches the procedure, and the database's refusal arrives as an
            ' exception, so the method returns 1 with the error box rather than an information
            ' box.
            dc.AssignaRecurs(idRecurs, idCurs)
            Return 0
        Catch ex As Exception
            MsgBox(Resources.Missatges.Error_GestorCursosBD_AssignaContingut & ex.Message, MsgBoxStyle.Exclamation)
            Return 1
        End Try
    End Function

    Public Function EliminaAssignacioRecurs(ByVal idRecurs As String, ByVal idCurs As String) As Integer
        Try
            ' Resource first, then course, matching this method's parameters as with contents.
            dc.EsborraAssignacioRecurs(idRecurs, idCurs)
            Return 0
        Catch ex As Exception
            MsgBox(Resources.Missatges.Error_GestorCursosBD_EliminaAssignacioContingut & ex.Message, MsgBoxStyle.Exclamation)
            Return 1
        End Try
    End Function

    ' ---------------------------------------------------------------- Tests

    Public Function RetornaTestId(ByVal idTest As String) As System.Data.Linq.ISingleResult(Of RetornaTest_IdResult)
        Try
            Return dc.RetornaTest_Id(idTest)
        Catch ex As Exception
            MsgBox(Resources.Missatges.Error_GestorCursosBD_RetornaTest & ex.Message, MsgBoxStyle.Exclamation)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Funció que retorna els tests que contenen el nom cercat
    ''' </summary>
    Public Function RetornaTestNom(ByVal nom As String) As IEnumerable
        Try
            ' Unlike the other name searches, which query a table, this one filters the rows the
            ' data context returns for RetornaLlistaTest. The Where clause runs only when the
            ' caller enumerates the result.
            Return From testsCercats In dc.RetornaLlistaTest() Where testsCercats.Nom.Contains(nom) Select testsCercats
        Catch ex As Exception
            MsgBox(Resources.Missatges.Error_GestorCursosBD_RetornaTest & ex.Message, MsgBoxStyle.Exclamation)
            Return Nothing
        End Try
    End Function

    Public Function RetornaNomTest(ByVal idTest As String) As String
        Dim nom As String = ""
        Try
            For Each test As RetornaTest_IdResult In dc.RetornaTest_Id(idTest)
                ' Keeps the name from the last row returned; an unknown test or a failed call
                ' leaves "".
                nom = test.Nom
            Next
        Catch ex As Exception
            MsgBox(Resources.Missatges.Error_GestorCursosBD_RetornaNomTest & ex.Message, MsgBoxStyle.Exclamation)
        End Try
        Return nom
    End Function

    Public Function RetornaLlistaTestCurs(ByVal idCurs As String) As System.Data.Linq.ISingleResult(Of RetornaLlistaTestCursResult)
        Try
            Return dc.RetornaLlistaTestCurs(idCurs)
        Catch ex As Exception
            MsgBox(Resources.Missatges.Error_GestorCursosBD_RetornaLlistaTestCurs & ex.Message, MsgBoxStyle.Exclamation)
            Return Nothing
        End Try
    End Function

    Public Function AssignaTest(ByVal idTest As String, ByVal idCurs As String) As Integer
        Try
            For Each assignat As RetornaLlistaTestCursResult In dc.RetornaLlistaTestCurs(idCurs)
                ' Same rule as AssignaContingut: the test ID must convert to an integer to be
                ' compared with each row's Test, and a match returns 1 with an information box.
                If assignat.Test = CInt(idTest) Then
                    MsgBox(Resources.Missatges.Info_GestorCursosBD_AssignaTest_Test_ja_existeix, MsgBoxStyle.Information)
                    Return 1
                End If
            Next
            dc.AssignaTest_a_curs(idTest, idCurs)
            Return 0
        Catch ex As Exception
            MsgBox(Resources.Missatges.Error_GestorCursosBD_AssignaTest & ex.Message, MsgBoxStyle.Exclamation)
            Return 1
        End Try
    End Function

    Public Function EliminaAssignacioTest(ByVal idTest As String, ByVal idCurs As String) As Integer
        Try
            ' el procediment rep primer el curs i després el test
            dc.EsborraAssignacioTest(idCurs, idTest)
            Return 0
        Catch ex As Exception
            MsgBox(Resources.Missatges.Error_GestorCursosBD_EliminaAssignacioTest & ex.Message, MsgBoxStyle.Exclamation)
            Return 1
        End Try
    End Function

    Public Function RetornaLlistaTestRealitzatsAlumne(ByVal idAlumne As String) As System.Data.Linq.ISingleResult(Of RetornaLlistaTestRealitzatsAlumneResult)
        Try
            Return dc.RetornaLlistaTestRealitzatsAlumne(idAlumne)
        Catch ex As Exception
            MsgBox(Resources.Missatges.Error_GestorCursosBD_RetornaTest & ex.Message, MsgBoxStyle.Exclamation)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Funció que diu si l'alumne ja ha realitzat el test
    ''' </summary>
    Public Function ComprovaTestRealitzat(ByVal idTest As String, ByVal idAlumne As String) As Boolean
        Dim realitzat As Boolean = False
        Try
            ' Scans every test the student has done, with no course filter, so a test done in any
            ' course counts.
            For Each resultat As RetornaLlistaTestRealitzatsAlumneResult In dc.RetornaLlistaTestRealitzatsAlumne(idAlumne)
                ' With an empty list CInt is never evaluated, so a non-numeric idTest quietly
                ' yields False. With rows present it throws on the first one and ends in the error
                ' box, also returning False.
                If resultat.Test = CInt(idTest) Then realitzat = True
            Next
        Catch ex As Exception
            MsgBox(Resources.Missatges.Error_GestorCursosBD_ComprovaTestRealitzat & ex.Message, MsgBoxStyle.Exclamation)
        End Try
        ' False stands both for a test not yet done and for a failed query.
        Return realitzat
    End Function

    Public Function RetornaLlistaRespostesEscollides(ByVal idAlumne As String, ByVal idTest As String) As System.Data.Linq.ISingleResult(Of RetornaLlistaRespostesEscollidesResult)
        Try
            ' el procediment rep primer el test i després l'alumne
            Return dc.RetornaLlistaRespostesEscollides(idTest, idAlumne)
        Catch ex As Exception
            MsgBox(Resources.Missatges.Error_GestorCursosBD_RetornaLlistaRespostesEscollides & ex.Message, MsgBoxStyle.Exclamation)
            Return Nothing
        End Try
    End Function

    Public Function RetornaLlistaPreguntesTest(ByVal idTest As String) As System.Data.Linq.ISingleResult(Of RetornaLlistaPreguntesTestResult)
        Try
            Return dc.RetornaLlistaPreguntesTest(idTest)
        Catch ex As Exception
            MsgBox(Resources.Missatges.Error_GestorCursosBD_RetornaLlistaPreguntesTest & ex.Message, MsgBoxStyle.Exclamation)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' idPregunta is an Integer, like idResultatTest in AfegirRespostaEscollida, while the other
    ''' IDs in this group are strings handed to the procedures as they come.
    ''' </summary>
    Public Function RetornaLlistaRespostesPregunta(ByVal idPregunta As Integer) As System.Data.Linq.ISingleResult(Of RetornaLlistaRespostesPreguntaResult)
        Try
            Return dc.RetornaLlistaRespostesPregunta(idPregunta)
        Catch ex As Exception
            MsgBox(Resources.Missatges.Error_GestorCursosBD_RetornaLlistaRespostesPregunta & ex.Message, MsgBoxStyle.Exclamation)
            Return Nothing
        End Try
    End Function

    Public Function RetornaRespostaId(ByVal idResposta As String) As System.Data.Linq.ISingleResult(Of RetornaRespostaIdResult)
        Try
            Return dc.RetornaRespostaId(idResposta)
        Catch ex As Exception
            MsgBox(Resources.Missatges.Error_GestorCursosBD_RetornaRespostaId & ex.Message, MsgBoxStyle.Exclamation)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Funció que retorna els punts de la pregunta d'una resposta correcta
    ''' </summary>
    Public Function ValorRespostaCorrecte(ByVal idResposta As String) As Double
        ' 0.0 is returned when the answer leads to no question or the call fails, which looks the
        ' same as a question worth nothing.
        Dim valor As Double = 0.0
        Try
            For Each pregunta As ObtePreguntaDeRespostaResult In dc.ObtePreguntaDeResposta(idResposta)
                ' If several rows came back, the value from the last one would be returned.
                valor = pregunta.PuntsRespostaCorrecte
            Next
        Catch ex As Exception
            MsgBox(Resources.Missatges.Error_GestorCursosBD_ValorResposta & ex.Message, MsgBoxStyle.Exclamation)
        End Try
        Return valor
    End Function

    ''' <summary>
    ''' Funció que retorna els punts de la pregunta d'una resposta incorrecta
    ''' </summary>
    Public Function ValorRespostaIncorrecte(ByVal idResposta As String) As Double
        Dim valor As Double = 0.0
        Try
            For Each pregunta As ObtePreguntaDeRespostaResult In dc.ObtePreguntaDeResposta(idResposta)
                ' The stored value is returned as it is, with no sign applied here; whether it
                ' subtracts depends on how the caller uses it.
                valor = pregunta.PuntsRespostaIncorrecte
            Next
        Catch ex As Exception
            MsgBox(Resources.Missatges.Error_GestorCursosBD_ValorResposta & ex.Message, MsgBoxStyle.Exclamation)
        End Try
        Return valor
    End Function

    ''' <summary>
    ''' AfegirResultatTest reports only 0 or 1, never the new row's ID. This call is how the class
    ''' yields a result ID to pass to AfegirRespostaEscollida, so it would have to follow
    ''' AfegirResultatTest.
    ''' </summary>
    Public Function retornaUltimIdResultatTest() As System.Data.Linq.ISingleResult(Of RetornaUltimIDResultatTestResult)
        Try
            Return dc.RetornaUltimIDResultatTest()
        Catch ex As Exception
            MsgBox(Resources.Missatges.Error_GestorCursosBD_AfegirResultatTest & ex.Message, MsgBoxStyle.Exclamation)
            Return Nothing
        End Try
    End Function

    Public Function AfegirRespostaEscollida(ByVal idResultatTest As Integer, ByVal idResposta As String, ByVal punts As Double) As Integer
        Try
            ' The points are stored as passed; nothing here checks them against
            ' ValorRespostaCorrecte or ValorRespostaIncorrecte.
            dc.NovaRespostaEscollida(idResultatTest, idResposta, punts)
            Return 0
        Catch ex As Exception
            MsgBox(Resources.Missatges.Error_GestorCursosBD_AfegirRespostaEscollida & ex.Message, MsgBoxStyle.Exclamation)
            Return 1
        End Try
    End Function

    Public Function AfegirResultatTest(ByVal idTest As String, ByVal idCurs As String, ByVal idAlumne As String, ByVal realitzat As Date, ByVal puntuacio As Double) As Integer
        Try
            ' puntuacio is stored as given; the total is not computed here from the chosen
            ' answers.
            dc.NouResultatTest(idTest, idCurs, idAlumne, realitzat, puntuacio)
            Return 0
        Catch ex As Exception
            MsgBox(Resources.Missatges.Error_GestorCursosBD_AfegirResultatTest & ex.Message, MsgBoxStyle.Exclamation)
            Return 1
        End Try
    End Function

End Class
End Namespace
