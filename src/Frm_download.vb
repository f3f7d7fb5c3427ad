' Manages a catalog-update window that shows account and update status, keeps proxy settings and
' tests the server connection. On load it fills the status labels, starts a background thread that
' deletes old image files, and reads the proxy fields from the registry. On close it writes those
' fields back to the registry and to Cliente, then calls
' Cat.SubstitiuArquivosDownloadManual(False). Cliente is the shared state: the load, save and
' Leave handlers all copy proxy values into it, so the rest of the program sees what was typed.
Imports Microsoft.Win32

Friend NotInheritable Class Frm_download

#Region "DECLARAÇÕES"

    ''' <summary>
    ''' Full path including the hive root, as Registry.SetValue and GetValue require. Loading and
    ''' saving use the same four value names under this key, so they must stay in step.
    ''' </summary>
    Const CaminhoRegistro As String = "HKEY_CURRENT_USER\Software\VB and VBA Program Settings\Estoque\Catalogo"

#End Region

#Region "MANIPULAÇÃO DE EVENTOS"

    ''' <summary>
    ''' Saving runs first, so the proxy values on Cliente are current when
    ''' Cat.SubstitiuArquivosDownloadManual is called.
    ''' </summary>
    Private Sub Frm_download_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        SalvarProxy()

        Cat.SubstitiuArquivosDownloadManual(False)

        Hide()

    End Sub

    Private Sub Frm_download_KeyUp(sender As Object, e As KeyEventArgs) Handles Me.KeyUp

        If e.KeyData = Keys.Escape Then Close()

    End Sub

    Private Sub Frm_download_Load(sender As Object, e As EventArgs) Handles Me.Load

        Text = "Atualização do Catálogo ( Versão " & Tr.GetVersion(False) & " )"

        LBL_ATUALIZACAO_PRECOS.Text = ClassDados.GetDataHoraAtualizacaoItens()

        LBL_ATUALIZACAO_IMAGENS.Text = ClassDados.GetDataHoraAtualizacaoImagens()

        LBL_INFO.Text = MensagemLoginInvalido

        LBL_RAZAO_SOCIAL.Text = Cliente.RazaoSocial

        ' Any text in MensagemLoginInvalido marks the login INVÁLIDO in red. An empty message
        ' shows CORRETO.
        If String.IsNullOrEmpty(MensagemLoginInvalido) Then
            LBL_SITUACAO.Text = "CORRETO"
        Else
            LBL_SITUACAO.Text = "INVÁLIDO"
            LBL_SITUACAO.ForeColor = Color.Red
        End If

        ' Reloads the branch data only when SIGLA_FILIAL is blank, before the labels below read
        ' SIGLA_FILIAL and ID_EMPRESA.
        If String.IsNullOrWhiteSpace(SIGLA_FILIAL) Then
            ClassDados.CarregaId_Cli()
            ClassDados.CarregaSigla_Filial()
        End If

        LBL_USUARIO.Text = Tr.TransformaString(Cliente.CodigoCliente)

        LBL_SIGLA_FILIAL.Text = SIGLA_FILIAL

        LBL_CLIENTE.Text = ID_EMPRESA

        ' The deletion runs on its own thread while CarregaProxy continues on the UI thread.
        Dim TarApagaImagem As New Threading.Thread(AddressOf ApagaImagensAntigas)

        TarApagaImagem.Start()

        CarregaProxy()

    End Sub

    ''' <summary>
    ''' Deletes the top-level *.dll files in both image directories. One Try covers both loops, so
    ''' the first exception (such as a missing directory or a locked file) ends the whole sweep
    ''' silently and also skips the second directory.
    ''' </summary>
    Private Sub ApagaImagensAntigas()

        fg.FgDoevents()

        Try

            Dim Files As String() = IO.Directory.GetFiles(Imagem.DiretorioImagens1, "*.dll", IO.SearchOption.TopDirectoryOnly)

            For Each _file As String In Files
                IO.File.Delete(_file)
            Next

            Dim Files_2 As String() = IO.Directory.GetFiles(Imagem.DiretorioImagens2, "*.dll", IO.SearchOption.TopDirectoryOnly)

            For Each _file As String In Files_2
                IO.File.Delete(_file)
            Next

        Catch ex As Exception
        End Try

    End Sub

#End Region

#Region "MANIPULAÇÃO DA CONFIGURAÇÃO DO PROXY"

    ''' <summary>
    ''' Each value has its own Try, so one failure shows a message and the remaining values are
    ''' still saved. Cliente is set before each registry write, so it keeps the new value even if
    ''' that write fails.
    ''' </summary>
    Private Sub SalvarProxy()

        Try

            Cliente.ProxyIP = TXT_IP_PROXY.Text

            Registry.SetValue(CaminhoRegistro, "PROXY_ENDERECO", TXT_IP_PROXY.Text)

        Catch ex As Exception
            FgMsgBoxVB("Falha ao salvar o Endereço do proxy" & Environment.NewLine & ex.Message, "Atenção")
        End Try

        Try

            Cliente.ProxyPorta = TXT_PORTA_PROXY.Text

            Registry.SetValue(CaminhoRegistro, "PROXY_PORTA", TXT_PORTA_PROXY.Text)

        Catch ex As Exception
            FgMsgBoxVB("Falha ao salvar a porta do proxy" & Environment.NewLine & ex.Message, "Atenção")
        End Try

        Try

            Cliente.ProxyUser = TXT_PROXY_USER.Text

            Registry.SetValue(CaminhoRegistro, "PROXY_USER", Cliente.ProxyUser)

        Catch ex As Exception
            FgMsgBoxVB("Falha ao salvar o usuário do proxy" & Environment.NewLine & ex.Message, "Atenção")
        End Try

        Try

            Cliente.ProxyPwd = TXT_PROXY_PWD.Text

            Registry.SetValue(CaminhoRegistro, "PROXY_PWD", Cliente.ProxyPwd)

        Catch ex As Exception
            FgMsgBoxVB("Falha ao salvar a senha do proxy" & Environment.NewLine & ex.Message, "Atenção")
        End Try

    End Sub

    ''' <summary>
    ''' A missing value yields String.Empty. A missing key makes GetValue return Nothing, ?. passes
    ''' Nothing on, and the TextBox shows it as empty. Only the address and port are copied to
    ''' Cliente here.
    ''' </summary>
    Private Sub CarregaProxy()

        Try

            TXT_IP_PROXY.Text = Registry.GetValue(CaminhoRegistro, "PROXY_ENDERECO", String.Empty)?.ToString()

            Cliente.ProxyIP = TXT_IP_PROXY.Text

        Catch ex As Exception
            TXT_IP_PROXY.Text = ""
        End Try

        Try

            TXT_PORTA_PROXY.Text = Registry.GetValue(CaminhoRegistro, "PROXY_PORTA", String.Empty)?.ToString()

            Cliente.ProxyPorta = TXT_PORTA_PROXY.Text

        Catch ex As Exception
            TXT_PORTA_PROXY.Text = ""
        End Try

        Try

            TXT_PROXY_USER.Text = Registry.GetValue(CaminhoRegistro, "PROXY_USER", String.Empty)?.ToString()

        Catch ex As Exception
            TXT_PROXY_USER.Text = ""
        End Try

        Try

            TXT_PROXY_PWD.Text = Registry.GetValue(CaminhoRegistro, "PROXY_PWD", String.Empty)?.ToString()

        Catch ex As Exception
            TXT_PROXY_PWD.Text = ""
        End Try

    End Sub

#End Region

#Region "FUNÇÕES"

    Private Function ConsisteUpdate() As Boolean

        ' Any proxy user skips both connectivity checks and counts as connected.
        If Not String.IsNullOrEmpty(Cliente.ProxyUser) Then Return True

        Dim NetConectado As Boolean = False

        Try
            NetConectado = Net.NetworkInformation.NetworkInterface.GetIsNetworkAvailable
        Catch ex As Exception

        End Try

        Dim InternetConectado As Boolean = False

        Try

            ' A Ping exception, such as a failed name lookup, leaves InternetConectado False.
            Dim pingSender = New Net.NetworkInformation.Ping()

            Dim reply As Net.NetworkInformation.PingReply = pingSender.Send("www.google.com")

            If reply.Status = Net.NetworkInformation.IPStatus.Success Then
                InternetConectado = True
            Else
                InternetConectado = False
            End If

        Catch ex As Exception

        End Try

        ' Fails only when both checks fail. For example, an adapter that is up with a failed ping
        ' still returns True.
        If (Not InternetConectado) AndAlso (Not NetConectado) Then

            Dim msg As String = "Não foi possível estabelecer uma conexão com a Internet" & Environment.NewLine & "Verifique o sinal da Rede e tente novamente"

            MessageBox.Show(msg, "Internet", MessageBoxButtons.OK,
                            MessageBoxIcon.Asterisk,
                            MessageBoxDefaultButton.Button1,
                            CType(0, MessageBoxOptions))

            Return False

        End If

        Return True

    End Function

    Private Sub BT_CANCELAR_Click(sender As Object, e As EventArgs)

        ' Sets the flag before closing, and DoEvents first processes pending window messages.
        UsuarioCancelou = True

        System.Windows.Forms.Application.DoEvents()

        Me.Close()

    End Sub

    ''' <summary>
    ''' Address and port reach Cliente as soon as focus leaves the box. User and password reach
    ''' Cliente only in SalvarProxy.
    ''' </summary>
    Private Sub TXT_IP_PROXY_Leave(sender As Object, e As EventArgs) Handles TXT_IP_PROXY.Leave
        Cliente.ProxyIP = TXT_IP_PROXY.Text
    End Sub

    Private Sub TXT_PORTA_PROXY_Leave(sender As Object, e As EventArgs) Handles TXT_PORTA_PROXY.Leave
        Cliente.ProxyPorta = TXT_PORTA_PROXY.Text
    End Sub

    Private Sub BT_TESTE_Click(sender As Object, e As EventArgs) Handles BT_TESTE.Click

        ' The button stays disabled during the call to block repeat clicks, and it is re-enabled
        ' whether the call succeeds or fails.
        BT_TESTE.Enabled = False

        ' Stops requests made through ServicePointManager from sending the HTTP Expect:
        ' 100-continue header.
        Net.ServicePointManager.Expect100Continue = False

        Dim ret As String

        Try

            ret = ClassDados.HelloWorld()

            ' The string returned by HelloWorld becomes the message caption.
            FgMsgBoxVB("TESTE EFETUADO COM SUCESSO", ret)

        Catch ex As Exception
            FgMsgBoxVB(ex.Message, "Atenção")
        End Try

        BT_TESTE.Enabled = True

    End Sub

#End Region

End Class
