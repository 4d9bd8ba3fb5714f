Imports Microsoft.VisualBasic
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Drawing

Namespace QuateRa
Public Class RealitzarTest
    Inherits System.Web.UI.Page

    Private gestorCursos As GestorCursosBD = New GestorCursosBD()

    ''' <summary>
    ''' Mètode que s'encarrega de carregar el test de forma dinàmica a través de querys de les quals obtenen la informació.
    ''' </summary>
    ''' <remarks>No cal passar cap tipus de paràmetre.</remarks>
    Public Sub CarregaTest()

        Try

            'Carrega de les preguntes associades al test
            For Each pregunta As RetornaLlistaPreguntesTestResult In gestorCursos.RetornaLlistaPreguntesTest(Session("idTest"))

                'Carrega el text de la pregunta
                Dim lb As New Label
                lb.Text = Server.HtmlEncode(pregunta.Text)
                lb.Font.Bold = True
                lb.ForeColor = Color.DarkBlue
                PlaceHolderContingut.Controls.Add(lb)
                Dim litControl As New LiteralControl("<br /><br />")
                PlaceHolderContingut.Controls.Add(litControl)

                'Carrega de les respostes associades a la pregunta
                For Each resposta As RetornaLlistaRespostesPreguntaResult In gestorCursos.RetornaLlistaRespostesPregunta(pregunta.Pregunta)

                    'Carrega la resposta
                    Dim rbResposta As New RadioButton
                    rbResposta.Text = Server.HtmlEncode(resposta.Text)
                    ' The answer id is reused as the control ID so EnregistrarTest can look the
                    ' answer up again. It must therefore be unique on the page.
                    rbResposta.ID = resposta.Resposta
                    ' Using the question text as the group name allows one choice per question.
                    ' Two questions with identical text would share a single group.
                    rbResposta.GroupName = pregunta.Text
                    PlaceHolderContingut.Controls.Add(rbResposta)
                    Dim litControlRB As New LiteralControl("<br /><br />")
                    PlaceHolderContingut.Controls.Add(litControlRB)

                Next

                'Afegeix un sauts de línia entre preguntes
                Dim litControl2 As New LiteralControl("<br /><br /><br />")
                PlaceHolderContingut.Controls.Add(litControl2)
            Next

        Catch ex As Exception
            MsgBox(QuateRa.Resources.Missatges.Error_PaginaRealitzarTest_CarregaTest & ex.Message, vbExclamation)
        End Try

    End Sub

    ''' <summary>
    ''' Mètode executat al enviar el test per ENREGISTRAR la nota, les respostes i al mateix temps mostra el resultat de l'examen.
    ''' </summary>
    ''' <remarks>No cal passar cap tipus de paràmetre.</remarks>
    Public Sub EnregistrarTest()

        Dim idResultatTest As Integer
        Dim notaTotal, valorNotaRespostaCorrecte, valorNotaRespostaIncorrecte As Double

        Try

            Dim resultatTest As RetornaUltimIDResultatTestResult
            ' The new result id is the last id plus 1, for example 41 becomes 42. It is computed
            ' before AfegirResultatTest stores the result row.
            For Each resultatTest In gestorCursos.retornaUltimIdResultatTest

                idResultatTest = CInt(resultatTest.Column1 + 1)
            Next

            For Each preguntaHTML In PlaceHolderContingut.Controls

                ' Labels and literal line breaks are skipped. Only answer radio buttons are
                ' scored.
                If preguntaHTML.GetType().Name.Contains("RadioButton") Then

                    Dim radioButtonPregunta As RadioButton = CType(preguntaHTML, RadioButton)
                    ' Every correct answer is marked, whether or not it was chosen.
                    For Each respostaCorrecta As RetornaRespostaIdResult In gestorCursos.RetornaRespostaId(radioButtonPregunta.ID)
                        If respostaCorrecta.Correcte = 1 Then
                            radioButtonPregunta.Text = "RESPOSTA CORRECTE  >>> " & radioButtonPregunta.Text
                            radioButtonPregunta.ForeColor = Color.Green
                        End If
                    Next

                    If radioButtonPregunta.Checked = True Then

                        For Each resposta As RetornaRespostaIdResult In gestorCursos.RetornaRespostaId(radioButtonPregunta.ID)

                            radioButtonPregunta.BorderStyle = BorderStyle.Ridge

                            If resposta.Correcte = 1 Then
                                valorNotaRespostaCorrecte = gestorCursos.ValorRespostaCorrecte(resposta.Id)
                                radioButtonPregunta.ForeColor = Color.Green
                                radioButtonPregunta.BorderColor = Color.Green
                            Else
                                valorNotaRespostaIncorrecte = gestorCursos.ValorRespostaIncorrecte(resposta.Id)
                                radioButtonPregunta.ForeColor = Color.Red
                                radioButtonPregunta.BorderColor = Color.Red
                            End If

                        Next

                        ' A wrong choice is stored and added with value 0, because only the
                        ' correct-answer value is used and it is reset after each answer. Example:
                        ' correct choices worth 2 and 1.5 plus one wrong choice give 3.5.
                        gestorCursos.AfegirRespostaEscollida(idResultatTest, radioButtonPregunta.ID, valorNotaRespostaCorrecte)
                        notaTotal = notaTotal + valorNotaRespostaCorrecte
                        valorNotaRespostaCorrecte = 0.0

                    End If

                End If

            Next

            ' The result row is written after all chosen answers, using today's date.
            gestorCursos.AfegirResultatTest(Session("idTest"), Session("idCurs"), UsuariActiu.idUsuari, Today, notaTotal)


            LabelTest.Text = "Resultat del test " & Session("idTest") & ":" & notaTotal & " punts obtesos."

        Catch ex As Exception
            MsgBox(QuateRa.Resources.Missatges.Error_PaginaRealitzarTest_EnregistrarTest & ex.Message, vbExclamation)
        End Try

    End Sub

    ''' <summary>
    ''' Mètode Load executat en execució del formulari. Pren dos paràmetres:
    ''' </summary>
    ''' <param name="sender">Indica l'objecte que ha sol·licitat l'obertura de la pàgina.</param>
    ''' <param name="e">Event que va propagar la crida. Conté dades que permeten expresar els seus valors.</param>
    ''' <remarks></remarks>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The controls are rebuilt on every request, including postbacks, and always with the same
        ' IDs. This lets the posted checked state be restored before ButtonEnviar_Click reads it.
        CarregaTest()
        LabelTest.Text = "Carregat el test " & Session("idTest")
    End Sub

    ''' <summary>
    ''' Mètode que s'encarrega de gestionar el clic del botó d'enviament del test.
    ''' </summary>
    ''' <param name="sender">Indica l'objecte que ha sol·licitat l'obertura de la pàgina.</param>
    ''' <param name="e">Event que va propagar la crida. Conté dades que permeten expresar els seus valors.</param>
    ''' <remarks></remarks>
    Protected Sub ButtonEnviar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonEnviar.Click
        EnregistrarTest()
        ' The button is hidden so the same page cannot submit the test again.
        ButtonEnviar.Visible = False
    End Sub
End Class
End Namespace
