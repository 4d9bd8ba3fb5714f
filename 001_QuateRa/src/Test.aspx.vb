' Drives a page where a tutor picks one of their courses, searches for a test by id or name, and
' assigns that test to the course or removes it. Page load binds the course grid. Selecting a
' course fills the course text boxes and loads that course's test list. Selecting a search result
' fills the test text boxes. The two id text boxes are the shared state: the add and delete
' buttons read TextBoxIdTest and TextBoxIdCurs once ComprovaDades confirms both are filled, and
' results appear in message boxes or in a LabelInfo banner that Timer1 hides.
Imports System.Web.UI.WebControls
Imports QuateRa.Resources

Namespace QuateRa
Public Class Test

    ''' <summary>
    ''' One data manager per page instance; every query and every assignment call goes through it.
    ''' </summary>
    Private gestorCursos As New GestorCursosBD

    Public Sub CarregaCursos()
        Try
            ' Loads only the courses of the active user, keyed by UsuariActiu.idUsuari; it is also
            ' rebound on each grid page change so the new PageIndex takes effect.
            GridViewCursos.DataSource = gestorCursos.RetornaLlistaCursosTutor(UsuariActiu.idUsuari)
            GridViewCursos.DataBind()

        Catch ex As Exception
            MsgBox(Missatges.Error_PaginaTest_CarregaCursos + ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Returns 0 when both ids are filled and 1 otherwise; each empty box shows its own message, so
    ''' with both empty the user sees two messages and the result is still 1.
    ''' </summary>
    Public Function ComprovaDades() As Integer
        ComprovaDades = 0

        If TextBoxIdCurs.Text = "" Then
            MsgBox(Missatges.Error_PaginaTest_ComprovaDades_IdCurs, MsgBoxStyle.Information)
            ComprovaDades = 1
        End If

        If TextBoxIdTest.Text = "" Then
            MsgBox(Missatges.Error_PaginaTest_ComprovaDades_IdTest, MsgBoxStyle.Information)
            ComprovaDades = 1
        End If
    End Function

    Public Sub CarregaResultatCercaTest()
        Try
            ' The search mode comes from the drop-down text; for any value other than Id or Nom no
            ' new data source is set before binding.
            If DropDownListCerca.Text = "Id" Then
                GridViewTest.DataSource = gestorCursos.RetornaTestId(TextBoxIdTest.Text)
            ElseIf DropDownListCerca.Text = "Nom" Then
                GridViewTest.DataSource = gestorCursos.RetornaTestNom(TextBoxNomTest.Text)
            End If
            GridViewTest.DataBind()

        Catch ex As Exception
            MsgBox(Missatges.Error_PaginaTest_CarregaResultatCerca + ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Public Sub SeleccionaCurs()
        Dim fila As GridViewRow = GridViewCursos.SelectedRow

        Try
            ' Cell 1 of the selected course row holds the course id; if several rows come back,
            ' the text boxes keep the last one.
            For Each resultat As RetornaCursResult In gestorCursos.RetornaCurs(fila.Cells(1).Text)
                TextBoxIdCurs.Text = resultat.Id
                TextBoxNomCurs.Text = resultat.Nom
            Next

            ' Runs after the text boxes are filled because CarregaLlistaTestCurs reads the course
            ' id from TextBoxIdCurs.
            CarregaLlistaTestCurs()

        Catch ex As Exception
            MsgBox(Missatges.Error_PaginaTest_CarregaResultatCerca + ex.Message)
        End Try

    End Sub

    Public Sub CarregaLlistaTestCurs()
        Try
            GridViewLlistaTestCurs.DataSource = gestorCursos.RetornaLlistaTestCurs(TextBoxIdCurs.Text)
            GridViewLlistaTestCurs.DataBind()
            ' The caption repeats the course id the list was filtered by.
            GridViewLlistaTestCurs.Caption = "Llista dels test del curs " + TextBoxIdCurs.Text
        Catch ex As Exception
            MsgBox(Missatges.Error_PaginaAlumnesCurs_CarregaLlistaTestCurs + ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Public Sub SeleccionaTest()
        Dim fila As GridViewRow = GridViewTest.SelectedRow
        ' Cell 1 of the selected search row holds the test id, which is looked up again by id to
        ' fill both test boxes.
        For Each resultat As RetornaTest_IdResult In gestorCursos.RetornaTestId(fila.Cells(1).Text)
            TextBoxIdTest.Text = resultat.IdTest
            TextBoxNomTest.Text = resultat.Nom
        Next

    End Sub

    ''' <summary>
    ''' Shows msg in LabelInfo and starts Timer1, whose Tick handler hides the label and stops the
    ''' timer again.
    ''' </summary>
    Sub MostrarInformacioAccio(ByVal msg As String)

        LabelInfo.Text = msg
        LabelInfo.Visible = True
        Timer1.Enabled = True

    End Sub

    Sub AssignarTest()
        Try
            ' A return of 0 from AssignaTest means success, and only then is the course's test
            ' list reloaded.
            If gestorCursos.AssignaTest(TextBoxIdTest.Text, TextBoxIdCurs.Text) = 0 Then
                MostrarInformacioAccio(Missatges.Info_PaginaTest_AssignarTest_OK)
                CarregaLlistaTestCurs()
            Else
                MostrarInformacioAccio(Missatges.Info_PaginaTest_AssignarTest_KO)
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Sub DesassignaTest()
        Try
            ' Unlike AssignarTest, this reloads the list whether removal returns 0 or not, and an
            ' exception shows the same failure message as a nonzero result.
            If gestorCursos.EliminaAssignacioTest(TextBoxIdTest.Text, TextBoxIdCurs.Text) = 0 Then
                MostrarInformacioAccio(Missatges.Info_PaginaTest_DesassignaTest_OK)
            Else
                MostrarInformacioAccio(Missatges.Info_PaginaTest_DesassignaTest_KO)
            End If
            CarregaLlistaTestCurs()

        Catch ex As Exception
            MostrarInformacioAccio(Missatges.Info_PaginaTest_DesassignaTest_KO)
        End Try

    End Sub

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        CarregaCursos()

    End Sub
    Protected Sub GridViewCursos_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewCursos.SelectedIndexChanged
        SeleccionaCurs()


    End Sub
    Protected Sub GridViewCursos_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs) Handles GridViewCursos.PageIndexChanging
        GridViewCursos.PageIndex = e.NewPageIndex
        CarregaCursos()

    End Sub
    Protected Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        LabelInfo.Visible = False
        Timer1.Enabled = False
    End Sub

    Protected Sub GridViewTest_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewTest.SelectedIndexChanged
        SeleccionaTest()

    End Sub

    Protected Sub ButtonCerca_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonCerca.Click
        CarregaResultatCercaTest()

    End Sub

    Protected Sub ButtonAfegir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonAfegir.Click
        ' Assignment runs only when ComprovaDades returns 0, meaning both ids are present.
        If ComprovaDades() = 0 Then
            AssignarTest()
        End If
    End Sub

    Protected Sub ButtonEsborra_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonEsborra.Click
        If ComprovaDades() = 0 Then
            DesassignaTest()
        End If
    End Sub

    Protected Sub GridViewLlistaTestCurs_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewLlistaTestCurs.SelectedIndexChanged

    End Sub

    Protected Sub GridViewLlistaTestCurs_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs) Handles GridViewLlistaTestCurs.PageIndexChanging
        ' Sets the new page index before rebinding so the grid shows the requested page.
        GridViewLlistaTestCurs.PageIndex = e.NewPageIndex
        CarregaLlistaTestCurs()

    End Sub
End Class
End Namespace
