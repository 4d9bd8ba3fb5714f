Imports QuateRa.Resources
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace QuateRa
''' <summary>
''' Shows one student's record: course, id and name from the session, the tests they have taken,
''' their grade, and the answers they chose on the test selected in the grid. Labels hold the
''' course, student and test ids between calls, so the loading steps read what earlier steps wrote.
''' Selecting a row reads the test id from a hidden cell added while loading. Assigning a grade
''' shows a message in LabelInfo, which Timer1 hides on its next tick.
''' </summary>
Public Class VistaAlumne
    Inherits System.Web.UI.Page

    'Variables globals de la classe
    Private gestorUsuaris As New GestorUsuarisBD 'Gestor per a l'accés a la BD. Funcionalitats relacionades amb els usuaris
    Private gestorCursos As New GestorCursosBD 'Gestor per a l'accés a la BD. Funcionalitats relacionades amb els cursos
#Region "METODES LOCALS"

    Public Sub CarregaDadesAlumne()
        Try
            ' Reads the ids placed in the session under idCurs and idAlumne; any exception here is
            ' caught and ignored, so labels may stay unset.
            LabelCurs.Text = Session("idCurs")
            LabelIdAlumne.Text = Session("idAlumne")
            LabelNomAlumne.Text = Server.HtmlEncode(gestorUsuaris.ObteNomiCognomsUsuari(Session("idAlumne")))
        Catch ex As Exception
        End Try
    End Sub

    Public Sub CarregaTestRealitzats()
        Try
            GridViewTestRealitzats.DataSource = gestorCursos.RetornaLlistaTestRealitzatsAlumne(Session("idAlumne"))
            GridViewTestRealitzats.DataBind()

            ' Each row starts with the test id in cell 1 and the student id in cell 3. Both are
            ' replaced with names, and the test id is kept in an appended hidden cell.
            For Each row As GridViewRow In GridViewTestRealitzats.Rows
                'Creem una columna amb id test
                Dim columnaIdTest As New TableCell
                ' The id is copied before cell 1 is overwritten with the test name; otherwise it
                ' would be lost for SeleccionaTest.
                columnaIdTest.Text = row.Cells(1).Text
                columnaIdTest.Visible = False
                row.Cells.Add(columnaIdTest)

                'Substitueix idTest per nom del TEST
                row.Cells(1).Text = Server.HtmlEncode(gestorCursos.RetornaNomTest(row.Cells(1).Text))
                'Substitueix idAlumne per nom de l'ALUMNE
                row.Cells(3).Text = Server.HtmlEncode(gestorUsuaris.ObteNomiCognomsUsuari(row.Cells(3).Text))
            Next
        Catch ex As Exception
            MsgBox(Missatges.Error_PaginaVistaAlumne_CarregaTestRealitzats + ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Public Sub SeleccionaTest()
        Dim row As GridViewRow = GridViewTestRealitzats.SelectedRow

        Try
            ' Cell 6 is the hidden test id cell appended in CarregaTestRealitzats.
            LabelIdTest.Text = row.Cells(6).Text 'ID Test seleccionat
            CarregaRespostesEscollides()
        Catch ex As Exception
            MsgBox(Missatges.Error_PaginaVistaAlumne_SeleccionaTest + ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Public Sub CarregaRespostesEscollides()
        Try
            ' Needs LabelIdAlumne from CarregaDadesAlumne and LabelIdTest from SeleccionaTest.
            GridViewRespostesEscollides.DataSource = gestorCursos.RetornaLlistaRespostesEscollides(LabelIdAlumne.Text, LabelIdTest.Text)
            GridViewRespostesEscollides.DataBind()
        Catch ex As Exception
            MsgBox(Missatges.Error_PaginaVistaAlumne_CarregaRespostesEscollides + ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Public Sub RecuperaNota()
        Try
            ' Depends on LabelIdAlumne and LabelCurs, which CarregaDadesAlumne fills first.
            LabelNota.Text = gestorCursos.RetornaNotaAlumne(LabelIdAlumne.Text, LabelCurs.Text)
        Catch ex As Exception
            MsgBox(Missatges.Error_PaginaVistaAlumne_RecuperaNota + ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Public Sub MostrarInformacioAccio(ByVal msg As String)
        LabelInfo.Text = msg
        LabelInfo.Visible = True
        ' Enabling the timer makes the message disappear on its next tick.
        Timer1.Enabled = True
    End Sub

    Public Sub AssignaNota()
        Try
            ' A return value of 0 counts as success; any other value shows the failure message.
            If gestorCursos.AssignaNota(LabelCurs.Text, LabelIdAlumne.Text, DropDownListNota.Text) = 0 Then
                MostrarInformacioAccio(Missatges.Info_PaginaVistaAlumne_AssignaNota_OK)
            Else
                MostrarInformacioAccio(Missatges.Info_PaginaVistaAlumne_AssignaNota_KO)
            End If
        Catch ex As Exception
            MsgBox(Missatges.Error_PaginaVistaAlumne_AssignaNota + ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub
#End Region

#Region "FUNCIONS PAGE"
    ''' <summary>
    ''' Runs on every request, postbacks included. The order matters because the test list and the
    ''' grade read the ids that CarregaDadesAlumne puts in the labels.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        CarregaDadesAlumne()
        CarregaTestRealitzats()
        RecuperaNota()
    End Sub
#End Region

#Region "FUNCIONS CONTROLS"

    Protected Sub GridViewTestRealitzats_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewTestRealitzats.SelectedIndexChanged
        SeleccionaTest()
    End Sub

    Protected Sub GridViewTestRealitzats_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs) Handles GridViewTestRealitzats.PageIndexChanging
        ' The new page index is set before rebinding, so the grid shows the requested page.
        GridViewTestRealitzats.PageIndex = e.NewPageIndex
        CarregaTestRealitzats()
    End Sub

    Protected Sub ButtonAssigna_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonAssigna.Click
        AssignaNota()
    End Sub
    Protected Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        LabelInfo.Visible = False
        ' Disabling the timer means it fires once for each message shown.
        Timer1.Enabled = False
    End Sub
#End Region
End Class
End Namespace
