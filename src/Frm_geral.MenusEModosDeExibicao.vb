' Runs the main catalog form's menus and its switching between view modes: list grid, thumbnails,
' mixed (grid plus side panel with images, equivalents and originals) and the highlight panel. The
' mode lives in OpcaoVisualizacaoSelecionada and the OPT_ radio buttons, which most handlers read
' to decide which control to use. manipulatedRow is set by a mouse-down on the consulta grid and
' drives both context menus and adding an item to the order. The highlight panel needs a set
' order: PreparaTimerDestaquesUserControl hides the form and creates two 100 ms timers.
' MostraPainelItensDestaque then suspends layout and starts the first timer. That timer resumes
' layout and starts the second, which shows the form again.
Imports System.ComponentModel
Imports System.Drawing.Printing
Imports System.Threading
Imports System.IO

Partial Public NotInheritable Class Frm_geral
  Inherits System.Windows.Forms.Form

#Region " Comandos internos "


  ''' <summary>
  ''' Finds the drive that holds the program path and checks its free space. Below 128 MB it warns
  ''' and calls Cat.FinalizaProjeto; below 256 MB it only warns. For example, 200 MB gives the
  ''' warning only.
  ''' </summary>
  Private Sub ConsisteEspacoDisco()
    Dim sEspaco As String = Tr.GetPath()
    ' DriveInfo.Name has the form of a drive root such as C:\, so only the first three characters
    ' are kept for the comparison; a path of three characters or fewer is used as it is.
    If sEspaco.Length > 3 Then sEspaco = Tr.Mid(sEspaco, 1, 3)
    Dim allDrives As System.IO.DriveInfo() = System.IO.DriveInfo.GetDrives()
    Dim info As System.IO.DriveInfo
    For Each info In allDrives
      If info.IsReady = True Then
        ' The comparison is exact and case-sensitive, so a path that matches no drive name runs no
        ' check at all.
        If sEspaco <> info.Name Then Continue For
        ' The division gives a Double, and assigning it to Long rounds to the nearest whole number
        ' with ties to even. So 127.6 MB becomes 128 and falls into the warning branch, not the
        ' shutdown branch.
        Dim espacoLivre As Long = info.AvailableFreeSpace / 1048576
        If espacoLivre < 128 Then
          FgMsgBoxVB("O espaço em disco no seu computador está muito baixo e pode comprometer o funcionamento do catálogo" & Environment.NewLine & Environment.NewLine &
                     "Espaço disponível: " & espacoLivre & " MB" & Environment.NewLine & Environment.NewLine &
                     "O programa será encerrado até que sejam liberados mais de 128MB", "Atenção")
          Cat.FinalizaProjeto()
        ElseIf espacoLivre < 256 Then
          FgMsgBoxVB("O espaço em disco no seu computador está muito baixo e pode comprometer o funcionamento dos programas" & Environment.NewLine & Environment.NewLine &
                     "Espaço disponível: " & espacoLivre & " MB" & Environment.NewLine & Environment.NewLine &
                     "Esta mensagem é apenas um alerta", "Atenção")
        End If
      End If
    Next
  End Sub


  ''' <summary>
  ''' Restores a splitter position saved under nomeRegistro. An empty value keeps the current
  ''' distance. A value that fails conversion, or one the SplitContainer rejects as out of range, is
  ''' only logged, and the splitter stays where it was.
  ''' </summary>
  Private Sub AlteraTamanhoSplit(ByRef splitContainer As SplitContainer, nomeRegistro As String)
    Try
      Dim posicao As String = Tr.CarregaConfiguracaoRegistro(nomeRegistro, "")
      If Not String.IsNullOrEmpty(posicao) Then splitContainer.SplitterDistance = Tr.TransformaInteger(posicao)
    Catch ex As Exception
      Cat.GravaMensagemLogCataloto("Erro no AlteraTamanhoSplit -> " & ex.Message)
    End Try

  End Sub

  ''' <summary>
  ''' Same steps as AlteraTamanhoSplit; only the log prefix differs, so the log shows which routine
  ''' failed.
  ''' </summary>
  Private Sub AlteraTamanhoSplitMisto(ByRef splitContainer As SplitContainer, nomeRegistro As String)
    Try
      Dim posicao As String = Tr.CarregaConfiguracaoRegistro(nomeRegistro, "")
      If Not String.IsNullOrEmpty(posicao) Then splitContainer.SplitterDistance = Tr.TransformaInteger(posicao)
    Catch ex As Exception
      Cat.GravaMensagemLogCataloto("Erro no AlteraTamanhoSplitMisto -> " & ex.Message)
    End Try
  End Sub

