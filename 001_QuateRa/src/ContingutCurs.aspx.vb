Imports System.Web.UI.WebControls
Imports QuateRa.Resources

Namespace QuateRa
Public Class ContingutCurs
    Inherits System.Web.UI.Page

    'Gestor de peticions amb la Base de Dades
    Dim gestorCursos As New GestorCursosBD

#Region "Mètodes"

    ''' <summary>
    ''' Returns 0 only when the content name, the content type and the selected course id are all
    ''' filled in, and 1 otherwise. Each empty field shows its own message. For example, a blank
    ''' name and no course give two messages, and the result is still 1. ButtonAfegir_Click calls
    ''' Assigna only when the result is 0.
    ''' </summary>
    Function ComprovaDades() As Integer
        Dim retorna = 0
        If TextBoxNomNou.Text = "" Then
            MsgBox(Missatges.Error_PaginaContingutCurs_ComprovaDades_Nom, MsgBoxStyle.Information)
            retorna = 1
        End If
        If TextBoxTipusNou.Text = "" Then
            MsgBox(Missatges.Error_PaginaContingutCurs_ComprovaDades_Tipus, MsgBoxStyle.Information)
            retorna = 1
        End If
        If TextBoxIdCurs.Text = "" Then
            MsgBox(Missatges.Error_PaginaContingutCurs_ComprovaDades_SeleccionaCurs, MsgBoxStyle.Information)
            retorna = 1
        End If

        Return retorna
    End Function
    ' Omple les dades del grid taula dels cursos
    Sub CarregaCursosTutor()
        Try
            ' The list is filtered by the active user's idUsuari. The grid keeps its PageIndex, so
            ' calling this after a page change shows the chosen page.
            GridViewCursos.DataSource = gestorCursos.RetornaLlistaCursosTutor(UsuariActiu.idUsuari)
            GridViewCursos.DataBind()
        Catch ex As Exception
            MsgBox(Missatges.Error_PaginaAlumnesCurs_CarregaCursosTutor & ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    ' Carrega les dades del curs quan el seleccionen del grid de cursos
    Sub SeleccionaCurs()
        ' The course id is read from the second cell (index 1) of the selected row. If RetornaCurs
        ' yields several items, the last one's Id and Nom stay in the boxes. If it yields none,
        ' the boxes keep their previous values.
        Dim row As GridViewRow = GridViewCursos.SelectedRow
        Try
            For Each item In gestorCursos.RetornaCurs(row.Cells(1).Text)
                Me.TextBoxIdCurs.Text = item.Id
                Me.TextBoxNomCurs.Text = item.Nom
            Next
            ' This must run after TextBoxIdCurs is filled, because the contents list is looked up
            ' by that id.
            CarregaLlistaContingutsCurs()

        Catch ex As Exception
            MsgBox(Missatges.Error_ContingutCurs_CarregaResultatCerca & ex.Message, MsgBoxStyle.OkOnly)
        End Try
    End Sub

    ' Mostra el contingut seleccionat del taula de contingut al costat
    Sub SeleccionaContingut()
        ' The content id is taken from cell 1, as for courses. The id, description, name and type
        ' filled here are what Assigna, Desassigna and the search later read.
        Dim row As GridViewRow = GridViewContinguts.SelectedRow
        Try
            For Each item In gestorCursos.RetornaContingut(row.Cells(1).Text)
                Me.TextBoxIdContingut.Text = item.Id
                Me.TextBoxDescNou.Text = item.Descripcio
                Me.TextBoxNomNou.Text = item.Nom
                Me.TextBoxTipusNou.Text = item.Tipus
            Next
        Catch ex As Exception
            MsgBox(Missatges.Error_ContingutCurs_CarregaResultatCerca & ex.Message, MsgBoxStyle.OkOnly)
        End Try
    End Sub

    Sub CarregaLlistaContingutsCurs()
        Try
            ' The list is bound to the course id held in TextBoxIdCurs. It is reloaded after
            ' selecting a course, assigning, unassigning and paging.
            GridViewLlistaContinguts.DataSource = gestorCursos.RetornaLlistaContingutsCurs(TextBoxIdCurs.Text)
            GridViewLlistaContinguts.DataBind()

            ' The caption echoes the course id text. For example, an id of 7 gives "Llista
            ' continguts del curs 7".
            GridViewLlistaContinguts.Caption = "Llista continguts del curs " & TextBoxIdCurs.Text
        Catch ex As Exception
            MsgBox(Missatges.Error_PaginaAlumnesCurs_CarregaLlistaContingutsCurs & ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub
    ' posa misstege de text a la pantalla i un temporitzador
    Sub MostrarInformacioAccio(msg As String)
        LabelInfo.Text = msg
        LabelInfo.Visible = True
        ' Once enabled, Timer1's first Tick hides the label and disables the timer again, so the
        ' message stays visible for one timer interval.
        Timer1.Enabled = True
    End Sub
    ' Carrega en el Gridview dels rsultats de la cerca
    Sub CarregaResultatCercaContinguts()
        Try
            ' The dropdown picks the search key. "Id" searches by TextBoxIdContingut and "Nom"
            ' searches by TextBoxNomNou. Any other value leaves the DataSource as it was, but
            ' DataBind still runs.
            If DropDownListCerca.Text = "Id" Then

                GridViewContinguts.DataSource = gestorCursos.RetornaContingut(TextBoxIdContingut.Text)

            ElseIf DropDownListCerca.Text = "Nom" Then

                GridViewContinguts.DataSource = gestorCursos.RetornaContingutNom(TextBoxNomNou.Text)

            End If
            GridViewContinguts.DataBind()
        Catch ex As Exception
            MsgBox(Missatges.Error_PaginaAlumnesCurs_CarregaLlistaContingutsCurs & ex.Message)
        End Try
    End Sub
    ' Borra les dades de les capsalera de la pàgina.
    Sub NetejaPantalla()
        ' TextBoxIdContingut is not cleared, so the id of the last selected content stays in
        ' place.
        TextBoxDescNou.Text = ""
        TextBoxNomNou.Text = ""
        TextBoxTipusNou.Text = ""
    End Sub

    ' Assigna un contingut a un curs
    Sub Assigna()
        Try
            ' The content and course ids come from the text boxes. Only a result of 0 shows the
            ' success message; any other result shows nothing.
            Dim resultat = gestorCursos.AssignaContingut(TextBoxIdContingut.Text, TextBoxIdCurs.Text)

            If resultat = 0 Then
                MostrarInformacioAccio(Missatges.Info_PaginaContingutCurs_Assigna_OK)
            End If

        Catch ex As Exception

            MsgBox(Missatges.Info_PaginaContingutCurs_Assigna_KO & ex.Message)
        End Try
        ' This runs outside the Try, so the list is reloaded after both a successful and a failed
        ' assignment.
        CarregaLlistaContingutsCurs()
    End Sub
    ' Desassigna un contingut del curs
    Sub Desassigna()
        Try
            Dim resultat As Integer = gestorCursos.EliminaAssignacioContingut(TextBoxIdContingut.Text, TextBoxIdCurs.Text)
            ' Reloading and clearing happen before the result is checked, so they run whether or
            ' not the removal succeeded. An exception skips both and only shows the KO message.
            CarregaLlistaContingutsCurs()
            NetejaPantalla()
            If resultat = 0 Then
                MostrarInformacioAccio(Missatges.Info_PaginaContingutCurs_DesAssigna_OK)
            Else
                MostrarInformacioAccio(Missatges.Info_PaginaContingutCurs_DesAssigna_KO)
            End If
        Catch ex As Exception
            MostrarInformacioAccio(Missatges.Info_PaginaContingutCurs_DesAssigna_KO)
        End Try
    End Sub

#End Region
#Region "Events"
    Protected Sub GridViewCursos_SelectedIndexChanged(sender As Object, e As EventArgs) Handles GridViewCursos.SelectedIndexChanged
        SeleccionaCurs()
    End Sub

    Protected Sub GridViewCursos_PageIndexChanging(sender As Object, e As GridViewPageEventArgs) Handles GridViewCursos.PageIndexChanging
        ' The new page index is stored first, because CarregaCursosTutor binds using the grid's
        ' current PageIndex.
        GridViewCursos.PageIndex = e.NewPageIndex
        CarregaCursosTutor()
    End Sub

    Protected Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Disabling the timer here means each MostrarInformacioAccio call produces exactly one
        ' hide.
        LabelInfo.Visible = False
        Timer1.Enabled = False
    End Sub

    Protected Sub ButtonAfegir_Click(sender As Object, e As EventArgs) Handles ButtonAfegir.Click

        ' Assigna is called only when all three required fields are filled in.
        If ComprovaDades() = 0 Then

            Assigna()

        End If
    End Sub

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' There is no postback check, so the courses grid is rebound on every request before the
        ' control event handlers run.
        CarregaCursosTutor()

    End Sub

    Protected Sub ButtonCerca_Click(sender As Object, e As EventArgs) Handles ButtonCerca.Click
        CarregaResultatCercaContinguts()
    End Sub

    Protected Sub GridViewContinguts_SelectedIndexChanged(sender As Object, e As EventArgs) Handles GridViewContinguts.SelectedIndexChanged
        SeleccionaContingut()
    End Sub

    Protected Sub ButtonEliminar_Click(sender As Object, e As EventArgs) Handles ButtonEliminar.Click
        Desassigna()
    End Sub

    Protected Sub GridViewLlistaContinguts_SelectedIndexChanged(sender As Object, e As EventArgs) Handles GridViewLlistaContinguts.SelectedIndexChanged

    End Sub

    Protected Sub GridViewLlistaContinguts_PageIndexChanging(sender As Object, e As GridViewPageEventArgs) Handles GridViewLlistaContinguts.PageIndexChanging
        GridViewLlistaContinguts.PageIndex = e.NewPageIndex
        ' The grid is rebound with the stored page index for the course currently in
        ' TextBoxIdCurs.
        CarregaLlistaContingutsCurs()
    End Sub

    Protected Sub GridViewContinguts_PageIndexChanging(sender As Object, e As GridViewPageEventArgs) Handles GridViewContinguts.PageIndexChanging
        GridViewContinguts.PageIndex = e.NewPageIndex
        ' The search is rerun with the current dropdown and text box values. If these changed
        ' since the last search, the new page comes from a different result set.
        CarregaResultatCercaContinguts()
    End Sub
#End Region

End Class
End Namespace
