' Helpers of the tests: a small browser that keeps the cookies and the form's fields and posts them
' back as a browser does, the server-side MsgBox dialogs answered on the Xvfb display, and SQL
' through the same connection string as the app.

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class Navegador
    Public Shared ReadOnly Base As String = If(Environment.GetEnvironmentVariable("QUATERA_WEB_URL"), "http://127.0.0.1:8080")
    Private ReadOnly galetes As New CookieContainer()
    Public Html As String = ""
    ' The page's HTML decoded, for looking for texts (the server encodes accents as entities).
    Public Text As String = ""
    Public Url As Uri

    ' Key sent to every dialog that opens during a request, and how many were answered.
    Public Shared Tecla As String = "Return"
    Public Shared Dialegs As Integer
    Private Shared ReadOnly Pantalla As String = If(Environment.GetEnvironmentVariable("QUATERA_DISPLAY"), ":99")

    Public Function Obre(cami As String) As String
        Return Peticio(New Uri(New Uri(Base), cami), Nothing)
    End Function

    ''' <summary>Logs in and returns the page it lands on.</summary>
    Public Shared Function Entra(usuari As String, contrasenya As String) As Navegador
        Dim n As New Navegador()
        n.Obre("/Pagines/Login.aspx")
        n.Envia("TextBoxUsuari", usuari, "TextBoxContrasenya", contrasenya, "ButtonEntra", "Entra")
        Return n
    End Function

    ''' <summary>Posts the form with its current fields, overridden by the name/value pairs given.</summary>
    Public Function Envia(ParamArray camps() As String) As String
        Dim valors = CampsDelFormulari()
        For i = 0 To camps.Length - 1 Step 2
            valors(camps(i)) = camps(i + 1)
        Next
        Dim cos = String.Join("&", valors.Select(Function(kv) Uri.EscapeDataString(kv.Key) & "=" & Uri.EscapeDataString(kv.Value)))
        Dim accio = WebUtility.HtmlDecode(Regex.Match(Html, "<form[^>]*action=""([^""]*)""").Groups(1).Value)
        Return Peticio(New Uri(Url, accio), cos)
    End Function

    ''' <summary>A postback raised by a control (grid select, menu item, AutoPostBack, timer).</summary>
    Public Function Esdeveniment(control As String, argument As String, ParamArray camps() As String) As String
        Return Envia({"__EVENTTARGET", control, "__EVENTARGUMENT", argument}.Concat(camps).ToArray())
    End Function

    ''' <summary>The Select link of the first grid row whose text holds the given text.</summary>
    Public Function Selecciona(grid As String, text As String) As String
        For Each fila As Match In Regex.Matches(Html, "<tr[^>]*>(.*?)</tr>", RegexOptions.Singleline)
            Dim sel = Regex.Match(fila.Value, "__doPostBack\(&#39;" & grid & "&#39;,&#39;(Select\$\d+)&#39;\)")
            If sel.Success AndAlso WebUtility.HtmlDecode(fila.Value).Contains(text) Then Return Esdeveniment(grid, sel.Groups(1).Value)
        Next
        Throw New Exception("no row of " & grid & " holds " & text)
    End Function

    ''' <summary>Clicks the menu item showing the given text (Mono posts the item's index path).</summary>
    Public Function Menu(control As String, text As String) As String
        Dim item = Regex.Match(WebUtility.HtmlDecode(Html), "__doPostBack\('" & control & "','([^']*)'\)"">" & Regex.Escape(text) & "</a>")
        If Not item.Success Then Throw New Exception("no item " & text & " in " & control)
        Return Esdeveniment(control, item.Groups(1).Value)
    End Function

    Private Function CampsDelFormulari() As Dictionary(Of String, String)
        Dim camps As New Dictionary(Of String, String)
        For Each m As Match In Regex.Matches(Html, "<input\b[^>]*>")
            Dim tipus = Atribut(m.Value, "type")
            Dim nom = Atribut(m.Value, "name")
            If nom Is Nothing OrElse tipus = "submit" OrElse tipus = "image" Then Continue For
            If (tipus = "checkbox" OrElse tipus = "radio") AndAlso Not m.Value.Contains("checked=""checked""") Then Continue For
            camps(nom) = If(Atribut(m.Value, "value"), If(tipus = "checkbox", "on", ""))
        Next
        For Each m As Match In Regex.Matches(Html, "<textarea\b[^>]*name=""([^""]*)""[^>]*>(.*?)</textarea>", RegexOptions.Singleline)
            camps(m.Groups(1).Value) = WebUtility.HtmlDecode(Regex.Replace(m.Groups(2).Value, "^\r?\n", ""))
        Next
        For Each m As Match In Regex.Matches(Html, "<select\b[^>]*name=""([^""]*)""[^>]*>(.*?)</select>", RegexOptions.Singleline)
            Dim opcio = Regex.Match(m.Groups(2).Value, "<option selected=""selected"" value=""([^""]*)""")
            If Not opcio.Success Then opcio = Regex.Match(m.Groups(2).Value, "<option[^>]*value=""([^""]*)""")
            If opcio.Success Then camps(m.Groups(1).Value) = WebUtility.HtmlDecode(opcio.Groups(1).Value)
        Next
        Return camps
    End Function

    Private Shared Function Atribut(etiqueta As String, nom As String) As String
        Dim m = Regex.Match(etiqueta, "\b" & nom & "=""([^""]*)""")
        Return If(m.Success, WebUtility.HtmlDecode(m.Groups(1).Value), Nothing)
    End Function

    Private Function Peticio(desti As Uri, cos As String) As String
        Dim resposta As HttpWebResponse = AmbDialegs(
            Function()
                Dim req = CType(WebRequest.Create(desti), HttpWebRequest)
                req.CookieContainer = galetes
                req.Timeout = 300000
                If cos IsNot Nothing Then
                    req.Method = "POST"
                    req.ContentType = "application/x-www-form-urlencoded"
                    Dim bytes = System.Text.Encoding.UTF8.GetBytes(cos)
                    req.GetRequestStream().Write(bytes, 0, bytes.Length)
                End If
                Try
                    Return CType(req.GetResponse(), HttpWebResponse)
                Catch ex As WebException When ex.Response IsNot Nothing
                    Return CType(ex.Response, HttpWebResponse)
                End Try
            End Function)
        Using lector As New IO.StreamReader(resposta.GetResponseStream())
            Html = lector.ReadToEnd()
        End Using
        Url = resposta.ResponseUri
        Text = WebUtility.HtmlDecode(Html)
        Assert.True(resposta.StatusCode = HttpStatusCode.OK, desti.ToString() & ": " & CInt(resposta.StatusCode) & " " & Html)
        Return Html
    End Function

    ''' <summary>
    ''' Runs the action while answering, with Tecla, each MsgBox that opens on the Xvfb display as a
    ''' user at the server would; Dialegs counts them.
    ''' </summary>
    Public Shared Function AmbDialegs(Of T)(accio As Func(Of T)) As T
        Dim tasca = Threading.Tasks.Task.Run(accio)
        Dim finestres = ""
        Do Until tasca.Wait(200)
            Dim ara = Xdotool("search --onlyvisible --name .")
            If ara <> "" AndAlso ara = finestres Then
                Xdotool("key " & Tecla)
                Dialegs += 1
                finestres = ""
                Threading.Thread.Sleep(300)
            Else
                finestres = ara
            End If
        Loop
        Return tasca.Result
    End Function

    Private Shared Function Xdotool(arguments As String) As String
        Dim info As New ProcessStartInfo("xdotool", arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True}
        info.EnvironmentVariables("DISPLAY") = Pantalla
        Using p = Process.Start(info)
            Dim sortida = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            Return sortida.Trim()
        End Using
    End Function
End Class

Public Module BaseDades
    ''' <summary>Runs a manager's call, answering its MsgBox dialogs; returns how many there were.</summary>
    Public Function Dialegs(accio As Action) As Integer
        Dim abans = Navegador.Dialegs
        Navegador.AmbDialegs(Function()
                                 accio()
                                 Return 0
                             End Function)
        Return Navegador.Dialegs - abans
    End Function

    Private ReadOnly cadena As String = Configuration.ConfigurationManager.ConnectionStrings("QuateRaConnectionString").ConnectionString

    ''' <summary>Runs SQL with @p0, @p1... bound to the values; returns the first column of the first row.</summary>
    Public Function Sql(consulta As String, ParamArray valors() As Object) As Object
        Using con As New SqlClient.SqlConnection(cadena), cmd = con.CreateCommand()
            cmd.CommandText = consulta
            For i = 0 To valors.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, If(valors(i), DBNull.Value))
            Next
            con.Open()
            Return cmd.ExecuteScalar()
        End Using
    End Function

    ''' <summary>A user with a login, straight into the tables (replacing one left by an earlier run).</summary>
    Public Sub NouUsuari(id As String, nom As String, perfil As String, usuari As String, contrasenya As String, Optional estat As Integer = 1)
        Sql("DELETE FROM Curs WHERE TutorPrincipal = @p0", id)
        Sql("DELETE FROM Usuari WHERE Id = @p0", id)
        Sql("DELETE FROM Missatge WHERE Remitent = @p0 OR Destinatari = @p0", id)
        Sql("INSERT INTO Usuari (Id, Nom, Cognoms, Direccio, Email, DataAlta, Estat, Perfil) VALUES (@p0, @p1, @p2, '-', 'a@b.c', CURDATE(), @p3, @p4)", id, nom, "Cognom" & nom, estat, perfil)
        Sql("INSERT INTO Autenticacio VALUES (@p0, @p1, @p2, @p3)", id, usuari, contrasenya, estat)
    End Sub

    Public Sub NouCurs(id As String, tutor As String)
        Sql("DELETE FROM Curs WHERE Id = @p0", id)
        Sql("INSERT INTO Curs VALUES (@p0, @p1, 'Curs de prova', '2025-01-01', '2025-12-31', @p2)", id, "Curs " & id, tutor)
    End Sub

    Public Class TestDeProva
        Public IdTest, Pregunta, Correcta As Integer
    End Class

    ''' <summary>A test with one question worth 2 (or -0.5) and a correct and a wrong answer.</summary>
    Public Function NouTestAmbPregunta(nom As String) As TestDeProva
        Dim t As New TestDeProva()
        Sql("INSERT INTO Test (Nom, DataAlta, Actualitzat) VALUES (@p0, CURDATE(), CURDATE())", nom)
        t.IdTest = Sql("SELECT MAX(IdTest) FROM Test")
        Sql("INSERT INTO Pregunta (Text, PuntsRespostaCorrecte, PuntsRespostaIncorrecte) VALUES (@p0, 2, -0.5)", "Pregunta de " & nom)
        t.Pregunta = Sql("SELECT MAX(Id) FROM Pregunta")
        Sql("INSERT INTO LlistaPregunta VALUES (@p0, @p1)", t.IdTest, t.Pregunta)
        For Each correcte In {1, 0}
            Sql("INSERT INTO Resposta (Text, Correcte) VALUES (@p0, @p1)", If(correcte = 1, "Resposta bona", "Resposta dolenta"), correcte)
            Dim resposta As Integer = Sql("SELECT MAX(Id) FROM Resposta")
            Sql("INSERT INTO LlistaResposta (Pregunta, Resposta) VALUES (@p0, @p1)", t.Pregunta, resposta)
            If correcte = 1 Then t.Correcta = resposta
        Next
        Return t
    End Function
End Module