#End Region

  ''' <summary>
  ''' The wheel over the search box moves focus to the result control of the active mode, so later
  ''' wheel turns scroll the results. Mixed mode counts only while OPT_MISTO is enabled.
  ''' </summary>
  Private Sub TXT_DESCRICAO_MouseWheel(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles TXT_PESQUISA.MouseWheel
    If OPT_LISTA.Checked = True Then DataGridView_Consulta.Focus()
    If OPT_MISTO.Checked = True AndAlso OPT_MISTO.Enabled = True Then DataGridView_Consulta.Focus()
    If OPT_FOTO.Checked = True Then ListView_Imagens.Focus()
  End Sub

  Private Sub CB_GRUPO_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles CB_GRUPO.KeyUp
    If e.KeyData = Keys.Enter Then
      ' BT_CONSULTAR is disabled while a search runs, so Enter cannot start a second search on top
      ' of it.
      If BT_CONSULTAR.Enabled = True Then
        Consultar(True)
        DataGridView_Consulta.Focus()
      End If
    End If
  End Sub

#Region " Botoes da Barra Menu "

  Private Sub SairToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles SairToolStripMenuItem.Click
    Me.Close()
  End Sub


  Private Sub AbrirToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles AbrirToolStripMenuItem.Click
    Me.WindowState = FormWindowState.Maximized
  End Sub

  ''' <summary>
  ''' Resets every filter and empties the results, the thumbnail images and the mixed-mode side
  ''' panel, leaving the form ready for a new search.
  ''' </summary>
  Private Sub Limpar()
    TXT_PESQUISA.Text = ""
    CB_GRUPO.Text = ""
    TXT_NAO_CONTER.Text = ""
    TXT_CODIGO.Text = ""
    CHK_NOVIDADE.Checked = False
    CHK_PROMOCAO.Checked = False
    StatusBar.Text = ""
    ' Lets the cleared texts repaint before the row removal, which may take a moment.
    Application.DoEvents()
    ' The grid is hidden while rows are removed one at a time, so it does not repaint on each row.
    ' Removing from the last index keeps the remaining indexes valid.
    DataGridView_Consulta.Visible = False
    While DataGridView_Consulta.Rows.Count > 0
      DataGridView_Consulta.Rows.RemoveAt(DataGridView_Consulta.Rows.Count - 1)
    End While
    DataGridView_Consulta.Visible = True
    ListView_Imagens.Items.Clear()
    ImageList1.Images.Clear()

    ' Empty Tags mean the sub-category, price, group and brand links carry no filter from the
    ' previous search.
    LNK_SUB_CATEGORIA.Tag = ""
    LNK_SUB_CATEGORIA.Visible = False
    LNK_FAIXA_PRECO.Tag = ""
    LNK_GRUPOS.Tag = ""
    LNK_MARCAS.Tag = ""
    LNK_FAIXA_PRECO.Visible = False
    LNK_GRUPOS.Visible = False
    LNK_MARCAS.Visible = False
    LimpaMisto()
    Me.Cursor = Cursors.Default
  End Sub

  ''' <summary>
  ''' Empties everything the mixed view shows for the current item: packaging grid, codes, image
  ''' list, application text, vote label, equivalents and originals. The quantity goes back to 0.
  ''' </summary>
  Private Sub LimpaMisto()

    LimpaDataSource(DataGridViewEmbalagem)
    OcultaGridQuantidade()

    TXT_COD_ITEM.Text = ""
    TXT_COD_USER.Text = ""
    TXT_GRUPO.Text = ""

    ListView_Misto.Items.Clear()
    LBL_APLIC.Clear()
    TXT_QUANTIDADE.Text = "0"
    LBL_VOTOS.Text = ""

    LimpaDataSource(DataGridView_Equiv)
    LimpaDataSource(DataGridView_Originais)

  End Sub

  Private Sub LimparToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles LimparToolStripMenuItem.Click
    Limpar()
    ' Focus goes back to the search box so the user can type the next search at once.
    TXT_PESQUISA.Focus()
  End Sub


  Private Sub SobreAEmpresaToolStripMenuItem1_Click(sender As Object, e As System.EventArgs) Handles SobreAEmpresaToolStripMenuItem1.Click
    FrmAbout_cliente.ShowDialog()
  End Sub


  Private Sub Frm_catalogo_Resize(sender As Object, e As System.EventArgs) Handles Me.Resize
    Dim ultimaLarguraMsg As Integer
    Try
      ' Keeps the group drop-down as tall as the form minus 200. A form 200 px tall or less gives
      ' a height below 1, which the ComboBox rejects with an exception; that exception is ignored.
      CB_GRUPO.DropDownHeight = Me.Size.Height - 200
    Catch ex As Exception
    End Try

    ultimaLarguraMsg = Me.Width

    ' The message label is twice the form width and starts one form width to the left. For a 1000
    ' px form it spans from -1000 to 1000, so only its right half is on screen.
    lbl_msg.Width = Me.Width * 2
    lbl_msg.Location = New Point(0 - ultimaLarguraMsg, lbl_msg.Location.Y)

  End Sub
#End Region


#Region " Comandos do Menu de notificação "

  Private Sub NotifyIcon1_MouseDoubleClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon1.MouseDoubleClick
    Me.WindowState = FormWindowState.Normal
  End Sub


#End Region

  ' ################################
  ' TIPO DE VISUALIZAÇÃO
  ' ################################
  Private Sub OPT_FOTO_CheckedChanged(sender As Object, e As System.EventArgs) Handles OPT_FOTO.CheckedChanged
    ' Runs on both checking and unchecking. Only the uncheck case stores OPT_FOTO in
    ' UltimaOpcaoSelecionada, so that variable names the mode being left.
    OpcaoVisualizacaoSelecionada = EnumOpcaoVisualizacao.Miniaturas
    DataGridView_Originais.Visible = False
    DataGridView_Equiv.Visible = False
    Panel_Destaque.Visible = False
    LBL_APLIC.Visible = False
    LBL_APLICACAO.Visible = False
    MenuPromocao.Visible = False
    LBL_INFO.Visible = False
    If Not OPT_FOTO.Checked Then
      UltimaOpcaoSelecionada = "OPT_FOTO"
    End If
  End Sub


  ''' <summary>
  ''' Sizes the result controls for the active mode. List and thumbnail modes collapse the side
  ''' panel and make the grid the form width minus 20. Mixed mode fits the grid to the left panel
  ''' and shows the side panel. The highlight mode collapses the side panel whatever button is
  ''' checked. Any exception is ignored, so layout may be only partly applied.
  ''' </summary>
  Private Sub RedesenhaTela()

    Try

      LNK_PROXIMO.Visible = False
      LNK_ANTERIOR.Visible = False

      If OPT_LISTA.Checked = True Then
        DataGridView_Consulta.Width = Me.Width - 20
        SplitContainer_BarraLateral.Panel2Collapsed = True
      ElseIf OPT_MISTO.Checked = True AndAlso OPT_MISTO.Enabled = True Then
        DataGridView_Consulta.Width = SplitContainer_BarraLateral.Panel1.Width
        SplitContainer_BarraLateral.Panel2Collapsed = False
      ElseIf OPT_FOTO.Checked Then
        SplitContainer_BarraLateral.Panel2Collapsed = True
        ListView_Imagens.Dock = DockStyle.Fill
        DataGridView_Consulta.Width = Me.Width - 20
        ' The next/previous links exist only in thumbnail mode; they were hidden at the start for
        ' every other mode.
        LNK_PROXIMO.Visible = True
        LNK_ANTERIOR.Visible = True
      End If

      If OpcaoVisualizacaoSelecionada = EnumOpcaoVisualizacao.Destaque Then
        SplitContainer_BarraLateral.Panel2Collapsed = True
      End If

      ' The info label and GroupBox1 are sized from the grid and side panel just set, so they must
      ' come after the mode branches.
      LBL_INFO.Width = DataGridView_Consulta.Width - 50
      GroupBox1.Height = DataGridView_Consulta.Height + 5
      GroupBox1.Width = SplitContainer_BarraLateral.Panel2.Width - 2

    Catch ex As Exception
    End Try

  End Sub

  ''' <summary>
  ''' Rebuilds the highlight panel with a new DestaqueMestre while the panel stays hidden;
  ''' TickMeDestaque shows it later.
  ''' </summary>
  Private Sub MostraPainelItensDestaque()
    OpcaoVisualizacaoSelecionada = EnumOpcaoVisualizacao.Destaque
    Panel_Destaque.Visible = False
    Panel_Destaque.Dock = DockStyle.Fill
    SplitContainer_BarraLateral.Panel2Collapsed = True
    Me.Refresh()

    ' The cards of an earlier call go, so the new ones (with the current client's prices) show alone.
    While Panel_Destaque.Controls.Count > 0
      ' Disposing a child also removes it from Controls, so index 0 moves on to the next card and
      ' the loop ends once the panel is empty.
      Panel_Destaque.Controls(0).Dispose()
    End While
    Dim dmc As New DestaqueMestre
    With dmc
      .Parent = Me.Panel_Destaque
      .Dock = DockStyle.Fill
      .Show()
      .PerformAutoScale()
      ' This SuspendLayout stays open on purpose; TickMeDestaque calls ResumeLayout on the timer
      ' tick. The timer must already exist, so PreparaTimerDestaquesUserControl has to run first.
      Me.SuspendLayout()
    End With
    dpTimerDestaque.Start()
  End Sub

  Private Sub OPT_LISTA_CheckedChanged(sender As Object, e As System.EventArgs) Handles OPT_LISTA.CheckedChanged
    OpcaoVisualizacaoSelecionada = EnumOpcaoVisualizacao.Grid
    DataGridView_Originais.Visible = False
    DataGridView_Equiv.Visible = False
    Panel_Destaque.Visible = False
    LBL_APLIC.Visible = False
    LBL_APLICACAO.Visible = False
    If Not OPT_LISTA.Checked Then
      UltimaOpcaoSelecionada = "OPT_LISTA"
    End If
    ' The promotion menu is shown only for clients with a promotion. This handler never hides it,
    ' while the thumbnail handler does.
    If Cliente.TemPromocao Then MenuPromocao.Visible = True
  End Sub


  ''' <summary>
  ''' Switches the form into mixed mode: the grid, equivalents, originals and application labels are
  ''' shown, and the thumbnails and highlight panel are hidden.
  ''' </summary>
  Private Sub ClicouModoMisto()
    OpcaoVisualizacaoSelecionada = EnumOpcaoVisualizacao.Misto
    DataGridView_Originais.Visible = True
    DataGridView_Equiv.Visible = True
    Panel_Destaque.Visible = False
    LBL_APLIC.Visible = True
    LBL_APLICACAO.Visible = True
    DataGridView_Consulta.Visible = True
    ListView_Imagens.Visible = False
    If Cliente.TemPromocao Then MenuPromocao.Visible = True

    ' Same rule as the other modes: the name is stored only when the button is being unchecked,
    ' i.e. when leaving mixed mode.
    If Not OPT_MISTO.Checked Then
      UltimaOpcaoSelecionada = "OPT_MISTO"
    End If
    CarregaTamanhosSplitMisto()
  End Sub

  Private Sub OPT_MISTO_CheckedChanged(sender As Object, e As EventArgs) Handles OPT_MISTO.CheckedChanged
    ClicouModoMisto()
  End Sub

  ''' <summary>
  ''' Shows the result control of the active mode. The ListView takes the grid's size and location,
  ''' so both modes use the same area of the form.
  ''' </summary>
  Private Sub ExibeListaSelecionada(montarPesquisa As Boolean)
    ListView_Imagens.Visible = OPT_FOTO.Checked
    DataGridView_Consulta.Visible = OPT_LISTA.Checked
    ' The line above would hide the grid in mixed mode, so it is shown again here.
    If OPT_MISTO.Checked Then DataGridView_Consulta.Visible = OPT_MISTO.Checked
    ListView_Imagens.Size = DataGridView_Consulta.Size
    ListView_Imagens.Location = DataGridView_Consulta.Location
    Application.DoEvents()
    If montarPesquisa Then
      Consultar(True)
    End If
  End Sub

  ''' <summary>
  ''' Hides the form until the highlight sequence finishes. Each timer stops itself on its first
  ''' tick, so each Start gives a single run about 100 ms later.
  ''' </summary>
  Private Sub PreparaTimerDestaquesUserControl()
    Me.Visible = False
    dpTimerDestaque = New System.Windows.Forms.Timer With {.Interval = 100}
    AddHandler dpTimerDestaque.Tick, AddressOf TickMeDestaque

    dpTimerFimDestaque = New System.Windows.Forms.Timer With {.Interval = 100}
    AddHandler dpTimerFimDestaque.Tick, AddressOf TickMeFimDestaque
  End Sub

  ''' <summary>
  ''' First step: docks and shows the panel, then closes the layout suspension opened in
  ''' MostraPainelItensDestaque. The second timer then waits another 100 ms so the layout settles
  ''' before the form appears.
  ''' </summary>
  Private Sub TickMeDestaque(sender As Object, e As EventArgs)
    dpTimerDestaque.Stop()
    Panel_Destaque.Dock = DockStyle.Fill
    Panel_Destaque.PerformLayout()
    Panel_Destaque.Visible = True
    Application.DoEvents()
    Me.ResumeLayout(False)
    Me.PerformLayout()
    If SplitContainer_BarraLateral.Visible = False Then SplitContainer_BarraLateral.Visible = True
    dpTimerFimDestaque.Start()
  End Sub

  ''' <summary>
  ''' Last step: makes the form visible again after PreparaTimerDestaquesUserControl hid it.
  ''' </summary>
  Private Sub TickMeFimDestaque(sender As Object, e As EventArgs)
    dpTimerFimDestaque.Stop()
    Me.Visible = True
  End Sub


  ''' <summary>
  ''' Mixed mode uses the grid, as list mode does; only thumbnail mode reads the selection from the
  ''' ListView.
  ''' </summary>
  Private Sub VisualizarImagemToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles VisualizarImagemToolStripMenuItem.Click
    If OPT_LISTA.Checked Then
      Engine.AcionaGridConsulta(DataGridView_Consulta)
    ElseIf OPT_FOTO.Checked Then
      Engine.AcionaListView(ListView_Imagens)
    ElseIf OPT_MISTO.Checked Then
      Engine.AcionaGridConsulta(DataGridView_Consulta)
    End If
  End Sub

  Private Sub MostrarAplicacoesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MenuItemDetalhes.Click
    Try
      If OPT_LISTA.Checked = True OrElse OPT_MISTO.Checked = True Then
        Engine.MostraAplicacao(DataGridView_Consulta, False)
      Else
        Engine.MostraAplicacao(ListView_Imagens)
      End If
    Catch ex As Exception
      ' se chegou até aqui, não foi possível encontrar algum item lá onde... 
    End Try
  End Sub

