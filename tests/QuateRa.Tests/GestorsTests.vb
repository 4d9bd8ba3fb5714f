' The managers' jobs through LINQ to SQL, the SQL Server stand-in and MariaDB, and the rules of the
' procedures they rest on. The database is the seeded one (scripts/db.sh --reset).
Public Class GestorsTests
    Private ReadOnly usuaris As New GestorUsuarisBD()
    Private ReadOnly cursos As New GestorCursosBD()

    Public Sub New()
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("ca-ES")
        ' The managers' MsgBox opens on the test display, where Dialegs answers it.
        If Environment.GetEnvironmentVariable("DISPLAY") Is Nothing Then Environment.SetEnvironmentVariable("DISPLAY", If(Environment.GetEnvironmentVariable("QUATERA_DISPLAY"), ":99"))
    End Sub

    <Fact>
    Public Sub Entra_amb_nom_i_contrasenya_i_torna_l_estat_d_un_inactiu()
        UsuariActiu.idUsuari = Nothing
        usuaris.CarregaUsuariActiu("admin", "admin")
        Assert.Equal("00000000A", UsuariActiu.idUsuari)
        Assert.Equal("Administrador", UsuariActiu.perfilUsuari)
        Assert.Equal(1, UsuariActiu.estatUsuari)

        UsuariActiu.idUsuari = Nothing
        usuaris.CarregaUsuariActiu("admin", "dolenta")
        Assert.Null(UsuariActiu.idUsuari)

        NouUsuari("G0000001I", "Inactiu", "Alumne", "ginactiu", "pass", estat:=0)
        usuaris.CarregaUsuariActiu("ginactiu", "pass")
        Assert.Equal("G0000001I", UsuariActiu.idUsuari)
        Assert.Equal(0, UsuariActiu.estatUsuari)
    End Sub

    <Fact>
    Public Sub Un_usuari_nou_entra_amb_el_nom_i_la_contrasenya_derivats()
        Sql("DELETE FROM Usuari WHERE Id = 'G0000002N'")
        Assert.Equal(0, usuaris.NouUsuari("G0000002N", "Marta", "Puigdemunt Soler", "C/ Nova 1", "600000000", "m@q.cat", Today, "Alumne"))
        UsuariActiu.idUsuari = Nothing
        usuaris.CarregaUsuariActiu("MPuigdemu", "Campus" & Today.Year)
        Assert.Equal("G0000002N", UsuariActiu.idUsuari)
        Assert.Equal(1, Sql("SELECT Estat FROM Usuari WHERE Id = @p0", "G0000002N"))
    End Sub

    <Fact>
    Public Sub La_baixa_i_l_alta_mantenen_les_dues_taules_i_modificar_no_toca_l_estat()
        NouUsuari("G0000003B", "Baixa", "Tutor", "gbaixa", "pass")
        usuaris.Usuari_A_Inactiu("G0000003B")
        Assert.Equal(0, Sql("SELECT Estat FROM Usuari WHERE Id = @p0", "G0000003B"))
        Assert.Equal(0, Sql("SELECT Estat FROM Autenticacio WHERE UserId = @p0", "G0000003B"))
        Assert.Equal(Today, Sql("SELECT DataBaixa FROM Usuari WHERE Id = @p0", "G0000003B"))

        usuaris.Usuari_A_actiu("G0000003B")
        Assert.Equal(1, Sql("SELECT Estat FROM Usuari WHERE Id = @p0", "G0000003B"))
        Assert.Equal(1, Sql("SELECT Estat FROM Autenticacio WHERE UserId = @p0", "G0000003B"))
        Assert.Equal(DBNull.Value, Sql("SELECT DataBaixa FROM Usuari WHERE Id = @p0", "G0000003B"))

        ' The edit page sends 0 for every active user: the user stays active, the rest changes.
        Assert.Equal(0, usuaris.ModificaUsuari("G0000003B", "Canviat", "Nou Cognom", "C/ Vella 2", "", "c@q.cat", Today, "Tutor", "gcanviat", "0"))
        Assert.Equal(1, Sql("SELECT Estat FROM Usuari WHERE Id = @p0", "G0000003B"))
        Assert.Equal("Canviat", Sql("SELECT Nom FROM Usuari WHERE Id = @p0", "G0000003B"))
        Assert.Equal("gcanviat", Sql("SELECT NomUsuari FROM Autenticacio WHERE UserId = @p0", "G0000003B"))
    End Sub

    <Fact>
    Public Sub Cerca_per_cognoms_amb_la_consulta_de_taula()
        NouUsuari("G0000004C", "Cerca", "Alumne", "gcerca", "pass")
        Dim trobats = usuaris.RetornaUsuariCognoms("omCerc").Cast(Of Object).Select(Function(u) CStr(u.Id)).ToList()
        Assert.Equal({"G0000004C"}, trobats)
        Assert.Empty(usuaris.RetornaUsuariCognoms("ningú-té-aquest").Cast(Of Object))
    End Sub

    <Fact>
    Public Sub Un_missatge_te_el_seu_historial_i_l_ultim_id()
        NouUsuari("G0000005M", "Bustia", "Alumne", "gbustia", "pass")
        Dim bustia As New GestorBustiaBD()
        bustia.NouMissatge("00000000A", "G0000005M", "Benvinguda", "Hola")
        Dim rebut = bustia.RecuperaMissatgesRebuts("G0000005M").Single()
        Assert.Equal("Benvinguda", rebut.Assumpte)
        Assert.Equal(CInt(Sql("SELECT MAX(Id) FROM Missatge")), rebut.Id)
        ' The "Creat" row was written under the id the last-id procedure gave.
        Assert.Equal(Today, bustia.ObteDataEnviat(rebut.Id, "G0000005M").Date)

        bustia.MarcaMissatgeComLlegit(rebut.Id, "G0000005M")
        Dim accions = bustia.RecuperaHistorial(rebut.Id, "G0000005M").Select(Function(h) h.Accio.Trim()).ToList()
        Assert.Equal({"Creat", "Llegit"}, accions)
    End Sub

    <Fact>
    Public Sub Els_events_del_mes_van_del_dia_u_fins_abans_del_mes_seguent()
        NouUsuari("G0000006T", "Tutor", "Tutor", "gtutor6", "pass")
        NouUsuari("G0000006A", "Alumne", "Alumne", "galumne6", "pass")
        NouCurs("CURSEVENTS", "G0000006T")
        Sql("INSERT INTO AlumnesCurs (Alumne, Curs) VALUES ('G0000006A', 'CURSEVENTS')")
        Dim calendari As New GestorCalendariBD()
        For Each dia In {#2/1/2025#, #2/28/2025#, #3/1/2025#, #1/31/2025#}
            calendari.NouEvent("Dia " & dia.ToString("dd/MM"), "", "CURSEVENTS", dia)
        Next

        UsuariActiu.idUsuari = "G0000006A"
        UsuariActiu.perfilUsuari = "Alumne"
        Dim delMes = CType(calendari.RetornaLlistaEventsMes("G0000006A", #2/14/2025#), IEnumerable).Cast(Of Object).Select(Function(e) CDate(e.Data)).ToList()
        Assert.Equal({#2/1/2025#, #2/28/2025#}, delMes)

        ' December's bounds cross the year.
        calendari.NouEvent("Cap d'any", "", "CURSEVENTS", #12/31/2025#)
        UsuariActiu.idUsuari = "G0000006T"
        UsuariActiu.perfilUsuari = "Tutor"
        Dim desembre = CType(calendari.RetornaLlistaEventsMes("G0000006T", #12/5/2025#), IEnumerable).Cast(Of Object).Count()
        Assert.Equal(1, desembre)
    End Sub

    <Fact>
    Public Sub Una_assignacio_repetida_es_refusa()
        NouUsuari("G0000007T", "Tutor", "Tutor", "gtutor7", "pass")
        NouUsuari("G0000007A", "Alumne", "Alumne", "galumne7", "pass")
        NouCurs("CURSDUPLICAT", "G0000007T")
        Assert.Equal(0, cursos.AssignaAlumne("G0000007A", "CURSDUPLICAT"))
        Dim resultat As Integer
        Assert.Equal(1, Dialegs(Sub() resultat = cursos.AssignaAlumne("G0000007A", "CURSDUPLICAT")))
        Assert.Equal(1, resultat)
        Assert.Equal(1, CInt(Sql("SELECT COUNT(*) FROM AlumnesCurs WHERE Curs = 'CURSDUPLICAT'")))

        ' Resources have no check before the call: the procedure's key refuses the second one.
        Sql("INSERT INTO Recurs (Nom) VALUES ('Recurs duplicat')")
        Dim recurs = CStr(Sql("SELECT MAX(Id) FROM Recurs"))
        Assert.Equal(0, cursos.AssignaRecurs(recurs, "CURSDUPLICAT"))
        Assert.Equal(1, Dialegs(Sub() resultat = cursos.AssignaRecurs(recurs, "CURSDUPLICAT")))
        Assert.Equal(1, resultat)
    End Sub

    <Fact>
    Public Sub Els_arguments_en_ordre_invertit_arriben_a_les_files_bones()
        NouUsuari("G0000008T", "Tutor", "Tutor", "gtutor8", "pass")
        NouUsuari("G0000008A", "Alumne", "Alumne", "galumne8", "pass")
        NouUsuari("G0000008B", "Altre", "Alumne", "galumne8b", "pass")
        NouCurs("CURSORDRE", "G0000008T")
        cursos.AssignaAlumne("G0000008A", "CURSORDRE")
        cursos.AssignaAlumne("G0000008B", "CURSORDRE")

        ' The page passes (course, student, grade).
        Assert.Equal(0, cursos.AssignaNota("CURSORDRE", "G0000008A", "Notable"))
        Assert.Equal("Notable", cursos.RetornaNotaAlumne("G0000008A", "CURSORDRE"))
        Assert.Null(cursos.RetornaNotaAlumne("G0000008B", "CURSORDRE"))

        cursos.EliminaAssignacioAlumne("G0000008A", "CURSORDRE")
        Assert.Equal({"G0000008B"}, cursos.RetornaLlistaAlumnesCurs("CURSORDRE").Select(Function(a) a.Alumne).ToArray())

        Dim test = NouTestAmbPregunta("Test ordre")
        Assert.Equal(0, cursos.AssignaTest(test.IdTest, "CURSORDRE"))
        cursos.EliminaAssignacioTest(test.IdTest, "CURSORDRE")
        Assert.Empty(cursos.RetornaLlistaTestCurs("CURSORDRE"))

        ' Contents take (name, description, type, path); the procedure (name, description, path, type).
        Sql("DELETE FROM Contingut WHERE Nom = 'Apunts'")
        Assert.Equal(0, cursos.NouContingut("Apunts", "Tema 1", "pdf", "~/ContingutCursos/Apunts.pdf"))
        Dim contingut = cursos.RetornaLlistaContinguts().Single(Function(c) c.Nom = "Apunts")
        Assert.Equal("pdf", contingut.Tipus)
        Assert.Equal("~/ContingutCursos/Apunts.pdf", contingut.Ruta)
        Assert.Equal(0, cursos.ModificaContingut(contingut.Id, "Apunts", "Tema 2", "odt", "~/ContingutCursos/Apunts.odt"))
        Dim modificat = cursos.RetornaContingut(contingut.Id).Single()
        Assert.Equal("odt", modificat.Tipus)
        Assert.Equal("~/ContingutCursos/Apunts.odt", modificat.Ruta)
    End Sub

    <Fact>
    Public Sub Un_resultat_de_test_amb_les_respostes_escollides()
        NouUsuari("G0000009T", "Tutor", "Tutor", "gtutor9", "pass")
        NouUsuari("G0000009A", "Alumne", "Alumne", "galumne9", "pass")
        NouCurs("CURSRESULTAT", "G0000009T")
        Dim test = NouTestAmbPregunta("Test resultat")
        Assert.False(cursos.ComprovaTestRealitzat(test.IdTest, "G0000009A"))
        Assert.Equal(2.0, cursos.ValorRespostaCorrecte(test.Correcta))
        Assert.Equal(-0.5, cursos.ValorRespostaIncorrecte(test.Incorrecta))

        Dim id = CInt(cursos.retornaUltimIdResultatTest.Single().Column1) + 1
        Assert.Equal(0, cursos.AfegirRespostaEscollida(id, test.Correcta, 2.0))
        Assert.Equal(0, cursos.AfegirResultatTest(test.IdTest, "CURSRESULTAT", "G0000009A", Today, 2.0))
        Assert.Equal(id, CInt(cursos.retornaUltimIdResultatTest.Single().Column1))

        Assert.True(cursos.ComprovaTestRealitzat(test.IdTest, "G0000009A"))
        Dim escollida = cursos.RetornaLlistaRespostesEscollides("G0000009A", test.IdTest).Single()
        Assert.Equal(test.Correcta, escollida.Resposta)
        Assert.Equal(2.0, escollida.PuntsPerResposta)
        Assert.Equal("Test resultat", cursos.RetornaNomTest(test.IdTest))
    End Sub
End Class
