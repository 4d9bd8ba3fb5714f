' Lets the active user browse the courses returned for them as tutor and open a course's student
' list. Picking a course copies its id and name into two text boxes, which then drive the student
' grid. Picking a student stores the student and course ids in session before redirecting to the
' student view. Because of those text boxes, the student list can only load after a course is
' selected, and both grids rebind through the same loaders when paged.
Imports System.Web.UI.WebControls

Namespace QuateRa
Public Class GestioAlumnes
    Inherits System.Web.UI.Page

    Dim gestorCursos As New GestorCursosBD
    Dim gestorUsuaris As New GestorUsuarisBD

    Public Sub CarregaCursos()
        Try
            GridViewCursos.DataSource = gestorCursos.RetornaLlistaCursosTutor(UsuariActiu.idUsuari)
            GridViewCursos.DataBind()
        Catch ex As Exception
            MsgBox(Resources.Missatges.Error_PaginaTest_CarregaCursos + ex.Message, vbExclamation)
        End Try
    End Sub

    Public Sub SeleccionaCurs()
        Dim fila As GridViewRow
        fila = GridViewCursos.SelectedRow

        Try
            ' The course id comes from the second cell of the selected row; if several results
            ' come back, the last one's values stay in the text boxes.
            For Each curs As RetornaCursResult In gestorCursos.RetornaCurs(fila.Cells(1).Text)
                TextBoxIdCurs.Text = curs.Id
                TextBoxNomCurs.Text = curs.Nom
            Next

            CarregaLlistaAlumnesCurs()
        Catch ex As Exception
            MsgBox(Resources.Missatges.Error_PaginaGestioALumnes_SeleccionaCurs + ex.Message)
        End Try
    End Sub

    Public Sub SeleccionaAlumne()
        Dim fila As GridViewRow
        fila = GridViewLlistaAlumnes.SelectedRow

        Try
            For Each usuari As RetornaUsuariResult In gestorUsuaris.RetornaUsuari(fila.Cells(1).Text)
                Session("idAlumne") = usuari.Id
                Session("idCurs") = TextBoxIdCurs.Text
            Next
        Catch ex As Exception
            MsgBox(Resources.Missatges.Error_PaginaGestioALumnes_SeleccionaCurs + ex.Message)
        End Try
    End Sub

    Public Sub CarregaLlistaAlumnesCurs()
        Dim tc As TableCell

        Try
            ' The course id comes from the text box filled by SeleccionaCurs, so paging this grid
            ' reloads the same course.
            GridViewLlistaAlumnes.DataSource = gestorCursos.RetornaLlistaAlumnesCurs(TextBoxIdCurs.Text)
            GridViewLlistaAlumnes.DataBind()

            GridViewLlistaAlumnes.Caption = "Llista dels alumnes del curs " + TextBoxNomCurs.Text

            ' Runs after DataBind, so each rebind adds one extra cell per row with the encoded
            ' full name, looked up from the user id in the row's second cell.
            For Each filaTaula As GridViewRow In GridViewLlistaAlumnes.Rows
                tc = New TableCell
                tc.Text = Server.HtmlEncode(gestorUsuaris.ObteNomiCognomsUsuari(filaTaula.Cells(1).Text))
                tc.BorderStyle = BorderStyle.Solid
                filaTaula.Cells.Add(tc)
            Next

        Catch ex As Exception
            MsgBox(Resources.Missatges.Error_PaginaGestioALumnes_CarregaLlistaAlumnesCurs & ex.Message, vbExclamation)
        End Try
    End Sub

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        CarregaCursos()
    End Sub

    Protected Sub GridViewCursos_SelectedIndexChanged(sender As Object, e As EventArgs) Handles GridViewCursos.SelectedIndexChanged
        SeleccionaCurs()
    End Sub

    Protected Sub GridViewLlistaAlumnes_SelectedIndexChanged(sender As Object, e As EventArgs) Handles GridViewLlistaAlumnes.SelectedIndexChanged
        SeleccionaAlumne()
        ' The redirect still runs even if SeleccionaAlumne caught an error and set nothing.
        Response.Redirect("~/Pagines/VistaAlumne.aspx")
    End Sub

    Protected Sub GridViewCursos_PageIndexChanging(sender As Object, e As GridViewPageEventArgs) Handles GridViewCursos.PageIndexChanging
        GridViewCursos.PageIndex = e.NewPageIndex
        CarregaCursos()
    End Sub

    Protected Sub GridViewLlistaAlumnes_PageIndexChanging(sender As Object, e As GridViewPageEventArgs) Handles GridViewLlistaAlumnes.PageIndexChanging
        GridViewLlistaAlumnes.PageIndex = e.NewPageIndex
        CarregaLlistaAlumnesCurs()
    End Sub
End Class
End Namespace
