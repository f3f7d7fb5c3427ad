' Offers network helpers for the application: a layered internet-connectivity check, SMTP e-mail
' sending, HTTP downloads and opening a URL in Internet Explorer. EnviaEmail fills a
' MyCamposEmailAnexo from the Param settings and hands it to EnviaEmailAnexo. EnviaEmailAnexo
' validates sender and recipients, builds a MailMessage through AdicionaContatos and
' AdicionaContatosCC, configures an SmtpClient and sends. Failures come back as False plus a ByRef
' error string, with message boxes only when the caller asks for them. OpenUrlAsBase64 and
' OpenUrl_New get their proxy from the shared GetProxy, which caches proxy settings in Cliente
' fields on first use.
Imports System.IO
Imports System.Net
Imports System.Net.Mail
Imports System.Text

Public Class ClassFtp
    Public Property EnviaEmailErro As Boolean

    ''' <summary>
    ''' Win32 call that returns True when the system reports an internet connection; the flags it
    ''' writes into description are not used afterwards.
    ''' </summary>
    Private Declare Function InternetGetConnectedState Lib "wininet.dll" (ByRef description As Integer, ByVal reservedValue As Integer) As Boolean

    ''' <summary>
    ''' Runs three checks in order and returns True at the first one that passes: the wininet state,
    ''' then a ping to a fixed public host, then an interface scan. The last check only proves that
    ''' some non-tunnel, non-loopback interface is up, so True does not guarantee the internet is
    ''' reachable.
    ''' </summary>
    Public Function VerificaSeTemInternetMultiplosTestes() As Boolean
        Dim description As Integer

        Try
            ' Any failure of the native call is swallowed so that the ping and interface checks
            ' still run.
            If InternetGetConnectedState(description, 0) Then Return True
        Catch ex As Exception
        End Try

        Using ping As New Net.NetworkInformation.Ping
            Try
                ' Uses the default ping timeout; a name-resolution or network failure throws and
                ' falls through to the interface scan.
                Dim reply = ping.Send("www.google.com")
                Dim status = reply.Status

                If status = Net.NetworkInformation.IPStatus.Success Then
                    Return True
                End If
            Catch ex As Exception

            End Try
        End Using

        ' With no network available the interface scan is skipped and the result is False.
        If Not Net.NetworkInformation.NetworkInterface.GetIsNetworkAvailable Then
            Return False
        End If

        For Each n As Net.NetworkInformation.NetworkInterface In Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces()
            If n.OperationalStatus = Net.NetworkInformation.OperationalStatus.Up Then
                If (n.NetworkInterfaceType <> Net.NetworkInformation.NetworkInterfaceType.Tunnel) AndAlso
                   (n.NetworkInterfaceType <> Net.NetworkInformation.NetworkInterfaceType.Loopback) Then
                    Return True
                End If
            End If
        Next

        Return False
    End Function

    ''' <summary>
    ''' Sends a plain-text e-mail without attachments: the HTML flag, attachment list and display
    ''' name keep their default values (False and Nothing). The origin label "ORIG.2" appears only
    ''' in the missing-username message. The return value and retornoErro come straight from
    ''' EnviaEmailAnexo.
    ''' </summary>
    Function EnviaEmail(origem As String,
                        destino As String,
                        titulo As String,
                        texto As String,
                        ByRef retornoErro As String,
                        Optional cc As String = "",
                        Optional exibeMensagem As Boolean = True,
                        Optional ehEmailErroDordetec As Boolean = False) As Boolean

        Dim mailMessagePropriedades As MyCamposEmailAnexo

        mailMessagePropriedades.strfrom = origem
        mailMessagePropriedades.strTo = destino
        mailMessagePropriedades.strSubject = titulo 'assunto
        mailMessagePropriedades.strText = texto
        mailMessagePropriedades.cc = cc
        mailMessagePropriedades.smtp = Param.Smtp
        mailMessagePropriedades.userName = Param.Email_UserName
        mailMessagePropriedades.password = Param.EmailPassword
        mailMessagePropriedades.conexao100 = Param.EmailAutenticacaoSegura
        mailMessagePropriedades.conexaoSsl = Param.EmailSsl
        mailMessagePropriedades.useDefaultCredentials = Param.EmailCredencialPadrao
        mailMessagePropriedades.porta = Param.EmailPorta

        Dim retornoErroGravaOutbox As Boolean

        Return EnviaEmailAnexo(mailMessagePropriedades, retornoErro, retornoErroGravaOutbox, exibeMensagem, True, "ORIG.2", ehEmailErroDordetec)

    End Function


    ''' <summary>
    ''' Carries everything EnviaEmailAnexo needs. Being a Structure passed ByVal, the trims and the
    ''' cc clearing done inside EnviaEmailAnexo change only its own copy, never the caller's.
    ''' </summary>
    Structure MyCamposEmailAnexo
        Dim strfrom As String
        Dim strTo As String
        Dim strSubject As String
        Dim strText As String
        Dim cc As String
        Dim listaAnexos As List(Of String)
        Dim smtp As String
        Dim userName As String
        Dim password As String
        Dim ehHtml As Boolean
        Dim conexao100 As Boolean
        Dim conexaoSsl As Boolean
        Dim useDefaultCredentials As Boolean
        ''' <summary>
        ''' Kept as text; empty text or text that converts to zero selects port 587.
        ''' </summary>
        Dim porta As String
        Dim nome_display_email As String
    End Structure


    ''' <summary>
    ''' Steps run in order: trim and clean the cc, check sender and recipients, build the message,
    ''' add cc and the company copy, check username, password and server, configure the client,
    ''' attach files, send. Each early exit returns False. The Finally block disposes the message
    ''' and client on every path, including the Return statements inside the Try.
    ''' </summary>
    Function EnviaEmailAnexo(parametros As MyCamposEmailAnexo,
                             ByRef erroRetorno As String,
                             ByRef gravouOutbox As Boolean,
                             Optional exibeMensagem As Boolean = True,
                             Optional registrarInfoOutbox As Boolean = True,
                             Optional origemMSG As String = "",
                             Optional ehEmailErroDordetec As Boolean = False) As Boolean

        ' Keyed by attachment path, so the same path listed twice makes Add throw; the outer Catch
        ' then returns False with an "Exception:" message.
        Dim dirAnexos As New Dictionary(Of String, Byte())
        Dim email As New Mail.MailMessage

        Dim smtp As Mail.SmtpClient = Nothing

        Try
            parametros.strfrom = Trim(parametros.strfrom)
            ' A cc of "1", or one that ConsisteEmail rejects, is dropped silently. This happens
            ' before the recipient check, so an invalid cc alone cannot count as a recipient.
            If parametros.cc = "1" OrElse Not ConsisteEmail(parametros.cc, False) Then parametros.cc = ""

            ' erroRetorno is set only when exibeMensagem is True; otherwise the caller gets False
            ' with erroRetorno unchanged. The same holds for the blank-recipient exit below.
            If String.IsNullOrEmpty(parametros.strfrom) Then
                If exibeMensagem Then
                    Dim msg = "E-mail do remetente não pode ficar em branco" & Environment.NewLine &
                        Environment.NewLine &
                        "Entre nos parametros do sistema -> guia 'Internet' e configure o e-mail"

                    erroRetorno = msg
                    FgMsgBoxVB(msg, "Atenção")
                End If
                Return False
            End If

            parametros.strTo = Trim(parametros.strTo)
            If String.IsNullOrEmpty(parametros.strTo) AndAlso String.IsNullOrEmpty(parametros.cc) Then
                If exibeMensagem AndAlso Not Param.EhConexaoRemota Then
                    Dim msg = "E-mail do destinatário não pode ficar em branco"

                    erroRetorno = msg
                    FgMsgBoxVB(msg, "Atenção")
                End If

                Return False
            End If

            If Not String.IsNullOrEmpty(parametros.strTo) Then
                If parametros.strTo.Contains(";") Then
                    Dim spt() As String = Split(parametros.strTo, ";")
                    For i As Integer = 0 To spt.Length - 1
                        Dim destinatario As String = spt(i)
                        If destinatario Is Nothing Then Continue For

                        If ConsisteEmail(destinatario, exibeMensagem) = True Then Exit For
                    Next
                Else
                    ' A single address, unlike the list form, must pass ConsisteEmail or the send
                    ' stops.
                    If Not ConsisteEmail(parametros.strTo, exibeMensagem) Then
                        erroRetorno = "ConsisteEmail=False"
                        Return False
                    End If
                End If
            End If

            email = New Mail.MailMessage

            ' A malformed sender makes the MailAddress constructor throw, which the outer Catch
            ' turns into "Exception:" plus the message.
            Dim manda_para = New Mail.MailAddress(parametros.strfrom, parametros.nome_display_email)
            email.From = manda_para

            If Not String.IsNullOrEmpty(parametros.strTo) Then
                ' Fails at the first entry that MailMessage.To cannot accept.
                If Not AdicionaContatos(parametros.strTo, email, exibeMensagem) Then
                    erroRetorno = "AdicionaContatos=False"
                    Return False
                End If
            End If

            email.Subject = parametros.strSubject
            email.Body = parametros.strText
            ' Body and subject are encoded as UTF-8 so accented text arrives intact.
            email.BodyEncoding = Encoding.UTF8
            email.SubjectEncoding = Encoding.UTF8

            email.IsBodyHtml = parametros.ehHtml

            Dim emailDestinoCC As String = ""
            Try
                ' With messages shown, AdicionaContatosCC reports a bad address itself and returns
                ' without throwing, so addresses after the first bad one are left out and the send
                ' continues. Without messages, a single bad address throws and ends up here.
                If Not String.IsNullOrWhiteSpace(parametros.cc) Then
                    AdicionaContatosCC(parametros.cc, email, exibeMensagem)
                End If
            Catch ex As Exception
                If email IsNot Nothing Then
                    email.Dispose()
                End If

                erroRetorno = "E-mail do destinatário (cc) está incorreto: " & emailDestinoCC

                If exibeMensagem AndAlso Not Param.EhConexaoRemota Then
                    FgMsgBoxVB("E-mail do destinatário (cc) está incorreto", emailDestinoCC)
                End If

                Return False
            End Try

            ' The company copy address is added unless the user is EhUsuDordetec or this is an
            ' error e-mail.
            If Not Param.EhUsuDordetec AndAlso Not ehEmailErroDordetec Then
                ' The company copy goes through the same CC helper. With messages shown, a bad
                ' entry there is reported and skipped instead of failing the send.
                If Not String.IsNullOrEmpty(Param.EmailEmpresaCopiaXml) Then
                    Try
                        AdicionaContatosCC(Param.EmailEmpresaCopiaXml, email, exibeMensagem)
                    Catch ex1 As Exception
                        If email IsNot Nothing Then
                            email.Dispose()
                        End If
                        erroRetorno = "E-mail do destinatário (cc0) está incorreto: " & Param.EmailEmpresaCopiaXml & " " & ex1.Message
                        If exibeMensagem AndAlso Not Param.EhConexaoRemota Then
                            FgMsgBoxVB("E-mail do destinatário (cc0) está incorreto", Param.EmailEmpresaCopiaXml)
                        End If
                        Return False
                    End Try
                End If
            End If

            ' The server is trimmed before the empty test below, so a whitespace-only server
            ' counts as missing.
            parametros.smtp = Trim(parametros.smtp)

            ' Username, password and server are checked in that order, and only the first one
            ' missing is reported.
            If String.IsNullOrWhiteSpace(parametros.userName) Then
                If email IsNot Nothing Then
                    email.Dispose()
                End If
                Dim emailMensagem = "Faltou informar o username da conta que está enviando o e-mail" & Environment.NewLine & Environment.NewLine
                emailMensagem &= "Faça isso nos parâmetros do sistema (Guia Internet) " & origemMSG

                erroRetorno = emailMensagem
                Return False
            End If
            If String.IsNullOrWhiteSpace(parametros.password) Then
                If email IsNot Nothing Then
                    email.Dispose()
                End If
                Dim emailMensagem = "Faltou informar a senha da conta que está enviando o e-mail" & Environment.NewLine & Environment.NewLine
                emailMensagem &= "Faça isso nos parâmetros do sistema (Guia Internet)"

                erroRetorno = emailMensagem
                Return False
            End If

            If String.IsNullOrEmpty(parametros.smtp) Then
                If email IsNot Nothing Then
                    email.Dispose()
                End If
                Dim emailMensagem = "Faltou informar o endereço SMTP da conta que está enviando o e-mail!" & Environment.NewLine & Environment.NewLine
                emailMensagem &= "Faça isso nos parâmetros do sistema (Guia Internet)" & Environment.NewLine & Environment.NewLine
                If Not String.IsNullOrEmpty(origemMSG) Then
                    emailMensagem &= "Origem:" & origemMSG
                End If

                erroRetorno = emailMensagem
                Return False
            End If

            smtp = New Mail.SmtpClient(parametros.smtp)
            ' For example, porta "465" gives 465, while "" or "0" gives the default 587.
            If TransformaInteger(parametros.porta) <> 0 Then
                smtp.Port = TransformaInteger(parametros.porta)
            Else
                smtp.Port = 587
            End If
            smtp.UseDefaultCredentials = parametros.useDefaultCredentials

            smtp.DeliveryMethod = Mail.SmtpDeliveryMethod.Network
            ' Explicit credentials are always assigned from userName and password, whatever
            ' useDefaultCredentials says.
            Dim cred = New NetworkCredential(parametros.userName, parametros.password)
            smtp.Credentials = cred
            smtp.EnableSsl = parametros.conexaoSsl
            ' 300000 ms is five minutes for the whole send.
            smtp.Timeout = 300000

            ' Expect100Continue is a process-wide ServicePointManager setting, and it is only ever
            ' turned off here. After one send with conexao100 False, later HTTP requests anywhere
            ' in the process also skip the 100-Continue handshake.
            If Not parametros.conexao100 Then
                ServicePointManager.Expect100Continue = False
            End If


            If parametros.listaAnexos IsNot Nothing Then
                If parametros.listaAnexos.Count > 0 Then
                    For Each anex As String In parametros.listaAnexos
                        ' Paths that do not exist are skipped without any error, so the mail still
                        ' goes out without them.
                        If Not IO.File.Exists(anex) Then Continue For

                        Dim arquivoByte As Byte() = GetBytesArquivo(anex)
                        dirAnexos.Add(anex, arquivoByte)

                        ' The Attachment opens the file by path and is released when the message
                        ' is disposed.
                        Dim data = New Net.Mail.Attachment(anex)
                        email.Attachments.Add(data)
                    Next
                End If
            End If

            ' SMTP failures such as authentication or connection errors are caught below and
            ' returned with the "Exception:" prefix.
            smtp.Send(email)

            email.Dispose()
            Return True

        Catch ex As Exception
            erroRetorno = "Exception:" & ex.Message
            Return False
        Finally
            If email IsNot Nothing Then
                email.Dispose()
            End If

            If smtp IsNot Nothing Then
                smtp.Dispose()
            End If
        End Try
    End Function

    ''' <summary>
    ''' For a semicolon list, blank entries such as one left by a trailing ";" are skipped. At the
    ''' first bad entry the method stops without throwing, whether or not messages are shown, and
    ''' keeps the entries added before it. A single address throws only when exibeMensagemErro is
    ''' False. No caller here passes codigoCliente.
    ''' </summary>
    Private Sub AdicionaContatosCC(emails As String, ByRef processo As MailMessage, exibeMensagemErro As Boolean, Optional codigoCliente As String = "")
        If emails.Contains(";") Then
            Dim spt() As String = Split(emails, ";")

            For Each destinatario In spt
                If String.IsNullOrWhiteSpace(destinatario) Then Continue For

                Try
                    processo.CC.Add(destinatario)
                Catch ex As Exception
                    If exibeMensagemErro Then
                        Dim msg = "E-mail do destinatário está incorreto" & Environment.NewLine &
                            Environment.NewLine &
                            ex.Message

                        If Not String.IsNullOrEmpty(codigoCliente) Then
                            msg &= Environment.NewLine &
                                   Environment.NewLine &
                                   "Arrume o e-mail no cadastro do cliente " & codigoCliente
                        End If

                        FgMsgBoxVB(msg, "AdicionaContatosCC-->" & destinatario)
                    End If
                    Exit Sub
                End Try

            Next
        Else
            Try
                processo.CC.Add(emails)
            Catch ex As Exception
                If exibeMensagemErro Then
                    Dim msg = "E-mail do destinatário está incorreto" & Environment.NewLine &
                        Environment.NewLine &
                        ex.Message

                    If Not String.IsNullOrEmpty(codigoCliente) Then
                        msg &= Environment.NewLine &
                            Environment.NewLine &
                            "Arrume o e-mail no cadastro do cliente " & codigoCliente
                    End If

                    FgMsgBoxVB(msg, "AdicionaContatosCC->" & emails)
                Else
                    Throw
                End If
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Uses the same splitting as AdicionaContatosCC but reports any bad entry by returning False,
    ''' in both the list and single forms. Entries added before the bad one stay in To, but the
    ''' caller then abandons the message.
    ''' </summary>
    Private Function AdicionaContatos(emails As String, ByRef processo As MailMessage, exibeMensagemErro As Boolean, Optional codigoCliente As String = "") As Boolean
        If ExistePalavra(emails, ";") = True Then
            Dim spt() As String = Split(emails, ";")

            For Each destinatario In spt
                If String.IsNullOrWhiteSpace(destinatario) Then Continue For

                Try
                    processo.To.Add(destinatario)
                Catch ex As Exception
                    If exibeMensagemErro Then
                        Dim msg = "E-mail do destinatário está incorreto" & Environment.NewLine &
                            Environment.NewLine &
                            ex.Message

                        If Not String.IsNullOrEmpty(codigoCliente) Then
                            msg &= Environment.NewLine &
                                Environment.NewLine &
                                "Arrume o e-mail no cadastro do cliente " & codigoCliente
                        End If

                        FgMsgBoxVB(msg, "AdicionaContatos-->" & destinatario)
                    End If
                    Return False
                End Try
            Next
        Else
            Try
                processo.To.Add(emails)
            Catch ex As Exception
                If exibeMensagemErro Then
                    Dim msg = "E-mail do destinatário está incorreto" & Environment.NewLine &
                        Environment.NewLine &
                        ex.Message

                    If Not String.IsNullOrEmpty(codigoCliente) Then
                        msg &= Environment.NewLine &
                            Environment.NewLine &
                            "Arrume o e-mail no cadastro do cliente " & codigoCliente
                    End If

                    FgMsgBoxVB(msg, "AdicionaContatos->" & emails)
                End If
                Return False
            End Try
        End If

        Return True
    End Function

    Structure MyStructFtp
        Dim downloadHttpUrl As String
        Dim pathFileDestino As String
        Dim username As String
        Dim pwd As String
        Dim numeroTentativas As Integer
    End Structure

    ''' <summary>
    ''' The proxy saved in Frm_download (address, port, and user and password when given), read from
    ''' the settings the first time; without an address, the default proxy.
    ''' </summary>
    Public Shared Function GetProxy() As IWebProxy
        Try
            ' Each setting is read only while its Cliente field is Nothing. A loaded empty string
            ' counts as cached, so settings are read once per process unless something resets the
            ' fields.
            If Cliente.ProxyIP Is Nothing Then Cliente.ProxyIP = Cat.CarregaConfiguracao("PROXY_ENDERECO")
            If Cliente.ProxyPorta Is Nothing Then Cliente.ProxyPorta = Cat.CarregaConfiguracao("PROXY_PORTA")
            If Cliente.ProxyUser Is Nothing Then Cliente.ProxyUser = Cat.CarregaConfiguracao("PROXY_USER")
            If Cliente.ProxyPwd Is Nothing Then Cliente.ProxyPwd = Cat.CarregaConfiguracao("PROXY_PWD")
            If Not String.IsNullOrWhiteSpace(Cliente.ProxyIP) Then
                ' For example, a port of "8080" gives 8080, while an empty or non-positive port
                ' gives 80.
                Dim proxy As New WebProxy(Cliente.ProxyIP.Trim(), If(TransformaInteger(Cliente.ProxyPorta) > 0, TransformaInteger(Cliente.ProxyPorta), 80))
                ' Credentials are attached only when a user is set; the password may still be
                ' Nothing.
                If Not String.IsNullOrEmpty(Cliente.ProxyUser) Then proxy.Credentials = New NetworkCredential(Cliente.ProxyUser, Cliente.ProxyPwd)
                Return proxy
            End If
        Catch ex As Exception
            ' On any error the message is logged and the method falls through to the default
            ' proxy.
            Cat.GravaMensagemLogCataloto("GetProxy -> " & ex.Message)
        End Try
        Return WebRequest.DefaultWebProxy
    End Function

    ''' <summary>
    ''' The failure flag is discarded, so callers of this overload can only detect failure by the
    ''' "ERRO: " prefix in the returned text.
    ''' </summary>
    Public Function OpenUrl(myUrl As String) As String
        Return OpenUrl(myUrl, False)
    End Function

    ''' <summary>
    ''' No proxy is assigned, so the WebClient uses its default instead of GetProxy. Returns the
    ''' body on success, or "ERRO: " plus the message with falhaWeb set True.
    ''' </summary>
    Public Function OpenUrl(myUrl As String, ByRef falhaWeb As Boolean) As String
        Dim client As New WebClient
        Try
            Dim myHtml As String
            myHtml = client.DownloadString(myUrl)
            falhaWeb = False
            Return myHtml
        Catch ex As Exception
            falhaWeb = True
            Return "ERRO: " & ex.Message
        Finally
            client?.Dispose()
        End Try

    End Function

    ''' <summary>
    ''' No proxy is assigned here either. On failure the bare exception message is returned in place
    ''' of the body, with no prefix or flag.
    ''' </summary>
    Public Function OpenUrl_New2(myUrl As String) As String
        Try
            Dim myHtml = ""
            Dim requestResponse As WebRequest = Nothing
            requestResponse = WebRequest.Create(myUrl)
            Using resposta As WebResponse = requestResponse.GetResponse()
                Using readStream As New IO.StreamReader(resposta.GetResponseStream())
                    myHtml = readStream.ReadToEnd()
                End Using
            End Using
            Return myHtml

        Catch ex As Exception
            Return ex.Message
        End Try
    End Function

    ''' <summary>
    ''' DeuCerto True means Dados holds the body, which may be ""; False means MensagemErro explains
    ''' why.
    ''' </summary>
    Public Structure RetornoOpenUrl
        Public DeuCerto As Boolean
        Public MensagemErro As String
        Public Dados As String

    End Structure


    ''' <summary>
    ''' DadosBase64 is the Base64 text of the downloaded bytes after they pass through Zip.
    ''' </summary>
    Public Structure RetornoOpenBytes
        Public DadosBase64 As String
        Public DeuCerto As Boolean
        Public MensagemErro As String

    End Structure

    ''' <summary>
    ''' Downloads the raw bytes through GetProxy, passes them through Zip and then encodes them as
    ''' Base64. Any failure returns DeuCerto False with an "ERRO: " message.
    ''' </summary>
    Public Function OpenUrlAsBase64(myUrl As String) As RetornoOpenBytes
        Dim client As New WebClient
        Try
            client.Proxy = GetProxy()
            Dim arquivoZipado = client.DownloadData(myUrl)
            Dim arquivoZipadoBytes = Zip(arquivoZipado)
            Dim arquivoBase64 = Convert.ToBase64String(arquivoZipadoBytes)
            Return New RetornoOpenBytes With {.DeuCerto = True, .DadosBase64 = arquivoBase64}
        Catch ex As Exception
            Return New RetornoOpenBytes With {.DeuCerto = False, .MensagemErro = "ERRO: " & ex.Message}
        Finally
            client?.Dispose()
        End Try
    End Function

    Public Function OpenUrl_New(myUrl As String) As RetornoOpenUrl
        Try
            ' The blank-link check runs before building the Uri, and it is the only failure
            ' without the "ERRO: " prefix.
            If String.IsNullOrEmpty(myUrl) Then
                Return New RetornoOpenUrl With {
                    .DeuCerto = False,
                    .MensagemErro = "Link em branco"
                }
            End If

            ' Only WebException is caught below, so other failures, such as a malformed URI
            ' throwing here, reach the caller.
            Dim uri As New Uri(myUrl)

            Dim resposta As String = ""
            Dim request As HttpWebRequest = WebRequest.Create(uri)
            request.Proxy = GetProxy()
            Using response As WebResponse = request.GetResponse()
                ' ContentLength is -1 when the length is unknown, so such responses are still
                ' read; only an explicit zero length skips reading and returns "".
                If response.ContentLength <> 0 Then
                    Using stream As Stream = response.GetResponseStream()
                        ' The body is decoded as UTF-8 whatever charset the response declares.
                        Using streamReader As StreamReader = New StreamReader(stream, Encoding.UTF8)
                            resposta = streamReader.ReadToEnd()
                        End Using
                    End Using
                End If
            End Using

            Return New RetornoOpenUrl With {
                .DeuCerto = True,
                .Dados = resposta
            }
        Catch ex As Net.WebException
            Return New RetornoOpenUrl With {
                .DeuCerto = False,
                .MensagemErro = "ERRO: " & ex.Message
            }
        End Try
    End Function

    ''' <summary>
    ''' Starts Internet Explorer through COM late binding. When the ProgID is not registered, it
    ''' falls back to launching the executable and returns that result. Any exception gives False.
    ''' </summary>
    Public Function NavegaUrl(urlDestino As String, Optional visivel As Boolean = True) As Boolean
        Try
            Dim t As Type = Type.GetTypeFromProgID("InternetExplorer.Application")

            If t Is Nothing Then
                Return TentaAbrirInternetExplorer(urlDestino)
            End If

            ' Each call creates a new browser instance; none is reused.
            Dim obIE As Object = (Activator.CreateInstance(t))

            ' Visible is set before Navigate, so a visivel of False loads the page in a hidden
            ' window.
            t.InvokeMember("Visible",
                           Reflection.BindingFlags.SetProperty,
                           Nothing,
                           obIE,
                           New Object() {visivel},
                           Globalization.CultureInfo.InvariantCulture)

            t.InvokeMember("Navigate",
                           Reflection.BindingFlags.InvokeMethod,
                           Nothing,
                           obIE,
                           New Object() {urlDestino},
                           Globalization.CultureInfo.InvariantCulture)
            Return True

        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Builds the iexplore.exe path under the Program Files folder and starts it with the URL as
    ''' argument. A missing folder gives False, and a failed start (for example, no file at that
    ''' path) throws and also gives False.
    ''' </summary>
    Private Function TentaAbrirInternetExplorer(urlDestino As String) As Boolean
        'https://stackoverflow.com/questions/11674904/how-can-i-locate-iexplore-exe-in-windows-vista-32bit
        Dim pastaArquivosPrograma = Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles)

        If String.IsNullOrEmpty(pastaArquivosPrograma) Then
            Return False
        End If

        Dim pastaIE = Path.Combine(pastaArquivosPrograma, "Internet Explorer\iexplore.exe")

        Try
            Process.Start(pastaIE, urlDestino)
            Return True

        Catch ex As Exception
            Return False
        End Try
    End Function
End Class
