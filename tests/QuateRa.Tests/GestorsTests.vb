' The managers' jobs through LINQ to SQL, the SQL Server stand-in and MariaDB, and the rules of the
' procedures they rest on. The database is the seeded one (scripts/db.sh --reset).
Public Class GestorsTests
    Private ReadOnly usuaris As New GestorUsuarisBD()
    Private ReadOnly cursos As New GestorCursosBD()

    Public Sub New()
        ' Fixes the culture for the date and number conversions made by the managers and the
        ' checks; for example, the '/' in ToString("dd/MM") becomes this culture's date separator.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("ca-ES")
        ' The managers' MsgBox opens on the test display, where Dialegs answers it.
        If Environment.GetEnvironmentVariable("DISPLAY") Is Nothing Then Environment.SetEnvironmentVariable("DISPLAY", If(Environment.GetEnvironmentVariable("QUATERA_DISPLAY"), ":99"))
    End Sub

    <Fact>
    Public Sub Un_usuari_nou_entra_amb_el_nom_i_la_contrasenya_derivats()
        ' Deleting the user first lets the test run again on the same database.
        Sql("DELETE FROM Usuari WHERE Id = 'G0000002N'")
        Assert.Equal(0, usuaris.NouUsuari("G0000002N", "Marta", "Puigdemunt Soler", "C/ Nova 1", "600000000", "m@q.cat", Today, "Alumne"))
        ' Clears any earlier ID so the assertion below can only pass if this login loads the user.
        UsuariActiu.idUsuari = Nothing
        ' For this user the derived login is MPuigdemu, and the password is Campus followed by the
        ' current year.
        usuaris.CarregaUsuariActiu("MPuigdemu", "Campus" & Today.Year)
        Assert.Equal("G0000002N", UsuariActiu.idUsuari)
        ' A new user starts with Estat 1, the only value Login accepts.
        Assert.Equal(1, Sql("SELECT Estat FROM Usuari WHERE Id = @p0", "G0000002N"))
    End Sub

    <Fact>
    Public Sub Els_events_del_mes_van_del_dia_u_fins_abans_del_mes_seguent()
        NouUsuari("G0000006T", "Tutor", "Tutor", "gtutor6", "pass")
        NouUsuari("G0000006A", "Alumne", "Alumne", "galumne6", "pass")
        NouCurs("CURSEVENTS", "G0000006T")
        Sql("INSERT INTO AlumnesCurs (Alumne, Curs) VALUES ('G0000006A', 'CURSEVENTS')")
        Dim calendari As New GestorCalendariBD()
        ' The first and last days of the month are included, plus the day just after and the day
        ' just before the month, both of which must stay out.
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
        ' The refused repeat leaves the course with a single enrolment row.
        Assert.Equal(1, CInt(Sql("SELECT COUNT(*) FROM AlumnesCurs WHERE Curs = 'CURSDUPLICAT'")))

        ' Resources have no check before the call: the procedure's key refuses the second one.
        Sql("INSERT INTO Recurs (Nom) VALUES ('Recurs duplicat')")
        ' Takes the highest Id as the row just inserted, which relies on Ids increasing.
        Dim recurs = CStr(Sql("SELECT MAX(Id) FROM Recurs"))
        Assert.Equal(0, cursos.AssignaRecurs(recurs, "CURSDUPLICAT"))
        ' The second assignment reaches the procedure, is refused, and shows the error box that
        ' Dialegs answers.
        Assert.Equal(1, Dialegs(Sub() resultat = cursos.AssignaRecurs(recurs, "CURSDUPLICAT")))
        Assert.Equal(1, resultat)
    End Sub

End Class
