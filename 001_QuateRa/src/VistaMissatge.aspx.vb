Imports System.Data.Linq

Namespace QuateRa
Public Class VistaMissatge
    Inherits System.Web.UI.Page
    Dim gestorMissatges As New GestorBustiaBD
    Dim gestorUsuaris As New GestorUsuarisBD
    Dim queryMissatge As ISingleResult(Of RecuperaMissatgeResult)
    ''' <summary>
    ''' CarregarMissatge sets this to the Id of the last message it loads, and since each request
    ''' builds a new page instance it only keeps that request's value.
    ''' </summary>
    Dim idMissatgeActual As Integer

    ''' <summary>
    ''' Builds one history row of action, date and the acting user's full name and appends it, so
    ''' rows keep the order RecuperaHistorial yields them.
    ''' </summary>
    Public Sub novaFila(ByVal fila As RecuperaHistorialResult)
        Dim nouRegistre As New TableRow()
        Dim celdaAccio, celdaData, celdaUsuari As TableCell
        celdaAccio = New TableCell()
        celdaData = New TableCell()
        celdaUsuari = New TableCell()

        celdaAccio.Text = fila.Accio
        nouRegistre.Cells.Add(celdaAccio)
        celdaData.Text = CStr(fila.Data)
        nouRegistre.Cells.Add(celdaData)
        celdaUsuari.Text = Server.HtmlEncode(gestorUsuaris.ObteNomiCognomsUsuari(fila.IdUsuari))
        nouRegistre.Cells.Add(celdaUsuari)

        TableHistorial.Rows.Add(nouRegistre)
    End Sub

    Public Sub CarregarMissatge()
        ' An absent session value converts to 0, and when several rows come back the labels end up
        ' showing the last one.
        For Each fila As RecuperaMissatgeResult In gestorMissatges.RecuperaMissatge(CInt(Session("missatgeSeleccionat")))
            LabelDe.Text = Server.HtmlEncode(gestorUsuaris.ObteNomiCognomsUsuari(fila.Remitent))
            LabelEnviat.Text = CStr(gestorMissatges.ObteDataEnviat(fila.Id, UsuariActiu.idUsuari))
            LabelAssumpte.Text = Server.HtmlEncode(fila.Assumpte)
            TextBoxCos.Text = fila.Cos
            idMissatgeActual = fila.Id
            ' This runs on every load, postbacks included, for the current user.
            gestorMissatges.MarcaMissatgeComLlegit(fila.Id, UsuariActiu.idUsuari)

            For Each registreHistorial As RecuperaHistorialResult In gestorMissatges.RecuperaHistorial(fila.Id, UsuariActiu.idUsuari)
                novaFila(registreHistorial)
            Next

        Next
    End Sub

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' There is no IsPostBack check because history rows added in code are not restored from
        ' view state, so rebuilding them on each request keeps them after the checkbox postback.
        CarregarMissatge()
    End Sub

    Protected Sub Menu1_MenuItemClick(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.MenuEventArgs) Handles Menu1.MenuItemClick
        Select Case e.Item.Value
            Case "Respón"
                Session("Resposta") = "SI"
                ' Response.Redirect ends the response here, so the redirect below is reached only
                ' for other menu items.
                Response.Redirect("~/Pagines/NouMissatge.aspx")
        End Select
        Response.Redirect("~/Pagines/IniciBustia.aspx")
    End Sub

    Protected Sub CheckBox1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ' Page_Load has already rebuilt the rows, and this only decides whether they render.
        If CheckBox1.Checked Then
            TableHistorial.Visible = True
        Else
            TableHistorial.Visible = False
        End If
    End Sub
End Class
End Namespace
