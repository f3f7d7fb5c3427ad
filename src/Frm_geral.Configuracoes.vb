' Loads and applies the settings of the main catalog form: price mode, company header, banner,
' proxy credentials, column visibility, search options and sort order. Most settings come from
' Cat.CarregaConfiguracaoBoolean with a default, and each one is mirrored onto a pair of menu
' items and a grid column. CarregaConfiguracoesCatalogo is the central routine; it also starts
' background threads for image cleanup and a once-a-day image refresh. The options dialog handler
' runs it again after the dialog closes, and then runs a new search. ValidaConsulta guards
' searches by checking the login before any query is made.
Imports Microsoft.Win32

Partial Public Class Frm_geral
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True when a search may run. It first retries the login with empty arguments if the
    ''' user is not yet validated. A client code of 0 means no user is configured, and only two
    ''' installation modes still allow searching in that case. A nonzero code means the login
    ''' failed. On success it also normalises the search text.
    ''' </summary>
    Private Function ValidaConsulta() As Boolean

        If Not Cliente.UserOK Then ClassDados.ValidaLogin("", "")

        If Not Cliente.UserOK Then
            Dim w_msg As String

            ' Client code 0 is the case with no user configured; any other code reached here is a
            ' user whose login was rejected.
            If Cliente.CodigoCliente = 0 Then

                If P0232_InstalacaoCatalogo = SegurancaCatalogo.ConsultaLiberadaSemPrecos OrElse P0232_InstalacaoCatalogo = SegurancaCatalogo.ConsultaLiberadaComPrecosAposLogin_SemLoginMostraSemPrecos Then
                    'neste instalação a consulta é permitida, sem login, mesmo não informado usuário no sgslp.ini
                    Return True

                Else
                    'desabilita o botao de atualizar precos
                    MenuAtualizaPrecos.Enabled = False
                    'login não configurado no módulo administrado
                    w_msg = "Faltou Configurar o Usuário nos Parâmetros do Sistema" + Environment.NewLine + Environment.NewLine
                    w_msg = w_msg + "Deseja informar agora?"
                    If Tr.FgMsgBox(w_msg, "Atenção", Tr.My_MessageBoxButtons.YesNo, Tr.My_MessageBoxIcon.Question, False) = Tr.My_MessageBoxResult.Yes Then
                        ' Show is non-modal, so False is returned before the user has filled in
                        ' the new user data; the current search is dropped either way.
                        Frm_idu.Show()
                    End If
                    Return False

                End If

            Else
                w_msg = "O usuário " + CStr(Cliente.CodigoCliente) + " expirou ou a senha está inválida" + Environment.NewLine + Environment.NewLine
                ' A server-supplied message replaces the default first sentence instead of being
                ' added to it; the menu hint and contact text still follow.
                If Not String.IsNullOrEmpty(MensagemLoginInvalido) Then
                    w_msg = MensagemLoginInvalido + Environment.NewLine + Environment.NewLine
                End If
                w_msg = w_msg +
                       "Para alterar o usuário e/ou a senha, utilize o menu Ferramentas -> Opções do programa" + Environment.NewLine + Environment.NewLine +
                       "Contate a empresa que forneceu o catálogo para maiores detalhes"
                MessageBox.Show(w_msg, "Catálogo Eletrônico de Produtos", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, 0)
                Return False
            End If
        End If

        ' Trims the text and replaces each double space with one in a single pass, so three spaces
        ' in a row become two rather than one.
        TXT_PESQUISA.Text = TXT_PESQUISA.Text.Trim.Replace("  ", " ")

        Return True
    End Function

    ''' <summary>
    ''' Hides or shows rows whose BLOQ_PED cell is "S". w_ocultar is the negation of the menu check,
    ''' so a checked menu gives Visible = False. Rows are walked from last to first.
    ''' </summary>
    Private Sub AtualizaItensBloqueadosGrid()
        If DataGridView_Consulta.RowCount = 0 Then Exit Sub
        Dim w_ocultar = Not MenuItemOcultarItensBloqueados.Checked
        ' The row at the grid's current position cannot be hidden, so the current cell first moves
        ' to the first row that stays visible.
        Dim linhaLivre = DataGridView_Consulta.Rows.Cast(Of DataGridViewRow).FirstOrDefault(Function(r) r.Cells("BLOQ_PED").Value.ToString <> "S")
        ' Runs only when hiding. The current cell keeps its column and jumps to the first
        ' unblocked row; if every row is blocked, it is not moved.
        If Not w_ocultar AndAlso linhaLivre IsNot Nothing AndAlso DataGridView_Consulta.CurrentCell IsNot Nothing Then DataGridView_Consulta.CurrentCell = linhaLivre.Cells(DataGridView_Consulta.CurrentCell.ColumnIndex)
        Try
            Dim b As Integer
            For b = DataGridView_Consulta.RowCount - 1 To 0 Step -1
                If DataGridView_Consulta.Item("BLOQ_PED", b).Value.ToString = "S" Then
                    DataGridView_Consulta.Rows(b).Visible = w_ocultar
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Enter clears the code box so the search uses the text alone. Down moves focus into the
    ''' results: the grid in list or mixed mode, otherwise the image list. KeyData must match
    ''' exactly, so Shift+Enter or Ctrl+Down do nothing here.
    ''' </summary>
    Private Sub TXT_DESCRICAO_KeyDown(sender As Object, e As KeyEventArgs) Handles TXT_PESQUISA.KeyDown
        If e.KeyData = Keys.Enter Then
            TXT_CODIGO.Text = ""
            Consultar(True)
        ElseIf e.KeyData = Keys.Down Then
            If OPT_LISTA.Checked OrElse OPT_MISTO.Checked Then
                If DataGridView_Consulta.RowCount > 1 Then
                    ' Selects the row at index 1, the second row, and only when at least two rows
                    ' exist.
                    DataGridView_Consulta.Rows(1).Selected = True
                End If
                DataGridView_Consulta.Focus()
            Else
                ListView_Imagens.Focus()
            End If
        End If
    End Sub

    Private Sub SairToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles SairToolStripMenuItem1.Click
        Close()
    End Sub

    Private Sub SobreOCatalogoToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles SobreOCatalogoToolStripMenuItem1.Click
        Try
            FrmAbout.ShowDialog()
        Catch ex As Exception
            Cat.GravaMensagemLogCataloto("SobreOCatalogoToolStripMenuItem1_Click->" + ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Stores the side panel width before the dialog opens so the mixed layout keeps its size.
    ''' After the dialog, it reloads all settings and runs a new search. Consultar runs even if
    ''' loading fails, because the catch block only logs.
    ''' </summary>
    Private Sub OpcoesDoProgramaToolStripMenuItem_click(sender As Object, e As EventArgs) Handles OpcoesDoProgramaToolStripMenuItem.Click
        If OPT_MISTO.Checked Then
            SalvaConfiguracaoRegistro("OPCAO_SPLIT_CATALOGO", SplitContainer_BarraLateral.Panel1.Width)
        End If
        Try
            Frm_param.ShowDialog()
            CarregaConfiguracoesCatalogo()
            CarregaOpcoesCatalogo()
        Catch ex As Exception
            Dim w_erro = ex.Message
            Cat.GravaMensagemLogCataloto("OpcoesDoProgramaToolStripMenuItem_click->" + w_erro)
        End Try
        ' Consultar(True) is also used by the Enter key in the search box, so results are
        ' refreshed the same way after the settings change.
        Consultar(True)
    End Sub

    ''' <summary>
    ''' Deletes every .dlx file under GetPath, subfolders included. Each delete has its own Try, so
    ''' a locked file is skipped and the loop goes on with the next one.
    ''' </summary>
    Private Sub ExcluiImagensAntigas()
        Dim w_arquivos = System.IO.Directory.GetFiles(GetPath(), "*.dlx", System.IO.SearchOption.AllDirectories)
        For Each w_arq As String In w_arquivos
            Try
                System.IO.File.Delete(w_arq)
            Catch ex As Exception

            End Try
        Next
    End Sub

    ''' <summary>
    ''' Same as ExcluiImagensAntigas, but for .dlz files and only in the top folder, not in
    ''' subfolders.
    ''' </summary>
    Private Sub ExcluiImagensTemporarias()
        Dim w_arquivos = System.IO.Directory.GetFiles(GetPath(), "*.dlz", System.IO.SearchOption.TopDirectoryOnly)
        For Each w_arq As String In w_arquivos
            Try
                System.IO.File.Delete(w_arq)
            Catch ex As Exception

            End Try
        Next
    End Sub

    ''' <summary>
    ''' Applies every catalog setting to the form. The numbered log lines mark each stage so a
    ''' stalled startup can be traced in the log. It is called again after the options dialog, so
    ''' each step must tolerate running a second time.
    ''' </summary>
    Private Sub CarregaConfiguracoesCatalogo()

        Opacity = 100

        If Not TemBanner Then
            Timer1.Enabled = False
        End If

        Cat.GravaMensagemLogCataloto("CarregaConfiguracoesCatalogo_1")

        ConsisteEspacoDisco()

        Try
            ' The deletion threads are started and never joined, so the rest of the configuration
            ' runs while files are still being removed.
            Dim w_task_Del_IMG_TEMPORARIAS = New Threading.Thread(New Threading.ThreadStart(AddressOf ExcluiImagensTemporarias))
            w_task_Del_IMG_TEMPORARIAS.Start()
        Catch ex As Exception

        End Try

        Cat.GravaMensagemLogCataloto("CarregaConfiguracoesCatalogo_2")

        Try
            Dim w_task_Del_IMG_ANTIGAS = New Threading.Thread(New Threading.ThreadStart(AddressOf ExcluiImagensAntigas))
            w_task_Del_IMG_ANTIGAS.Start()
        Catch ex As Exception

        End Try

        Cat.GravaMensagemLogCataloto("CarregaConfiguracoesCatalogo_3")

        Try
            ' The image refresh runs on its own thread. It checks a per-company date value in the
            ' registry, so after the first run on a given day a repeated call only logs and
            ' returns.
            Dim w_task_atu_imagens = New Threading.Thread(New Threading.ThreadStart(AddressOf AtualizaAutomaticamenteTodasImagensPorGrupo))
            w_task_atu_imagens.Start()
        Catch ex As Exception

        End Try

        Cat.GravaMensagemLogCataloto("CarregaConfiguracoesCatalogo_4")

        Try
            ' Any exception from starting this thread, such as on a second load from the options
            ' dialog, is ignored so the rest of the configuration still runs.
            ThreadAtualizaVotos.Start()
        Catch ex As Exception

        End Try

        Cat.GravaMensagemLogCataloto("CarregaConfiguracoesCatalogo_5")

        Try
            'carrega dados da empresa
            ClassDados.CarregaInformacoesEmpresa()
            Cat.GravaMensagemLogCataloto("CarregaConfiguracoesCatalogo_5a")

            ' The window title joins the company title, the version and, when a phone number is
            ' set, the formatted phone number.
            Me.Text = GetNomeEmpresaTitulo() + " - Catálogo Eletrônico de Produtos ( Versão " + GetVersion(False) + " )"

            If Not String.IsNullOrEmpty(ClassDados.Telefone) Then
                Dim w_fone = Tr.EditaTelefone(ClassDados.Telefone)
                Me.Text += "   Fone: " + w_fone
                'exibe o telefone da empresa no catálogo (canto superior direito)
                LBL_DDD.Text = Tr.GetDDD(w_fone)
                LBL_FONE.Text = GetDigitosTelefoneSemDdd(w_fone)
                ' Eight or more characters without a dash get one before the last four, e.g.
                ' "12345678" becomes "1234-5678" and "912345678" becomes "91234-5678". All
                ' characters are kept.
                If LBL_FONE.Text.Length >= 8 AndAlso Not LBL_FONE.Text.Contains("-") Then
                    LBL_FONE.Text = Tr.Mid(LBL_FONE.Text, 1, LBL_FONE.Text.Length - 4) + "-" + Tr.Mid(LBL_FONE.Text, LBL_FONE.Text.Length - 3, 4)
                End If
                PictureBoxTelefone.Visible = True
            Else
                PictureBoxTelefone.Visible = False
                LBL_DDD.Visible = False
                LBL_FONE.Visible = False
            End If

            Cat.GravaMensagemLogCataloto("CarregaConfiguracoesCatalogo_5b")

            'carrega opção de preço
            Dim w_preco = ClassDados.CarregaConfiguracaoPreco()

            Select Case w_preco.OpcaoPreco
                Case "BRUTO"
                    m_tipoPreco = MyPreco.ValorBruto
                Case "LIQUIDO"
                    m_tipoPreco = MyPreco.ValorLiquido
                Case "FIXO"
                    m_tipoPreco = MyPreco.ValorFixo
                    m_multiplicador = Convert.ToDouble(TransformaCurrency(Cat.Trocaps_Catalogo(Cliente.OpcaoDescontoFixo)))
                Case "PRECO_CLI"
                    m_tipoPreco = MyPreco.ValorPorCliente
                Case Else
                    m_tipoPreco = MyPreco.ValorConsumidor
                    m_multiplicador = Convert.ToDouble(TransformaCurrency(Cat.Trocaps_Catalogo(w_preco.OpcaoPreco)))
            End Select
            Cat.GravaMensagemLogCataloto("CarregaConfiguracoesCatalogo_5c")

            'verifica se mostra codigo alternativo na pesquisa
            If ToUpper(ClassDados.NomeEmpresa) = "SOMA" Then
                'mostra primeiro o codigo do fabricante
                TXT_CODIGO.Visible = False
                LBL_CODIGO.Visible = False
                Menu_PesquisaCodigo.Enabled = False
                TXT_PESQUISA.Size = New System.Drawing.Size(290, 20)
            Else
                Menu_PesquisaCodigo.Checked = True
            End If
            Cat.GravaMensagemLogCataloto("CarregaConfiguracoesCatalogo_5d")
        Catch ex As Exception
            Cat.GravaMensagemLogCataloto("CarregaConfiguracoesCatalogo_5->" + ex.Message)
            ' Any failure in the company or price block leaves the gross price mode in place, so
            ' later price display still has a defined mode.
            m_tipoPreco = MyPreco.ValorBruto
        End Try

        Imagem.TemImagens = True

        Cat.GravaMensagemLogCataloto("CarregaConfiguracoesCatalogo_6")

        'carrega logotipo
        ClassDados.CarregaLogotipoStream(Picture_Cliente)

        If ClassDados.TemBanner() Then
            'carrega banners
            ClassDados.CarregaBannerStream(PictureBoxBanner)
            SplitContainer_BarraInferior.Panel2Collapsed = False
            ' Places the splitter 150 pixels above the form height; with a form 800 pixels high
            ' the distance is 650, and the banner panel gets the rest.
            SplitContainer_BarraInferior.SplitterDistance = Me.Height - 150
        Else
            SplitContainer_BarraInferior.Panel2Collapsed = True
        End If
        Cat.GravaMensagemLogCataloto("CarregaConfiguracoesCatalogo_7")

        Cat.InicializaBufferContador()
        Try
            ' Any exception from starting the counter thread is ignored, so a second load from the
            ' options dialog does not stop the rest of the configuration.
            Cat.ThreadContador.Start()
        Catch ex As Exception
        End Try

        Cat.GravaMensagemLogCataloto("CarregaConfiguracoesCatalogo_8")

        Try
            ' Registry.GetValue returns Nothing when the key itself is missing, and the default
            ' only when the value is missing. The null-conditional call and the check below turn
            ' both cases into an empty string.
            Cliente.ProxyUser = Registry.GetValue("HKEY_CURRENT_USER\Software\VB and VBA Program Settings\Estoque\Catalogo", "PROXY_USER", String.Empty)?.ToString
            If Cliente.ProxyUser Is Nothing Then Cliente.ProxyUser = ""

        Catch ex As Exception
        End Try

        Try
            Cliente.ProxyPwd = Registry.GetValue("HKEY_CURRENT_USER\Software\VB and VBA Program Settings\Estoque\Catalogo", "PROXY_PWD", String.Empty)?.ToString
            If Cliente.ProxyPwd Is Nothing Then Cliente.ProxyPwd = ""

        Catch ex As Exception
        End Try

        Try
            FiltrarSomenteInicio = Cat.CarregaConfiguracaoBoolean("PESQUISA_SOMENTE_INICIO", False)
            MenuItem_PesquisarSomenteInicio.Checked = FiltrarSomenteInicio
        Catch ex As Exception

        End Try

        If Not TemItensBloqueados Then
            ToolStripSeparator10.Visible = False
            MenuItemOcultarItensBloqueados.Visible = False
        End If

        Cat.GravaMensagemLogCataloto("CarregaConfiguracoesCatalogo_9")

        Try

            ' Promotion display is loaded only for clients with promotions. Otherwise it is forced
            ' off and both menu entries are hidden. The promotion columns are only ever hidden
            ' here, never shown.
            If Cliente.TemPromocao Then
                Cliente.ExibePromocao = Cat.CarregaConfiguracaoBoolean("EXIBE_PROMOCAO", False)
            Else
                Cliente.ExibePromocao = False
                MenuPromocao.Visible = False
                PromocaoToolStripMenuItem.Visible = False
            End If

            If Not Cliente.ExibePromocao Then
                DataGridView_Consulta.Columns("PROMOCAO").Visible = False
                DataGridView_Equiv.Columns("EQUIV_PROMOCAO").Visible = False
            End If

            MenuPromocao.Checked = Cliente.ExibePromocao
            PromocaoToolStripMenuItem.Checked = Cliente.ExibePromocao

            ' The blocks below share one pattern: load the boolean with its default, copy it to
            ' the second menu item, and set the matching column's visibility.
            MenuAplicacao.Checked = Cat.CarregaConfiguracaoBoolean("EXIBE_APLICACAO", True)
            AplicacaoToolStripMenuItem.Checked = MenuAplicacao.Checked
            DataGridView_Consulta.Columns("APLICACAO").Visible = MenuAplicacao.Checked

            ' The default for the internal code column comes from MostraDefaultCodigoInterno
            ' rather than a fixed value.
            MenuItemCodigoInterno.Checked = Cat.CarregaConfiguracaoBoolean("EXIBE_COD_INTERNO", MostraDefaultCodigoInterno)
            MenuItemMostrarCodigoInterno.Checked = MenuItemCodigoInterno.Checked
            DataGridView_Consulta.Columns("COD_INTERNO").Visible = MenuItemCodigoInterno.Checked

            MenuDescricao.Checked = Cat.CarregaConfiguracaoBoolean("EXIBE_DESCRICAO", True)
            DescricaoToolStripMenuItem.Checked = MenuDescricao.Checked
            DataGridView_Consulta.Columns("NOME").Visible = MenuDescricao.Checked

            MenuNCM.Checked = Cat.CarregaConfiguracaoBoolean("EXIBE_NCM", True)
            NCMToolStripMenuItem.Checked = MenuNCM.Checked
            DataGridView_Consulta.Columns("NCM").Visible = MenuNCM.Checked

            Menu_MVA.Checked = Cat.CarregaConfiguracaoBoolean("EXIBE_MVA", True)
            MVAToolStripMenuItem.Checked = Menu_MVA.Checked
            DataGridView_Consulta.Columns("MVA").Visible = Menu_MVA.Checked

            ' Only the check state is loaded here; AtualizaItensBloqueadosGrid is what hides the
            ' rows.
            MenuItemOcultarItensBloqueados.Checked = Cat.CarregaConfiguracaoBoolean("OCULTA_ITENS_BLOQUEADOS", False)

            ' When the catalog has no components or no tax substitution data, the column and both
            ' menu items are hidden and the stored option is not read.
            If TemComponentes Then
                MenuComponentes.Checked = Cat.CarregaConfiguracaoBoolean("EXIBE_COMPONENTE", True)
                ComponentesToolStripMenuItem.Checked = MenuComponentes.Checked
                DataGridView_Consulta.Columns("ICONE_COMPONENTE").Visible = MenuComponentes.Checked
            Else
                MenuComponentes.Visible = False
                ComponentesToolStripMenuItem.Visible = False
                DataGridView_Consulta.Columns("ICONE_COMPONENTE").Visible = False
            End If

            If TemST Then
                MenuST.Checked = Cat.CarregaConfiguracaoBoolean("EXIBE_COLUNA_ST", True)
                STToolStripMenuItem.Checked = MenuST.Checked
                DataGridView_Consulta.Columns("PERC_ST").Visible = MenuST.Checked
            Else
                MenuST.Visible = False
                STToolStripMenuItem.Visible = False
                DataGridView_Consulta.Columns("PERC_ST").Visible = False
            End If

            CarregaConfiguracaoImagensPesquisa()

            CarregaConfiguracaoGridCodAlt()

            MenuPreco.Checked = Cat.CarregaConfiguracaoBoolean("EXIBE_PRECO", True)
            PrecoToolStripMenuItem.Checked = MenuPreco.Checked
            DataGridView_Consulta.Columns("PRECO").Visible = MenuPreco.Checked

            MenuPrecoAlterado.Checked = Cat.CarregaConfiguracaoBoolean("EXIBE_DT_PRECO", False)
            PrecoAlteradoToolStripMenuItem.Checked = MenuPrecoAlterado.Checked
            DataGridView_Consulta.Columns("DT_PRECO").Visible = MenuPrecoAlterado.Checked

            MenuMostrarLinha.Checked = Cat.CarregaConfiguracaoBoolean("EXIBE_LINHA", False)
            LinhaToolStripMenuItem.Checked = MenuMostrarLinha.Checked
            DataGridView_Consulta.Columns("SIGLA_LINHA").Visible = MenuMostrarLinha.Checked

            MenuEmbalagemVenda.Checked = Cat.CarregaConfiguracaoBoolean("EXIBE_EMBALAGEM_VENDA", False)
            EmbalagemVendaMenuItem.Checked = MenuEmbalagemVenda.Checked
            DataGridView_Consulta.Columns("EMBALAGEM_VENDA").Visible = MenuEmbalagemVenda.Checked

            Menu_CEST.Checked = Cat.CarregaConfiguracaoBoolean("EXIBE_CEST", False)
            CESTToolStripMenuItem.Checked = Menu_CEST.Checked
            DataGridView_Consulta.Columns("CEST").Visible = Menu_CEST.Checked

            DataGridView_Consulta.Columns("CODIGO").Visible = Cat.CarregaConfiguracaoBoolean("EXIBE_COLUNA_CODIGO", True)

            DataGridView_Consulta.Columns("GRUPO").Visible = Cat.CarregaConfiguracaoBoolean("EXIBE_COLUNA_GRUPO", True)

            DataGridView_Consulta.Columns("UNIDADE").Visible = Cat.CarregaConfiguracaoBoolean("EXIBE_COLUNA_COLUNA_UNIDADE", True)

            DataGridView_Consulta.Columns("REF_ACESSO").Visible = Cat.CarregaConfiguracaoBoolean("EXIBE_COLUNA_REF_ACESSO", False)

            Dim w_saldo As Boolean
            ' The stock column is shown only when Cat.ExibirColunaSaldo allows it. The menu checks
            ' are only set to True here and are never cleared. Without stock data, the "with
            ' stock" checkbox is also hidden.
            If Cat.ExibirColunaSaldo() Then
                'este cliente tem a coluna saldo de estoque
                'verifica qual a opção do cliente
                w_saldo = Cat.CarregaConfiguracaoBoolean("EXIBE_COLUNA_SALDO", True)
                DataGridView_Consulta.Columns("SALDO").Visible = w_saldo
                DataGridView_Equiv.Columns("EQUIV_SALDO").Visible = w_saldo
                If w_saldo Then
                    SaldoToolStripMenuItem.Checked = True
                    MenuSaldo.Checked = True
                End If
                SaldoToolStripMenuItem.Visible = True
                MenuSaldo.Visible = True
            Else
                DataGridView_Consulta.Columns("SALDO").Visible = False
                DataGridView_Equiv.Columns("EQUIV_SALDO").Visible = False
                SaldoToolStripMenuItem.Visible = False
                MenuSaldo.Visible = False
                CHK_COM_SALDO.Visible = False
            End If

            Dim w_ipi As Boolean
            ' Without IPI data, the IPI column and both menu items are hidden; otherwise all three
            ' follow the stored option, which is off by default.
            If TemIpi Then
                w_ipi = Cat.CarregaConfiguracaoBoolean("EXIBE_PERC_IPI", False)
                PERC_IPI.Visible = w_ipi
                MenuItemExibirIpi.Checked = w_ipi
                IPIToolStripMenuItem.Checked = w_ipi
            Else
                MenuItemExibirIpi.Visible = False
                PERC_IPI.Visible = False
                IPIToolStripMenuItem.Visible = False
            End If

            CarregaOrdenacaoResultadosEscolhidos()

            'Aplica os tamanhos das colunas do Simples (Grid LIsta, Complexo, Diversos)
            CarregaDimensoesDatagrid(DataGridView_Consulta, Me.Name & OPT_MISTO.Checked)

        Catch ex As Exception
            Cat.GravaMensagemLogCataloto("CarregaConfiguracoesCatalogo. ERRO: " + ex.Message)
        End Try

        ' Lets pending window messages run so the form repaints with the new settings before
        ' control returns.
        Application.DoEvents()
        Cat.GravaMensagemLogCataloto("CarregaConfiguracoesCatalogo_Fim")
    End Sub

    ''' <summary>
    ''' When the alternate code list is enabled, the items are checked and the "show" items are
    ''' hidden, since the list is already visible. When it is disabled, the equivalents panel's
    ''' second half is collapsed and the "hide" item is hidden. Panel2Collapsed is only set in the
    ''' disabled branch.
    ''' </summary>
    Private Sub CarregaConfiguracaoGridCodAlt()
        Dim w_exibe_codAlt = Cat.CarregaConfiguracaoBoolean("EXIBE_LISTA_COD_ALT", True)

        If w_exibe_codAlt Then
            ToolStripMenuItem_OcultarCOD_ALT.Checked = False
            ToolStripMenuItem_MostrarListaCOD_ALT.Checked = True
            ToolStripMenuItem_MostrarListaCOD_ALT.Visible = False

            MenuItem_MostraCOD_ALT.Checked = True
            MenuItem_MostraCOD_ALT.Visible = False
        Else
            SplitContainer_Equiv_Originais.Panel2Collapsed = True
            ToolStripMenuItem_OcultarCOD_ALT.Visible = False
            ToolStripMenuItem_OcultarCOD_ALT.Checked = True
            ToolStripMenuItem_MostrarListaCOD_ALT.Checked = False
            MenuItem_MostraCOD_ALT.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Images in the result grid are on by default. The image column is touched only if it exists.
    ''' The row template height (60 with images, 18 without) applies to rows added after this call.
    ''' </summary>
    Private Sub CarregaConfiguracaoImagensPesquisa()
        Dim w_AcharImagemNaPesquisa = Cat.CarregaConfiguracaoBoolean("EXIBE_IMAGENS_PESQUISA", True)

        MostrarImagensNaPesquisaToolStripMenuItem.Checked = w_AcharImagemNaPesquisa

        If DataGridView_Consulta.Columns.Contains("IMAGEM_ITEM_CONSULTA") Then
            DataGridView_Consulta.Columns("IMAGEM_ITEM_CONSULTA").Visible = w_AcharImagemNaPesquisa
        End If

        DataGridView_Consulta.SuspendLayout()

        If w_AcharImagemNaPesquisa Then
            DataGridView_Consulta.RowTemplate.Height = 60
        Else
            DataGridView_Consulta.RowTemplate.Height = 18
        End If

        DataGridView_Consulta.Refresh()
        DataGridView_Consulta.ResumeLayout()

    End Sub

    ''' <summary>
    ''' Returns the company name from ClassDados, except that one specific name is replaced by a
    ''' fixed display title.
    ''' </summary>
    Private Function GetNomeEmpresaTitulo() As String
        If ToUpper(ClassDados.NomeEmpresa) = "SHARK" Then
            Return "Duas Rodas"
        Else
            Return ClassDados.NomeEmpresa
        End If
    End Function

    ''' <summary>
    ''' Applies the saved split width once, and only after the form is visible. The flag stops later
    ''' calls from overriding a width the user has changed since.
    ''' </summary>
    Private Sub CarregaTamanhosSplitMisto()
        If AjustouTamanhoSplitMisto OrElse Not Me.Visible Then Exit Sub
        AlteraTamanhoSplitMisto(SplitContainer_BarraLateral, "OPCAO_SPLIT_CATALOGO")
        AjustouTamanhoSplitMisto = True
    End Sub

    ''' <summary>
    ''' Runs on a background thread. It does the image refresh at most once per day for each
    ''' company. The three image directories are updated in order, and each one only if the one
    ''' before succeeded.
    ''' </summary>
    Private Sub AtualizaAutomaticamenteTodasImagensPorGrupo()
        Cat.GravaMensagemLogCataloto("Verifica atualização automática de imagens")

        Try

            Try
                If Not System.IO.Directory.Exists(Imagem.DiretorioImagens1) Then
                    System.IO.Directory.CreateDirectory(Imagem.DiretorioImagens1)
                End If
            Catch ex As Exception
                Cat.GravaMensagemLogCataloto("Erro ao tentar criar a pasta de imagens: " & Imagem.DiretorioImagens1 & Environment.NewLine & ex.Message)
                ' If the main image folder cannot be created, the method exits without writing the
                ' date, so the refresh is tried again on the next load.
                Exit Sub
            End Try

            Dim w_ultima_sync = Registry.GetValue("HKEY_CURRENT_USER\Software\VB and VBA Program Settings\Estoque\Catalogo", "DATA_SYNC_IMAGENS" & ID_EMPRESA, String.Empty)?.ToString

            'verifica se já fez atualização hoje
            If Not String.IsNullOrEmpty(w_ultima_sync) AndAlso w_ultima_sync = Tr.Format(Date.Now, "yyyyMMdd") Then
                Cat.GravaMensagemLogCataloto("Ja atualizou anteriormente imagens no dia " & Date.Now)
                Exit Sub
            End If
            Cat.GravaMensagemLogCataloto("Iniciou atualização automática de imagens")

            'diretório imagens principal
            Dim w_ok_1 = AtualizaImagensPorGrupo(Imagem.DiretorioImagens1, Nothing, Nothing, 1)
            If w_ok_1 Then
                'segundo diretório de imagens
                w_ok_1 = AtualizaImagensPorGrupo(Imagem.DiretorioImagens2, Nothing, Nothing, 2)
                If w_ok_1 Then
                    'terceiro diretório de imagens
                    w_ok_1 = AtualizaImagensPorGrupo(Imagem.DiretorioImagens3, Nothing, Nothing, 3)
                    ' The marker file in the image folder is removed only when all three
                    ' directories updated successfully.
                    If w_ok_1 Then
                        'remove arquivo marcador da pasta das imagens
                        ExcluiArquivoMarcadorPastaSemImagens()
                    End If
                End If
            End If
            ' The date is written even when a directory update returned False, so a partial
            ' refresh is not retried until the next day. An exception thrown earlier skips this
            ' line.
            Registry.SetValue("HKEY_CURRENT_USER\Software\VB and VBA Program Settings\Estoque\Catalogo", "DATA_SYNC_IMAGENS" & ID_EMPRESA, Tr.Format(Date.Now, "yyyyMMdd"))
            Cat.GravaMensagemLogCataloto("Concluiu atualização automática de imagens")
        Catch ex2 As Exception
            Cat.GravaMensagemLogCataloto("Erro na atualização automática de imagens -> " & ex2.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Stored "CODIGO" sorts by item code, and "GRUPO" sorts by manufacturer. Any other value,
    ''' including an empty one, sorts by description. Only the description item is unchecked first.
    ''' </summary>
    Private Sub CarregaOrdenacaoResultadosEscolhidos()
        Dim w_ordenacao_escolhida = Cat.CarregaConfiguracao("ORDEM_EXIBE")
        MenuItemOrdenarDescricao.Checked = False
        Select Case w_ordenacao_escolhida
            Case "CODIGO"
                MenuItemOrdenarCodigo.Checked = True
                OpcaoOrdenacao = MyOpcaoOrdenacao.CodigoItem
            Case "GRUPO"
                MenuItemOrdenarFabricante.Checked = True
                OpcaoOrdenacao = MyOpcaoOrdenacao.Fabricante
            Case Else
                MenuItemOrdenarDescricao.Checked = True
                OpcaoOrdenacao = MyOpcaoOrdenacao.Descricao
        End Select
    End Sub
End Class
