Namespace QuateRa
Public Class VistaNoticia
    Inherits System.Web.UI.Page

    Public Sub CarregaNoticia()
        ' The date follows the title in parentheses with no space and is formatted by CStr in the
        ' current culture.
        LabelTitol.Text = NoticiaActiva.titol + "(" + CStr(NoticiaActiva.data) + ")"
        TextBoxNoticia.Text = NoticiaActiva.contingut
    End Sub

    Public Sub RetornaInici()
        Dim pagina As String = ""
        ' Profiles are tested by substring in this order and the first match wins, so a profile
        ' containing both Tutor and Alumne goes to IniciTutor.
        If UsuariActiu.perfilUsuari.Contains("Administrador") Then
            pagina = "~/Pagines/IniciAdmin.aspx"
        ElseIf UsuariActiu.perfilUsuari.Contains("Tutor") Then
            pagina = "~/Pagines/IniciTutor.aspx"
        ElseIf UsuariActiu.perfilUsuari.Contains("Alumne") Then
            pagina = "~/Pagines/IniciAlumne.aspx"
        End If
        Response.Redirect(pagina)
    End Sub

    ''' <summary>
    ''' The news is reloaded on every request, postbacks included.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        CarregaNoticia()
    End Sub

    Protected Sub ButtonTornar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonTornar.Click
        RetornaInici()
    End Sub
End Class
End Namespace