#Region " Menu Contexto "

  ' INCLUSION DE ITEM NO PEDIDO - MENU DE CONTEXTO
  '#####################################################################
  Private Sub DToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MenuIncluirPedido.Click
    ' The value is False in thumbnail mode and True in the grid modes. With manipulatedRow and
    ' both controls, it lets Engine find the item to add.
    Dim flagMiniatura As Boolean
    If OPT_FOTO.Checked Then
      flagMiniatura = False
    Else
      flagMiniatura = True
    End If

    Engine.IncluirItemPedido(flagMiniatura, DataGridView_Consulta, Me.manipulatedRow, ListView_Imagens)
    ' Refreshes the order count shown on the form after the item has been added.
    AtualizaNumeroItensPedido()
  End Sub

  ' CONTROLE MENUS DE CONTEXTO 
  ' #################################################

  Private Sub ContextMenuConsulta_Opening(sender As Object, e As CancelEventArgs) Handles ContextMenuConsulta.Opening
    ' A value of -1 means the last mouse-down on the grid missed every cell, so every item action
    ' is disabled.
    If manipulatedRow = -1 Then ' não achou nenhuma linha selecionada...
      Me.VisualizarImagemToolStripMenuItem.Enabled = False
      Me.MenuItemDetalhes.Enabled = False
      Me.MenuItemMostrarComponentes.Enabled = False
      Me.MenuIncluirPedido.Enabled = False
    Else
      Me.VisualizarImagemToolStripMenuItem.Enabled = True
      Me.MenuItemDetalhes.Enabled = True

      'Mostrar componentes para item associado
      Try

        ' The components entry is enabled only when the row's COMPONENTE value converts to a
        ' number above zero. A missing column or empty cell throws; that is ignored, and the entry
        ' keeps its previous state.
        Dim txtComponente As String = Me.DataGridView_Consulta("COMPONENTE", Me.manipulatedRow).Value.ToString
        Dim numComponente As Integer = Tr.TransformaInteger(txtComponente)
        If numComponente > 0 Then
          Me.MenuItemMostrarComponentes.Enabled = True
        Else
          Me.MenuItemMostrarComponentes.Enabled = False
        End If
      Catch ex As Exception

      End Try
    End If
  End Sub

  Private Sub ContextMenuPedido_Opening(sender As Object, e As CancelEventArgs) Handles ContextMenuPedido.Opening
    ' With no row chosen the menu does not open at all. The entries at index 0 and 3 are looked up
    ' by position, so reordering the menu changes which ones are enabled.
    If manipulatedRow = -1 Then
      e.Cancel = True
    Else
      ContextMenuPedido.Items(0).Enabled = True
      MenuItemDetalhes.Enabled = True
      ContextMenuPedido.Items(3).Enabled = True
    End If
  End Sub

  ' CONTROLE DE LARGURA / POSICAO COLUNAS 
  ' #################################################

  Private Sub DataGridView_Consulta_ColumnWidthChanged(sender As Object, e As DataGridViewColumnEventArgs) Handles DataGridView_Consulta.ColumnWidthChanged
    ' Column widths are saved under the form name plus "True" or "False" for mixed mode. For
    ' example, "Frm_geralTrue" keeps the mixed-mode layout apart from the list layout.
    GuardaDimensoesDatagrid(DataGridView_Consulta, Name & CStr(OPT_MISTO.Checked))
  End Sub

  Private Sub DataGridView_Consulta_MouseDown(sender As Object, e As MouseEventArgs) Handles DataGridView_Consulta.MouseDown
    Dim hti As DataGridView.HitTestInfo = Me.DataGridView_Consulta.HitTest(e.X, e.Y)
    ' Column and row headers give another hit type, so only a real cell sets manipulatedRow.
    ' Selecting that row makes a right-click act on the row under the pointer.
    If hti.Type = DataGridViewHitTestType.Cell Then
      ' Indica que clicou em alguma coluna 
      manipulatedRow = hti.RowIndex
      Me.DataGridView_Consulta.Rows(manipulatedRow).Selected = True
    Else
      ' indica que clicou em alguma area "vazia" 
      manipulatedRow = -1
    End If
    Application.DoEvents()
  End Sub
