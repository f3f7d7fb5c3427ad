Imports Microsoft.Win32
Imports System.Windows.Forms
Imports Xunit

''' <summary>
''' A: log in (Frm_idu and the rules of ClassDados.ValidaLogin), the second password and the program
''' options (Frm_param).
''' </summary>
Public Class SessaoTests

    ''' <summary>
    ''' Registry key under the current user where the login values live; ApagaLogin, LeRegistro and
    ''' the tests that write values directly all use it.
    ''' </summary>
    Private Const ChaveCatalogo As String = "Software\Catalogo"

    ''' <summary>
    ''' xUnit builds a new instance for each Fact, so every test starts with a blank client, an
    ''' empty order and no saved login, whatever the previous test left in these shared globals.
    ''' </summary>
    Public Sub New()
        ServidorDeTeste.IniciaServidor()
        Tr.DefineCultura()
        ClassDados.CarregaId_Cli()
        ClassDados.CarregaInformacoesEmpresa()
        Cliente = New StructCliente
        m_Pedido = New ClassPedido
        m_Pedido.Clear()
        ' Runs after the loads above because the value names it deletes are built from ID_EMPRESA
        ' as it stands at that moment.
        ApagaLogin()
    End Sub

    ''' <summary>
    ''' Removes the saved user and both passwords. A name holding {0} gets the distributor id
    ''' inserted; any other name gets it appended. For id X this gives User_X, Type_X, Type_X_new,
    ''' Type2_X and Type2_X_new. With False, DeleteValue does not throw when a value is already
    ''' missing.
    ''' </summary>
    Private Shared Sub ApagaLogin()
        Using chave As RegistryKey = Registry.CurrentUser.CreateSubKey(ChaveCatalogo)
            For Each nome As String In {"User_", "Type_", "Type_{0}_new", "Type2_", "Type2_{0}_new"}
                chave.DeleteValue(If(nome.Contains("{0}"), String.Format(nome, ID_EMPRESA), nome & ID_EMPRESA), False)
            Next
        End Using
    End Sub

    ''' <summary>
    ''' Gives Nothing when the value is absent, so a test can prove that nothing was saved with
    ''' Assert.Null.
    ''' </summary>
    Private Shared Function LeRegistro(nome As String) As String
        Return Registry.GetValue("HKEY_CURRENT_USER\" & ChaveCatalogo, nome, Nothing)?.ToString()
    End Function

    ''' <summary>
    ''' Searches nested containers too. A missing name fails on the (0) index, and a control of
    ''' another type fails on CType.
    ''' </summary>
    Friend Shared Function Controle(Of T As Control)(formulario As Form, nome As String) As T
        Return CType(formulario.Controls.Find(nome, True)(0), T)
    End Function

    ''' <summary>Enter in the password box, as the keyboard raises it.</summary>
    Private Shared Sub TeclaEnter(caixa As TextBox)
        ' OnKeyUp is protected, so it is reached by reflection. Invoking it raises the KeyUp event
        ' to the form's own handlers, just as a released Enter key would.
        GetType(Control).GetMethod("OnKeyUp", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(caixa, {New KeyEventArgs(Keys.Enter)})
    End Sub

    ''' <summary>
    ''' The form is shown before the boxes are filled, so its Load has already run and cannot
    ''' overwrite them. An empty senha2 leaves the second-password box untouched. The caller
    ''' disposes the form.
    ''' </summary>
    Private Shared Function AbreLogin(usuario As String, senha As String, Optional senha2 As String = "") As Frm_idu
        Dim formulario As New Frm_idu
        formulario.Show()
        Controle(Of TextBox)(formulario, "TXT_USER").Text = usuario
        Controle(Of TextBox)(formulario, "TXT_PWD").Text = senha
        If senha2 <> "" Then Controle(Of TextBox)(formulario, "TXT_SENHA_2").Text = senha2
        Return formulario
    End Function

    ''' <summary>The right password logs the client in; a wrong one is refused (locally and by the web login).</summary>
    <Fact>
    Public Sub Login_SenhaCertaEntraESenhaErradaERecusada()
        ' RespostaMensagens is created first, so its timer is already running when any message box
        ' opens.
        Using mensagens As New RespostaMensagens, formulario As Frm_idu = AbreLogin("1002", "PECA22")
            Assert.Equal("OK", Controle(Of Label)(formulario, "LBL_STATUS").Text)
            Assert.False(Cliente.UserOK)
            Controle(Of Button)(formulario, "OK_Button").PerformClick()
            ' Waits for ThreadAtualizaForcado to end, so the client fields are read after that
            ' thread has finished.
            ThreadAtualizaForcado.Join()
            Assert.True(Cliente.UserOK)
            Assert.Equal(1002, Cliente.CodigoCliente)
            Assert.Equal("1002", LeRegistro("User_" & ID_EMPRESA))
            ' A successful login shows no message box.
            Assert.Empty(mensagens.Textos)
        End Using
        ' A wrong password gives exactly one message, and the client stays logged out.
        Using mensagens As New RespostaMensagens, formulario As Frm_idu = AbreLogin("1001", "ABC124")
            Controle(Of Button)(formulario, "OK_Button").PerformClick()
            Assert.False(Cliente.UserOK)
            Assert.StartsWith("A senha do Usuário 1001 está incorreta", Assert.Single(mensagens.Textos))
        End Using
    End Sub

    ''' <summary>After a change of client, the representative, titles and cluster markup are the new client's.</summary>
    <Fact>
    Public Sub Login_TrocaDeClienteRecarregaRepresentanteTitulosEMarkup()
        ' Each row holds the user, the password, the expected representative code, the markup
        ' percentage and the number of titles. For example, 1002 expects representative 11, markup
        ' 2 and one title. The logins run in sequence, so each one must replace the previous
        ' client's values.
        For Each login As String() In {New String() {"1001", "ABC123", "10", "5", "2"}, New String() {"1002", "PECA22", "11", "2", "1"}, New String() {"1004", "FREIO4", "10", "0", "0"}}
            Using mensagens As New RespostaMensagens, formulario As Frm_idu = AbreLogin(login(0), login(1))
                Controle(Of Button)(formulario, "OK_Button").PerformClick()
                ThreadAtualizaForcado.Join()
            End Using
            ' Checked after the Using, once the form is disposed, so the values come from the
            ' login alone.
            Assert.Equal(login(2), Representante.Codigo)
            Assert.Equal(CDec(login(3)), Cliente.PercentualAdicionalSobrePreco)
            Assert.Equal(CInt(login(4)), ListaTitulos.Count)
        Next
    End Sub

    ''' <summary>Changing the client with an open order of another asks first; No keeps order and login.</summary>
    <Fact>
    Public Sub Login_PedidoEmAndamentoDeOutroClienteAvisa()
        ' An order with one item, owned by client 1001, is pending when 1002 tries to log in.
        Cliente.CodigoCliente = 1001
        m_Pedido.AddItem("FLT", "101", 2, "FO101")
        ' Answering No keeps the order, saves no user and leaves the login form open.
        Using mensagens As New RespostaMensagens(DialogResult.No), formulario As Frm_idu = AbreLogin("1002", "PECA22")
            Controle(Of Button)(formulario, "OK_Button").PerformClick()
            Assert.StartsWith("Existe um pedido em andamento para o cliente 1001", Assert.Single(mensagens.Textos))
            Assert.Equal(1, m_Pedido.Count)
            Assert.Null(LeRegistro("User_" & ID_EMPRESA))
            Assert.True(formulario.Visible)
        End Using
        ' Answering Yes drops the order and lets 1002 in.
        Using mensagens As New RespostaMensagens(DialogResult.Yes), formulario As Frm_idu = AbreLogin("1002", "PECA22")
            Controle(Of Button)(formulario, "OK_Button").PerformClick()
            ThreadAtualizaForcado.Join()
            Assert.Equal(0, m_Pedido.Count)
            Assert.Equal(1002, Cliente.CodigoCliente)
        End Using
    End Sub

    <Fact>
    Public Sub ValidaLogin_ClienteInativoEBloqueado()
        ' The refusal reason is left in MensagemLoginInvalido rather than shown.
        Assert.False(ClassDados.ValidaLogin("1003", "MOTO33"))
        Assert.Equal("Cliente 1003 está inativo", MensagemLoginInvalido)
        Assert.False(Cliente.UserOK)

        ' A fresh client, so the checks below see only what the 1004 login set.
        Cliente = New StructCliente
        ' Client 1004 is accepted but has neither prices nor promotions, so PodeMostrarPreco is
        ' false.
        Assert.True(ClassDados.ValidaLogin("1004", "FREIO4"))
        Assert.False(Cliente.ExibePreco)
        Assert.False(Cliente.TemPromocao)
        Assert.False(Cat.PodeMostrarPreco())
    End Sub

    ''' <summary>The lookup is a substring search, so only the length rule keeps a prefix of the password out.</summary>
    <Fact>
    Public Sub ValidaLogin_SenhaPrecisaDeSeisCaracteres()
        ' "ABC12" is a five-character prefix of the real password "ABC123".
        Assert.False(ClassDados.ValidaLogin("1001", "ABC12"))
        Assert.Equal("A senha do Usuário 1001 está incorreta", MensagemLoginInvalido)
        Assert.False(Cliente.UserOK)
        Assert.True(ClassDados.ValidaLogin("1001", "ABC123"))
    End Sub

    ''' <summary>Passwords stored the old way are written again in the new format, the old value kept.</summary>
    <Fact>
    Public Sub ValidaLogin_MigraSenhasGravadasNoFormatoAntigo()
        Dim antiga As String = "QWERTY"
        Registry.SetValue("HKEY_CURRENT_USER\" & ChaveCatalogo, "Type_" & ID_EMPRESA, antiga)
        Registry.SetValue("HKEY_CURRENT_USER\" & ChaveCatalogo, "Type2_" & ID_EMPRESA, antiga)

        ClassDados.ValidaLogin("1001")

        ' The expected result is the old value decrypted the old way and upper-cased. The new
        ' values must decrypt to it, while the old Type_ value stays unchanged.
        Dim esperada As String = Tr.ToUpper(Tr.DeCrypt(antiga))
        Assert.Equal(esperada, Tr.DesCriptografa(LeRegistro("Type_" & ID_EMPRESA & "_new")))
        Assert.Equal(esperada, Tr.DesCriptografa(LeRegistro("Type2_" & ID_EMPRESA & "_new")))
        Assert.Equal(antiga, LeRegistro("Type_" & ID_EMPRESA))
    End Sub

    ''' <summary>
    ''' For a distributor with the second password: a missing or wrong one is refused by OK and
    ''' by Enter alike, nothing is saved and nobody is logged in, not even by the status check.
    ''' </summary>
    <Fact>
    Public Sub Login_SegundaSenhaErradaERecusadaPorOkEPorEnter()
        ' Loading DIFERENCIAL changes these five feature flags. They are saved here so the Finally
        ' can put them back for later tests.
        Dim anterior As Boolean() = {TemAutenticacao2Fatores, TemSegundaViaSicredi, TemPrecoPorQuantidade, TemVendasCatalogoParaEmpresa, TemRepresentanteSmartphone}
        Try
            ServidorDeTeste.InstalaCatalogo("DIFERENCIAL")
            ClassDados.CarregaId_Cli()
            Assert.True(TemAutenticacao2Fatores)
            ' Cleared again because ID_EMPRESA now names DIFERENCIAL, and the constructor only
            ' cleared the values of the default distributor.
            ApagaLogin()
            Using mensagens As New RespostaMensagens, formulario As Frm_idu = AbreLogin("2001", "DIF201")
                Assert.Equal("OK", Controle(Of Label)(formulario, "LBL_STATUS").Text)
                Assert.NotEmpty(Controle(Of Label)(formulario, "LBL_SERIAL").Text)
                ' Three attempts are made: OK with the second password empty, OK with a wrong one,
                ' and Enter in the password box. Each must raise its own message.
                Controle(Of Button)(formulario, "OK_Button").PerformClick()
                Controle(Of TextBox)(formulario, "TXT_SENHA_2").Text = "ERRADA123"
                Controle(Of Button)(formulario, "OK_Button").PerformClick()
                TeclaEnter(Controle(Of TextBox)(formulario, "TXT_PWD"))

                ' Only the first line of each message is compared, split at CR or LF.
                Assert.Equal({"Faltou informar a senha 2", "A senha 2 está incorreta", "A senha 2 está incorreta"},
                             mensagens.Textos.Select(Function(t) t.Split(ChrW(13), ChrW(10))(0)))
                Assert.True(formulario.Visible)
                Assert.False(Cliente.UserOK)
                Assert.Null(LeRegistro("User_DIFERENCIAL"))
            End Using
        Finally
            TemAutenticacao2Fatores = anterior(0) : TemSegundaViaSicredi = anterior(1) : TemPrecoPorQuantidade = anterior(2)
            TemVendasCatalogoParaEmpresa = anterior(3) : TemRepresentanteSmartphone = anterior(4)
            ' Reinstalls VALVAFEN and reloads its data, so the following tests run against the
            ' default distributor.
            ServidorDeTeste.InstalaCatalogo()
            ClassDados.CarregaId_Cli()
        End Try
    End Sub

    ''' <summary>With no price option saved yet, the first start uses the option it saves, as the next starts do.</summary>
    <Fact>
    Public Sub OpcaoPreco_PrimeiraLeituraDevolveOQueGravou()
        ' This is the registry area used by VB's SaveSetting and GetSetting. Both the
        ' per-distributor and the plain price values are removed, so no option is saved. The first
        ' read returns LIQUIDO and saves it, and the second read must return the same value from
        ' the registry.
        Using chave As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\VB and VBA Program Settings\Estoque\Catalogo")
            chave.DeleteValue("PRECO" & ID_EMPRESA, False)
            chave.DeleteValue("PRECO", False)
        End Using
        Assert.Equal("LIQUIDO", ClassDados.CarregaConfiguracaoPreco().OpcaoPreco)
        Assert.Equal("LIQUIDO", ClassDados.CarregaConfiguracaoPreco().OpcaoPreco)
    End Sub

    ''' <summary>The price option and the desktop icon are saved by OK and left as they were by Cancel.</summary>
    <Fact>
    Public Sub Opcoes_OkGravaECancelarNaoMuda()
        ' The test starts from BRUTO with the desktop icon on.
        Registry.SetValue("HKEY_CURRENT_USER\Software\VB and VBA Program Settings\Estoque\Catalogo", "PRECO" & ID_EMPRESA, "BRUTO")
        Registry.SetValue("HKEY_CURRENT_USER\" & ChaveCatalogo, "ICONE_DESKTOP", "S")
        ' Cancel runs first. Otherwise OK would already have saved LIQUIDO, and neither the Cancel
        ' check nor the OPT_BRUTO assertion in the second pass would prove anything.
        For Each botao As String In {"Cancel_Button", "OK_Button"}
            Using formulario As New Frm_param
                formulario.Show()
                Assert.True(Controle(Of RadioButton)(formulario, "OPT_BRUTO").Checked)
                Controle(Of RadioButton)(formulario, "OPT_LIQUIDO").Checked = True
                Controle(Of CheckBox)(formulario, "CHK_ICONE_DESKTOP").Checked = False
                Controle(Of Button)(formulario, botao).PerformClick()
            End Using
            If botao = "Cancel_Button" Then Assert.Equal("BRUTO", ClassDados.CarregaConfiguracaoPreco().OpcaoPreco)
        Next
        Assert.Equal("LIQUIDO", ClassDados.CarregaConfiguracaoPreco().OpcaoPreco)
        Assert.Equal("N", LeRegistro("ICONE_DESKTOP"))
    End Sub

End Class

''' <summary>
''' Answers the program's message boxes while a test runs (they are modal): keeps each text and
''' closes the box with the given answer.
''' </summary>
Friend Class RespostaMensagens
    Implements IDisposable

    ''' <summary>
    ''' Message texts in the order the boxes appeared.
    ''' </summary>
    Public ReadOnly Textos As New List(Of String)
    Private ReadOnly m_Resposta As DialogResult
    ''' <summary>
    ''' A Windows Forms timer ticks on the UI thread's message loop, so it also fires while a modal
    ''' box runs its own loop.
    ''' </summary>
    Private ReadOnly m_Timer As New Timer With {.Interval = 50}

    ''' <summary>
    ''' OK unless the test needs another answer, such as Yes or No.
    ''' </summary>
    Public Sub New(Optional resposta As DialogResult = DialogResult.OK)
        m_Resposta = resposta
        AddHandler m_Timer.Tick, AddressOf Responde
        m_Timer.Start()
    End Sub

    Private Sub Responde(sender As Object, e As EventArgs)
        ' A copy of OpenForms is iterated because answering a box closes it and changes the live
        ' collection. Boxes that already have a DialogResult are skipped, so each text is recorded
        ' once. The text is read from the box's private msgbox_text field.
        For Each caixa As Form In Application.OpenForms.Cast(Of Form).ToList()
            If caixa.GetType().Name <> "MessageBoxForm" OrElse caixa.DialogResult <> DialogResult.None Then Continue For
            Textos.Add(CStr(caixa.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(caixa)))
            caixa.DialogResult = m_Resposta
        Next
    End Sub

    ''' <summary>
    ''' Disposing the timer stops the ticks, so no box is answered after the test's block ends.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        m_Timer.Dispose()
    End Sub

End Class
