Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace QuateRa
Partial Public Class GestioCursosAdmin
    Inherits System.Web.UI.Page

    Private Dim gestor As New GestorCursosBD
    Private Dim gestorUsuaris As New GestorUsuarisBD
    ' Funció de comprovació de dades d' entrada
    Function ComprovaDades() As Integer

        ComprovaDades = 0 ' Valor de retorn, 0 -> Ok, !=0 Dades incorrectes

        ' Si el nom curs està buit o
        ' si el identificador del curs està buit o
        ' la llista de tutors està buida o
        ' la data d' inici no s' ha especificat o bé
        ' la data de final no s' ha especificar
        ' aleshores mostrem un missatge d' avis.      
        If TextBoxIdCurs.Text = "" Or Len(TextBoxIdCurs.Text) > 15 Then MsgBox(Resources.Missatges.Error_PaginaAltaCurs_ComprovaDades_Id, vbOKOnly + vbInformation) : ComprovaDades = 1

        ' The checks are independent, so every failing field shows its own message, and any
        ' failure leaves the result at 1. Empty names and names over 30 characters are rejected.
        If TextBoxNomCurs.Text = "" Or Len(TextBoxNomCurs.Text) > 30 Then MsgBox(Resources.Missatges.Error_PaginaAltaCurs_ComprovaDades_Nom, vbOKOnly + vbInformation) : ComprovaDades = 1
        If LabelDataInici.Text = "" Then MsgBox(Resources.Missatges.Error_PaginaAltaCurs_ComprovaDades_DataInici, vbOKOnly + vbInformation) : ComprovaDades = 1
        If LabelTutor.Text = "" Then MsgBox(Resources.Missatges.Error_PaginaAltaCurs_ComprovaDades_Tutor, vbOKOnly + vbInformation) : ComprovaDades = 1
        If LabelDataFi.Text = "" Then MsgBox(Resources.Missatges.Error_PaginaAltaCurs_ComprovaDades_DataFi, vbOKOnly + vbInformation) : ComprovaDades = 1

        ' The date comparison runs only when every earlier check passed, so both date labels are
        ' known to be non-empty before CDate parses them.
        If ComprovaDades = 0 Then
            '' Si la data de final és anterior a la d' inici
            '' mostrem un avís i retornem 1 (error)
            If DateTime.Compare(CDate(LabelDataFi.Text), CDate(LabelDataInici.Text)) < 0 Then
                MsgBox(Resources.Missatges.Error_PaginaAltaCurs_ComprovaDades_ConsistenciaDatas, vbOKOnly + vbInformation)
                ComprovaDades = 1
            End If

        End If

    End Function

    Sub MostrarInformacioAccio(ByVal msg As String)
        LabelInfo.Text = msg
        LabelInfo.Visible = True
        ' Timer1_Tick hides the label and disables the timer again, so each message shows for one
        ' timer interval.
        Timer1.Enabled = True ' Habilitem el timer que ens farà invisible la capçalera
    End Sub

    Sub NouCurs()
        Dim msg As String
        Dim resposta As MsgBoxResult
        Dim estils As MsgBoxStyle

        Dim result As Integer

        ' Donem a l' usuari l' oportunitat de comprovar les dades
        msg = "Comprovem dades nou curs:" & vbCrLf & vbCrLf & _
            "Id :" & TextBoxIdCurs.Text & vbCrLf & _
            "Nom :" & TextBoxNomCurs.Text & vbCrLf & _
            "Descripció :" & TextBoxDescCurs.Text & vbCrLf & _
            "Tutor :" & LabelTutor.Text & vbCrLf & _
            "Data inici :" & LabelDataInici.Text & vbCrLf & _
            "Data fi :" & LabelDataFi.Text & vbCrLf & vbCrLf & _
            "Són correctes ? "                      ' Senyal d' interrogació.

        estils = vbOKCancel + vbInformation

        resposta = MsgBox(msg, estils)

        If resposta = vbOK Then

            Try
                result = gestor.NouCurs(TextBoxIdCurs.Text, TextBoxNomCurs.Text, TextBoxDescCurs.Text, LabelIdTutor.Text, CDate(LabelDataInici.Text), CDate(LabelDataFi.Text))

                ' A non-zero result leaves the page without any message.
                If result = 0 Then
                    MostrarInformacioAccio(Resources.Missatges.Info_PaginaAltaCurs_NouCurs_OK)
                End If
            Catch ex As Exception
                MsgBox(Resources.Missatges.Info_PaginaAltaCurs_NouCurs_KO & ex.Message)
            End Try
        Else
            MostrarInformacioAccio(Resources.Missatges.Info_PaginaAltaCurs_NouCurs_CancelatPerUser)
        End If
    End Sub

    Sub CarregaLlistaTutors()

        GridViewTutors.DataSource = gestorUsuaris.RetornaTutors()
        GridViewTutors.DataBind()

    End Sub

    Sub SeleccionaTutor()

        Dim tutor As GridViewRow
        tutor = GridViewTutors.SelectedRow

        Try
            ' Cell 1 of the selected row holds the key passed to RetornaUsuari. If several rows
            ' come back the last one wins; if none do, the labels keep their previous values.
            For Each r As RetornaUsuariResult In gestorUsuaris.RetornaUsuari(tutor.Cells(1).Text)
                ' LabelIdTutor carries the id saved with the course, while LabelTutor is only
                ' shown and checked for emptiness.
                LabelIdTutor.Text = r.Id
                LabelTutor.Text = r.Nom & " " & r.Cognoms
            Next
        Catch ex As Exception
            MsgBox(Resources.Missatges.Error_PaginaAltaCurs_SeleccionaTutor & ex.Message, vbOKOnly + vbExclamation)
        End Try

    End Sub

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Si es una nova entrada a la pàgina (no és un POST)
        ' Carreguem les dades de les estructures de dades
        ' necessàries per mostrar correctament el contingut
        If Not IsPostBack Then

            CarregaLlistaTutors() ' Carreguem la llista de tutors

        End If

    End Sub

    ' Esdeveniment al finalitzar la comptada del Timer
    ' Ocultem el container del missatge i desconectem el Timer.
    Protected Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        LabelInfo.Visible = False
        Timer1.Enabled = False

    End Sub

    Protected Sub ButtonGravar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonGravar.Click

        ' NouCurs runs only after validation, so its CDate calls receive dates already checked.
        If ComprovaDades() = 0 Then

            NouCurs()

        End If

    End Sub

    Protected Sub CalendarDataIniciCurs_SelectionChanged(sender As Object, e As EventArgs) Handles CalendarDataIniciCurs.SelectionChanged

        ' The date is stored as label text. ComprovaDades and NouCurs read it back with CDate, so
        ' the text must stay in a form CDate can parse.
        LabelDataInici.Text = CalendarDataIniciCurs.SelectedDate

    End Sub

    Protected Sub CalendarDataFi_SelectionChanged(sender As Object, e As EventArgs) Handles CalendarDataFi.SelectionChanged

        LabelDataFi.Text = CalendarDataFi.SelectedDate

    End Sub

    Protected Sub GridViewTutors_SelectedIndexChanged(sender As Object, e As EventArgs) Handles GridViewTutors.SelectedIndexChanged

        SeleccionaTutor()

    End Sub

    Protected Sub GridViewTutors_PageIndexChanging(sender As Object, e As GridViewPageEventArgs) Handles GridViewTutors.PageIndexChanging

        ' The new page index must be set before rebinding, or the grid redraws the old page.
        GridViewTutors.PageIndex = e.NewPageIndex
        CarregaLlistaTutors()

    End Sub

End Class
End Namespace