#End Region

  Private Sub ExibirToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExibirToolStripMenuItem.Click
    ' Both entries are enabled again every time the View menu opens.
    MiniaturasToolStripMenuItem1.Enabled = True
    ListaToolStripMenuItem1.Enabled = True
  End Sub

  ''' <summary>
  ''' Checking the radio button fires its CheckedChanged handler, and ClickBotaoFoto then runs the
  ''' rest of the switch.
  ''' </summary>
  Private Sub MiniaturasToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles MiniaturasToolStripMenuItem1.Click
    OpcaoVisualizacaoSelecionada = EnumOpcaoVisualizacao.Miniaturas
    Me.OPT_FOTO.Checked = True
    ClickBotaoFoto()
  End Sub

  Private Sub ListaToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ListaToolStripMenuItem1.Click
    OpcaoVisualizacaoSelecionada = EnumOpcaoVisualizacao.Grid
    Me.OPT_LISTA.Checked = True
    ClickBotaoLista()
  End Sub

  Private Sub MistoToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles Menu_Misto.Click
    OpcaoVisualizacaoSelecionada = EnumOpcaoVisualizacao.Misto
    Me.OPT_MISTO.Checked = True
    SelecionaModoMisto()
  End Sub

  ''' <summary>
  ''' Interromper is the flag the running search checks. The buttons are swapped so a new search can
  ''' start, and DoEvents lets them repaint at once.
  ''' </summary>
  Private Sub BT_INTERROMPER_Click(sender As Object, e As EventArgs) Handles BT_INTERROMPER.Click
    Interromper = True
    Me.BT_CONSULTAR.Enabled = True
    Me.BT_INTERROMPER.Enabled = False
    Application.DoEvents()
  End Sub

  Private Sub TXT_NAO_CONTER_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TXT_NAO_CONTER.KeyDown
    If e.KeyData = Keys.Enter Then
      Consultar(True)
    End If
    ' Down moves into the results and selects the second entry (index 1) when there are at least
    ' two. With five rows, row 1 is selected; with one row, only the focus moves.
    If e.KeyData = Keys.Down Then
      If OPT_LISTA.Checked OrElse OPT_MISTO.Checked Then
        If DataGridView_Consulta.RowCount > 1 Then
          DataGridView_Consulta.Rows(1).Selected = True
        End If
        DataGridView_Consulta.Focus()
      Else
        If ListView_Imagens.Items.Count > 1 Then
          ListView_Imagens.Items(1).Selected = True
        End If
        ListView_Imagens.Focus()
      End If
    End If
  End Sub

