' The administrator's pages for courses, enrolment, news, calendar events, FAQ and the catalogue of
' contents and resources, over HTTP against the running host (scripts/start-web.sh), as a browser
' posts them.
Public Class PaginesAdminTests

    ' Logs in as the administrator and follows the Inici page's link to the page.
    Private Shared Function Pagina(nom As String) As Navegador
        ' A new login on each call gives the page a fresh browser with its own cookies.
        Dim n = Navegador.Entra("admin", "admin")
        ' Checking for the link on Inici shows the page is offered to the administrator. The page
        ' is then opened by its path rather than by following the link.
        Assert.Contains("href=""" & nom & ".aspx""", n.Html)
        n.Obre("/Pagines/" & nom & ".aspx")
        Return n
    End Function

    ' The postback arguments of the days a calendar shows (days since 1/1/2000), first to last.
    Private Shared Function DiesVisibles(n As Navegador, calendari As String) As String()
        ' Only all-digit arguments match, so the calendar's month-navigation links are left out.
        ' The days come in page order, so the first and last are the first and last cells the
        ' calendar draws.
        Return Regex.Matches(n.Html, "__doPostBack\('" & calendari & "','(\d+)'\)").Cast(Of Match).Select(Function(m) m.Groups(1).Value).ToArray()
    End Function

    Private Shared Function DataDe(argument As String) As Date
        ' The argument counts days from the base day, so "7" is one week after it.
        Return New Date(2000, 1, 1).AddDays(CInt(argument))
    End Function

    <Fact>
    Public Sub Un_curs_nou_es_grava_confirmat_amb_tutor_i_dates_pero_no_amb_un_id_massa_llarg()
        NouUsuari("D0000001T", "TutorAlta", "Tutor", "dtutor1", "pass")
        ' This clears any course from an earlier run that starts with the prefix, including any
        ' row that the too-long id might have left.
        Sql("DELETE FROM Curs WHERE Id LIKE 'DALTA%'")
        Dim n = Pagina("GestioCursosAdmin")
        ' Selecting the tutor fills in the tutor's full name, checked next. It also picks the
        ' tutor that the new course is saved with.
        n.Selecciona("GridViewTutors", "D0000001T")
        Assert.Contains("TutorAlta CognomTutorAlta", n.Text)
        Dim dies = DiesVisibles(n, "CalendarDataIniciCurs")
        ' The start is the first day the calendar shows and the end is the last, so the start
        ' always comes before the end.
        n.Esdeveniment("CalendarDataIniciCurs", dies.First())
        n.Esdeveniment("CalendarDataFi", dies.Last())

        Dim abans = Navegador.Dialegs
        ' The 16-character id opens one dialog, which is answered with Return. The next assertion
        ' shows that no row is saved.
        n.Envia("TextBoxIdCurs", "DALTA0123456789X", "TextBoxNomCurs", "Curs D", "TextBoxDescCurs", "Nou", "ButtonGravar", "Grava")
        ' Dialegs counts every dialog answered in the run, so only the difference from abans
        ' belongs to this post.
        Assert.Equal(abans + 1, Navegador.Dialegs)
        Assert.Equal(0, CInt(Sql("SELECT COUNT(*) FROM Curs WHERE Id LIKE 'DALTA%'")))

        ' With a short id, one more dialog is answered with Return and the course is saved.
        n.Envia("TextBoxIdCurs", "DALTA1", "TextBoxNomCurs", "Curs D", "TextBoxDescCurs", "Nou", "ButtonGravar", "Grava")
        Assert.Equal(abans + 2, Navegador.Dialegs)
        Assert.Contains("El nou curs s'ha creat correctament.", n.Text)
        Assert.Equal("D0000001T", Sql("SELECT TutorPrincipal FROM Curs WHERE Id = 'DALTA1'"))
        ' Both dates must match the calendar arguments posted earlier, converted through DataDe.
        Assert.Equal(DataDe(dies.First()), Sql("SELECT DataInici FROM Curs WHERE Id = 'DALTA1'"))
        Assert.Equal(DataDe(dies.Last()), Sql("SELECT DataFi FROM Curs WHERE Id = 'DALTA1'"))
    End Sub

    <Fact>
    Public Sub Un_curs_s_elimina_nomes_si_es_confirma()
        NouUsuari("D0000002T", "TutorBaixa", "Tutor", "dtutor2", "pass")
        NouCurs("DBAIXA1", "D0000002T")
        Dim n = Pagina("baixacursos")
        ' The course's name is "Curs DBAIXA1", so the fragment "rs DBAIXA" finds it only if the
        ' name search matches inside the text and not just at its start.
        n.Envia("DropDownListCerca", "Nom", "TextBoxCerca", "rs DBAIXA", "ButtonCercaCamp", "Cerca")
        Assert.Contains("<td>Curs DBAIXA1</td>", n.Text)
        ' A second search by Id builds the result grid whose row is selected next.
        n.Envia("DropDownListCerca", "Id", "TextBoxCerca", "DBAIXA1", "ButtonCercaCamp", "Cerca")
        n.Selecciona("GridViewResultatCerca", "DBAIXA1")
        ' Selecting the row fills the name box. Its value is checked in the raw HTML.
        Assert.Contains("value=""Curs DBAIXA1""", n.Html)
        Dim abans = Navegador.Dialegs
        Try
            ' Escape cancels the confirmation. The Finally puts Return back even if the post
            ' throws, so later dialogs are still accepted.
            Navegador.Tecla = "Escape"
            n.Envia("ButtonElimina", "Elimina")
        Finally
            Navegador.Tecla = "Return"
        End Try
        Assert.Equal(abans + 1, Navegador.Dialegs)
        ' Cancelling shows this error text and leaves the course in the table.
        Assert.Contains("error inesperat al donar de baixa el curs", n.Text)
        Assert.Equal(1, CInt(Sql("SELECT COUNT(*) FROM Curs WHERE Id = 'DBAIXA1'")))

        ' The same button, now answered with Return, confirms the removal.
        n.Envia("ButtonElimina", "Elimina")
        Assert.Contains("El curs s'ha donat de baixa correctament.", n.Text)
        Assert.Equal(0, CInt(Sql("SELECT COUNT(*) FROM Curs WHERE Id = 'DBAIXA1'")))
    End Sub

    <Fact>
    Public Sub Un_alumne_s_inscriu_i_es_desinscriu_d_un_curs()
        NouUsuari("D0000003T", "TutorInscr", "Tutor", "dtutor3", "pass")
        NouUsuari("D0000003A", "AlumInscr", "Alumne", "dalumne3", "pass")
        NouCurs("DINSCRIU1", "D0000003T")
        Dim n = Pagina("AlumnesCurs")
        n.Envia("TextBoxIdCurs", "DINSCRIU1", "DropDownListCercaCampCurs", "Id", "ButtonCercaCurs", "Cerca curs")
        Assert.Contains("TutorInscr CognomTutorInscr", n.Text)
        n.Selecciona("GridViewCursos", "DINSCRIU1")
        n.Envia("TextBoxIdAlumne", "D0000003A", "DropDownListCercaCampAlumne", "Id", "ButtonCercaAlumne", "Cerca alumne")
        n.Selecciona("GridViewAlumnes", "D0000003A")

        ' The course and student picked in the two grids are kept across the postbacks, so this
        ' adds the chosen student to the chosen course.
        n.Envia("ButtonAfegeix", "Afegeix al curs")
        Assert.Contains("L'alumne seleccionat ha estat assignat correctament al curs.", n.Text)
        Assert.Contains("<td>AlumInscr CognomAlumInscr</td>", n.Text)
        Assert.Equal(1, CInt(Sql("SELECT COUNT(*) FROM AlumnesCurs WHERE Alumne = 'D0000003A' AND Curs = 'DINSCRIU1'")))

        n.Envia("ButtonElimina", "Treu del curs")
        Assert.DoesNotContain("<td>AlumInscr CognomAlumInscr</td>", n.Text)
        ' The count covers every course, so no enrolment of the student is left anywhere.
        Assert.Equal(0, CInt(Sql("SELECT COUNT(*) FROM AlumnesCurs WHERE Alumne = 'D0000003A'")))
    End Sub

    <Fact>
    Public Sub Una_noticia_es_crea_es_modifica_i_s_elimina()
        Sql("DELETE FROM Noticies WHERE TextEnllac LIKE 'DNoticia%'")
        Dim n = Pagina("GestioNoticies")
        ' This raises the list's AutoPostBack and also posts the list's new value as a form field,
        ' since Esdeveniment passes extra pairs on to Envia.
        n.Esdeveniment("DropDownListPerfils", "", "DropDownListPerfils", "Tutor")
        ' Index 3 is the fourth day the calendar shows. DataDe turns its argument back into the
        ' date expected in the row.
        Dim dia = DiesVisibles(n, "CalendarDataAlta")(3)
        n.Esdeveniment("CalendarDataAlta", dia)
        ' The profile and date chosen in the earlier postbacks are not posted here; they must have
        ' been kept by the page to be saved.
        n.Envia("TextBoxEnllac", "DNoticia nova", "TextBoxDescripcio", "Text de la notícia", "ButtonGravar", "Grava")
        Assert.Equal("Tutor", Sql("SELECT Perfil FROM Noticies WHERE TextEnllac = 'DNoticia nova'"))
        Assert.Equal(DataDe(dia), Sql("SELECT DataAlta FROM Noticies WHERE TextEnllac = 'DNoticia nova'"))

        n.Selecciona("GridViewNoticies", "DNoticia nova")
        Assert.Contains("Text de la notícia</textarea>", n.Text)
        ' Only the link text is overridden. The description goes back as the textarea holds it
        ' after selection, so Contingut must stay unchanged.
        n.Envia("TextBoxEnllac", "DNoticia canviada", "ButtonModifica", "Modifica")
        Assert.Equal("Text de la notícia", Sql("SELECT Contingut FROM Noticies WHERE TextEnllac = 'DNoticia canviada'"))
        ' The old link text is gone, so Modifica changed the row in place rather than adding a new
        ' one.
        Assert.Equal(0, CInt(Sql("SELECT COUNT(*) FROM Noticies WHERE TextEnllac = 'DNoticia nova'")))

        n.Envia("ButtonElimina", "Elimina")
        Assert.Equal(0, CInt(Sql("SELECT COUNT(*) FROM Noticies WHERE TextEnllac LIKE 'DNoticia%'")))
        ' The cleared form dates the next news today, as the calendar shows.
        n.Envia("TextBoxEnllac", "DNoticia segona", "TextBoxDescripcio", "Una altra", "ButtonGravar", "Grava")
        ' Today has no time part, so this holds only if DataAlta is stored as a bare date.
        Assert.Equal(Today, Sql("SELECT DataAlta FROM Noticies WHERE TextEnllac = 'DNoticia segona'"))
    End Sub

    <Fact>
    Public Sub Un_esdeveniment_del_calendari_es_crea_es_modifica_i_s_elimina()
        NouUsuari("D0000005T", "TutorCal", "Tutor", "dtutor5", "pass")
        NouCurs("DCALENDARI1", "D0000005T")
        Dim n = Pagina("GestioCalendari")
        ' Choosing the course through the list's AutoPostBack ties the new event to it.
        n.Esdeveniment("DropDownListCursos", "", "DropDownListCursos", "DCALENDARI1")
        ' Index 10 is the eleventh day the calendar shows.
        Dim dia = DiesVisibles(n, "CalendarAlta")(10)
        n.Esdeveniment("CalendarAlta", dia)
        n.Envia("TextBoxDescripcio", "Examen", "ButtonGrava", "Grava")
        ' On creation, the saved description gets "_" and the course id appended to the text
        ' typed.
        Assert.Equal(DataDe(dia), Sql("SELECT Data FROM EventCalendari WHERE Curs = 'DCALENDARI1' AND Descripcio = 'Examen_DCALENDARI1'"))

        ' The row is found by the stored description, suffix included.
        n.Selecciona("GridViewEvents", "Examen_DCALENDARI1")
        n.Envia("TextBoxDescripcio", "Examen final", "ButtonModifica", "Modifica")
        ' After the change the description has no suffix and the date stays the same. The count of
        ' one shows that the row was updated, not added.
        Assert.Equal(DataDe(dia), Sql("SELECT Data FROM EventCalendari WHERE Curs = 'DCALENDARI1' AND Descripcio = 'Examen final'"))
        Assert.Equal(1, CInt(Sql("SELECT COUNT(*) FROM EventCalendari WHERE Curs = 'DCALENDARI1'")))

        n.Envia("ButtonElimina", "Elimina")
        Assert.Equal(0, CInt(Sql("SELECT COUNT(*) FROM EventCalendari WHERE Curs = 'DCALENDARI1'")))
    End Sub

    <Fact>
    Public Sub Una_pregunta_frequent_es_crea_es_modifica_i_s_elimina()
        Sql("DELETE FROM Ajuda WHERE Pregunta LIKE 'DPregunta%'")
        Dim n = Pagina("GestioAjuda")
        n.Envia("TextBoxPregunta", "DPregunta de prova?", "TextBoxResposta", "Primera resposta", "ButtonGrava", "Grava")
        Assert.Contains("La pregunta/resposta ha estat creada correctament.", n.Text)
        Assert.Equal("Primera resposta", Sql("SELECT Resposta FROM Ajuda WHERE Pregunta = 'DPregunta de prova?'"))

        n.Selecciona("GridViewAjuda", "DPregunta de prova?")
        n.Envia("TextBoxResposta", "Resposta nova", "ButtonModifica", "Modifica")
        Assert.Equal("Resposta nova", Sql("SELECT Resposta FROM Ajuda WHERE Pregunta = 'DPregunta de prova?'"))

        n.Envia("ButtonElimina", "Elimina")
        Assert.Equal(0, CInt(Sql("SELECT COUNT(*) FROM Ajuda WHERE Pregunta LIKE 'DPregunta%'")))
    End Sub

    <Fact>
    Public Sub Continguts_i_recursos_es_creen_es_modifiquen_sota_la_seva_carpeta_i_s_eliminen()
        ' Each case gives the catalogue's radio button, its table, and the folder that starts
        ' every Ruta in it.
        Dim casos = {({"RadioButtonContingut", "Contingut", "~/ContingutCursos/"}), ({"RadioButtonRecurs", "Recurs", "~/RecursosCursos/"})}
        Dim n = Pagina("GestioContingutsCurs")
        For Each cas In casos
            Sql("DELETE FROM " & cas(1) & " WHERE Nom LIKE 'DFitxer%'")
            ' This posts the radio button as the event target, with the "Cataleg" group set to
            ' that button.
            n.Esdeveniment(cas(0), "", "Cataleg", cas(0))
            n.Envia("TextBoxNom", "DFitxer1", "TextBoxDescripcio", "Apunts", "TextBoxTipus", "pdf", "ButtonGrava", "Grava")
            ' Ruta is built as folder + name + "." + type. For example, "~/ContingutCursos/" with
            ' DFitxer1 and pdf gives "~/ContingutCursos/DFitxer1.pdf".
            Assert.Equal(cas(2) & "DFitxer1.pdf", Sql("SELECT Ruta FROM " & cas(1) & " WHERE Nom = 'DFitxer1'"))

            n.Selecciona("GridViewContinguts", "DFitxer1")
            n.Envia("TextBoxNom", "DFitxer2", "ButtonModifica", "Modifica")
            Assert.Contains("El contingut s'ha modificat correctament.", n.Text)
            ' Renaming also rebuilds Ruta with the new name under the same folder.
            Assert.Equal(cas(2) & "DFitxer2.pdf", Sql("SELECT Ruta FROM " & cas(1) & " WHERE Nom = 'DFitxer2'"))

            n.Envia("ButtonElimina", "Elimina")
            ' Removing clears both names the case used from its table, ready for the next case.
            Assert.Equal(0, CInt(Sql("SELECT COUNT(*) FROM " & cas(1) & " WHERE Nom LIKE 'DFitxer%'")))
        Next
    End Sub
End Class
