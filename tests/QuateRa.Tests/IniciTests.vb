' The start: the login page and each role's Inici page with its news, over HTTP
' against the running host (scripts/start-web.sh).
Public Class IniciTests

    ''' <summary>
    ''' Each role sees only the news for its own profile. The earlier news of every profile is
    ''' deleted first, so counting "Avís per a " finds exactly one match per page even after earlier
    ''' runs.
    ''' </summary>
    <Fact>
    Public Sub Cada_perfil_entra_a_la_seva_pagina_d_inici_amb_les_seves_noticies()
        NouUsuari("I0000001T", "Tutora", "Tutor", "itutor", "pass")
        NouUsuari("I0000001A", "Alumna", "Alumne", "ialumne", "pass")
        Sql("DELETE FROM Noticies WHERE TextEnllac LIKE 'Avís per a %'")
        For Each perfil In {"Administrador", "Tutor", "Alumne"}
            ' The link text names the profile, so the text shown on each page tells which
            ' profile's news reached it.
            Sql("INSERT INTO Noticies (Contingut, TextEnllac, Perfil, DataAlta) VALUES ('Text', @p0, @p1, CURDATE())", "Avís per a " & perfil, perfil)
        Next
        ' Each case holds the login, the password, the Inici page the login must land on, and the
        ' profile whose news must show there.
        For Each cas In {({"admin", "admin", "IniciAdmin", "Administrador"}), ({"itutor", "pass", "IniciTutor", "Tutor"}), ({"ialumne", "pass", "IniciAlumne", "Alumne"})}
            Dim n = Navegador.Entra(cas(0), cas(1))
            Assert.Equal("/Pagines/" & cas(2) & ".aspx", n.Url.AbsolutePath)
            Assert.Contains("Avís per a " & cas(3), n.Text)
            ' Exactly one match shows that the other two profiles' news is left out, not just that
            ' this role's news is present.
            Assert.Equal(1, Regex.Matches(n.Text, "Avís per a ").Count)
            Assert.Contains("IniciBustia.aspx", n.Html)
        Next
        ' The course management link is checked only for the administrator.
        Assert.Contains("GestioCursosAdmin.aspx", Navegador.Entra("admin", "admin").Html)
    End Sub

    <Fact>
    Public Sub Credencials_dolentes_i_usuari_inactiu_no_entren()
        Dim n = Navegador.Entra("admin", "dolenta")
        Assert.Equal("/Pagines/Login.aspx", n.Url.AbsolutePath)
        Assert.Contains("no són correctes", n.Text)

        NouUsuari("I0000002I", "Inactiu", "Alumne", "iinactiu", "pass", estat:=0)
        n = Navegador.Entra("iinactiu", "pass")
        Assert.Equal("/Pagines/Login.aspx", n.Url.AbsolutePath)
        ' An inactive user gets a different message from wrong credentials, and neither one leaves
        ' the login page.
        Assert.Contains("El sistema detecta que l'usuari no existeix o està inactiu.", n.Text)
    End Sub

    <Fact>
    Public Sub Una_noticia_s_obre_des_de_la_pagina_d_inici()
        Sql("DELETE FROM Noticies WHERE TextEnllac = 'Festa'")
        Sql("INSERT INTO Noticies (Contingut, TextEnllac, Perfil, DataAlta) VALUES ('Demà no hi ha classe.', 'Festa', 'Administrador', '2025-03-04')")
        Dim n = Navegador.Entra("admin", "admin")
        n.Selecciona("GridViewNoticies", "Festa")
        Assert.Equal("/Pagines/VistaNoticia.aspx", n.Url.AbsolutePath)
        ' The view shows the link text followed by the news's date in parentheses, as
        ' day/month/year without leading zeros.
        Assert.Contains("Festa(4/3/2025)", n.Text)
        Assert.Contains("Demà no hi ha classe.", n.Text)
    End Sub
End Class
