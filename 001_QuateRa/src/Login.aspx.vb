Namespace QuateRa
Public Class Login
    Inherits System.Web.UI.Page
    Dim gestor As New GestorUsuarisBD

    ''' <summary>
    ''' Porta l'usuari a la pàgina d'inici del seu perfil, com fa Perfil.IniciUsuari
    ''' </summary>
    Public Sub IniciUsuari()
        Dim url As String = ""
        ' The checks are substring matches made in order, so a profile containing both
        ' "Administrador" and "Tutor" lands on the admin page. A profile matching none leaves url
        ' empty.
        If (UsuariActiu.perfilUsuari.Contains("Administrador")) Then
            url = "~/Pagines/IniciAdmin.aspx"
        ElseIf (UsuariActiu.perfilUsuari.Contains("Tutor")) Then
            url = "~/Pagines/IniciTutor.aspx"
        ElseIf (UsuariActiu.perfilUsuari.Contains("Alumne")) Then
            url = "~/Pagines/IniciAlumne.aspx"
        End If
        Response.Redirect(url)
    End Sub

    Protected Sub ButtonEntra_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonEntra.Click
        ' CarregaUsuariActiu no esborra l'usuari anterior ni diu si no ha trobat ningú
        UsuariActiu.idUsuari = Nothing
        UsuariActiu.perfilUsuari = Nothing
        gestor.CarregaUsuariActiu(TextBoxUsuari.Text, TextBoxContrasenya.Text)

        ' idUsuari is still Nothing only if CarregaUsuariActiu found no user matching the name and
        ' password.
        If UsuariActiu.idUsuari Is Nothing Then
            LabelInfo.Text = Resources.Missatges.Error_PaginaLogin_AutenticacioIncorrecte
        ElseIf UsuariActiu.estatUsuari <> 1 Then
            ' Clears both fields so an inactive user is left with the same UsuariActiu as before
            ' any login.
            UsuariActiu.idUsuari = Nothing
            UsuariActiu.perfilUsuari = Nothing
            LabelInfo.Text = Resources.Missatges.Info_PaginaLogin_UsuariInactiu
        Else
            IniciUsuari()
        End If
    End Sub
End Class
End Namespace
