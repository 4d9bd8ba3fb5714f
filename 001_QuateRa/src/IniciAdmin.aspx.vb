Namespace QuateRa
Public Class IniciAdmin
    Inherits System.Web.UI.Page
    Dim gestor As New GestorNoticiesBD

    ''' <summary>
    ''' Carrega les notícies del perfil Administrador
    ''' </summary>
    Public Sub CarregaNoticies()
        Try
            GridViewNoticies.DataSource = gestor.RetornaLlistaNoticies("Administrador")
            GridViewNoticies.DataBind()
        Catch ex As Exception
            MsgBox(Resources.Missatges.Error_PaginaIniciXXX_CarregaNoticies & ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Omple NoticiaActiva amb la notícia escollida, que VistaNoticia mostra
    ''' </summary>
    Public Sub ConstruirNoticia(ByVal id As Integer)
        Try
            For Each noticia As RetornaNoticiaResult In gestor.RetornaNoticia(id)
                NoticiaActiva.id = noticia.Id
                NoticiaActiva.contingut = noticia.Contingut
                NoticiaActiva.titol = noticia.TextEnllac
                NoticiaActiva.perfil = noticia.Perfil
                NoticiaActiva.data = noticia.DataAlta
            Next
        Catch ex As Exception
            MsgBox(Resources.Missatges.Error_PaginaIniciXXX_ConstruirNoticia & ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not IsPostBack Then CarregaNoticies()
    End Sub

    Protected Sub GridViewNoticies_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles GridViewNoticies.SelectedIndexChanged
        ConstruirNoticia(CInt(GridViewNoticies.SelectedRow.Cells(1).Text))
        Response.Redirect("~/Pagines/VistaNoticia.aspx")
    End Sub
End Class
End Namespace