#Region " Listview events "

  'Evento para mostrar as aplicacoes
  Private Sub ListView_Imagens_DoubleClick(sender As Object, e As EventArgs) Handles ListView_Imagens.DoubleClick
    ' Grid modes read the item from the grid even though the double-click came from the ListView.
    If OPT_LISTA.Checked OrElse OPT_MISTO.Checked Then
      Engine.MostraAplicacao(DataGridView_Consulta, False)
    Else
      Engine.MostraAplicacao(ListView_Imagens)
    End If
  End Sub

#End Region

  ''' <summary>
  ''' Same focus rule as for the search box, except that mixed mode here does not check
  ''' OPT_MISTO.Enabled.
  ''' </summary>
  Private Sub TXT_NAO_CONTER_MouseWheel(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles TXT_NAO_CONTER.MouseWheel
    If OPT_LISTA.Checked = True Then DataGridView_Consulta.Focus()
    If OPT_FOTO.Checked = True Then ListView_Imagens.Focus()
    If OPT_MISTO.Checked = True Then DataGridView_Consulta.Focus()
  End Sub

  Private Sub SobreToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SobreToolStripMenuItem.Click
    FrmAbout_cliente.ShowDialog()
  End Sub

  Private Sub SobreOCatalogoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SobreOCatalogoToolStripMenuItem.Click
    FrmAbout.ShowDialog()
  End Sub

  Private Sub MostrarAplicacoesToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles MostrarAplicacoesToolStripMenuItem1.Click
    ' Shows the application of the row chosen in the order grid, not the search grid.
    Engine.MostraAplicacao(Me.DataGridView_Pedido, False)
  End Sub

  Private Sub RemoverItemToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RemoverItemToolStripMenuItem.Click
    m_Pedido.ExcluirFromDatagrid(Me.DataGridView_Pedido)
  End Sub

  ' ################################################################
  ' DESTACAR PALAVRAS CONSULTADAS NO DETALHE DA APLICACAO...
  ' ################################################################

  Private Sub DestacaPalavras(textoPesquisa As String, ByRef campo As RichTextBox)
    Dim res As Integer
    Dim arr() As String
    Dim str As String
    arr = Tr.Split(textoPesquisa, " ")
    For Each str In arr
      res = campo.Text.IndexOf(str)
      If res = -1 Then
      Else
        campo.Select(res, str.Length)
        campo.SelectionFont = New Font(campo.Font, FontStyle.Bold)
        campo.SelectionBackColor = System.Drawing.Color.Yellow
        ' Moving the caret to the end ends the selection, so the next word's formatting starts
        ' fresh.
        campo.SelectionStart = campo.Text.Length
      End If
    Next
    campo.SelectionLength = 0
  End Sub

#Region " Exibe Aplicacao "
  'Evento para verificar aperte da tecla ESC
  Private Sub Frm_aplicacao_KeyUp(sender As Object, e As KeyEventArgs) Handles Me.KeyUp
    ' Escape closes the form and then calls Tr.FinalizaProjeto with an empty argument.
    If e.KeyData = Keys.Escape Then
      Me.Close()
      Tr.FinalizaProjeto("")
    End If
  End Sub
#End Region

  Private Sub DataGridView_Consulta_KeyUp(sender As Object, e As KeyEventArgs) Handles DataGridView_Consulta.KeyUp
    ' The mix in the side panel exists only in mixed mode, so every other mode returns at once.
    If Not OPT_MISTO.Checked Then Return
    If e.KeyData = Keys.Up OrElse e.KeyData = Keys.Down OrElse e.KeyData = Keys.LButton Then
      'Montagem do Mix é executado a cada linha selecionada no Grid principal
      MontaMix(DataGridView_Consulta)
    End If
  End Sub

#Region " CARREGA IMAGENS "
  ''' <summary>
  ''' Fills the mixed-view image list for one item. The old ImageList is detached before it is
  ''' disposed, so the ListView never points at a disposed list. An empty code returns after the
  ''' clearing, leaving the panel empty.
  ''' </summary>
  Private Sub CarregaImagem(codigoItem As String, numeroImagem As Integer)

    Dim imageList As New ImageList With {.TransparentColor = Color.Transparent, .ColorDepth = ColorDepth.Depth24Bit, .ImageSize = New System.Drawing.Size(165, 165)}
    Dim imageListAnterior As ImageList = Me.ListView_Misto.LargeImageList
    Me.ListView_Misto.LargeImageList = imageList
    If imageListAnterior IsNot Nothing Then imageListAnterior.Dispose()
    Me.ListView_Misto.Items.Clear()
    Dim pic As New PictureBox
    Dim pathImagem As String
    Dim pathImagem2 As String
    Dim pathImagem3 As String
    Dim temImagemSemDownload As Boolean = False

    If String.IsNullOrEmpty(codigoItem) Then
      Return
    End If

    ' imagem 1
    pathImagem = Imagem.GetPathImagemCatalogo(codigoItem, numeroImagem)
    ' Image 1 always adds an item, with the "not available" picture when loading fails. Images 2
    ' and 3 are added only when their file exists and loads. Keys "1" to "3" link each item to its
    ' image.
    If Imagem.CarregaImagemCatalogo(pathImagem, pic, True, ClassImagem.ResolucaoImagem.Normal) Then
      If TemWaterMark Then pic.Image = Imagem.AplicaWaterMarkPicture(pic, PictureBoxMarcaDagua)
      imageList.Images.Add("1", pic.Image)
      Me.ListView_Misto.Items.Add("", "1")
    Else
      pic.Image = Imagem.ImagemNaoDisponivel
      imageList.Images.Add("1", pic.Image)
      Me.ListView_Misto.Items.Add("", "1")
    End If

    ' imagem 2
    pathImagem2 = Imagem.GetPathImagemCatalogo(codigoItem, 2)
    If File.Exists(pathImagem2) Then
      If Imagem.CarregaImagemCatalogo(pathImagem2, pic, True, ClassImagem.ResolucaoImagem.Normal) Then
        If TemWaterMark Then pic.Image = Imagem.AplicaWaterMarkPicture(pic, PictureBoxMarcaDagua)
        imageList.Images.Add("2", pic.Image)
        Me.ListView_Misto.Items.Add("", "2")
      End If
    End If

    ' imagem 3
    pathImagem3 = Imagem.GetPathImagemCatalogo(codigoItem, 3)
    If File.Exists(pathImagem3) Then
      If Imagem.CarregaImagemCatalogo(pathImagem3, pic, True, ClassImagem.ResolucaoImagem.Normal) Then
        If TemWaterMark Then pic.Image = Imagem.AplicaWaterMarkPicture(pic, PictureBoxMarcaDagua)
        imageList.Images.Add("3", pic.Image)
        Me.ListView_Misto.Items.Add("", "3")
      End If
    End If

  End Sub

  ''' <summary>
  ''' Works like CarregaImagem but can fetch a missing picture with
  ''' Cat.TryDownloadPictureCatalogoFromSQLite. For image 1 this happens only when
  ''' tentaAtualizarImagemWeb is True. Images 2 and 3 try the download whenever their existing file
  ''' fails to load.
  ''' </summary>
  Private Sub CarregaImagemNovo(codigoItem As String, numeroImagem As Integer, tentaAtualizarImagemWeb As Boolean)

    Dim imageList As New ImageList With {.TransparentColor = Color.Transparent, .ColorDepth = ColorDepth.Depth24Bit, .ImageSize = New System.Drawing.Size(165, 165)}
    Dim imageListAnterior As ImageList = Me.ListView_Misto.LargeImageList
    Me.ListView_Misto.LargeImageList = imageList
    If imageListAnterior IsNot Nothing Then imageListAnterior.Dispose()
    Me.ListView_Misto.Items.Clear()
    Dim pic As New PictureBox
    Dim pathImagem As String
    Dim pathImagem2 As String
    Dim pathImagem3 As String
    Dim temImagemSemDownload As Boolean = False

    If String.IsNullOrEmpty(codigoItem) Then
      Return
    End If

    ' imagem 1
    pathImagem = Imagem.GetPathImagemCatalogo(codigoItem, numeroImagem)
    If Imagem.CarregaImagemCatalogo(pathImagem, pic, True, ClassImagem.ResolucaoImagem.Normal) Then

      If TemWaterMark Then pic.Image = Imagem.AplicaWaterMarkPicture(pic, PictureBoxMarcaDagua)
      imageList.Images.Add("1", pic.Image)
      Me.ListView_Misto.Items.Add("", "1")

    Else

      If tentaAtualizarImagemWeb Then
        ' After a download succeeds, the path is rebuilt for image number 1 whatever numeroImagem
        ' was, and the load is repeated with False as the third argument.
        If Cat.TryDownloadPictureCatalogoFromSQLite(codigoItem, 1).DeuCerto Then
          pathImagem = Imagem.GetPathImagemCatalogo(codigoItem, 1)
          If Imagem.CarregaImagemCatalogo(pathImagem, pic, False, ClassImagem.ResolucaoImagem.Normal) Then
            If TemWaterMark Then pic.Image = Imagem.AplicaWaterMarkPicture(pic, PictureBoxMarcaDagua)
          Else
            pic.Image = Imagem.ImagemNaoDisponivel
          End If
        Else
          pic.Image = Imagem.ImagemNaoDisponivel
        End If
      Else
        pic.Image = Imagem.ImagemNaoDisponivel
      End If

      imageList.Images.Add("1", pic.Image)
      Me.ListView_Misto.Items.Add("", "1")
    End If

    ' imagem 2
    pathImagem2 = Imagem.GetPathImagemCatalogo(codigoItem, 2)
    ' Unlike CarregaImagem, an existing file always adds an item here, with the "not available"
    ' picture when neither the file nor the download gives an image.
    If File.Exists(pathImagem2) Then
      If Imagem.CarregaImagemCatalogo(pathImagem2, pic, True, ClassImagem.ResolucaoImagem.Normal) Then
        If TemWaterMark Then pic.Image = Imagem.AplicaWaterMarkPicture(pic, PictureBoxMarcaDagua)
      Else
        ' Here the path comes from result.PathArquivoDownload, not from GetPathImagemCatalogo as
        ' for image 1.
        Dim result As CatalogoClass.ResultDownloadPicture = Cat.TryDownloadPictureCatalogoFromSQLite(codigoItem, 2)
        If result.DeuCerto Then
          pathImagem = result.PathArquivoDownload
          If Imagem.CarregaImagemCatalogo(pathImagem, pic, False, ClassImagem.ResolucaoImagem.Normal) Then
            If TemWaterMark Then pic.Image = Imagem.AplicaWaterMarkPicture(pic, PictureBoxMarcaDagua)
          Else
            pic.Image = Imagem.ImagemNaoDisponivel
          End If
        Else
          pic.Image = Imagem.ImagemNaoDisponivel
        End If
      End If
      imageList.Images.Add("2", pic.Image)
      Me.ListView_Misto.Items.Add("", "2")
    End If

    ' imagem 3
    pathImagem3 = Imagem.GetPathImagemCatalogo(codigoItem, 3)
    If File.Exists(pathImagem3) Then
      If Imagem.CarregaImagemCatalogo(pathImagem3, pic, True, ClassImagem.ResolucaoImagem.Normal) Then
        If TemWaterMark Then pic.Image = Imagem.AplicaWaterMarkPicture(pic, PictureBoxMarcaDagua)
      Else
        Dim result As CatalogoClass.ResultDownloadPicture = Cat.TryDownloadPictureCatalogoFromSQLite(codigoItem, 3)
        If result.DeuCerto Then
          pathImagem = result.PathArquivoDownload
          If Imagem.CarregaImagemCatalogo(pathImagem, pic, False, ClassImagem.ResolucaoImagem.Normal) Then
            If TemWaterMark Then pic.Image = Imagem.AplicaWaterMarkPicture(pic, PictureBoxMarcaDagua)
          Else
            pic.Image = Imagem.ImagemNaoDisponivel
          End If
        Else
          pic.Image = Imagem.ImagemNaoDisponivel
        End If
      End If
      imageList.Images.Add("3", pic.Image)
      Me.ListView_Misto.Items.Add("", "3")
    End If

  End Sub
#End Region

  '---------------------------------------------------------------------------------------------------------
  'EXIBE COLUNA DE PROMOÇÃO
  '---------------------------------------------------------------------------------------------------------

  Private Sub MenuPromocao_CheckedChanged(sender As Object, e As EventArgs) Handles MenuPromocao.CheckedChanged
    Dim flag As Boolean
    flag = MenuPromocao.Checked
    ' Both grids must contain these columns; a missing name makes the Columns lookup fail.
    DataGridView_Consulta.Columns("PROMOCAO").Visible = flag
    DataGridView_Equiv.Columns("EQUIV_PROMOCAO").Visible = flag
    ' CByte(True) is 255 in VB, so the setting is saved as "255" or "0".
    Cat.SalvaConfiguracao("EXIBE_PROMOCAO", CStr(CByte(flag)))
  End Sub

  Private Sub MenuPromocao_Click(sender As Object, e As EventArgs) Handles MenuPromocao.Click
    ' The click toggles Checked by hand. This fires the CheckedChanged handler, which updates the
    ' grids and saves the setting; the Promotion item in the other menu is kept the same.
    MenuPromocao.Checked = Not (MenuPromocao.Checked)
    PromocaoToolStripMenuItem.Checked = MenuPromocao.Checked
  End Sub

#Region " Funções tela pedido "

  ''' <summary>
  ''' Brings the order window to the front, restoring it if minimized. Any exception is ignored, and
  ''' the cursor is reset after the Try block whether or not showing the form failed.
  ''' </summary>
  Private Sub AbreTelaPedidos()
    Try
      Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
      ' The short pause on the UI thread gives the wait cursor a moment before the order form
      ' loads.
      Thread.Sleep(10)
      Frm_pedido.Show()
      If Frm_pedido.WindowState = FormWindowState.Minimized Then
        Frm_pedido.WindowState = FormWindowState.Normal
      End If
      Frm_pedido.Focus()
      ' Focus alone leaves an open cart window behind this one under Mono.
      Frm_pedido.Activate()

    Catch ex As Exception

    End Try
    Me.Cursor = Cursors.Default
  End Sub

  Private Sub BT_PEDIDOS_Click(sender As Object, e As EventArgs) Handles BT_PEDIDOS.Click
    AbreTelaPedidos()
  End Sub

#End Region

End Class
