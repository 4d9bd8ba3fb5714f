Namespace QuateRa
Public Class IniciAlumne
    Inherits PaginaInici

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Binds the Alumne news only on the first request; on postback view state keeps the rows
        ' for the selection handler.
        If Not IsPostBack Then CarregaNoticies(GridViewNoticies, "Alumne")
    End Sub

    Protected Sub GridViewNoticies_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles GridViewNoticies.SelectedIndexChanged
        ObreNoticia(GridViewNoticies)
    End Sub
End Class
End Namespace
