' Lets a user list, add, edit and delete course items stored in two separate lists, contents and
' resources, chosen by the RadioButtonContingut and RadioButtonRecurs options. Every action goes
' through the page's GestorCursosBD instance and then rebinds GridViewContinguts with whichever
' list is checked. Selecting a grid row fills LabelId and the text boxes. Modifica and Elimina
' then use LabelId, so a row must be selected first. Status messages appear in LabelInfo and are
' hidden again by Timer1.
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace QuateRa
Public Class GestioContingutsCurs
    Inherits System.Web.UI.Page
    ''' <summary>
    ''' A new GestorCursosBD is built each time the page object is created, so nothing in it carries
    ''' over between requests.
    ''' </summary>
    Dim gestor As New GestorCursosBD

    ''' <summary>
    ''' Turning Timer1 on here pairs with Timer1_Tick, which hides the label and turns the timer
    ''' off, so each message shows for one tick.
    ''' </summary>
    Sub MostrarInformacioAccio(ByVal msg As String)
        LabelInfo.Text = msg
        LabelInfo.Visible = True
        Timer1.Enabled = True
    End Sub
    ''' <summary>
    ''' Returns 0 when valid and 1 otherwise, and reports only the first field that fails. The empty
    ''' test uses the raw text, but the length test trims spaces first. For example, a 55-character
    ''' name ending in five spaces passes the limit of 50.
    ''' </summary>
    Function ComprovaDades() As Integer
        Dim result As Integer = 0
        If (TextBoxNom.Text = "") Or (Len(TextBoxNom.Text.Trim(" "))) > 50 Then
            MostrarInformacioAccio(Resources.Missatges.Info_PaginaGestioContingutsCurs_ComprovaDades_Nom)
            result = 1
        ElseIf ((TextBoxDescripcio.Text = "") Or (Len(TextBoxDescripcio.Text.Trim(" "))) > 50) Then
            MostrarInformacioAccio(Resources.Missatges.Info_PaginaGestioContingutsCurs_ComprovaDades_Descripcio)
            result = 1
        ElseIf ((TextBoxTipus.Text = "") Or (Len(TextBoxTipus.Text.Trim(" "))) > 10) Then
            MostrarInformacioAccio(Resources.Missatges.Info_PaginaGestioContingutsCurs_ComprovaDades_Tipus)
            result = 1
        End If
        Return result
    End Function
    Sub CarregaContinguts(ByVal opcio As RadioButton)
        Try
            ' The list is chosen by the control's ID, not by which option is checked.
            If opcio.ID = "RadioButtonContingut" Then
                GridViewContinguts.DataSource = gestor.RetornaLlistaContinguts
            Else
                GridViewContinguts.DataSource = gestor.RetornaLlistaRecursos
            End If
            GridViewContinguts.DataBind()
        Catch ex As Exception
            MsgBox(Resources.Missatges.Error_PaginaGestioContinguts_Carrega & ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub
    ''' <summary>
    ''' The branch follows RadioButtonContingut.Checked, and the opcio argument is not read.
    ''' </summary>
    Sub NouContingut(ByVal opcio As RadioButton)
        Dim resultat As Integer
        Try
            If RadioButtonContingut.Checked Then
                ' The stored path is the trimmed name, a dot, then the untrimmed type. For
                ' example, name " Tema1 " with type "pdf" gives "~/ContingutCursos/Tema1.pdf".
                resultat = gestor.NouContingut(TextBoxNom.Text, TextBoxDescripcio.Text, TextBoxTipus.Text, "~/ContingutCursos/" & TextBoxNom.Text.Trim(" ") & "." & TextBoxTipus.Text)
                CarregaContinguts(RadioButtonContingut)
            Else
                resultat = gestor.NouRecurs(TextBoxNom.Text, TextBoxDescripcio.Text, TextBoxTipus.Text, "~/RecursosCursos/" & TextBoxNom.Text.Trim(" ") & "." & TextBoxTipus.Text)
                CarregaContinguts(RadioButtonRecurs)
            End If
            ' Only a result of 0 shows the success message. Any other return value leaves the page
            ' silent, although the grid has already been reloaded.
            If resultat = 0 Then
                MostrarInformacioAccio(Resources.Missatges.Info_PaginaGestioContinguts_NouContingut_OK)
            End If
        Catch ex As Exception
            MsgBox(Resources.Missatges.Info_PaginaGestioContinguts_NouContingut_KO & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Clearing LabelId means a later Modifica or Elimina has no selected id to work on.
    ''' </summary>
    Sub NetejaPantalla()
        LabelId.Text = ""
        TextBoxNom.Text = ""
        TextBoxDescripcio.Text = ""
        TextBoxTipus.Text = ""
    End Sub
    Sub Selecciona(ByVal opcio As RadioButton)
        Dim filaGridView As GridViewRow = GridViewContinguts.SelectedRow

        If RadioButtonContingut.Checked Then
            ' The second cell of the selected row is used as the lookup key. If the lookup returns
            ' several records, the last one fills the fields.
            For Each resultat In gestor.RetornaContingut(filaGridView.Cells(1).Text)
                LabelId.Text = resultat.Id
                TextBoxNom.Text = resultat.Nom
                TextBoxDescripcio.Text = resultat.Descripcio
                TextBoxTipus.Text = resultat.Tipus
            Next
        Else
            For Each resultat In gestor.RetornaRecurs(filaGridView.Cells(1).Text)
                LabelId.Text = resultat.Id
                TextBoxNom.Text = resultat.Nom
                TextBoxDescripcio.Text = resultat.Descripcio
                TextBoxTipus.Text = resultat.Tipus
            Next
        End If
    End Sub

    ''' <summary>
    ''' CInt(LabelId.Text) throws when no row is selected. That exception goes to the catch below
    ''' together with any storage error.
    ''' </summary>
    Sub Modifica(ByVal opcio As RadioButton)
        Dim resultat As Integer
        Try
            If RadioButtonContingut.Checked Then
                resultat = gestor.ModificaContingut(CInt(LabelId.Text), TextBoxNom.Text, TextBoxDescripcio.Text, TextBoxTipus.Text, "~/ContingutCursos/" & TextBoxNom.Text.Trim(" ") & "." & TextBoxTipus.Text)
                CarregaContinguts(RadioButtonContingut)
            Else
                resultat = gestor.ModificaRecurs(CInt(LabelId.Text), TextBoxNom.Text, TextBoxDescripcio.Text, TextBoxTipus.Text, "~/RecursosCursos/" & TextBoxNom.Text.Trim(" ") & "." & TextBoxTipus.Text)
                CarregaContinguts(RadioButtonRecurs)
            End If
            If resultat = 0 Then
                MostrarInformacioAccio(Resources.Missatges.Info_PaginaGestioContinguts_Modifica_OK)
            End If
        Catch ex As Exception
            MsgBox(Resources.Missatges.Info_PaginaGestioContinguts_Modifica_KO & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Returns 0 on success and 1 on any exception. ButtonElimina_Click turns this into the OK or
    ''' KO message. The fields are cleared only after a successful delete.
    ''' </summary>
    Function Elimina(ByVal opcio As RadioButton) As Integer
        Try
            If RadioButtonContingut.Checked Then
                gestor.EliminaContingut(LabelId.Text)
                CarregaContinguts(RadioButtonContingut)
            Else
                gestor.EliminaRecurs(LabelId.Text)
                CarregaContinguts(RadioButtonRecurs)
            End If
            NetejaPantalla()
            Return 0
        Catch ex As Exception
            Return 1
        End Try
    End Function

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Only the first request loads the contents list. On postbacks the grid keeps its previous
        ' data until a handler rebinds it.
        If Not IsPostBack Then
            CarregaContinguts(RadioButtonContingut)
        End If
    End Sub

    Protected Sub Timer1_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer1.Tick
        LabelInfo.Visible = False
        Timer1.Enabled = False
    End Sub

    Protected Sub ButtonGrava_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonGrava.Click
        ' Page validators run first, then ComprovaDades; both must pass before anything is saved.
        If Me.Page.IsValid Then
            If ComprovaDades() = 0 Then
                If RadioButtonContingut.Checked Then
                    NouContingut(RadioButtonContingut)
                Else
                    NouContingut(RadioButtonRecurs)
                End If
            End If
        End If
    End Sub

    Protected Sub GridViewContinguts_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles GridViewContinguts.SelectedIndexChanged
        If RadioButtonContingut.Checked Then
            Selecciona(RadioButtonContingut)
        Else
            Selecciona(RadioButtonRecurs)
        End If
    End Sub

    Protected Sub GridViewContinguts_PageIndexChanging(ByVal sender As Object, ByVal e As GridViewPageEventArgs) Handles GridViewContinguts.PageIndexChanging
        ' The new page index is set before rebinding, so the grid draws the requested page of the
        ' current list.
        GridViewContinguts.PageIndex = e.NewPageIndex
        If RadioButtonContingut.Checked Then
            CarregaContinguts(RadioButtonContingut)
        Else
            CarregaContinguts(RadioButtonRecurs)
        End If
    End Sub

    Protected Sub ButtonElimina_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonElimina.Click
        Dim resultat As Integer = 0
        If RadioButtonContingut.Checked Then
            resultat = Elimina(RadioButtonContingut)
        Else
            resultat = Elimina(RadioButtonRecurs)
        End If

        If resultat = 0 Then
            MostrarInformacioAccio(Resources.Missatges.Info_PaginaGestioContinguts_Elimina_OK)
        Else
            MostrarInformacioAccio(Resources.Missatges.Info_PaginaGestioContinguts_Elimina_KO)
        End If
    End Sub

    Protected Sub ButtonModifica_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonModifica.Click
        ' Unlike ButtonGrava_Click, this handler does not check Page.IsValid and relies on
        ' ComprovaDades alone.
        If ComprovaDades() = 0 Then
            If RadioButtonContingut.Checked Then
                Modifica(RadioButtonContingut)
            Else
                Modifica(RadioButtonRecurs)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Switching options reloads the grid with the other list. The text boxes and LabelId keep
    ''' whatever was last selected.
    ''' </summary>
    Protected Sub RadioButtonContingut_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RadioButtonContingut.CheckedChanged
        CarregaContinguts(RadioButtonContingut)
    End Sub

    Protected Sub RadioButtonRecurs_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RadioButtonRecurs.CheckedChanged
        CarregaContinguts(RadioButtonRecurs)
    End Sub

End Class
End Namespace
