''' <summary>
''' Login dialog that loads the stored client code and passwords from
''' HKEY_CURRENT_USER\Software\Catalogo, shows a live OK/X status as the fields change, and logs the
''' client in on OK. OK first checks the second password against a hash of the drive serial shown in
''' LBL_SERIAL, but only when TemAutenticacao2Fatores is set. It then offers to drop an open order
''' held for another client, saves the fields back to the registry and closes the form. After
''' closing, it either validates through Cat.ValidaLoginWeb or, when ClassDados.ValidaLogin accepts,
''' resets column settings and starts forced refreshes; registry values are read under the _new
''' names first, falling back to the names without that suffix.
''' </summary>
Friend NotInheritable Class Frm_idu

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.Close()
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click

        ' Runs before anything else, so a wrong or missing second password leaves the form open
        ' with nothing saved or cleared.
        If Not ConfereSenha2() Then Exit Sub

        ' Both values are taken from the controls before Funcao_ok closes the form, and the web
        ' check further down works from these locals.
        Dim Codigo As Integer = TransformaInteger(TXT_USER.Text)
        Dim Senha As String = Tr.ToUpper(TXT_PWD.Text)

        ' The message names the client currently in Cliente. Answering No exits before the
        ' registry is written or the form is closed, while Yes discards the order through
        ' m_Pedido.Clear.
        If m_Pedido.ExistePedidoEmAndamentoComOutroCliente(TXT_USER.Text) Then
            Dim Msg As String = "Existe um pedido em andamento para o cliente " & Cliente.CodigoCliente & vbCrLf & vbCrLf
            Msg &= "Se você trocar o cliente o pedido será perdido" & vbCrLf & vbCrLf
            Msg &= "Deseja prosseguir com a troca do cliente ?"
            If FgMsgBox(Msg, "Atenção", My_MessageBoxButtons.YesNo, My_MessageBoxIcon.Question, False) = My_MessageBoxResult.No Then Exit Sub
            m_Pedido.Clear()
        End If

        ' Saves the fields and closes the form; the handler keeps running afterwards, since Close
        ' does not end the method.
        Funcao_ok()

        ' ValidaLogin with an empty user and password decides the path. False falls back to the
        ' web check, whose result is stored in Cliente.UserOK; True resets the grid columns and
        ' starts the forced refreshes.
        If Not ClassDados.ValidaLogin("", "") Then
            Dim MsgErro As String = ""

            Cliente.UserOK = Cat.ValidaLoginWeb(Codigo, Senha, MsgErro)

            If Not Cliente.UserOK Then
                ' The default message names the client. A non-empty MsgErro from the web check
                ' replaces it, otherwise a non-empty MensagemLoginInvalido does, and the contact
                ' line is appended in every case.
                Dim Msg As String = "O usuário " & Cliente.CodigoCliente & " expirou ou a senha está inválida" & System.Environment.NewLine & System.Environment.NewLine
                If Not String.IsNullOrEmpty(MsgErro) Then
                    Msg = MsgErro & System.Environment.NewLine & System.Environment.NewLine
                ElseIf Not String.IsNullOrEmpty(MensagemLoginInvalido) Then
                    Msg = MensagemLoginInvalido & System.Environment.NewLine & System.Environment.NewLine
                End If
                Msg &= "Contate a empresa que forneceu o catálogo para maiores detalhes"
                FgMsgBoxVB(Msg, "Atenção")
            End If

        Else
            RestauraConfiguracoesColunasDefault()
            ' Cat.ThreadAtualizaUsuariosForcado is called directly, while the item and group
            ' refresh runs on a new thread kept in ThreadAtualizaForcado, so OK returns without
            ' waiting for it.
            Cat.ThreadAtualizaUsuariosForcado()
            ThreadAtualizaForcado = New Threading.Thread(AddressOf Cat.ThreadAtualizaItensAndGruposForcado)
            ThreadAtualizaForcado.Start()
        End If
        ' The main window's options follow the client now logged in, as at a start with that user.
        If Cliente.UserOK Then Frm_geral.CarregaOpcoesCatalogo()
    End Sub

    ''' <summary>
    ''' Writes one setting per grid column through Cat.SalvaConfiguracao, each taken from the
    ''' matching ClassDados.m_ColunasGridConsulta value; CByte throws OverflowException for a value
    ''' outside 0 to 255.
    ''' </summary>
    Private Sub RestauraConfiguracoesColunasDefault()
        Cat.SalvaConfiguracao("EXIBE_APLICACAO", CByte(ClassDados.m_ColunasGridConsulta.COLUNA_APLICACAO))
        Cat.SalvaConfiguracao("EXIBE_NCM", CByte(ClassDados.m_ColunasGridConsulta.COLUNA_NCM))
        Cat.SalvaConfiguracao("EXIBE_DESCRICAO", CByte(ClassDados.m_ColunasGridConsulta.COLUNA_NOME))
        Cat.SalvaConfiguracao("EXIBE_MVA", CByte(ClassDados.m_ColunasGridConsulta.COLUNA_MVA))
        Cat.SalvaConfiguracao("EXIBE_DT_PRECO", CByte(ClassDados.m_ColunasGridConsulta.COLUNA_DT_PRECO))
        Cat.SalvaConfiguracao("EXIBE_LINHA", CByte(ClassDados.m_ColunasGridConsulta.COLUNA_LINHA))
        Cat.SalvaConfiguracao("EXIBE_EMBALAGEM_VENDA", CByte(ClassDados.m_ColunasGridConsulta.COLUNA_EMBALAGEM_VENDA))

        ' With TemIpi off, the IPI column is saved as 0 instead of its column value.
        If TemIpi Then
            Cat.SalvaConfiguracao("EXIBE_PERC_IPI", CByte(ClassDados.m_ColunasGridConsulta.COLUNA_PERC_IPI))
        Else
            Cat.SalvaConfiguracao("EXIBE_PERC_IPI", CByte(0))
        End If
        Cat.SalvaConfiguracao("EXIBE_COD_INTERNO", CByte(ClassDados.m_ColunasGridConsulta.COLUNA_COD_INTERNO))

        ' The promotion and balance columns take their setting from Cliente.TemPromocao and
        ' Cat.ExibirColunaSaldo rather than from the column list.
        Cat.SalvaConfiguracao("EXIBE_PROMOCAO", CByte(Cliente.TemPromocao))

        Cat.SalvaConfiguracao("EXIBE_PRECO", CByte(ClassDados.m_ColunasGridConsulta.COLUNA_PRECO))
        Cat.SalvaConfiguracao("EXIBE_COLUNA_CODIGO", CByte(ClassDados.m_ColunasGridConsulta.COLUNA_CODIGO))
        Cat.SalvaConfiguracao("EXIBE_COLUNA_GRUPO", CByte(ClassDados.m_ColunasGridConsulta.COLUNA_GRUPO))
        Cat.SalvaConfiguracao("EXIBE_COLUNA_REF_ACESSO", CByte(ClassDados.m_ColunasGridConsulta.COLUNA_REF_ACESSO))

        Cat.SalvaConfiguracao("EXIBE_COLUNA_SALDO", CByte(Cat.ExibirColunaSaldo))

        Cat.SalvaConfiguracao("EXIBE_COLUNA_COLUNA_UNIDADE", CByte(ClassDados.m_ColunasGridConsulta.COLUNA_UNIDADE))


    End Sub

    ''' <summary>
    ''' Returns True at once when two-factor authentication is off; otherwise it shows a message and
    ''' returns False for an empty or wrong entry.
    ''' </summary>
    Private Function ConfereSenha2() As Boolean
        If Not TemAutenticacao2Fatores Then Return True
        ' Spaces are removed and letters raised, so the entry can be typed in groups and in any
        ' case: 'ab12 cd3 4e' becomes 'AB12CD34E'.
        Dim Senha2 As String = TXT_SENHA_2.Text.ToUpper.Replace(" ", "")
        If String.IsNullOrEmpty(Senha2) Then
            FgMsgBoxVB("Faltou informar a senha 2" & vbNewLine & vbNewLine & ID_EMPRESA, "Atenção")
            Return False
        End If
        ' The expected value is the first nine characters, upper-cased, of HashSha256OfString
        ' applied to the displayed serial without spaces followed by the PRIVATE_KEYCODE resource.
        ' Because spaces are stripped, whatever spaces the label holds play no part.
        Dim STR As String = LBL_SERIAL.Text.Replace(" ", "").ToUpper & My.Resources.PRIVATE_KEYCODE
        Dim Senha2Valida As String = Mid(HashSha256OfString(STR), 1, 9).ToUpper

        If Senha2 <> Senha2Valida Then
            FgMsgBoxVB("A senha 2 está incorreta" & vbNewLine & vbNewLine & ID_EMPRESA, "Atenção")
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Stores the client code under User_ plus ID_EMPRESA and each password, passed through
    ''' Criptografa, under its _new name. An empty password field leaves the stored value untouched.
    ''' Registry errors are swallowed, and the form closes either way.
    ''' </summary>
    Private Sub Funcao_ok()
        Try
            Microsoft.Win32.Registry.SetValue("HKEY_CURRENT_USER\Software\Catalogo", "User_" & ID_EMPRESA, TXT_USER.Text)

            If Not String.IsNullOrEmpty(TXT_PWD.Text) Then
                Microsoft.Win32.Registry.SetValue("HKEY_CURRENT_USER\Software\Catalogo", "Type_" & ID_EMPRESA & "_new", Criptografa(Tr.ToUpper(TXT_PWD.Text)))
            End If
            If Not String.IsNullOrEmpty(TXT_SENHA_2.Text) Then
                Microsoft.Win32.Registry.SetValue("HKEY_CURRENT_USER\Software\Catalogo", "Type2_" & ID_EMPRESA & "_new", Criptografa(Tr.ToUpper(TXT_SENHA_2.Text)))
            End If
        Catch ex As Exception

        End Try
        Me.Close()
    End Sub

    Private Sub TXT_USER_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TXT_USER.KeyUp
        If e.KeyData = Keys.Enter Then
            TXT_PWD.Focus()
        End If
    End Sub

    Private Sub TXT_PWD_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TXT_PWD.KeyUp
        If e.KeyData = Keys.Enter Then
            ' Enter in the password box acts as the OK button.
            OK_Button_Click(sender, e)
        End If
    End Sub

    Private Sub Frm_idu_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' With a client code already loaded from the registry, focus goes straight to the
        ' password.
        If String.IsNullOrEmpty(TXT_USER.Text) Then
            TXT_USER.Focus()
        Else
            TXT_PWD.Focus()
        End If
    End Sub

    Private Sub Frm_idu_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LBL_STATUS.Text = ""
        Try
            ' Registry.GetValue returns Nothing when the key itself is missing, which the
            ' null-conditional ToString passes through. Assigning the text here also fires
            ' TXT_USER_TextChanged.
            TXT_USER.Text = Microsoft.Win32.Registry.GetValue("HKEY_CURRENT_USER\Software\Catalogo", "User_" & ID_EMPRESA, String.Empty)?.ToString()
        Catch ex As Exception
        End Try
        CarregaSenha1_Idu()
        CarregaSenha2()
        If TemAutenticacao2Fatores Then
            ' The serial comes from the root of the system directory, so C:\Windows\system32 gives
            ' C:\; Tr.GetPath() is used only when SystemDirectory is empty.
            Dim Drive As String = System.IO.Path.GetPathRoot(If(String.IsNullOrEmpty(System.Environment.SystemDirectory), Tr.GetPath(), System.Environment.SystemDirectory))
            Dim SerialNumber As String = Cat.DriveSerialNumberNew(Drive)
            ' The label shows the serial as returned by SeparaTexto, and that text feeds
            ' ConfereSenha2 and the help message; the tooltip keeps the serial unchanged.
            LBL_SERIAL.Text = SeparaTexto(SerialNumber, 2)
            ToolTip1.SetToolTip(LBL_SERIAL, SerialNumber)
        Else
            ' Without two-factor authentication the second password cannot be typed, and
            ' ConfereSenha2 skips it.
            BT_HELP_SENHA2.Visible = False
            TXT_SENHA_2.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Fills TXT_PWD from the _new value through DesCriptografa. If that value is missing or empty,
    ''' it reads the value without the suffix through DeCrypt, then rewrites the _new value from the
    ''' box with Criptografa, so later loads take the first branch whenever that result is
    ''' non-empty.
    ''' </summary>
    Private Sub CarregaSenha1_Idu()
        Dim Senha As String
        Try
            Senha = Microsoft.Win32.Registry.GetValue("HKEY_CURRENT_USER\Software\Catalogo", "Type_" & ID_EMPRESA & "_new", String.Empty)?.ToString()
            If Senha Is Nothing Then Senha = ""
        Catch ex As Exception
            Senha = ""
        End Try
        If Not String.IsNullOrEmpty(Senha) Then
            TXT_PWD.Text = DesCriptografa(Senha)
        Else
            Try
                Senha = Microsoft.Win32.Registry.GetValue("HKEY_CURRENT_USER\Software\Catalogo", "Type_" & ID_EMPRESA, String.Empty)?.ToString()
                If Senha Is Nothing Then Senha = ""
            Catch ex As Exception
                Senha = ""
            End Try
            If Not String.IsNullOrEmpty(Senha) Then
                TXT_PWD.Text = DeCrypt(Senha, "", "CarregaSenha1_Idu")
            End If
            Microsoft.Win32.Registry.SetValue("HKEY_CURRENT_USER\Software\Catalogo", "Type_" & ID_EMPRESA & "_new", Criptografa(Tr.ToUpper(TXT_PWD.Text)))
        End If
    End Sub

    ''' <summary>
    ''' Same lookup order as CarregaSenha1_Idu, applied to TXT_SENHA_2 and the Type2_ value names.
    ''' </summary>
    Private Sub CarregaSenha2()
        Dim Senha As String
        Try
            Senha = Microsoft.Win32.Registry.GetValue("HKEY_CURRENT_USER\Software\Catalogo", "Type2_" & ID_EMPRESA & "_new", String.Empty)?.ToString()
            If Senha Is Nothing Then Senha = ""
        Catch ex As Exception
            Senha = ""
        End Try
        If Not String.IsNullOrEmpty(Senha) Then
            TXT_SENHA_2.Text = DesCriptografa(Senha)
        Else
            Try
                Senha = Microsoft.Win32.Registry.GetValue("HKEY_CURRENT_USER\Software\Catalogo", "Type2_" & ID_EMPRESA, String.Empty)?.ToString()
                If Senha Is Nothing Then Senha = ""
            Catch ex As Exception
                Senha = ""
            End Try
            If Not String.IsNullOrEmpty(Senha) Then
                TXT_SENHA_2.Text = DeCrypt(Senha, "", "CarregaSenha2")
            End If
            Microsoft.Win32.Registry.SetValue("HKEY_CURRENT_USER\Software\Catalogo", "Type2_" & ID_EMPRESA & "_new", Criptografa(Tr.ToUpper(TXT_SENHA_2.Text)))
        End If

    End Sub

    Private Sub TXT_PWD_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TXT_PWD.Leave
        TXT_PWD.Text = TXT_PWD.Text.Trim
    End Sub

    Private Sub TXT_PWD_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TXT_PWD.TextChanged
        ' When either box is empty, the status is marked X without calling ValidaLogin.
        If String.IsNullOrEmpty(TXT_PWD.Text) OrElse String.IsNullOrEmpty(TXT_USER.Text) Then
            LBL_STATUS.Text = "X"
        Else
            ' ValidaLogin logs the typed client in (and loads its branch); the status only shows it, so
            ' the session is put back and changes only through OK (second password, open order). ValidaLogin
            ' pumps messages, so an OK clicked meanwhile may already have logged in and closed the form.
            Dim ClienteAtual As StructCliente = Cliente, FilialAtual As String = SIGLA_FILIAL
            If ClassDados.ValidaLogin(TXT_USER.Text, TXT_PWD.Text) Then
                LBL_STATUS.Text = "OK"
            Else
                LBL_STATUS.Text = "X"
            End If
            ' Restoring only while the form is visible avoids overwriting the client and branch
            ' that OK has set once the form is gone.
            If Me.Visible Then Cliente = ClienteAtual : SIGLA_FILIAL = FilialAtual
        End If

    End Sub

    Private Sub TXT_USER_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TXT_USER.Leave
        TXT_USER.Text = TXT_USER.Text.Trim
    End Sub

    Private Sub TXT_USER_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TXT_USER.TextChanged
        If String.IsNullOrEmpty(TXT_PWD.Text) OrElse String.IsNullOrEmpty(TXT_USER.Text) Then
            LBL_STATUS.Text = "X"
        Else
            ' Same status check as TXT_PWD_TextChanged, so editing either box re-evaluates the
            ' pair and then puts the session back.
            Dim ClienteAtual As StructCliente = Cliente, FilialAtual As String = SIGLA_FILIAL
            If ClassDados.ValidaLogin(TXT_USER.Text, TXT_PWD.Text) Then
                LBL_STATUS.Text = "OK"
            Else
                LBL_STATUS.Text = "X"
            End If
            If Me.Visible Then Cliente = ClienteAtual : SIGLA_FILIAL = FilialAtual
        End If
    End Sub

    Private Sub BT_HELP_SENHA2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BT_HELP_SENHA2.Click
        Dim Msg As String = "Como obter a senha 2:" & System.Environment.NewLine & System.Environment.NewLine
        Msg &= "A senha 2 é desbloqueada mediante a presença do seu representante" & System.Environment.NewLine
        ' Quotes the serial exactly as the label shows it, the same text LBL_SERIAL_Click copies.
        Msg &= "Informe o Nº Serial: " & LBL_SERIAL.Text & " no programa do representante para gerar a senha 2"
        FgMsgBoxVB(Msg, "Senha 2")
    End Sub

    Private Sub BT_HELP_SENHA2_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT_HELP_SENHA2.MouseEnter
        BT_HELP_SENHA2.Cursor = Cursors.Hand
    End Sub

    Private Sub BT_HELP_SENHA2_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT_HELP_SENHA2.MouseLeave
        BT_HELP_SENHA2.Cursor = Cursors.Default
    End Sub

    Private Sub LBL_SERIAL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LBL_SERIAL.Click
        ' Clipboard.SetText throws on an empty string, hence the early exit; other clipboard
        ' errors, such as the clipboard being held by another program, are ignored.
        If String.IsNullOrEmpty(LBL_SERIAL.Text) Then Exit Sub
        Try
            Clipboard.SetText(LBL_SERIAL.Text)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Frm_idu_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        ' Escape closes the dialog without saving, like Cancel.
        If e.KeyData = Keys.Escape Then Close()
    End Sub


End Class
