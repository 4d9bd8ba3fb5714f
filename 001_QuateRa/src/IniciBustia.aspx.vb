Namespace QuateRa
Public Class IniciBustia
    Inherits System.Web.UI.Page
    ''' <summary>
    ''' Message manager created with each page instance, so every request gets its own.
    ''' </summary>
    Dim gestorMissatges As New GestorBustiaBD

    ''' <summary>
    ''' Carrega els missatges rebuts per l'usuari actiu
    ''' </summary>
    Public Sub CarregaRebuts()
        Try
            ' Lists the messages received by whoever UsuariActiu currently holds; the grid is
            ' bound only on the first request.
            GridViewRebuts.DataSource = gestorMissatges.RecuperaMissatgesRebuts(UsuariActiu.idUsuari)
            GridViewRebuts.DataBind()
        Catch ex As Exception
            MsgBox(Resources.Missatges.Error_PaginaRebuts_CarregaRebuts & ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not IsPostBack Then CarregaRebuts()
    End Sub

    Protected Sub GridViewRebuts_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles GridViewRebuts.SelectedIndexChanged
        ' Cells(1) of the selected row is taken as the message identifier and passed to
        ' VistaMissatge.aspx under the session key "missatgeSeleccionat".
        Session("missatgeSeleccionat") = GridViewRebuts.SelectedRow.Cells(1).Text
        Response.Redirect("~/Pagines/VistaMissatge.aspx")
    End Sub
End Class
End Namespace
