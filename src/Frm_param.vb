Friend NotInheritable Class Frm_param

    ''' <summary>
    ''' Same key CarregaConfiguracaoPreco reads (ClassDados.Tipos.vb).
    ''' </summary>
    Const CaminhoRegistroPreco As String = "HKEY_CURRENT_USER\Software\VB and VBA Program Settings\Estoque\Catalogo"

    Private Sub Frm_param_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LBL_USUARIO.Text = Cliente.CodigoCliente.ToString()
        CarregaOpcaoPreco()
        Try
            ' Same read and default as ClassDados.CriaIcone: a missing value creates the icon.
            CHK_ICONE_DESKTOP.Checked = Tr.TransformaBoolean(Microsoft.Win32.Registry.GetValue("HKEY_CURRENT_USER\Software\Catalogo", "ICONE_DESKTOP", String.Empty)?.ToString, True)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Only the price types the distributor offers can be picked. With a fixed discount, prices
    ''' per client or no price type, CarregaConfiguracaoPreco gives no choice and the group stays
    ''' disabled. The consumer price is saved as its multiplier, which the main window reads back.
    ''' </summary>
    Private Sub CarregaOpcaoPreco()
        GroupBoxPreco.Enabled = False
        Try
            Dim w_preco = ClassDados.CarregaConfiguracaoPreco()
            OPT_BRUTO.Enabled = w_preco.TemOpcaoBruto
            OPT_LIQUIDO.Enabled = w_preco.TemOpcaoLiquido
            OPT_CONSUMIDOR.Enabled = w_preco.TemOpcaoConsumidor
            GroupBoxPreco.Enabled = w_preco.TemOpcaoBruto OrElse w_preco.TemOpcaoLiquido OrElse w_preco.TemOpcaoConsumidor

            Select Case w_preco.OpcaoPreco
                Case "LIQUIDO"
                    OPT_LIQUIDO.Checked = True
                Case "BRUTO", "FIXO", "PRECO_CLI", "NENHUM"
                    OPT_BRUTO.Checked = True
                Case Else
                    ' The main window already parsed the saved multiplier; when it could not,
                    ' it fell back to the gross price.
                    If m_tipoPreco = MyPreco.ValorConsumidor Then
                        OPT_CONSUMIDOR.Checked = True
                        TXT_MULTIPLICADOR.Value = Math.Min(Math.Max(CDec(m_multiplicador), TXT_MULTIPLICADOR.Minimum), TXT_MULTIPLICADOR.Maximum)
                    Else
                        OPT_BRUTO.Checked = True
                    End If
            End Select
        Catch ex As Exception
            Cat.GravaMensagemLogCataloto("Frm_param.CarregaOpcaoPreco->" + ex.Message)
        End Try
        TXT_MULTIPLICADOR.Enabled = OPT_CONSUMIDOR.Checked
    End Sub

    Private Sub OPT_CONSUMIDOR_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OPT_CONSUMIDOR.CheckedChanged
        TXT_MULTIPLICADOR.Enabled = OPT_CONSUMIDOR.Checked
    End Sub

    ''' <summary>
    ''' Frm_idu saves the user and password itself when its OK is pressed, so Cancel here does not
    ''' undo a login change.
    ''' </summary>
    Private Sub BT_USUARIO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT_USUARIO.Click
        Try
            Frm_idu.ShowDialog()
        Catch ex As Exception
            Cat.GravaMensagemLogCataloto("Frm_param.BT_USUARIO_Click->" + ex.Message)
        End Try
        LBL_USUARIO.Text = Cliente.CodigoCliente.ToString()
    End Sub

    ''' <summary>
    ''' The caller reloads the settings after the dialog closes, so saving is all that is needed.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Try
            If GroupBoxPreco.Enabled Then
                Dim w_opcao As String = "BRUTO"
                If OPT_LIQUIDO.Checked Then
                    w_opcao = "LIQUIDO"
                ElseIf OPT_CONSUMIDOR.Checked Then
                    w_opcao = TXT_MULTIPLICADOR.Value.ToString(System.Globalization.CultureInfo.InvariantCulture)
                End If
                Microsoft.Win32.Registry.SetValue(CaminhoRegistroPreco, "PRECO" + ID_EMPRESA, w_opcao)
            End If

            Microsoft.Win32.Registry.SetValue("HKEY_CURRENT_USER\Software\Catalogo", "ICONE_DESKTOP", If(CHK_ICONE_DESKTOP.Checked, "S", "N"))
        Catch ex As Exception
            Cat.GravaMensagemLogCataloto("Frm_param.OK_Button_Click->" + ex.Message)
        End Try
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.Close()
    End Sub

End Class
