Namespace QuateRa
Public Class IniciTutor
    Inherits PaginaInici

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Binds the Tutor news only on the first request; on postback view state keeps the rows
        ' for the selection handler.
        If Not IsPostBack Then CarregaNoticies(GridViewNoticies, "Tutor")
    End Sub

    Protected Sub GridViewNoticies_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles GridViewNoticies.SelectedIndexChanged
        ObreNoticia(GridViewNoticies)
    End Sub
End Class
End Namespace
