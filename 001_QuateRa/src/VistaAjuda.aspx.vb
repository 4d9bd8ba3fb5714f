Imports QuateRa
Imports QuateRa.Resources
Imports System.Web.UI.WebControls

Namespace QuateRa
Public Class VistaAjuda
    Inherits System.Web.UI.Page

    'Variables globals de la classe
    Private gestor As New GestorAjudaBD 'Gestor per a accedir amb la BD

    Public Sub IniciUsuari()
        Dim iniciPagina = ""

        If UsuariActiu.perfilUsuari.Contains("Administrador") Then
            iniciPagina = "~/Pagines/IniciAdmin.aspx"
        ElseIf UsuariActiu.perfilUsuari.Contains("Tutor") Then
            iniciPagina = "~/Pagines/IniciTutor.aspx"
        ElseIf UsuariActiu.perfilUsuari.Contains("Alumne") Then
            iniciPagina = "~/Pagines/IniciAlumne.aspx"
        End If

        'Cridem la pàgina inicial que correspon al perfil de l'usuari connectat
        Response.Redirect(iniciPagina)
    End Sub

    Public Sub CarregaAjuda()
        Try
            For Each ajuda As RetornaLlistaFAQResult In gestor.RetornaLlistaFAQ()
                'Pregunta
                Dim preg As New Literal
                preg.Mode = LiteralMode.Encode
                preg.Text = ajuda.Pregunta
                Panel1.Controls.Add(preg)
                'Resposta
                Dim linea = New Literal

                linea.Text = "<br />"
                Panel1.Controls.Add(linea)
                Dim resp As New Literal
                resp.Mode = LiteralMode.Encode
                resp.Text = ajuda.Resposta
                Panel1.Controls.Add(resp)

                'Línea divisòria
                linea = New Literal
                linea.Text = "<br /><br />"
                Panel1.Controls.Add(linea)
            Next
            Dim liniaDivisoria = New Literal()
            liniaDivisoria.Text = "<br /><br />"
            Panel1.Controls.Add(liniaDivisoria)

            'Enllaç al sistema de missatgería
            Dim msg As New HyperLink
            msg.Text = Missatges.Info_PaginaVistaAjuda_MissatgeAdmin
            msg.NavigateUrl = "~/Pagines/IniciBustia.aspx"
            Panel1.Controls.Add(msg)
        Catch ex As Exception
            MsgBox(Missatges.Error_PaginaVistaAjuda_CarregaLlistaFAQ + ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        CarregaAjuda()


    End Sub

    Protected Sub Menu1_MenuItemClick(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.MenuEventArgs) Handles Menu1.MenuItemClick
        'Quan l'usuari cliqui l'opció d'Inici, cal que consultem quin és el seu perfil per a dirigir-lo a la seva pàgina inicial
        If Menu1.SelectedItem.Value.Contains("Inici") Then
            IniciUsuari()
        End If
    End Sub

End Class
End Namespace
