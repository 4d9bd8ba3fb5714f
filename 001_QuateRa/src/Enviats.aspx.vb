Imports System.Web.UI.WebControls

Namespace QuateRa
Public Class Enviats
    Inherits System.Web.UI.Page
    Private gestorMissatges As New GestorBustiaBD
    Private gestorUsuaris As New GestorUsuarisBD

    ''' <summary>
    ''' Procediment que recupera els missatges de l'usuari
    ''' </summary>
    Public Sub RecuperaEnviats()

        Try

            GridViewEnviats.DataSource = gestorMissatges.RecuperaMissatgesEnviats(UsuariActiu.idUsuari)
            GridViewEnviats.DataBind()

            ' Only the rows of the current grid page are visited, so only those are shortened and
            ' named.
            For Each fila As GridViewRow In GridViewEnviats.Rows

                ' Texts over 20 characters are cut to 15 plus "...", so a 30-character text shows
                ' as 18; texts of 16 to 20 characters stay whole.
                If Len(fila.Cells(5).Text) > 20 Then
                    fila.Cells(5).Text = Microsoft.VisualBasic.Left(fila.Cells(5).Text, 15) & "..."
                End If

                'Consultar nom i cognom
                fila.Cells(2).Text = Server.HtmlEncode(gestorUsuaris.ObteNomiCognomsUsuari(fila.Cells(2).Text))
                ' Cells 2 and 3 hold user ids after binding and are replaced by sender and
                ' recipient names; the indices follow the grid's column layout.
                fila.Cells(3).Text = Server.HtmlEncode(gestorUsuaris.ObteNomiCognomsUsuari(fila.Cells(3).Text))

            Next

        Catch ex As Exception
            MsgBox(Resources.Missatges.Error_PaginaEnviats_CarregaEnviats & ex.Message, vbExclamation)
        End Try

    End Sub

    ''' <summary>
    ''' Procediment que permet obrir un missatge
    ''' </summary>
    Public Sub LlegeixMissatge()

        Dim filaMissatge As GridViewRow
        filaMissatge = GridViewEnviats.SelectedRow

        ' Cell 1 holds the message id that the message view reads from the session.
        Session("missatgeSeleccionat") = filaMissatge.Cells(1).Text
        Response.Redirect("~/Pagines/VistaMissatge.aspx")

    End Sub


    ''' <summary>
    ''' Accions que es realitzen quan es carrega la pàgina
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The grid is rebound on every request, postbacks included.
        RecuperaEnviats()
    End Sub

    ''' <summary>
    ''' Accions que es realitzen quan es prem el botó llegir
    ''' </summary>
    Protected Sub GridViewEnviats_SelectedIndexChanged(sender As Object, e As EventArgs) Handles GridViewEnviats.SelectedIndexChanged
        LlegeixMissatge()
    End Sub


    ''' <summary>
    ''' Procediment que permet canviar de pàgina
    ''' </summary>
    ''' <param name="sender">Objecte origen de les dades</param>
    ''' <param name="e">Informació de l'event i de l'estat dels controls</param>
    Protected Sub GridViewEnviats_PageIndexChanging(sender As Object, e As System.Web.UI.WebControls.GridViewPageEventArgs) Handles GridViewEnviats.PageIndexChanging
        ' The page index is set before rebinding so the new page's rows are the ones processed.
        GridViewEnviats.PageIndex = e.NewPageIndex
        RecuperaEnviats()
    End Sub

End Class
End Namespace
