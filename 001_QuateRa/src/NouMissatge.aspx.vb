Imports Microsoft.VisualBasic
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace QuateRa
''' <summary>
''' Page for writing a new message or a reply to the selected message. The sender is always the
''' current user, and the recipient id is kept in LabelPer.
''' </summary>
Public Class NouMissatge
    Inherits System.Web.UI.Page
    Private gestorMissatges As GestorBustiaBD = New GestorBustiaBD()
    Private gestorUsuaris As GestorUsuarisBD = New GestorUsuarisBD()
    Private queryMissatge As System.Data.Linq.ISingleResult(Of RecuperaMissatgeResult)
    Dim resposta As MsgBoxResult

    ''' <summary>
    ''' Mètode que s'encarrega de carregar els destinataris candidat en un menú desplegable. Es a dir, tots els usuaris del sistema que estiguin
    ''' donats d'alta i per tant siguin actius.
    ''' </summary>
    ''' <remarks>No cal passar cap tipus de paràmetre.</remarks>
    Public Sub CarregaDestinataris()
        Try
            ' Only users with Estat = 1 are listed. Each item shows Cognoms and holds Id, which
            ' becomes the recipient when selected.
            For Each u As RetornaLlistaUsuarisResult In gestorUsuaris.RetornallistaUsuaris
                If u.Estat = 1 Then
                    Dim UserItem As New ListItem()
                    UserItem.Text = u.Cognoms
                    UserItem.Value = u.Id
                    DropDownList1.Items.Add(UserItem)
                End If
            Next
        Catch ex As Exception


        End Try

    End Sub

    ''' <summary>
    ''' Mètode que s'encarrega de validar que el missatge a enviar compleixi una sèrie de requisits.
    ''' Si el destinatari és un usuari inactiu l'aplicació no permetrà enviar el missatge.
    ''' Si no s'especifica l'assumpte del missatge es demana confirmació abans de continuar l'enviament.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks>No cal passar cap tipus de paràmetre.</remarks>
    Public Function ValidarMissatge() As Boolean
        Dim Validat As Boolean = True

        ' An empty LabelPer means no recipient was chosen from the list and none was filled in
        ' from a reply.
        If LabelPer.Text = "" Then
            LabelError.Text = "No hi ha destinatari"
            Validat = False
        End If


        ' This must match the exact text that RespostaMissatge writes into LabelPer when the
        ' original sender is inactive. Changing either string breaks this check.
        If LabelPer.Text = "Usuari Inactiu" Then
            LabelError.Text = "No es pot enviar missatges a un usuari inactiu"
            Validat = False
        End If


        ' An empty subject only asks for confirmation. Sending is blocked only when the answer is
        ' No.
        If TextBoxAssumpte.Text = "" Then
            resposta = MsgBox("El assumpte ès buit. Voleu enviar el missatge?", MsgBoxStyle.YesNo)
            If resposta = MsgBoxResult.No Then
                Validat = False
            End If
        End If

        ' All checks run. If more than one fails, the last message written stays in LabelError.
        Return Validat
    End Function

    ''' <summary>
    ''' Mètode que s'encarrega de enviar el missatge les dades del missatge via GestorBustiaBD.NouMissatge
    ''' </summary>
    ''' <remarks>No cal passar cap paràmetre.</remarks>
    Public Sub EnviarMissatge()
        Try
            'si li passem una variable de sessió que indica que és una resposta li hem d'enviar també l'id del missatge que ha generat la resposta, que és el que conté la variable de sessió 
            If Utils.esReposta Then
                ' The reply is recorded against the selected message before the new message is
                ' created. The flag is then cleared so it is registered only once.
                gestorMissatges.ResponMissatge(LabelDe.Text, Session("missatgeSeleccionat"))
                Utils.esReposta = False
            End If
            gestorMissatges.NouMissatge(LabelDe.Text, LabelPer.Text, TextBoxAssumpte.Text, TextBoxCos.Text)
        Catch ex As Exception
            MsgBox(Resources.Missatges.Error_GestorBustiaBD & ex.Message, MsgBoxStyle.Exclamation)
        End Try

        ' This sits outside the Try, so the redirect happens even when sending throws.
        Response.Redirect("~/Pagines/IniciBustia.aspx")
    End Sub

    ''' <summary>
    ''' Mètode que s'encarrega d'emplenar els camps per poder respondre a un missatge.
    ''' Aquest mètode consulta els camps necessaris del missatge que es vol
    ''' respondre i els inclou dins els camps corresponents que s'han de enviar.
    ''' </summary>
    ''' <remarks>No cal passar cap tipus de paràmetre.</remarks>
    Public Sub RespostaMissatge()
        'aquí obtenemos el destinatario y asunto del mensaje y preparamos la respuesta adecuadamente
        queryMissatge = gestorMissatges.RecuperaMissatge(Session("missatgeSeleccionat"))
        ' Each row overwrites the form fields, so if there are several rows the last one wins. If
        ' there are no rows, the fields stay empty and the page is not marked as a reply.
        For Each row In queryMissatge
            ' An inactive sender is replaced by the marker text, which ValidarMissatge then
            ' rejects. LabelNomPer stays empty in that case.
            If Not gestorUsuaris.esActiu(row.Remitent) Then
                LabelPer.Text = "Usuari Inactiu"
            Else
                LabelPer.Text = row.Remitent
                LabelNomPer.Text = Server.HtmlEncode(gestorUsuaris.ObteNomiCognomsUsuari(row.Remitent))
            End If

            ' Example: the subject "Hola" becomes "Re: Hola". Replying to that reply gives "Re:
            ' Re: Hola".
            TextBoxAssumpte.Text = "Re: " + row.Assumpte

            'classicament, el cos de la resposta normalment és com un rastre dels missatges quan es responen (com en els correus eletronics)
            'per fer aquesta funcionalitat ho he imitat:
            TextBoxCos.Text = vbCrLf & vbCrLf & "_________________________________________________________________________________________________________" & vbCrLf & vbCrLf & "De: " & gestorUsuaris.ObteNomiCognomsUsuari(row.Remitent) & vbCrLf & "Per a :" & gestorUsuaris.ObteNomiCognomsUsuari(row.Destinatari) & vbCrLf & "Enviat: " & gestorMissatges.ObteDataEnviat(row.Id, UsuariActiu.idUsuari) & vbCrLf & "Assumpte: " & row.Assumpte & vbCrLf & vbCrLf & row.Cos
            TextBoxAssumpte.Focus()
            ' Only the last Focus call takes effect, so focus ends in the message body.
            TextBoxCos.Focus()
            Utils.esReposta = True
        Next


    End Sub

    ''' <summary>
    ''' Mètode Load executat en execució del formulari. Pren dos paràmetres:
    ''' </summary>
    ''' <param name="sender">Indica l'objecte que ha sol·licitat l'obertura de la pàgina.</param>
    ''' <param name="e">Event que va propagar la crida. Conté dades que permeten expresar els seus valors.</param>
    ''' <remarks></remarks>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        'aquí guardo i hago visibles los datos del emisor del mensaje
        If Not Page.IsPostBack Then
            'cargamos la dropdown de destinatarios
            CarregaDestinataris()
            LabelDe.Text = UsuariActiu.idUsuari

            ' Reply fields are filled only on the first request. Postbacks keep them through view
            ' state.
            If Session("Resposta") = "SI" Then
                'cargamos la cabecera del mensaje que se está respondiendo o reenviando
                RespostaMissatge()
                'Una vez hecho, ponemos el valor NO en la Session("Resposta") para que no la quiera responder 40 veces
                Session("Resposta") = "NO"
            End If
        End If

    End Sub

    ''' <summary>
    ''' Aquest mètode s'encarrega de gestionar el menu desplegable que es carrega 
    ''' a través del mètode CarregaDestinataris() del mateix formulari.
    ''' 
    ''' A través d'aquest s'agarren els camps d'usuari sel·leccionat i es col·loquen al formulari.
    ''' </summary>
    ''' <param name="sender">Indica l'objecte que ha sol·licitat l'obertura de la pàgina.</param>
    ''' <param name="e">Event que va propagar la crida. Conté dades que permeten expresar els seus valors.</param>
    ''' <remarks></remarks>
    Protected Sub DropDownList1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DropDownList1.SelectedIndexChanged
        ' The item value is the user Id, not a display name.
        LabelPer.Text = DropDownList1.SelectedItem.Value
        LabelNomPer.Text = Server.HtmlEncode(DropDownList1.SelectedItem.Text)
        'guardamos el login del destinatario, el nombre del destinatario y vaciamos el texto del LabelError, por si había un destinatario inactivo
        LabelError.Text = ""
    End Sub


    ''' <summary>
    ''' Mètode que s'encarrega de gestionar el botó d'enviament del missatge.
    ''' Aquest canvia totalment depenent de les validacions al mètode ValidarMissatge()
    ''' </summary>
    ''' <param name="sender">Indica l'objecte que ha sol·licitat l'obertura de la pàgina.</param>
    ''' <param name="e">Event que va propagar la crida. Conté dades que permeten expresar els seus valors.</param>
    ''' <remarks></remarks>
    Protected Sub ButtonEnvia_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonEnvia.Click

        If ValidarMissatge() Then
            EnviarMissatge()
        End If

    End Sub
End Class
End Namespace
