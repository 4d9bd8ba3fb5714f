Imports System.Web.UI.WebControls

Namespace QuateRa
Public Class GestioAjuda
    Inherits System.Web.UI.Page
    Private gestor As New GestorAjudaBD


    ''' <summary>
    ''' Procediment que es l'encarregat de mostrar els missatges informatius.
    ''' </summary>
    ''' <param name="msg">Missatge a mostrar</param>
    Public Sub MostrarInformacioAccio(msg As String)
        LabelInfo.Text = msg
        LabelInfo.Visible = True
        ' Enabling the timer makes the notice disappear on its next tick.
        Timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' Procediment que comprovar si les dades entrades són correctes.
    ''' </summary>
    Public Function ComprovaDades() As Integer
        ' Returns 0 when both texts are filled and 1 otherwise; the question is checked first, so
        ' only one notice is shown at a time.
        Dim retorn As Integer = 0
        If TextBoxPregunta.Text = "" Then
            MostrarInformacioAccio(Resources.Missatges.Info_PaginaGestioAjuda_ComprovaDades_Pregunta)
            retorn = 1
        ElseIf TextBoxResposta.Text = "" Then
            MostrarInformacioAccio(Resources.Missatges.Info_PaginaGestioAjuda_ComprovaDades_Resposta)
            retorn = 1
        End If
        Return retorn
    End Function

    ''' <summary>
    ''' Carrega la llista de FAQ en el gridview
    ''' </summary>
    Public Sub CarregaFAQ()
        Try
            GridViewAjuda.DataSource = gestor.RetornaLlistaFAQ
            GridViewAjuda.DataBind()
        Catch ex As Exception
            MsgBox(Resources.Missatges.Error_PaginaGestioAjuda_CarregaFAQ & ex.Message, vbExclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Dóna d'alta una nova pregunta
    ''' </summary>
    Public Sub NovaFAQ()
        Try
            Dim retorn As Integer = gestor.NovaFAQ(TextBoxPregunta.Text, TextBoxResposta.Text)
            ' A notice is shown only when the result is 0; any other value shows nothing.
            If retorn = 0 Then
                MostrarInformacioAccio(Resources.Missatges.Info_PaginaGestioFAQ_NovaFAQ_OK)
            End If
        Catch ex As Exception
            MsgBox(Resources.Missatges.Info_PaginaGestioFAQ_NovaFAQ_KO & ex.Message)
        End Try
        ' The grid is reloaded whether the insert succeeded or threw.
        CarregaFAQ()
    End Sub

    Public Sub NetejaPantalla()
        LabelId.Text = ""
        TextBoxResposta.Text = ""
        TextBoxPregunta.Text = ""
    End Sub
    ''' <summary>
    ''' Recupera la informació de la fila seleccionada i l'introudeix en camps per tal de modificar el seu rang
    ''' </summary>
    Public Sub SeleccionaFAQ()
        Dim row As GridViewRow
        row = GridViewAjuda.SelectedRow

        ' Cell 1 holds the numeric FAQ id. When several rows come back the last one fills the
        ' fields; with none, the fields keep their previous values.
        For Each dades In gestor.RetornaFAQ(CInt(row.Cells(1).Text))
            TextBoxPregunta.Text = dades.Pregunta
            TextBoxResposta.Text = dades.Resposta
            ' LabelId carries the id that ModificaFAQ and EliminaFAQ act on; NetejaPantalla
            ' empties it.
            LabelId.Text = CStr(dades.Id)
        Next
    End Sub

    ''' <summary>
    ''' Modifica les dades d'una FAQ
    ''' </summary>
    Public Sub ModificaFAQ()

        Try
            Dim retorn As Integer
            retorn = CInt(gestor.ModificaFAQ(LabelId.Text, TextBoxPregunta.Text, TextBoxResposta.Text))
            If retorn = 0 Then
                MostrarInformacioAccio(Resources.Missatges.Info_PaginaGestioFAQ_ModificaFAQ_OK)
            End If
            ' Inside the Try, so the grid is not reloaded when the update throws.
            CarregaFAQ()
        Catch ex As Exception
            MsgBox(Resources.Missatges.Info_PaginaGestioFAQ_ModificaFAQ_KO & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Elimina l'entrada de la FAQ
    ''' </summary>
    ''' <returns>0 si correcte, >0 si incorrecte</returns>
    Public Function EliminaFAQ() As Integer
        Try
            ' Any exception returns 1 and leaves the grid and the fields unchanged.
            gestor.EliminaFAQ(LabelId.Text)
            CarregaFAQ()
            NetejaPantalla()
            Return 0
        Catch ex As Exception
            Return 1
        End Try
    End Function

    ''' <summary>
    ''' Accions a realitzar quan es carrega la pàgina
    ''' </summary>
    ''' <param name="sender">Objecte origen de les dades</param>
    ''' <param name="e">Informació de l'event i de l'estat dels controls</param>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The list is loaded only on the first request; on postbacks the grid keeps its view state
        ' until an action or page change reloads it.
        If Not Me.IsPostBack Then
            CarregaFAQ()
        End If
    End Sub

    ''' <summary>
    ''' Procediemnt que es l'encarregat de deshabilitar la visibilitat de la informació
    ''' </summary>
    ''' <param name="sender">Objecte origen de les dades</param>
    ''' <param name="e">Informació de l'event i de l'estat dels controls</param>
    Protected Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        LabelInfo.Visible = False
        Timer1.Enabled = False
    End Sub

    Protected Sub ButtonGrava_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonGrava.Click
        If Page.IsValid Then
            If ComprovaDades() = 0 Then
                NovaFAQ()
            End If
        End If
    End Sub

    Protected Sub GridViewAjuda_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewAjuda.SelectedIndexChanged
        SeleccionaFAQ()
    End Sub

    Protected Sub ButtonElimina_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonElimina.Click
        ' The notice shown depends only on the value EliminaFAQ returns.
        If EliminaFAQ() = 0 Then
            MostrarInformacioAccio(Resources.Missatges.Info_PaginaGestioFAQ_EliminaFAQ_OK)
        Else
            MostrarInformacioAccio(Resources.Missatges.Info_PaginaGestioFAQ_EliminaFAQ_KO)
        End If
    End Sub

    Protected Sub ButtonModifica_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonModifica.Click
        If ComprovaDades() = 0 Then
            ModificaFAQ()
        End If
    End Sub

    Protected Sub GridViewAjuda_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs) Handles GridViewAjuda.PageIndexChanging
        ' The page index is set before rebinding so the new page is the one shown.
        GridViewAjuda.PageIndex = e.NewPageIndex
        CarregaFAQ()
    End Sub

End Class
End Namespace
