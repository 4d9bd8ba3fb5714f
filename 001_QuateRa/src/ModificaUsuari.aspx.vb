Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace QuateRa
''' <summary>
''' A web page for finding a user by id or surname, loading a chosen result into editable fields and
''' saving the changes through the GestorUsuarisBD instance in gestor. Control runs from the search
''' button to CarregaResultatCerca, which fills the grid. Selecting a grid row runs
''' SeleccionaUsuari, which loads the fields and shows the modify button. That button runs
''' ComprovaDades and then ModificaUsuari, which asks for confirmation, saves and reruns the search.
''' TextBoxId serves both as the search key and as the id that is saved, and LabelPerfil holds the
''' profile sent on save. Status text appears in LabelInfo until the next Timer1 tick.
''' </summary>
Public Class ModificaUsuari
    Inherits System.Web.UI.Page

    Private gestor As New GestorUsuarisBD

    Sub CarregaResultatCerca()
        Try
            ' If the dropdown text is neither "Id" nor "Cognoms", no new data source is assigned
            ' before DataBind.
            If DropDownListCerca.Text = "Id" Then
                GridViewResultatCerca.DataSource = gestor.RetornaUsuari(TextBoxId.Text)
            ElseIf DropDownListCerca.Text = "Cognoms" Then
                GridViewResultatCerca.DataSource = (gestor.RetornaUsuariCognoms(TextBoxCognoms.Text))
            End If
            GridViewResultatCerca.DataBind()
            ' The checkbox and the modify button are hidden after every search, even a failed one,
            ' so a grid row must be selected again before saving.
            CheckBoxActiu.Visible = False
        Catch ex As Exception
            MsgBox(Resources.Missatges.Error_PaginaConsultaUsuari_CarregaResultatCerca & ex.Message)
        End Try
        ButtonModifica.Visible = False
    End Sub


    Sub CarregaLlistaPerfils()
        DropDownListPerfils.Items.Clear()
        Dim perfil As String = ""
        Try
            ' The counter c keeps only the first profile's Descripcio as the default in
            ' LabelPerfil. For example, with profiles A then B, LabelPerfil shows A. If the lookup
            ' fails, any items already added stay and perfil may still be empty.
            Dim c As Integer = 1
            For Each p In gestor.RetornaPerfils
                DropDownListPerfils.Items.Add(p.Descripcio)
                If c = 1 Then
                    perfil = p.Descripcio
                End If
                c = c + 1
            Next

        Catch ex As Exception
            MsgBox(Resources.Missatges.Error_PaginaAltaUsuari_CarregaLlistaPerfils & ex.Message, MsgBoxStyle.Exclamation)
        End Try

        LabelPerfil.Text = perfil

    End Sub

    Sub SeleccionaUsuari()
        Dim gridViewRow As GridViewRow = GridViewResultatCerca.SelectedRow

        ' Cells(1), the second grid column, is used as the user id. If several records come back,
        ' the last one's values are what remain in the fields.
        For Each usuari In gestor.RetornaUsuari(gridViewRow.Cells(1).Text)
            TextBoxId.Text = usuari.Id
            TextBoxNom.Text = usuari.Nom
            TextBoxCognoms.Text = usuari.Cognoms
            TextBoxAdreca.Text = usuari.Direccio
            TextBoxTelefon.Text = usuari.Telefon
            TextBoxEmail.Text = usuari.Email
            LabelDataAlta.Text = usuari.DataAlta
            TextBoxMotiuBaixa.Text = usuari.MotiuBaixa
            TextBoxNomUser.Text = usuari.NomUsuari
            LabelPerfil.Text = usuari.Perfil

            ' The checkbox is shown only for users whose Estat is 0. Otherwise it stays hidden, as
            ' the search left it.
            If usuari.Estat = 0 Then
                CheckBoxActiu.Visible = True
            End If

        Next

        ButtonModifica.Visible = True
        ' Locking the id box keeps the id that ModificaUsuari saves equal to the loaded user's id
        ' until ButtonNovaCerca unlocks it.
        TextBoxId.Enabled = False
        TextBoxId.BackColor = Drawing.Color.LightGray

    End Sub

    Sub MostrarInformacioAccio(ByVal msg As String)
        LabelInfo.Text = msg
        LabelInfo.Visible = True
        ' Timer1 acts once: its Tick handler hides the label and disables itself.
        Timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' Returns 0 when every check passes and 1 otherwise. Every check runs, so each failing field
    ''' gets its own message. The phone fails when it is empty or longer than 9 characters, so
    ''' "6001234567" fails.
    ''' </summary>
    Function ComprovaDades() As Integer
        Dim res As Integer = 0

        If TextBoxNom.Text = "" Then
            MsgBox(Resources.Missatges.Error_PaginaAltaUsuari_ComprovaDades_Nom, MsgBoxStyle.Information)
            res = 1
        End If
        If TextBoxCognoms.Text = "" Then
            MsgBox(Resources.Missatges.Error_PaginaAltaUsuari_ComprovaDades_CogNom, MsgBoxStyle.Information)
            res = 1
        End If
        If TextBoxAdreca.Text = "" Then
            MsgBox(Resources.Missatges.Error_PaginaAltaUsuari_ComprovaDades_Adreca, MsgBoxStyle.Information)
            res = 1
        End If
        If TextBoxTelefon.Text = "" Or Len(TextBoxTelefon.Text) > 9 Then
            MsgBox(Resources.Missatges.Error_PaginaAltaUsuari_ComprovaDades_Tel, MsgBoxStyle.Information)
            res = 1
        End If
        If TextBoxEmail.Text = "" Then
            MsgBox(Resources.Missatges.Error_PaginaAltaUsuari_ComprovaDades_Email, MsgBoxStyle.Information)
            res = 1
        End If

        Return res

    End Function

    Private Sub ModificaUsuari()
        Dim msg As String = "Comprovem dades modificades usuari " & TextBoxId.Text & vbCrLf &
                 "Nom :" & TextBoxNom.Text & vbCrLf &
                 "Cognoms :" & TextBoxCognoms.Text & vbCrLf &
                 "Adreça :" & TextBoxAdreca.Text & vbCrLf &
                 "Telèfon :" & TextBoxTelefon.Text & vbCrLf &
                 "Email :" & TextBoxEmail.Text & vbCrLf &
                 "Data alta :" & LabelDataAlta.Text & vbCrLf &
                 "Perfil :" & LabelPerfil.Text & vbCrLf & vbCrLf &
                 "Són correctes les modificacions? "

        Dim result As MsgBoxResult = MsgBox(msg, MsgBoxStyle.OkCancel Or MsgBoxStyle.Information)

        If result = MsgBoxResult.Ok Then
            Try
                ' estat is 1 only when the checkbox is checked and 0 otherwise, whether or not the
                ' checkbox is visible.
                Dim estat As Integer = 0
                If CheckBoxActiu.Checked = True Then
                    estat = 1
                End If

                Dim res As Integer = gestor.ModificaUsuari(TextBoxId.Text, TextBoxNom.Text, TextBoxCognoms.Text,
                                                           TextBoxAdreca.Text, TextBoxTelefon.Text, TextBoxEmail.Text, LabelDataAlta.Text,
                                                           LabelPerfil.Text, TextBoxNomUser.Text, estat)
                CheckBoxActiu.Visible = False
                ' The success message appears only when the save returns 0. Other values show
                ' nothing, but the search is still rerun.
                If res = 0 Then
                    MostrarInformacioAccio(Resources.Missatges.Info_PaginaModificaUsuari_ModificaUsuari_OK)
                End If

                ' Rerunning the search uses the current field values, so an Id search finds the
                ' user that was just saved.
                CarregaResultatCerca()

            Catch ex As Exception
                MsgBox(Resources.Missatges.Info_PaginaModificaUsuari_ModificaUsuari_KO & ex.Message)
            End Try

        Else
            MostrarInformacioAccio(Resources.Missatges.Info_PaginaAltaUsuari_NouPerfil_CancelatPerUser)
        End If
        ' The button is hidden after both confirmation and cancellation, so another save needs a
        ' new row selection.
        ButtonModifica.Visible = False
    End Sub
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Profiles are loaded only on the first request, and postbacks keep the existing items.
        If Not IsPostBack Then
            CarregaLlistaPerfils()
        End If
    End Sub


    Protected Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        LabelInfo.Visible = False
        Timer1.Enabled = False
    End Sub

    Protected Sub DropDownListPerfils_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles DropDownListPerfils.SelectedIndexChanged
        ' Choosing a profile changes the value that ModificaUsuari will save.
        LabelPerfil.Text = DropDownListPerfils.Text
    End Sub

    Protected Sub ButtonCercaCamp_Click(sender As Object, e As EventArgs) Handles ButtonCercaCamp.Click
        CarregaResultatCerca()
    End Sub

    Protected Sub ButtonNovaCerca_Click(sender As Object, e As EventArgs) Handles ButtonNovaCerca.Click
        ' Only the id box is re-enabled; the other fields keep the last loaded values.
        TextBoxId.Enabled = True
        TextBoxId.BackColor = Drawing.Color.White
        ButtonModifica.Visible = False
        CheckBoxActiu.Visible = False
        TextBoxId.Focus()
    End Sub

    Protected Sub ButtonModifica_Click(sender As Object, e As EventArgs) Handles ButtonModifica.Click
        If ComprovaDades() = 0 Then
            ModificaUsuari()
        End If
    End Sub

    Protected Sub GridViewResultatCerca_SelectedIndexChanged(sender As Object, e As EventArgs) Handles GridViewResultatCerca.SelectedIndexChanged
        SeleccionaUsuari()
    End Sub
End Class
End Namespace
