' Web page for removing a course: the user searches by id or name, selects a grid row to fill the
' detail boxes, then deletes that course after an OK/Cancel prompt. All data access goes through
' the one gestor instance. A deletion reruns the current search and shows a status label until the
' next Timer1 tick hides it.
Namespace QuateRa
Partial Public Class BaixaCursos
    Inherits System.Web.UI.Page

    Private gestor As New GestorCursosBD

    Public Sub CarregaResultatCerca()
        Try
            ' If the dropdown text is neither "Id" nor "Nom", the data source stays unchanged and
            ' DataBind rebinds the previous results.
            If DropDownListCerca.Text = "Id" Then
                GridViewResultatCerca.DataSource = gestor.RetornaCurs(TextBoxCerca.Text)
            ElseIf DropDownListCerca.Text = "Nom" Then
                GridViewResultatCerca.DataSource = gestor.RetornaCursosNom(TextBoxCerca.Text)
            End If
            GridViewResultatCerca.DataBind()
        Catch ex As Exception
            MsgBox(Resources.Missatges.Error_PaginaBaixaCursos_CarregaResultatCerca & ex.Message)
        End Try
    End Sub

    Public Sub SeleccionaCurs()
        Dim gridrow As GridViewRow = GridViewResultatCerca.SelectedRow

        Try
            ' The id comes from the second cell (index 1); if several rows return, the boxes keep
            ' the last one.
            For Each row As RetornaCursResult In gestor.RetornaCurs(gridrow.Cells(1).Text)
                TextBoxIdCurs.Text = row.Id
                TextBoxDatFinal.Text = CStr(row.DataFi)
                TextBoxDatInici.Text = CStr(row.DataInici)
                TextBoxDescCurs.Text = row.Descripcio
                TextBoxNomCurs.Text = row.Nom
                TextBoxTutor.Text = row.TutorPrincipal
            Next
        Catch ex As Exception
            MsgBox(Resources.Missatges.Error_PaginaBaixaCursos_CarregaResultatCerca & ex.Message)
        End Try
    End Sub

    Public Sub MostrarInformacioAccio(ByVal msg As String)
        LabelInfo.Text = msg
        LabelInfo.Visible = True
        Timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' Returns 0 only after a confirmed delete and reload with no exception; cancel or any
    ''' exception gives 1.
    ''' </summary>
    Public Function EliminaCurs() As Integer
        Try
            Dim text As String = Resources.Missatges.Info_PaginaBaixaCursos_EliminaCurs
            Dim style As MsgBoxStyle = MsgBoxStyle.OkCancel Or MsgBoxStyle.Information
            Dim response As MsgBoxResult = MsgBox(text, style)

            If response = MsgBoxResult.Ok Then
                ' Deletes the course whose id SeleccionaCurs placed in TextBoxIdCurs.
                gestor.EliminaCurs(TextBoxIdCurs.Text)
                CarregaResultatCerca()
                Return 0
            Else
                Return 1
            End If
        Catch ex As Exception
            Return 1
        End Try
    End Function

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub

    Protected Sub ButtonCercaCamp_Click(sender As Object, e As EventArgs) Handles ButtonCercaCamp.Click
        CarregaResultatCerca()
    End Sub

    Protected Sub GridViewResultatCerca_SelectedIndexChanged(sender As Object, e As EventArgs) Handles GridViewResultatCerca.SelectedIndexChanged
        SeleccionaCurs()
    End Sub

    ''' <summary>
    ''' Fires once after MostrarInformacioAccio enables the timer, then disables itself.
    ''' </summary>
    Protected Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        LabelInfo.Visible = False
        Timer1.Enabled = False
    End Sub

    Protected Sub ButtonElimina_Click(sender As Object, e As EventArgs) Handles ButtonElimina.Click
        If EliminaCurs() = 0 Then
            MostrarInformacioAccio(Resources.Missatges.Info_PaginaBaixaCurs_EliminaCurs_OK)
        Else
            MostrarInformacioAccio(Resources.Missatges.Info_PaginaBaixaCurs_EliminaCurs_KO)
        End If


    End Sub
End Class
End Namespace
