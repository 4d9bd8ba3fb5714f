' A web page that fills its fields with the active user's profile from UsuariActiu and, from its
' menu, sends the user to a start page chosen by role.
Namespace QuateRa
Public Class Perfil
    Inherits System.Web.UI.Page
    Public Sub IniciUsuari()
        Dim url As String = ""
        ' Roles are checked in the order Administrador, Tutor, Alumne by substring, and the first
        ' match wins; if none match, url stays empty and that is what gets redirected.
        If (UsuariActiu.perfilUsuari.Contains("Administrador")) Then
            url = "~/Pagines/IniciAdmin.aspx"
        Else
            If (UsuariActiu.perfilUsuari.Contains("Tutor")) Then
                url = "~/Pagines/IniciTutor.aspx"
            Else
                If (UsuariActiu.perfilUsuari.Contains("Alumne")) Then
                    url = "~/Pagines/IniciAlumne.aspx"
                End If
            End If
        End If

        Response.Redirect(url)
    End Sub

    Public Sub CarregaPerfil()
        TextBoxId.Text = UsuariActiu.idUsuari
        TextBoxNom.Text = UsuariActiu.nomUsuari
        TextBoxCognoms.Text = UsuariActiu.cognomUsuari
        TextBoxAdreca.Text = UsuariActiu.dirUsuari
        TextBoxTelefon.Text = UsuariActiu.telUsuari
        TextBoxEmail.Text = UsuariActiu.mailUsuari
        CalendarDataAlta.SelectedDate = UsuariActiu.dataAlta
        TextBoxNomUser.Text = UsuariActiu.userUsuari
    End Sub

    ''' <summary>
    ''' This runs on every request, including postbacks, so the boxes are refilled from UsuariActiu
    ''' each time and any typed edits are overwritten.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        CarregaPerfil()
    End Sub

    Protected Sub Menu1_MenuItemClick(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.MenuEventArgs) Handles Menu1.MenuItemClick
        ' The check is a substring match, so any item whose Value contains "Inici" leads to the
        ' role-based redirect.
        If (Me.Menu1.SelectedItem.Value.Contains("Inici")) Then
            IniciUsuari()
        End If

    End Sub

    Protected Sub TextBoxNom_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxNom.TextChanged

    End Sub
End Class
End Namespace
