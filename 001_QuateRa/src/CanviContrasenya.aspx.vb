Namespace QuateRa
Public Class CanviContrasenya
    Inherits System.Web.UI.Page
    ''' <summary>
    ''' Both the old-password check and the password update go through this one instance.
    ''' </summary>
    Dim gestor As New GestorUsuarisBD

    ''' <summary>
    ''' Shows the message and starts Timer1, whose Tick handler hides the label again, so each
    ''' message stays up for a single timer interval.
    ''' </summary>
    Sub MostrarInformacioAccio(ByVal msg As String)
        LabelInfo.Text = msg
        LabelInfo.Visible = True
        Timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' Returns 0 only when the stored check accepts the old password, the new password is not empty
    ''' and is at most 10 characters, and the confirmation matches. Every other case, including an
    ''' exception, shows its own message and returns 1.
    ''' </summary>
    Public Function ComprovaContrasenya(ByVal idUsuari As String, ByVal pass As String) As Integer
        ComprovaContrasenya = 0

        Try
            If gestor.ValidaContrasenya(idUsuari, pass) = 0 Then

                ' The length is measured before trimming, so surrounding spaces count toward the
                ' 10-character limit.
                If TextBoxNova.Text = "" Or Len(TextBoxNova.Text) > 10 Then
                    MostrarInformacioAccio(QuateRa.Resources.Missatges.Error_PantallaCanviContrasenya_Nova)
                    ComprovaContrasenya = 1
                    Exit Function
                End If

                ' Only the new password has its spaces trimmed before comparing. For example, a
                ' new password "abc " becomes "abc", and it does not equal a confirmation of "abc
                ' ".
                If Not TextBoxNova.Text.Trim({" "c}).Equals(TextBoxReNova.Text) Then
                    MostrarInformacioAccio(QuateRa.Resources.Missatges.Error_PantallaCanviContrasenya_ReNova)
                    ComprovaContrasenya = 1
                    Exit Function
                End If

                ComprovaContrasenya = 0

            Else
                MostrarInformacioAccio(QuateRa.Resources.Missatges.Error_PantallaCanviContrasenya_ComprovaContrasenyaKO)
                ComprovaContrasenya = 1
            End If
        Catch ex As Exception
            MostrarInformacioAccio(QuateRa.Resources.Missatges.Error_PantallaCanviContrasenya_ComprovaContrasenya + ex.Message)
            ComprovaContrasenya = 1
        End Try

    End Function

    Public Function ActualizaPassword(ByVal idUsuari As String, ByVal pass As String) As Object
        ActualizaPassword = gestor.ActualitzaPass(idUsuari, pass)

    End Function

    ''' <summary>
    ''' Hides the message and disables the timer, so each tick fires once per message.
    ''' </summary>
    Protected Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        LabelInfo.Visible = False
        Timer1.Enabled = False
    End Sub

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub

    Protected Sub ButtonTornar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonTornar.Click
        Response.Redirect("~/Pagines/Perfil.aspx")
    End Sub

    Protected Sub ButtonCanvia_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonCanvia.Click

        ' A result of 1 means ComprovaContrasenya has already shown its reason, so nothing else
        ' happens here.
        If ComprovaContrasenya(UsuariActiu.idUsuari, TextBoxAntiga.Text) = 0 Then
            ' The trimmed new password is saved, in the same form that was checked against the
            ' confirmation. A result of 0 is read as success.
            If ActualizaPassword(UsuariActiu.idUsuari, TextBoxNova.Text.Trim({" "c})) = 0 Then
                MostrarInformacioAccio(QuateRa.Resources.Missatges.Info_PaginaCanviContrasenya_Canvi_OK)
            Else
                MostrarInformacioAccio(QuateRa.Resources.Missatges.Info_PaginaCanviContrasenya_Canvi_KO)
            End If
        End If

    End Sub


End Class
End Namespace
