Partial Class Frm_geral
    Inherits System.Windows.Forms.Form


    Private WithEvents MenuAplicacao As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents MenuComponentes As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents MenuItemMostrarCodigoInterno As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents MenuDescricao As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents MenuEmbalagemVenda As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents MenuItemExibirIpi As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents MenuMostrarLinha As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents Menu_MVA As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents MenuNCM As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents MenuPreco As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents MenuPrecoAlterado As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents MenuPromocao As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents MenuSaldo As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents MenuST As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents MenuItem_MostraCOD_ALT As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents ContextMenu_EQUIV As System.Windows.Forms.ContextMenuStrip
    Private WithEvents ToolStripMenuItem_MostrarListaCOD_ALT As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents ToolStripMenuItemSegundaViaBoleto As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents LimparToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents Menu_CEST As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents CESTToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents IMAGEM_ITEM_CONSULTA As System.Windows.Forms.DataGridViewImageColumn
    Private WithEvents ICONE_COMPONENTE As System.Windows.Forms.DataGridViewImageColumn
    Private WithEvents CHK_MOSTRA_ITEM As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents GRUPO As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents SIGLA_LINHA As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents CODIGO As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents NOME As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents UNIDADE As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents PRECO As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents PROMOCAO As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents SALDO As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents APLICACAO As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents NCM As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents PATH_IMAGEM As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents MVA As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents CEST As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents REF_ACESSO As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents EMBALAGEM_VENDA As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents MARCAS As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents PERC_IPI As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents BLOQ_PED As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents MOTIVO_BLOQ_PED As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents COD_INTERNO As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents COMPONENTE As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents MATCH As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents DT_PRECO As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents PERC_ST As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents BT_MAIS_FILTROS As System.Windows.Forms.Button
    Private WithEvents BT_CONSULTAR As Button
    Private WithEvents Panel_Avancado As System.Windows.Forms.Panel
    Private WithEvents CB_FILIAL As System.Windows.Forms.ComboBox
End Class
