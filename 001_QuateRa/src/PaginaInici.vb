Namespace QuateRa
''' <summary>
''' Base de les pàgines d'inici de cada perfil (IniciAdmin, IniciTutor, IniciAlumne): la llista de
''' notícies del perfil i la notícia escollida, que VistaNoticia mostra
''' </summary>
Public Class PaginaInici
    Inherits System.Web.UI.Page
    Dim gestor As New GestorNoticiesBD

    Public Sub CarregaNoticies(ByVal grid As GridView, ByVal perfil As String)
        Try
            grid.DataSource = gestor.RetornaLlistaNoticies(perfil)
            grid.DataBind()
        Catch ex As Exception
            MsgBox(Resources.Missatges.Error_PaginaIniciXXX_CarregaNoticies & ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Omple NoticiaActiva amb la notícia escollida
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

    ''' <summary>
    ''' Obre la notícia de la fila escollida (Cells(1) és el seu identificador)
    ''' </summary>
    Public Sub ObreNoticia(ByVal grid As GridView)
        ConstruirNoticia(CInt(grid.SelectedRow.Cells(1).Text))
        Response.Redirect("~/Pagines/VistaNoticia.aspx")
    End Sub
End Class
End Namespace
