' Shows the active user's courses, completed tests, the answers chosen in a test and the grade for
' a course. On the first request the page fills the course list and copies the first course into
' LabelCurs. It then shows the user's id and name, binds the completed-tests grid and fetches the
' grade. The labels carry state between steps: LabelIdAlumne and LabelIdTest feed the answers
' query, and LabelCurs with LabelIdAlumne feeds the grade query. Changing the course or selecting
' a test row rewrites the matching label and reruns only the dependent query.
Namespace QuateRa
Public Class Avaluacio
    Inherits System.Web.UI.Page

    Private gestorUsuaris As New GestorUsuarisBD
    Private gestorCursos As New GestorCursosBD

    Public Sub CarregaCursosAlumne()
        Try
            ' ind counts iterations so that only the first course (ind = 1) is copied into
            ' LabelCurs; with no courses the label keeps its previous text.
            Dim ind As Integer = 1
            For Each dadesCurs In gestorCursos.RetornaLlistaCursosAlumne(UsuariActiu.idUsuari)
                DropDownListCursos.Items.Add(dadesCurs.Id)
                If ind = 1 Then
                    LabelCurs.Text = dadesCurs.Id
                End If
                ind = ind + 1
            Next
        Catch ex As Exception
            MsgBox(Resources.Missatges.Error_PaginaVistaCurs_CarregaCursosAlumne & ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Public Sub CarregaDadesAlumne()
        Try
            LabelIdAlumne.Text = UsuariActiu.idUsuari
            LabelNomAlumne.Text = Server.HtmlEncode(gestorUsuaris.ObteNomiCognomsUsuari(UsuariActiu.idUsuari))
        Catch ex As Exception
        End Try
    End Sub

    Public Sub CarregaTestRealitzats()
        Try
            GridViewTestRealitzats.DataSource = gestorCursos.RetornaLlistaTestRealitzatsAlumne(UsuariActiu.idUsuari)
            GridViewTestRealitzats.DataBind()
            ' After binding, each row gets an extra cell holding the test name looked up from the
            ' id in cell 1. Cell 3's user id is replaced by that user's full name. Both values are
            ' HTML-encoded, and cell 1 must parse as an integer for CInt.
            For Each row As GridViewRow In GridViewTestRealitzats.Rows
                Dim cellNomTest As New TableCell
                cellNomTest.Text = Server.HtmlEncode(gestorCursos.RetornaNomTest(CInt(row.Cells(1).Text)))
                row.Cells.Add(cellNomTest)
                row.Cells(3).Text = Server.HtmlEncode(gestorUsuaris.ObteNomiCognomsUsuari(row.Cells(3).Text))
            Next
        Catch ex As Exception
            MsgBox(Resources.Missatges.Error_PaginaVistaAlumne_CarregaTestRealitzats & ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Public Sub SeleccionaTest()
        Dim filaSeleccionada As GridViewRow
        filaSeleccionada = GridViewTestRealitzats.SelectedRow
        Try
            ' The selected row's test id is stored in LabelIdTest before the next call, because
            ' CarregaRespostesEscollides reads it from there.
            LabelIdTest.Text = filaSeleccionada.Cells(1).Text
            CarregaRespostesEscollides()
        Catch ex As Exception
            MsgBox(Resources.Missatges.Error_PaginaVistaAlumne_SeleccionaTest & ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Public Sub CarregaRespostesEscollides()
        Try
            ' Reads the student and test ids from the labels, not from UsuariActiu, so it depends
            ' on CarregaDadesAlumne and SeleccionaTest having filled them.
            GridViewRespostesEscollides.DataSource = gestorCursos.RetornaLlistaRespostesEscollides(LabelIdAlumne.Text, CInt(LabelIdTest.Text))
            GridViewRespostesEscollides.DataBind()
        Catch ex As Exception
            MsgBox(Resources.Missatges.Error_PaginaVistaAlumne_CarregaRespostesEscollides & ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Public Sub RecuperaNota()
        Try
            LabelNota.Text = gestorCursos.RetornaNotaAlumne(LabelIdAlumne.Text, LabelCurs.Text)
        Catch ex As Exception
            MsgBox(Resources.Missatges.Error_PaginaVistaAlumne_RecuperaNota & ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If IsPostBack = False Then
            ' RecuperaNota runs last because it reads LabelIdAlumne and LabelCurs, which the
            ' earlier loaders set.
            CarregaCursosAlumne()
            CarregaDadesAlumne()
            CarregaTestRealitzats()
            RecuperaNota()
        End If
    End Sub
    
    Protected Sub DropDownListCursos_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles DropDownListCursos.SelectedIndexChanged
        LabelCurs.Text = DropDownListCursos.Text
        RecuperaNota()
    End Sub

    Protected Sub GridViewTestRealitzats_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles GridViewTestRealitzats.SelectedIndexChanged
        SeleccionaTest()
    End Sub
    Protected Sub GridViewTestRealitzats_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs) Handles GridViewTestRealitzats.PageIndexChanging
        ' The page index is set before rebinding, so the rebuilt rows belong to the new page and
        ' get their name cells added again.
        GridViewTestRealitzats.PageIndex = e.NewPageIndex
        CarregaTestRealitzats()
    End Sub
End Class
End Namespace
