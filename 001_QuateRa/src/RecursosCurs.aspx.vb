Imports System.Web.UI.WebControls
Imports QuateRa.Resources

Namespace QuateRa
''' <summary>
''' Web page where a tutor picks one of their courses, finds resources and assigns them to the
''' course or removes them, with every data call going through one GestorCursosBD instance.
''' Page_Load binds the tutor's courses. Selecting a course fills TextBoxIdCurs and lists that
''' course's resources. A search fills GridViewRecursos, and selecting a row there fills
''' TextBoxIdContingut and the edit boxes. The add and remove buttons then act on that pair of ids.
''' Status messages show in LabelInfo until Timer1 hides them.
''' </summary>
Public Class RecursosCurs
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Every data call on the page goes through this one object, created fresh with each page
    ''' instance.
    ''' </summary>
    Private gestorCursos As New GestorCursosBD

    ''' <summary>
    ''' Returns 0 only when name, type and course id are all filled, otherwise 1. It checks all
    ''' three instead of stopping at the first gap, so an empty name and an empty course id give two
    ''' messages and a result of 1.
    ''' </summary>
    Function ComprovaDades() As Integer
        Dim retorn = 0

        If TextBoxNomNou.Text = "" Then
            MsgBox(Missatges.Error_PaginaContingutCurs_ComprovaDades_Nom, MsgBoxStyle.Information)
            retorn = 1
        End If

        If TextBoxTipusNou.Text = "" Then
            MsgBox(Missatges.Error_PaginaContingutCurs_ComprovaDades_Tipus, MsgBoxStyle.Information)
            retorn = 1
        End If

        If TextBoxIdCurs.Text = "" Then
            MsgBox(Missatges.Error_PaginaContingutCurs_ComprovaDades_SeleccionaCurs, MsgBoxStyle.Information)
            retorn = 1
        End If

        Return retorn
    End Function

    Sub CarregaCursosTutor()

        Try
            ' Courses are filtered by the active user's id.
            GridViewCursos.DataSource = gestorCursos.RetornaLlistaCursosTutor(UsuariActiu.idUsuari)
            GridViewCursos.DataBind()
        Catch ex As Exception
            MsgBox(Missatges.Error_PaginaAlumnesCurs_CarregaCursosTutor & ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Sub SeleccionaCurs()

        Dim row As GridViewRow = GridViewCursos.SelectedRow

        Try
            ' The course id is taken from the row's second cell (index 1). If the lookup returns
            ' several items, the last one stays in the boxes. If it returns none, the boxes keep
            ' their earlier values.
            For Each curs In gestorCursos.RetornaCurs(row.Cells(1).Text)
                TextBoxIdCurs.Text = curs.Id
                TextBoxNomCurs.Text = curs.Nom
            Next
            ' This call must come after the loop, because the list query reads the TextBoxIdCurs
            ' value just set.
            CarregaLlistaRecursosCurs()

        Catch ex As Exception
            MsgBox(Missatges.Error_ContingutCurs_CarregaResultatCerca & ex.Message)
        End Try

    End Sub

    Sub SeleccionaRecurs()

        Dim row As GridViewRow = GridViewRecursos.SelectedRow

        Try
            ' The resource id written into TextBoxIdContingut here is the value Assigna and
            ' Desassigna send.
            For Each recurs In gestorCursos.RetornaRecurs(row.Cells(1).Text)
                TextBoxIdContingut.Text = recurs.Id
                TextBoxDescNou.Text = recurs.Descripcio
                TextBoxNomNou.Text = recurs.Nom
                TextBoxTipusNou.Text = recurs.Tipus
            Next

        Catch ex As Exception
            MsgBox(Missatges.Error_ContingutCurs_CarregaResultatCerca & ex.Message)
        End Try

    End Sub

    Sub CarregaLlistaRecursosCurs()
        Try
            GridViewLlistaRecursos.DataSource = gestorCursos.RetornaLlistaRecursosCurs(TextBoxIdCurs.Text)
            GridViewLlistaRecursos.DataBind()
            GridViewLlistaRecursos.Caption = "Llista recursos del curs " + TextBoxIdCurs.Text
        Catch ex As Exception
            MsgBox(Missatges.Error_PaginaRecursosCurs_CarregaLlistaRecursosCurs & ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Timer1_Tick hides the label again and stops the timer, so each message shows for about one
    ''' timer interval.
    ''' </summary>
    Sub MostrarInformacioAccio(ByVal msg As String)

        LabelInfo.Text = msg
        LabelInfo.Visible = True
        Timer1.Enabled = True

    End Sub


    Sub CarregaResultatCercaRecursos()
        Try

            ' The search reuses the edit boxes as criteria. If the dropdown text matches neither
            ' option, DataSource is left unchanged, but DataBind still runs.
            If DropDownListCerca.Text = "Id" Then
                GridViewRecursos.DataSource = gestorCursos.RetornaRecurs(TextBoxIdContingut.Text)
            ElseIf DropDownListCerca.Text = "Nom" Then
                GridViewRecursos.DataSource = gestorCursos.RetornaRecursNom(TextBoxNomNou.Text)
            End If

            GridViewRecursos.DataBind()
        Catch ex As Exception
            MsgBox(Missatges.Error_PaginaRecursosCurs_CarregaLlistaRecursosCurs & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Only the resource fields are cleared. Because name and type are now empty, ComprovaDades
    ''' blocks another add until a resource is selected again.
    ''' </summary>
    Sub NetejaPantalla()
        TextBoxDescNou.Text = ""
        TextBoxNomNou.Text = ""
        TextBoxTipusNou.Text = ""
    End Sub

    Sub Assigna()

        Try
            ' A result of 0 means success. Any other result shows no message.
            Dim resultat As Integer = gestorCursos.AssignaRecurs(TextBoxIdContingut.Text, TextBoxIdCurs.Text)

            If resultat = 0 Then
                MostrarInformacioAccio(Missatges.Info_PaginaContingutCurs_Assigna_OK)
            End If
        Catch ex As Exception
            MsgBox(Missatges.Info_PaginaContingutCurs_Assigna_KO & ex.Message)
        End Try
        ' The course's list is reloaded after every attempt, even after an exception.
        CarregaLlistaRecursosCurs()

    End Sub

    Sub Desassigna()
        Try
            ' The list is reloaded and the form cleared before the result is checked, so this
            ' happens on any result that doesn't throw. An exception skips both and only shows the
            ' failure message.
            Dim resultat As Integer = gestorCursos.EliminaAssignacioRecurs(TextBoxIdContingut.Text, TextBoxIdCurs.Text)
            CarregaLlistaRecursosCurs()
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


    Protected Sub GridViewCursos_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewCursos.SelectedIndexChanged
        SeleccionaCurs()
    End Sub

    Protected Sub GridViewCursos_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs) Handles GridViewCursos.PageIndexChanging
        ' The grid moves to the new page and is rebound from the same query.
        GridViewCursos.PageIndex = e.NewPageIndex
        CarregaCursosTutor()
    End Sub

    Protected Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        'Amaga capcella d'informacio
        LabelInfo.Visible = False
        ' Turning the timer off stops further ticks until MostrarInformacioAccio turns it on
        ' again.
        Timer1.Enabled = False
    End Sub


    Protected Sub ButtonAfegir_Click(sender As Object, e As System.EventArgs) Handles ButtonAfegir.Click
        ' The assignment runs only when validation returns 0.
        If ComprovaDades() = 0 Then
            Assigna()
        End If
    End Sub

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        CarregaCursosTutor()
    End Sub

    Protected Sub ButtonCerca_Click(sender As Object, e As System.EventArgs) Handles ButtonCerca.Click
        CarregaResultatCercaRecursos()
    End Sub

    Protected Sub GridViewRecursos_SelectedIndexChanged(sender As Object, e As EventArgs) Handles GridViewRecursos.SelectedIndexChanged
        SeleccionaRecurs()
    End Sub

    Protected Sub GridViewRecursos_PageIndexChanging(sender As Object, e As System.Web.UI.WebControls.GridViewPageEventArgs) Handles GridViewRecursos.PageIndexChanging
        GridViewRecursos.PageIndex = e.NewPageIndex
        ' Paging reruns the search with whatever is in the boxes now, so editing them between
        ' pages changes the results.
        CarregaResultatCercaRecursos()
    End Sub


    Protected Sub ButtonEliminar_Click(sender As Object, e As EventArgs) Handles ButtonEliminar.Click
        Desassigna()
    End Sub

    Protected Sub GridViewLlistaRecursos_SelectedIndexChanged(sender As Object, e As EventArgs) Handles GridViewLlistaRecursos.SelectedIndexChanged

    End Sub

    Protected Sub GridViewLlistaRecursos_PageIndexChanging(sender As Object, e As System.Web.UI.WebControls.GridViewPageEventArgs) Handles GridViewLlistaRecursos.PageIndexChanging
        ' The course id in TextBoxIdCurs decides which list is paged.
        GridViewLlistaRecursos.PageIndex = e.NewPageIndex
        CarregaLlistaRecursosCurs()
    End Sub
End Class
End Namespace
