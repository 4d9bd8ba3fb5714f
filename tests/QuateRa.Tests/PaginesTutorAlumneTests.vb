' The tutor's and the student's pages, over HTTP against the running host (scripts/start-web.sh), as
' a browser posts them.
Public Class PaginesTutorAlumneTests
    ''' <summary>
    ''' These fixed ids and the course are shared by every test. The constructor rebuilds them each
    ''' time.
    ''' </summary>
    Private Const Tutor = "T00000071", Alumne = "T00000072", Curs = "T7CURS"
    ''' <summary>
    ''' xUnit makes a new instance for each test, so each test gets its own fresh test with new ids.
    ''' </summary>
    Private ReadOnly prova As TestDeProva

    ' A tutor, a student enrolled in the tutor's course, and the course's content, resource, test
    ' (one question) and an event today, all made again for each test.
    Public Sub New()
        NouUsuari(Tutor, "Tutor7", "Tutor", "ttutor7", "pass")
        NouUsuari(Alumne, "Alumna7", "Alumne", "talumne7", "pass")
        NouCurs(Curs, Tutor)
        ' The student is enrolled only after NouCurs has recreated the course.
        Sql("INSERT INTO AlumnesCurs (Alumne, Curs) VALUES (@p0, @p1)", Alumne, Curs)
        Sql("INSERT INTO EventCalendari (Descripcio, Data, Curs) VALUES ('Examen T7', CURDATE(), @p0)", Curs)
        ' Chosen answers are deleted before the results, because their subquery finds them through
        ' the results that the next statement deletes.
        Sql("DELETE FROM RespostaEscollida WHERE ResultatTest IN (SELECT Id FROM ResultatTest WHERE Alumne = @p0)", Alumne)
        Sql("DELETE FROM ResultatTest WHERE Alumne = @p0", Alumne)
        ' The answers go before the question for the same reason: they are found through the
        ' question's text.
        Sql("DELETE FROM Resposta WHERE Id IN (SELECT Resposta FROM LlistaResposta WHERE Pregunta IN (SELECT Id FROM Pregunta WHERE Text = 'Pregunta de Test T7'))")
        Sql("DELETE FROM Pregunta WHERE Text = 'Pregunta de Test T7'")
        Sql("DELETE FROM Test WHERE Nom = 'Test T7'")
        ' The test is recreated, so its question and answer ids are new on every run. The tests
        ' below read them from prova.
        prova = NouTestAmbPregunta("Test T7")
        Sql("INSERT INTO TestCurs (Curs, Test) VALUES (@p0, @p1)", Curs, prova.IdTest)
        For Each taula In {({"Contingut", "ContingutsCurs"}), ({"Recurs", "RecursosCurs"})}
            Sql("DELETE FROM " & taula(0) & " WHERE Nom = @p0", taula(0) & " T7")
            ' For Recurs the path becomes "~/RecursCursos/t7.pdf", which is the path the student's
            ' course page is later checked for.
            Sql("INSERT INTO " & taula(0) & " (Nom, Descripcio, Ruta, Tipus) VALUES (@p0, 'De prova', @p1, 'pdf')", taula(0) & " T7", "~/" & taula(0) & "Cursos/t7.pdf")
            ' MAX(Id) takes the row just inserted, so the course is linked to this run's content
            ' and resource.
            Sql("INSERT INTO " & taula(1) & " (Curs, " & taula(0) & ") SELECT @p0, MAX(Id) FROM " & taula(0), Curs)
        Next
    End Sub

    <Fact>
    Public Sub El_tutor_posa_nota_a_un_alumne_del_seu_curs()
        Dim n = Navegador.Entra("ttutor7", "pass")
        Assert.Contains("GestioAlumnes.aspx", n.Html)
        n.Obre("/Pagines/GestioAlumnes.aspx")
        n.Selecciona("GridViewCursos", Curs)
        Assert.Contains("Alumna7 CognomAlumna7", n.Text)
        n.Selecciona("GridViewLlistaAlumnes", Alumne)
        ' Selecting a student in the list moves to the student's own page, where the grade is set.
        Assert.Equal("/Pagines/VistaAlumne.aspx", n.Url.AbsolutePath)
        Assert.Contains("Alumna7 CognomAlumna7", n.Text)
        n.Envia("DropDownListNota", "Notable", "ButtonAssigna", "Assigna la nota")
        Assert.Contains("La qualificació s'ha fet correctament.", n.Text)
        Assert.Equal("Notable", Sql("SELECT Nota FROM AlumnesCurs WHERE Alumne = @p0 AND Curs = @p1", Alumne, Curs))
    End Sub

    <Fact>
    Public Sub El_tutor_treu_i_torna_a_afegir_un_contingut_un_recurs_i_un_test_del_curs()
        Dim n = Navegador.Entra("ttutor7", "pass")
        ' page, name box, search grid, remove button, name, link table
        For Each cas In {({"ContingutCurs", "TextBoxNomNou", "GridViewContinguts", "ButtonEliminar", "Contingut T7", "ContingutsCurs"}),
                         ({"RecursosCurs", "TextBoxNomNou", "GridViewRecursos", "ButtonEliminar", "Recurs T7", "RecursosCurs"}),
                         ({"Test", "TextBoxNomTest", "GridViewTest", "ButtonEsborra", "Test T7", "TestCurs"})}
            ' The count is a lambda, so each call queries the link table afresh.
            Dim assignats = Function() CInt(Sql("SELECT COUNT(*) FROM " & cas(5) & " WHERE Curs = @p0", Curs))
            n.Obre("/Pagines/" & cas(0) & ".aspx")
            n.Selecciona("GridViewCursos", Curs)
            Assert.Contains(cas(4), n.Text)
            ' Nothing chosen yet: the removal fails and says so.
            n.Envia(cas(3), "Treu del curs")
            Assert.DoesNotContain("desassignat correctament del curs.", n.Text)
            n.Envia("DropDownListCerca", "Nom", cas(1), cas(4), "ButtonCerca", "Cerca")
            n.Selecciona(cas(2), cas(4))
            n.Envia(cas(3), "Treu del curs")
            Assert.Contains("desassignat correctament del curs.", n.Text)
            Assert.Equal(0, assignats())
            ' The row is selected again after the removal, because adding acts on the selected
            ' row.
            n.Selecciona(cas(2), cas(4))
            Dim abans = Navegador.Dialegs
            n.Envia("ButtonAfegir", "Afegeix al curs")
            Assert.Contains(" correctament al curs.", n.Text)
            ' No dialog may open while adding back.
            Assert.Equal(abans, Navegador.Dialegs)
            Assert.Equal(1, assignats())
        Next
    End Sub

    <Fact>
    Public Sub El_calendari_mostra_els_esdeveniments_del_mes_al_tutor_i_a_l_alumne()
        ' The event falls next month, on a day that this month's calendar does not show.
        Sql("UPDATE EventCalendari SET Data = DATE_ADD(LAST_DAY(CURDATE()), INTERVAL 20 DAY), Descripcio = 'Examen T7 <aula 3>' WHERE Curs = @p0", Curs)
        Sql("UPDATE Usuari SET Cognoms = CONCAT(Cognoms, ' <TIC>') WHERE Id IN (@p0, @p1)", Tutor, Alumne)
        For Each cas In {({"ttutor7", "Tutor7 CognomTutor7", "IniciTutor"}), ({"talumne7", "Alumna7 CognomAlumna7", "IniciAlumne"})}
            Dim n = Navegador.Entra(cas(0), "pass")
            Assert.Contains("VistaCalendari.aspx", n.Html)
            n.Obre("/Pagines/VistaCalendari.aspx")
            Assert.Contains("Calendar1", n.Html)
            ' Before moving to the next month, the event is nowhere on the page.
            Assert.DoesNotContain("Examen T7", n.Text)
            ' In the decoded text, the next-month link ends in ">". The regex takes its "V"
            ' argument and posts it to move the calendar forward one month.
            n.Esdeveniment("Calendar1", Regex.Match(n.Text, "'Calendar1','(V\d+)'\)[^>]*>>").Groups(1).Value)
            ' Once in the grid, with the user's name, and once on its day of the calendar.
            Assert.Equal(2, Regex.Matches(n.Html, "Examen T7 &lt;aula 3&gt;").Count)
            ' The user's name, with the surname given "<TIC>" above, must also be shown encoded.
            Assert.Contains(cas(1) & " &lt;TIC&gt;", n.Html)
            ' Going back through the menu's Inici item must reach the role's own Inici page.
            n.Menu("Menu1", "Inici")
            Assert.Equal("/Pagines/" & cas(2) & ".aspx", n.Url.AbsolutePath)
        Next
    End Sub

    <Fact>
    Public Sub L_alumne_veu_el_curs_i_fa_el_test_una_sola_vegada()
        ' A result removed earlier: the ids go on past it.
        Sql("INSERT INTO ResultatTest (Test, Curs, Alumne, Realitzat, Puntuacio) VALUES (@p0, @p1, @p2, CURDATE(), 0)", prova.IdTest, Curs, Alumne)
        Sql("DELETE FROM ResultatTest WHERE Alumne = @p0", Alumne)
        Dim n = Navegador.Entra("talumne7", "pass")
        ' The test is sent and then tried again. Each step is judged by how many dialogs it adds
        ' to this count.
        Dim dialegs = Navegador.Dialegs
        Assert.Contains("VistaCurs.aspx", n.Html)
        n.Obre("/Pagines/VistaCurs.aspx")
        Assert.Contains("Tutor7 CognomTutor7", n.Text)
        Assert.Contains("Contingut T7", n.Text)
        Assert.Contains("/ContingutCursos/t7.pdf", n.Html)
        ' The resource's path uses the "RecursCursos" folder built in the constructor.
        Assert.Contains("/RecursCursos/t7.pdf", n.Html)
        Assert.Contains("Test T7", n.Text)

        n.Menu("MenuTest", "Test T7")
        Assert.Equal("/Pagines/RealitzarTest.aspx", n.Url.AbsolutePath)
        Assert.Contains("Resposta dolenta", n.Text)
        ' The answer list is posted under the question's text as its field name, with the correct
        ' answer's id as the value.
        n.Envia("Pregunta de Test T7", CStr(prova.Correcta), "ButtonEnviar", "Envia")
        ' The one correct answer is worth 2, so the result shows 2 points and the row stores 2.
        Assert.Contains("Resultat del test " & prova.IdTest & ":2 punts obtesos.", n.Text)
        Assert.Equal(2.0, CDbl(Sql("SELECT Puntuacio FROM ResultatTest WHERE Alumne = @p0 AND Test = @p1 AND Curs = @p2", Alumne, prova.IdTest, Curs)))
        Assert.Equal(prova.Correcta, CInt(Sql("SELECT re.Resposta FROM RespostaEscollida re JOIN ResultatTest rt ON rt.Id = re.ResultatTest WHERE rt.Alumne = @p0", Alumne)))
        Assert.Equal(dialegs, Navegador.Dialegs)

        n.Obre("/Pagines/VistaCurs.aspx")
        n.Menu("MenuTest", "Test T7")
        ' A second attempt opens one dialog and stays on the course page, and no second result is
        ' stored.
        Assert.Equal(dialegs + 1, Navegador.Dialegs)
        Assert.Equal("/Pagines/VistaCurs.aspx", n.Url.AbsolutePath)
        Assert.Equal(1, CInt(Sql("SELECT COUNT(*) FROM ResultatTest WHERE Alumne = @p0", Alumne)))
    End Sub

    <Fact>
    Public Sub L_avaluacio_mostra_la_nota_del_curs_i_les_respostes_escollides()
        Sql("UPDATE AlumnesCurs SET Nota = 'Excel·lent' WHERE Alumne = @p0", Alumne)
        Sql("INSERT INTO ResultatTest (Test, Curs, Alumne, Realitzat, Puntuacio) VALUES (@p0, @p1, @p2, CURDATE(), 2)", prova.IdTest, Curs, Alumne)
        ' MAX(Id) ties the chosen answer to the result inserted on the line above.
        Sql("INSERT INTO RespostaEscollida (ResultatTest, Resposta, PuntsPerResposta) SELECT MAX(Id), @p0, 2 FROM ResultatTest WHERE Alumne = @p1", prova.Correcta, Alumne)
        Dim n = Navegador.Entra("talumne7", "pass")
        Assert.Contains("Avaluacio.aspx", n.Html)
        n.Obre("/Pagines/Avaluacio.aspx")
        Assert.Contains("Excel·lent", n.Text)
        n.Selecciona("GridViewTestRealitzats", "Test T7")
        Assert.Contains("Resposta bona", n.Text)
        ' The review lists only the answers chosen, so the wrong answer never shows.
        Assert.DoesNotContain("Resposta dolenta", n.Text)
    End Sub
End Class
