' The pages of every user (profile, password, help, mailbox) and the administrator's user pages
' (look up, edit, deactivate, reactivate), over HTTP against the running host.
Public Class PaginesUsuarisTests

    <Fact>
    Public Sub El_perfil_mostra_les_dades_propies_i_torna_a_l_inici()
        NouUsuari("U00000001", "Perfilada", "Alumne", "uperfil", "pass")
        Dim n = Navegador.Entra("uperfil", "pass")
        ' The page reached after login must link to the profile before the test opens that page
        ' directly.
        Assert.Contains("Perfil.aspx", n.Html)
        n.Obre("/Pagines/Perfil.aspx")
        ' Each value is matched as a rendered value attribute, which shows the profile form is
        ' prefilled, not just displayed as text.
        For Each valor In {"U00000001", "Perfilada", "CognomPerfilada", "a@b.c", "uperfil"}
            Assert.Contains("value=""" & valor & """", n.Html)
        Next
        ' The "Inici" menu item returns to the start page for the user's role, which for an Alumne
        ' is IniciAlumne.aspx.
        n.Menu("Menu1", "Inici")
        Assert.Equal("/Pagines/IniciAlumne.aspx", n.Url.AbsolutePath)
    End Sub

    <Fact>
    Public Sub La_contrasenya_es_canvia_si_l_actual_es_correcta()
        NouUsuari("U00000002", "Clau", "Tutor", "uclau", "vella")
        Dim n = Navegador.Entra("uclau", "vella")
        n.Obre("/Pagines/Perfil.aspx")
        Assert.Contains("CanviContrasenya.aspx", n.Html)
        n.Obre("/Pagines/CanviContrasenya.aspx")
        ' A wrong current password comes first: the page must show the error and leave the stored
        ' password as "vella", read straight from Autenticacio.
        n.Envia("TextBoxAntiga", "dolenta", "TextBoxNova", "nova1", "TextBoxReNova", "nova1", "ButtonCanvia", "Canvia")
        Assert.Contains("contrasenya actual és incorrecta", n.Text)
        Assert.Equal("vella", Sql("SELECT Password FROM Autenticacio WHERE UserId = 'U00000002'"))

        n.Envia("TextBoxAntiga", "vella", "TextBoxNova", "nova1", "TextBoxReNova", "nova1", "ButtonCanvia", "Canvia")
        Assert.Contains("s'ha realitzat correctament", n.Text)
        ' A fresh login with the new password, landing on the Tutor start page, proves the change
        ' was stored.
        Assert.Equal("/Pagines/IniciTutor.aspx", Navegador.Entra("uclau", "nova1").Url.AbsolutePath)
    End Sub

    <Fact>
    Public Sub L_ajuda_llista_les_preguntes_frequents()
        ' Deleting before inserting keeps exactly one copy of the question when the tests run
        ' again on the same database.
        Sql("DELETE FROM Ajuda WHERE Pregunta = 'Com entro al campus?'")
        Sql("INSERT INTO Ajuda (Pregunta, Resposta) VALUES ('Com entro al campus?', 'Amb el vostre usuari i contrasenya.')")
        Dim n = Navegador.Entra("admin", "admin")
        Assert.Contains("VistaAjuda.aspx", n.Html)
        n.Obre("/Pagines/VistaAjuda.aspx")
        ' Question and answer are expected in one run of text, joined by a line break.
        Assert.Contains("Com entro al campus?<br />Amb el vostre usuari i contrasenya.", n.Text)
        Assert.Contains("IniciBustia.aspx", n.Html)
        n.Menu("Menu1", "Inici")
        Assert.Equal("/Pagines/IniciAdmin.aspx", n.Url.AbsolutePath)
    End Sub

    <Fact>
    Public Sub Un_missatge_llegit_mostra_el_seu_historial()
        NouUsuari("U00000003", "Remitent", "Tutor", "uremit", "pass")
        NouUsuari("U00000004", "Lectora", "Alumne", "ulectora", "pass")
        ' The message is created through GestorBustiaBD rather than the pages, so this test covers
        ' only reading it.
        Call New GestorBustiaBD().NouMissatge("U00000003", "U00000004", "Historial", "Llegiu-lo.")
        Dim n = Navegador.Entra("ulectora", "pass")
        n.Obre("/Pagines/IniciBustia.aspx")
        n.Selecciona("GridViewRebuts", "Historial")
        Assert.Equal("/Pagines/VistaMissatge.aspx", n.Url.AbsolutePath)
        Assert.Contains("Llegiu-lo.", n.Text)
        Assert.Contains("Remitent CognomRemitent", n.Text)
        ' No "Llegit" entry shows until CheckBox1 posts back. After that the history lists a Creat
        ' row by the sender and a Llegit row by the reader, each with a non-empty date cell
        ' between them, matched by [^<]+.
        Assert.DoesNotContain("Llegit", n.Text)
        n.Esdeveniment("CheckBox1", "", "CheckBox1", "on")
        Assert.Matches("Creat</td><td>[^<]+</td><td>Remitent CognomRemitent", n.Text)
        Assert.Matches("Llegit</td><td>[^<]+</td><td>Lectora CognomLectora", n.Text)
    End Sub

    <Fact>
    Public Sub Un_missatge_nou_s_envia_i_es_respon()
        NouUsuari("U00000005", "Emissor", "Tutor", "uemissor", "pass")
        NouUsuari("U00000006", "Receptor", "Alumne", "ureceptor", "pass")
        Dim n = Navegador.Entra("uemissor", "pass")
        n.Obre("/Pagines/IniciBustia.aspx")
        Assert.Contains("NouMissatge.aspx", n.Html)
        n.Obre("/Pagines/NouMissatge.aspx")
        ' Picking a recipient is a postback event, after which the page shows the chosen id.
        n.Esdeveniment("DropDownList1", "", "DropDownList1", "U00000006")
        Assert.Contains("U00000006", n.Text)
        n.Envia("TextBoxAssumpte", "Sortida", "TextBoxCos", "Divendres al museu.", "ButtonEnvia", "Envia")
        Assert.Equal("/Pagines/IniciBustia.aspx", n.Url.AbsolutePath)
        ' The original message's id is kept so the history entry written by the reply can be
        ' checked at the end.
        Dim original = Sql("SELECT Id FROM Missatge WHERE Remitent = 'U00000005' AND Destinatari = 'U00000006' AND Assumpte = 'Sortida' AND Cos = 'Divendres al museu.'")
        Assert.NotNull(original)

        n = Navegador.Entra("ureceptor", "pass")
        n.Obre("/Pagines/IniciBustia.aspx")
        n.Selecciona("GridViewRebuts", "Sortida")
        ' Respon opens NouMissatge with the subject "Re: Sortida" and the sender's name already
        ' filled in. Because only the button is posted, the reply keeps the prefilled fields, and
        ' its body must contain the original text.
        n.Menu("Menu1", "Respon")
        Assert.Equal("/Pagines/NouMissatge.aspx", n.Url.AbsolutePath)
        Assert.Contains("value=""Re: Sortida""", n.Html)
        Assert.Contains("Emissor CognomEmissor", n.Text)
        n.Envia("ButtonEnvia", "Envia")
        Assert.Equal("/Pagines/IniciBustia.aspx", n.Url.AbsolutePath)
        Assert.Contains("Divendres al museu.", CStr(Sql("SELECT Cos FROM Missatge WHERE Remitent = 'U00000006' AND Destinatari = 'U00000005' AND Assumpte = 'Re: Sortida'")))
        ' Replying also records a 'Respost' action by the replier against the original message,
        ' passed in as @p0.
        Assert.Equal(1L, Sql("SELECT COUNT(*) FROM Historial WHERE Missatge = @p0 AND Accio = 'Respost' AND IdUsuari = 'U00000006'", original))
    End Sub

    <Fact>
    Public Sub Sense_assumpte_el_missatge_nomes_s_envia_si_es_confirma()
        NouUsuari("U00000007", "Dubtos", "Tutor", "udubtos", "pass")
        Dim n = Navegador.Entra("udubtos", "pass")
        n.Obre("/Pagines/NouMissatge.aspx")
        ' The recipient "00000000A" is the account shown elsewhere as "Admin QuateRa".
        n.Esdeveniment("DropDownList1", "", "DropDownList1", "00000000A")
        ' Dialegs counts the browser dialogs shown so far, and Tecla sets the keys sent to them.
        ' With "Tab Return" the checks below show the send is declined. The Finally block restores
        ' plain "Return" even if the post throws.
        Dim abans = Navegador.Dialegs
        Try
            Navegador.Tecla = "Tab Return"
            n.Envia("TextBoxAssumpte", "", "TextBoxCos", "Sense assumpte.", "ButtonEnvia", "Envia")
        Finally
            Navegador.Tecla = "Return"
        End Try
        ' One confirmation appeared for the empty subject, yet the page did not move and no
        ' message was saved.
        Assert.Equal(abans + 1, Navegador.Dialegs)
        Assert.Equal("/Pagines/NouMissatge.aspx", n.Url.AbsolutePath)
        Assert.Equal(0L, Sql("SELECT COUNT(*) FROM Missatge WHERE Remitent = 'U00000007'"))

        ' The same post with plain Return accepts the dialog: a second dialog is counted and one
        ' message is stored.
        n.Envia("TextBoxAssumpte", "", "TextBoxCos", "Sense assumpte.", "ButtonEnvia", "Envia")
        Assert.Equal(abans + 2, Navegador.Dialegs)
        Assert.Equal(1L, Sql("SELECT COUNT(*) FROM Missatge WHERE Remitent = 'U00000007'"))
    End Sub

    <Fact>
    Public Sub Els_enviats_es_llisten_i_s_obren()
        NouUsuari("U00000008", "Enviador", "Alumne", "uenviador", "pass")
        ' A surname with angle brackets checks encoding: the visible text shows the brackets,
        ' while the markup holds &lt; and &gt;.
        Sql("UPDATE Usuari SET Cognoms = 'CognomEnviador <TIC>' WHERE Id = 'U00000008'")
        Call New GestorBustiaBD().NouMissatge("U00000008", "00000000A", "Informe", "Un text prou llarg per retallar-lo.")
        Dim n = Navegador.Entra("uenviador", "pass")
        n.Obre("/Pagines/IniciBustia.aspx")
        Assert.Contains("Enviats.aspx", n.Html)
        n.Obre("/Pagines/Enviats.aspx")
        ' The list cuts the body to 15 characters plus "...": "Un text prou ll" is 2+1+4+1+4+1+2 =
        ' 15 characters of "Un text prou llarg per retallar-lo.".
        Assert.Matches("Enviador CognomEnviador <TIC></td><td>Admin QuateRa</td><td>Informe</td><td>Un text prou ll\.\.\.<", n.Text)
        Assert.Contains("Enviador CognomEnviador &lt;TIC&gt;</td>", n.Html)
        n.Selecciona("GridViewEnviats", "Informe")
        Assert.Equal("/Pagines/VistaMissatge.aspx", n.Url.AbsolutePath)
        ' Opening the sent message shows the full, uncut body.
        Assert.Contains("Un text prou llarg per retallar-lo.", n.Text)
    End Sub

    <Fact>
    Public Sub Un_usuari_es_consulta_per_id_i_per_cognoms()
        NouUsuari("U00000009", "Consultada", "Alumne", "uconsult", "pass")
        Dim n = Navegador.Entra("admin", "admin")
        n.Obre("/Pagines/ConsultaUsuari.aspx")
        ' The first search matches the exact id. The second uses "omConsultad", a piece from
        ' inside the surname, so partial matches anywhere in Cognoms must be found.
        n.Envia("DropDownListCerca", "Id", "TextBoxId", "U00000009", "ButtonCercaCamp", "Cerca")
        n.Selecciona("GridViewResultatCerca", "U00000009")
        Assert.Contains("value=""uconsult""", n.Html)
        Assert.Contains("value=""CognomConsultada""", n.Html)

        n.Obre("/Pagines/ConsultaUsuari.aspx")
        n.Envia("DropDownListCerca", "Cognoms", "TextBoxCognoms", "omConsultad", "ButtonCercaCamp", "Cerca")
        n.Selecciona("GridViewResultatCerca", "U00000009")
        Assert.Contains("value=""uconsult""", n.Html)
    End Sub

    ' Opens ModificaUsuari or BaixaUsuari with the user found by id and selected.
    Private Shared Function Selecciona(pagina As String, id As String) As Navegador
        ' ModificaUsuari and BaixaUsuari share the same search controls and GridViewResultatCerca,
        ' so one helper serves both.
        Dim n = Navegador.Entra("admin", "admin")
        n.Obre("/Pagines/" & pagina & ".aspx")
        n.Envia("DropDownListCerca", "Id", "TextBoxId", id, "ButtonCercaCamp", "Cerca")
        n.Selecciona("GridViewResultatCerca", id)
        Return n
    End Function

    <Fact>
    Public Sub Un_usuari_es_modifica_despres_de_confirmar()
        NouUsuari("U00000010", "Modificable", "Alumne", "umodif", "pass")
        Dim n = Selecciona("ModificaUsuari", "U00000010")
        ' The profile is changed by its own postback before the form post, so the Tutor choice is
        ' still set when Modifica is pressed.
        n.Esdeveniment("DropDownListPerfils", "", "DropDownListPerfils", "Tutor")
        Dim abans = Navegador.Dialegs
        ' Exactly one dialog, the confirmation, is expected. The login name is checked in
        ' Autenticacio and the other fields in Usuari, and Estat must stay 1.
        n.Envia("TextBoxNom", "Modificada", "TextBoxTelefon", "600111222", "TextBoxNomUser", "unou", "ButtonModifica", "Modifica")
        Assert.Equal(abans + 1, Navegador.Dialegs)
        Assert.Contains("actualitzades correctament", n.Text)
        Assert.Equal("Modificada", Sql("SELECT Nom FROM Usuari WHERE Id = 'U00000010'"))
        Assert.Equal("600111222", Sql("SELECT Telefon FROM Usuari WHERE Id = 'U00000010'"))
        Assert.Equal("Tutor", Sql("SELECT Perfil FROM Usuari WHERE Id = 'U00000010'"))
        Assert.Equal("unou", Sql("SELECT NomUsuari FROM Autenticacio WHERE UserId = 'U00000010'"))
        Assert.Equal(1, Sql("SELECT Estat FROM Usuari WHERE Id = 'U00000010'"))
    End Sub

    <Fact>
    Public Sub Un_usuari_es_dona_de_baixa_i_es_reactiva()
        NouUsuari("U00000011", "Baixable", "Alumne", "ubaixa", "pass")
        Dim n = Selecciona("BaixaUsuari", "U00000011")
        ' Deactivating sets Estat to 0 in both Usuari and Autenticacio.
        n.Envia("ButtonInactiu", "Dona de baixa")
        Assert.Contains("L'usuari s'ha posat en inactiu.", n.Text)
        Assert.Equal(0, Sql("SELECT Estat FROM Usuari WHERE Id = 'U00000011'"))
        Assert.Equal(0, Sql("SELECT Estat FROM Autenticacio WHERE UserId = 'U00000011'"))

        n = Selecciona("ModificaUsuari", "U00000011")
        ' Ticking CheckBoxActiu on the modify page reactivates the user, and logging in works
        ' again and lands on IniciAlumne.aspx.
        n.Envia("TextBoxTelefon", "600000000", "CheckBoxActiu", "on", "ButtonModifica", "Modifica")
        Assert.Equal(1, Sql("SELECT Estat FROM Usuari WHERE Id = 'U00000011'"))
        Assert.Equal("/Pagines/IniciAlumne.aspx", Navegador.Entra("ubaixa", "pass").Url.AbsolutePath)
    End Sub

    <Fact>
    Public Sub Un_tutor_amb_cursos_no_es_dona_de_baixa()
        NouUsuari("U00000012", "Ocupat", "Tutor", "uocupat", "pass")
        ' The tutor owns a course, so deactivation must fail: one dialog, the error text, and
        ' Estat still 1.
        NouCurs("UCURSBAIXA", "U00000012")
        Dim n = Selecciona("BaixaUsuari", "U00000012")
        Dim abans = Navegador.Dialegs
        n.Envia("ButtonInactiu", "Dona de baixa")
        Assert.Equal(abans + 1, Navegador.Dialegs)
        Assert.Contains("error inesperat en posar l'usuari en inactiu", n.Text)
        Assert.Equal(1, Sql("SELECT Estat FROM Usuari WHERE Id = 'U00000012'"))
    End Sub
End Class
