<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_aplicacao
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'OBSERVAÇÃO: O procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_aplicacao))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ListView_Originais = New System.Windows.Forms.ListView()
        Me.ORIGINAL = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.FABRICANTE = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.TIPO = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Label2 = New System.Windows.Forms.Label()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.DataGridView_Equiv = New System.Windows.Forms.DataGridView()
        Me.EQUIV_GRUPO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EQUIV_COD_USER = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EQUIV_PRECO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EQUIV_PROMOCAO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EQUIV_NOME = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EQUIV_EMBALAGEM = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EQUIV_CODIGO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EQUIV_SALDO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewSaldo = New System.Windows.Forms.DataGridView()
        Me.COL_FILIAL_SALDO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.COL_SALDO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.DataGridViewEmbalagem = New System.Windows.Forms.DataGridView()
        Me.COL_EMBALAGEM = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.COL_PRECO_EMBALAGEM = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LBL_APLIC = New System.Windows.Forms.RichTextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.LBL_GRUPO = New System.Windows.Forms.Label()
        Me.LNK_FECHAR = New System.Windows.Forms.LinkLabel()
        Me.LBL_UNIDADE = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.LBL_TOTAL = New System.Windows.Forms.Label()
        Me.LBL_PRECO = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TXT_CODIGO = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label_Grupo = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.OPT_FOTO1 = New System.Windows.Forms.RadioButton()
        Me.OPT_FOTO2 = New System.Windows.Forms.RadioButton()
        Me.TXT_QTD = New System.Windows.Forms.NumericUpDown()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.LBL_MOTIVO_BLOQUEIO = New System.Windows.Forms.Label()
        Me.PictureBox_FILHOS = New System.Windows.Forms.PictureBox()
        Me.OPT_FOTO3 = New System.Windows.Forms.RadioButton()
        Me.LBL_SALDO = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.PictureBoxMarcaDagua = New System.Windows.Forms.PictureBox()
        Me.LBL_DESCRICAO = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.LBL_DT_PRECO = New System.Windows.Forms.Label()
        Me.LBL_INFO_PROMO = New System.Windows.Forms.Label()
        Me.LBL_PROMOCAO = New System.Windows.Forms.Label()
        Me.LabelPromocao = New System.Windows.Forms.Label()
        Me.BT_AUMENTA = New System.Windows.Forms.Button()
        Me.BT_DIMINUI = New System.Windows.Forms.Button()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.DataGridView_Equiv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridViewSaldo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        CType(Me.DataGridViewEmbalagem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_QTD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_FILHOS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxMarcaDagua, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.LightGray
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(2, -1)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(560, 15)
        Me.Label1.TabIndex = 303
        Me.Label1.Text = "Equivalências"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ListView_Originais
        '
        Me.ListView_Originais.AllowColumnReorder = True
        Me.ListView_Originais.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.ListView_Originais.AutoArrange = False
        Me.ListView_Originais.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ListView_Originais.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ORIGINAL, Me.FABRICANTE, Me.TIPO})
        Me.ListView_Originais.FullRowSelect = True
        Me.ListView_Originais.GridLines = True
        Me.ListView_Originais.HideSelection = False
        Me.ListView_Originais.Location = New System.Drawing.Point(3, 14)
        Me.ListView_Originais.MultiSelect = False
        Me.ListView_Originais.Name = "ListView_Originais"
        Me.ListView_Originais.Size = New System.Drawing.Size(557, 128)
        Me.ListView_Originais.TabIndex = 305
        Me.ListView_Originais.UseCompatibleStateImageBehavior = False
        Me.ListView_Originais.View = System.Windows.Forms.View.Details
        '
        'ORIGINAL
        '
        Me.ORIGINAL.Text = "Original/Cód de Barras"
        Me.ORIGINAL.Width = 120
        '
        'FABRICANTE
        '
        Me.FABRICANTE.Text = "Fabricante"
        Me.FABRICANTE.Width = 232
        '
        'TIPO
        '
        Me.TIPO.Text = "Tipo"
        Me.TIPO.Width = 183
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.LightGray
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(3, -2)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(559, 16)
        Me.Label2.TabIndex = 306
        Me.Label2.Text = "Códigos Originais"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 3)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.DataGridView_Equiv)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label2)
        Me.SplitContainer1.Panel2.Controls.Add(Me.ListView_Originais)
        Me.SplitContainer1.Size = New System.Drawing.Size(563, 306)
        Me.SplitContainer1.SplitterDistance = 153
        Me.SplitContainer1.TabIndex = 308
        '
        'DataGridView_Equiv
        '
        Me.DataGridView_Equiv.AllowUserToAddRows = False
        Me.DataGridView_Equiv.AllowUserToDeleteRows = False
        Me.DataGridView_Equiv.AllowUserToOrderColumns = True
        Me.DataGridView_Equiv.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.DataGridView_Equiv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView_Equiv.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.DataGridView_Equiv.BackgroundColor = System.Drawing.Color.White
        Me.DataGridView_Equiv.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridView_Equiv.ColumnHeadersHeight = 20
        Me.DataGridView_Equiv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridView_Equiv.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.EQUIV_GRUPO, Me.EQUIV_COD_USER, Me.EQUIV_PRECO, Me.EQUIV_PROMOCAO, Me.EQUIV_NOME, Me.EQUIV_EMBALAGEM, Me.EQUIV_CODIGO, Me.EQUIV_SALDO})
        Me.DataGridView_Equiv.Location = New System.Drawing.Point(2, 13)
        Me.DataGridView_Equiv.MultiSelect = False
        Me.DataGridView_Equiv.Name = "DataGridView_Equiv"
        Me.DataGridView_Equiv.ReadOnly = True
        Me.DataGridView_Equiv.RowHeadersVisible = False
        Me.DataGridView_Equiv.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.White
        Me.DataGridView_Equiv.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Black
        Me.DataGridView_Equiv.RowTemplate.Height = 18
        Me.DataGridView_Equiv.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView_Equiv.Size = New System.Drawing.Size(560, 139)
        Me.DataGridView_Equiv.TabIndex = 311
        Me.DataGridView_Equiv.TabStop = False
        '
        'EQUIV_GRUPO
        '
        Me.EQUIV_GRUPO.DataPropertyName = "EQUIV_GRUPO"
        Me.EQUIV_GRUPO.HeaderText = "Grupo"
        Me.EQUIV_GRUPO.Name = "EQUIV_GRUPO"
        Me.EQUIV_GRUPO.ReadOnly = True
        Me.EQUIV_GRUPO.Width = 44
        '
        'EQUIV_COD_USER
        '
        Me.EQUIV_COD_USER.DataPropertyName = "EQUIV_COD_USER"
        Me.EQUIV_COD_USER.HeaderText = "Equivalente"
        Me.EQUIV_COD_USER.Name = "EQUIV_COD_USER"
        Me.EQUIV_COD_USER.ReadOnly = True
        '
        'EQUIV_PRECO
        '
        Me.EQUIV_PRECO.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.EQUIV_PRECO.DataPropertyName = "EQUIV_PRECO"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.EQUIV_PRECO.DefaultCellStyle = DataGridViewCellStyle2
        Me.EQUIV_PRECO.HeaderText = "Preço"
        Me.EQUIV_PRECO.Name = "EQUIV_PRECO"
        Me.EQUIV_PRECO.ReadOnly = True
        Me.EQUIV_PRECO.Width = 60
        '
        'EQUIV_PROMOCAO
        '
        Me.EQUIV_PROMOCAO.DataPropertyName = "EQUIV_PROMOCAO"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.EQUIV_PROMOCAO.DefaultCellStyle = DataGridViewCellStyle3
        Me.EQUIV_PROMOCAO.HeaderText = "Promoção"
        Me.EQUIV_PROMOCAO.Name = "EQUIV_PROMOCAO"
        Me.EQUIV_PROMOCAO.ReadOnly = True
        Me.EQUIV_PROMOCAO.Width = 60
        '
        'EQUIV_NOME
        '
        Me.EQUIV_NOME.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.EQUIV_NOME.DataPropertyName = "EQUIV_NOME"
        Me.EQUIV_NOME.HeaderText = "Nome"
        Me.EQUIV_NOME.Name = "EQUIV_NOME"
        Me.EQUIV_NOME.ReadOnly = True
        Me.EQUIV_NOME.Width = 60
        '
        'EQUIV_EMBALAGEM
        '
        Me.EQUIV_EMBALAGEM.DataPropertyName = "EQUIV_EMBALAGEM"
        Me.EQUIV_EMBALAGEM.HeaderText = "Embalagem"
        Me.EQUIV_EMBALAGEM.Name = "EQUIV_EMBALAGEM"
        Me.EQUIV_EMBALAGEM.ReadOnly = True
        Me.EQUIV_EMBALAGEM.Visible = False
        '
        'EQUIV_CODIGO
        '
        Me.EQUIV_CODIGO.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.EQUIV_CODIGO.DataPropertyName = "EQUIV_CODIGO"
        Me.EQUIV_CODIGO.HeaderText = "Equivalente"
        Me.EQUIV_CODIGO.Name = "EQUIV_CODIGO"
        Me.EQUIV_CODIGO.ReadOnly = True
        Me.EQUIV_CODIGO.Visible = False
        Me.EQUIV_CODIGO.Width = 88
        '
        'EQUIV_SALDO
        '
        Me.EQUIV_SALDO.DataPropertyName = "EQUIV_SALDO"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.EQUIV_SALDO.DefaultCellStyle = DataGridViewCellStyle4
        Me.EQUIV_SALDO.HeaderText = "Saldo"
        Me.EQUIV_SALDO.Name = "EQUIV_SALDO"
        Me.EQUIV_SALDO.ReadOnly = True
        Me.EQUIV_SALDO.Width = 60
        '
        'DataGridViewSaldo
        '
        Me.DataGridViewSaldo.AllowUserToAddRows = False
        Me.DataGridViewSaldo.AllowUserToDeleteRows = False
        Me.DataGridViewSaldo.AllowUserToOrderColumns = True
        Me.DataGridViewSaldo.AllowUserToResizeRows = False
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.Gainsboro
        Me.DataGridViewSaldo.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridViewSaldo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridViewSaldo.BackgroundColor = System.Drawing.Color.White
        Me.DataGridViewSaldo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridViewSaldo.ColumnHeadersHeight = 20
        Me.DataGridViewSaldo.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridViewSaldo.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.COL_FILIAL_SALDO, Me.COL_SALDO})
        Me.DataGridViewSaldo.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DataGridViewSaldo.Location = New System.Drawing.Point(894, 0)
        Me.DataGridViewSaldo.MultiSelect = False
        Me.DataGridViewSaldo.Name = "DataGridViewSaldo"
        Me.DataGridViewSaldo.ReadOnly = True
        Me.DataGridViewSaldo.RowHeadersVisible = False
        Me.DataGridViewSaldo.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DataGridViewSaldo.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.White
        Me.DataGridViewSaldo.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridViewSaldo.RowTemplate.Height = 18
        Me.DataGridViewSaldo.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DataGridViewSaldo.Size = New System.Drawing.Size(92, 112)
        Me.DataGridViewSaldo.TabIndex = 492
        '
        'COL_FILIAL_SALDO
        '
        Me.COL_FILIAL_SALDO.DataPropertyName = "COL_FILIAL_SALDO"
        Me.COL_FILIAL_SALDO.HeaderText = "Filial"
        Me.COL_FILIAL_SALDO.Name = "COL_FILIAL_SALDO"
        Me.COL_FILIAL_SALDO.ReadOnly = True
        Me.COL_FILIAL_SALDO.Width = 37
        '
        'COL_SALDO
        '
        Me.COL_SALDO.DataPropertyName = "COL_SALDO"
        Me.COL_SALDO.HeaderText = "Saldo"
        Me.COL_SALDO.Name = "COL_SALDO"
        Me.COL_SALDO.ReadOnly = True
        Me.COL_SALDO.Width = 36
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.SplitContainer2.Location = New System.Drawing.Point(511, 135)
        Me.SplitContainer2.Name = "SplitContainer2"
        Me.SplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.DataGridViewEmbalagem)
        Me.SplitContainer2.Panel1.Controls.Add(Me.LBL_APLIC)
        Me.SplitContainer2.Panel1.Controls.Add(Me.Label9)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.SplitContainer1)
        Me.SplitContainer2.Size = New System.Drawing.Size(563, 471)
        Me.SplitContainer2.SplitterDistance = 165
        Me.SplitContainer2.TabIndex = 309
        '
        'DataGridViewEmbalagem
        '
        Me.DataGridViewEmbalagem.AllowUserToAddRows = False
        Me.DataGridViewEmbalagem.AllowUserToDeleteRows = False
        Me.DataGridViewEmbalagem.AllowUserToOrderColumns = True
        Me.DataGridViewEmbalagem.AllowUserToResizeRows = False
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.Gainsboro
        Me.DataGridViewEmbalagem.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle6
        Me.DataGridViewEmbalagem.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridViewEmbalagem.BackgroundColor = System.Drawing.Color.White
        Me.DataGridViewEmbalagem.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridViewEmbalagem.ColumnHeadersHeight = 20
        Me.DataGridViewEmbalagem.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridViewEmbalagem.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.COL_EMBALAGEM, Me.COL_PRECO_EMBALAGEM})
        Me.DataGridViewEmbalagem.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DataGridViewEmbalagem.Location = New System.Drawing.Point(404, 19)
        Me.DataGridViewEmbalagem.MultiSelect = False
        Me.DataGridViewEmbalagem.Name = "DataGridViewEmbalagem"
        Me.DataGridViewEmbalagem.ReadOnly = True
        Me.DataGridViewEmbalagem.RowHeadersVisible = False
        Me.DataGridViewEmbalagem.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DataGridViewEmbalagem.RowTemplate.Height = 18
        Me.DataGridViewEmbalagem.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridViewEmbalagem.Size = New System.Drawing.Size(157, 144)
        Me.DataGridViewEmbalagem.TabIndex = 491
        '
        'COL_EMBALAGEM
        '
        Me.COL_EMBALAGEM.DataPropertyName = "COL_EMBALAGEM"
        Me.COL_EMBALAGEM.HeaderText = "Qt a partir"
        Me.COL_EMBALAGEM.Name = "COL_EMBALAGEM"
        Me.COL_EMBALAGEM.ReadOnly = True
        Me.COL_EMBALAGEM.Width = 78
        '
        'COL_PRECO_EMBALAGEM
        '
        Me.COL_PRECO_EMBALAGEM.DataPropertyName = "COL_PRECO_EMBALAGEM"
        Me.COL_PRECO_EMBALAGEM.HeaderText = "Preço"
        Me.COL_PRECO_EMBALAGEM.Name = "COL_PRECO_EMBALAGEM"
        Me.COL_PRECO_EMBALAGEM.ReadOnly = True
        Me.COL_PRECO_EMBALAGEM.Width = 75
        '
        'LBL_APLIC
        '
        Me.LBL_APLIC.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.LBL_APLIC.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LBL_APLIC.Location = New System.Drawing.Point(3, 20)
        Me.LBL_APLIC.Name = "LBL_APLIC"
        Me.LBL_APLIC.ReadOnly = True
        Me.LBL_APLIC.Size = New System.Drawing.Size(391, 142)
        Me.LBL_APLIC.TabIndex = 449
        Me.LBL_APLIC.Text = ""
        '
        'Label9
        '
        Me.Label9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.BackColor = System.Drawing.Color.LightGray
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(3, 3)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(559, 15)
        Me.Label9.TabIndex = 313
        Me.Label9.Text = "Aplicações"
        '
        'LBL_GRUPO
        '
        Me.LBL_GRUPO.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_GRUPO.Location = New System.Drawing.Point(560, 65)
        Me.LBL_GRUPO.Name = "LBL_GRUPO"
        Me.LBL_GRUPO.Size = New System.Drawing.Size(52, 15)
        Me.LBL_GRUPO.TabIndex = 322
        Me.LBL_GRUPO.Text = "LBL_GRUPO"
        '
        'LNK_FECHAR
        '
        Me.LNK_FECHAR.AutoSize = True
        Me.LNK_FECHAR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LNK_FECHAR.Location = New System.Drawing.Point(457, 584)
        Me.LNK_FECHAR.Name = "LNK_FECHAR"
        Me.LNK_FECHAR.Size = New System.Drawing.Size(45, 15)
        Me.LNK_FECHAR.TabIndex = 334
        Me.LNK_FECHAR.TabStop = True
        Me.LNK_FECHAR.Text = "Fechar"
        '
        'LBL_UNIDADE
        '
        Me.LBL_UNIDADE.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_UNIDADE.Location = New System.Drawing.Point(576, 91)
        Me.LBL_UNIDADE.Name = "LBL_UNIDADE"
        Me.LBL_UNIDADE.Size = New System.Drawing.Size(37, 15)
        Me.LBL_UNIDADE.TabIndex = 323
        Me.LBL_UNIDADE.Text = "LBL_UNIDADE"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(509, 91)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(65, 15)
        Me.Label5.TabIndex = 324
        Me.Label5.Text = "Unidade:"
        '
        'LBL_TOTAL
        '
        Me.LBL_TOTAL.AutoSize = True
        Me.LBL_TOTAL.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_TOTAL.Location = New System.Drawing.Point(120, 577)
        Me.LBL_TOTAL.Name = "LBL_TOTAL"
        Me.LBL_TOTAL.Size = New System.Drawing.Size(82, 15)
        Me.LBL_TOTAL.TabIndex = 332
        Me.LBL_TOTAL.Text = "LBL_TOTAL"
        '
        'LBL_PRECO
        '
        Me.LBL_PRECO.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_PRECO.Location = New System.Drawing.Point(119, 524)
        Me.LBL_PRECO.Name = "LBL_PRECO"
        Me.LBL_PRECO.Size = New System.Drawing.Size(152, 15)
        Me.LBL_PRECO.TabIndex = 325
        Me.LBL_PRECO.Text = "LBL_PRECO"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(77, 577)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(43, 15)
        Me.Label4.TabIndex = 331
        Me.Label4.Text = "Total:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(20, 524)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(99, 15)
        Me.Label7.TabIndex = 326
        Me.Label7.Text = "Valor Unitário:"
        '
        'TXT_CODIGO
        '
        Me.TXT_CODIGO.AcceptsReturn = True
        Me.TXT_CODIGO.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TXT_CODIGO.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TXT_CODIGO.Location = New System.Drawing.Point(701, 66)
        Me.TXT_CODIGO.Name = "TXT_CODIGO"
        Me.TXT_CODIGO.ReadOnly = True
        Me.TXT_CODIGO.Size = New System.Drawing.Size(150, 14)
        Me.TXT_CODIGO.TabIndex = 327
        Me.TXT_CODIGO.Text = "TXT_CODIGO"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(84, 553)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(33, 15)
        Me.Label3.TabIndex = 330
        Me.Label3.Text = "Qtd:"
        '
        'Label_Grupo
        '
        Me.Label_Grupo.AutoSize = True
        Me.Label_Grupo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Grupo.Location = New System.Drawing.Point(509, 65)
        Me.Label_Grupo.Name = "Label_Grupo"
        Me.Label_Grupo.Size = New System.Drawing.Size(50, 15)
        Me.Label_Grupo.TabIndex = 336
        Me.Label_Grupo.Text = "Grupo:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(640, 65)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(56, 15)
        Me.Label8.TabIndex = 337
        Me.Label8.Text = "Código:"
        '
        'OPT_FOTO1
        '
        Me.OPT_FOTO1.AutoSize = True
        Me.OPT_FOTO1.Checked = True
        Me.OPT_FOTO1.Location = New System.Drawing.Point(328, 508)
        Me.OPT_FOTO1.Name = "OPT_FOTO1"
        Me.OPT_FOTO1.Size = New System.Drawing.Size(52, 17)
        Me.OPT_FOTO1.TabIndex = 339
        Me.OPT_FOTO1.TabStop = True
        Me.OPT_FOTO1.Text = "Foto1"
        Me.OPT_FOTO1.UseVisualStyleBackColor = True
        '
        'OPT_FOTO2
        '
        Me.OPT_FOTO2.AutoSize = True
        Me.OPT_FOTO2.Location = New System.Drawing.Point(389, 508)
        Me.OPT_FOTO2.Name = "OPT_FOTO2"
        Me.OPT_FOTO2.Size = New System.Drawing.Size(52, 17)
        Me.OPT_FOTO2.TabIndex = 340
        Me.OPT_FOTO2.Text = "Foto2"
        Me.OPT_FOTO2.UseVisualStyleBackColor = True
        '
        'TXT_QTD
        '
        Me.TXT_QTD.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TXT_QTD.Location = New System.Drawing.Point(137, 548)
        Me.TXT_QTD.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.TXT_QTD.Name = "TXT_QTD"
        Me.TXT_QTD.Size = New System.Drawing.Size(78, 26)
        Me.TXT_QTD.TabIndex = 360
        Me.TXT_QTD.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.White
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(2, 2)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(500, 500)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 361
        Me.PictureBox1.TabStop = False
        '
        'LBL_MOTIVO_BLOQUEIO
        '
        Me.LBL_MOTIVO_BLOQUEIO.BackColor = System.Drawing.Color.Transparent
        Me.LBL_MOTIVO_BLOQUEIO.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_MOTIVO_BLOQUEIO.ForeColor = System.Drawing.Color.Red
        Me.LBL_MOTIVO_BLOQUEIO.Location = New System.Drawing.Point(7, 7)
        Me.LBL_MOTIVO_BLOQUEIO.Name = "LBL_MOTIVO_BLOQUEIO"
        Me.LBL_MOTIVO_BLOQUEIO.Size = New System.Drawing.Size(490, 48)
        Me.LBL_MOTIVO_BLOQUEIO.TabIndex = 362
        Me.LBL_MOTIVO_BLOQUEIO.Text = "LBL_MOTIVO_BLOQUEIO"
        Me.LBL_MOTIVO_BLOQUEIO.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBox_FILHOS
        '
        Me.PictureBox_FILHOS.Image = CType(resources.GetObject("PictureBox_FILHOS.Image"), System.Drawing.Image)
        Me.PictureBox_FILHOS.Location = New System.Drawing.Point(989, 33)
        Me.PictureBox_FILHOS.Name = "PictureBox_FILHOS"
        Me.PictureBox_FILHOS.Size = New System.Drawing.Size(82, 82)
        Me.PictureBox_FILHOS.TabIndex = 363
        Me.PictureBox_FILHOS.TabStop = False
        Me.PictureBox_FILHOS.Visible = False
        '
        'OPT_FOTO3
        '
        Me.OPT_FOTO3.AutoSize = True
        Me.OPT_FOTO3.Location = New System.Drawing.Point(448, 508)
        Me.OPT_FOTO3.Name = "OPT_FOTO3"
        Me.OPT_FOTO3.Size = New System.Drawing.Size(52, 17)
        Me.OPT_FOTO3.TabIndex = 366
        Me.OPT_FOTO3.TabStop = True
        Me.OPT_FOTO3.Text = "Foto3"
        Me.OPT_FOTO3.UseVisualStyleBackColor = True
        '
        'LBL_SALDO
        '
        Me.LBL_SALDO.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_SALDO.Location = New System.Drawing.Point(699, 91)
        Me.LBL_SALDO.Name = "LBL_SALDO"
        Me.LBL_SALDO.Size = New System.Drawing.Size(90, 15)
        Me.LBL_SALDO.TabIndex = 367
        Me.LBL_SALDO.Text = "LBL_SALDO"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(648, 91)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(48, 15)
        Me.Label11.TabIndex = 368
        Me.Label11.Text = "Saldo:"
        '
        'PictureBoxMarcaDagua
        '
        Me.PictureBoxMarcaDagua.Image = My.Resources.Resources.Dordetec
        Me.PictureBoxMarcaDagua.Location = New System.Drawing.Point(12, 320)
        Me.PictureBoxMarcaDagua.Name = "PictureBoxMarcaDagua"
        Me.PictureBoxMarcaDagua.Size = New System.Drawing.Size(165, 165)
        Me.PictureBoxMarcaDagua.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxMarcaDagua.TabIndex = 369
        Me.PictureBoxMarcaDagua.TabStop = False
        Me.PictureBoxMarcaDagua.Visible = False
        '
        'LBL_DESCRICAO
        '
        Me.LBL_DESCRICAO.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LBL_DESCRICAO.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.LBL_DESCRICAO.Location = New System.Drawing.Point(509, 9)
        Me.LBL_DESCRICAO.Multiline = True
        Me.LBL_DESCRICAO.Name = "LBL_DESCRICAO"
        Me.LBL_DESCRICAO.Size = New System.Drawing.Size(474, 46)
        Me.LBL_DESCRICAO.TabIndex = 370
        Me.LBL_DESCRICAO.Text = "LBL_DESCRICAO"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(876, 117)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(102, 15)
        Me.Label10.TabIndex = 371
        Me.Label10.Text = "Data do Preço:"
        '
        'LBL_DT_PRECO
        '
        Me.LBL_DT_PRECO.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_DT_PRECO.Location = New System.Drawing.Point(979, 117)
        Me.LBL_DT_PRECO.Name = "LBL_DT_PRECO"
        Me.LBL_DT_PRECO.Size = New System.Drawing.Size(90, 15)
        Me.LBL_DT_PRECO.TabIndex = 372
        Me.LBL_DT_PRECO.Text = "LBL_DT_PRECO"
        '
        'LBL_INFO_PROMO
        '
        Me.LBL_INFO_PROMO.AutoSize = True
        Me.LBL_INFO_PROMO.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_INFO_PROMO.Location = New System.Drawing.Point(246, 573)
        Me.LBL_INFO_PROMO.Margin = New System.Windows.Forms.Padding(5, 0, 3, 0)
        Me.LBL_INFO_PROMO.Name = "LBL_INFO_PROMO"
        Me.LBL_INFO_PROMO.Size = New System.Drawing.Size(103, 13)
        Me.LBL_INFO_PROMO.TabIndex = 375
        Me.LBL_INFO_PROMO.Text = "LBL_INFO_PROMO"
        '
        'LBL_PROMOCAO
        '
        Me.LBL_PROMOCAO.AutoSize = True
        Me.LBL_PROMOCAO.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_PROMOCAO.ForeColor = System.Drawing.Color.Green
        Me.LBL_PROMOCAO.Location = New System.Drawing.Point(322, 554)
        Me.LBL_PROMOCAO.Name = "LBL_PROMOCAO"
        Me.LBL_PROMOCAO.Size = New System.Drawing.Size(118, 15)
        Me.LBL_PROMOCAO.TabIndex = 374
        Me.LBL_PROMOCAO.Text = "LBL_PROMOCAO"
        '
        'LabelPromocao
        '
        Me.LabelPromocao.AutoSize = True
        Me.LabelPromocao.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelPromocao.ForeColor = System.Drawing.Color.Green
        Me.LabelPromocao.Location = New System.Drawing.Point(245, 553)
        Me.LabelPromocao.Name = "LabelPromocao"
        Me.LabelPromocao.Size = New System.Drawing.Size(82, 15)
        Me.LabelPromocao.TabIndex = 373
        Me.LabelPromocao.Text = "Promoção*:"
        '
        'BT_AUMENTA
        '
        Me.BT_AUMENTA.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.BT_AUMENTA.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BT_AUMENTA.FlatAppearance.BorderSize = 0
        Me.BT_AUMENTA.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BT_AUMENTA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BT_AUMENTA.Location = New System.Drawing.Point(200, 548)
        Me.BT_AUMENTA.Name = "BT_AUMENTA"
        Me.BT_AUMENTA.Size = New System.Drawing.Size(19, 26)
        Me.BT_AUMENTA.TabIndex = 494
        Me.BT_AUMENTA.Text = "+"
        Me.BT_AUMENTA.UseVisualStyleBackColor = False
        '
        'BT_DIMINUI
        '
        Me.BT_DIMINUI.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.BT_DIMINUI.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BT_DIMINUI.FlatAppearance.BorderSize = 0
        Me.BT_DIMINUI.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BT_DIMINUI.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BT_DIMINUI.Location = New System.Drawing.Point(118, 548)
        Me.BT_DIMINUI.Name = "BT_DIMINUI"
        Me.BT_DIMINUI.Size = New System.Drawing.Size(19, 26)
        Me.BT_DIMINUI.TabIndex = 493
        Me.BT_DIMINUI.Text = "-"
        Me.BT_DIMINUI.UseVisualStyleBackColor = False
        '
        'Frm_aplicacao
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1074, 608)
        Me.Controls.Add(Me.BT_AUMENTA)
        Me.Controls.Add(Me.BT_DIMINUI)
        Me.Controls.Add(Me.DataGridViewSaldo)
        Me.Controls.Add(Me.LBL_INFO_PROMO)
        Me.Controls.Add(Me.LBL_PROMOCAO)
        Me.Controls.Add(Me.LabelPromocao)
        Me.Controls.Add(Me.LBL_DT_PRECO)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.PictureBoxMarcaDagua)
        Me.Controls.Add(Me.LBL_SALDO)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.OPT_FOTO3)
        Me.Controls.Add(Me.PictureBox_FILHOS)
        Me.Controls.Add(Me.LBL_MOTIVO_BLOQUEIO)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.TXT_QTD)
        Me.Controls.Add(Me.OPT_FOTO2)
        Me.Controls.Add(Me.OPT_FOTO1)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label_Grupo)
        Me.Controls.Add(Me.LBL_GRUPO)
        Me.Controls.Add(Me.LNK_FECHAR)
        Me.Controls.Add(Me.LBL_UNIDADE)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.LBL_TOTAL)
        Me.Controls.Add(Me.LBL_PRECO)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.TXT_CODIGO)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.SplitContainer2)
        Me.Controls.Add(Me.LBL_DESCRICAO)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "Frm_aplicacao"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_aplicacao"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.DataGridView_Equiv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridViewSaldo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer2.ResumeLayout(False)
        CType(Me.DataGridViewEmbalagem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_QTD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_FILHOS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxMarcaDagua, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents ORIGINAL As System.Windows.Forms.ColumnHeader
    Private WithEvents FABRICANTE As System.Windows.Forms.ColumnHeader
    Private WithEvents ListView_Originais As System.Windows.Forms.ListView
    Private WithEvents TIPO As System.Windows.Forms.ColumnHeader
    Private WithEvents Label2 As System.Windows.Forms.Label
    Private WithEvents Label1 As System.Windows.Forms.Label
    Private WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Private WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Private WithEvents LBL_GRUPO As System.Windows.Forms.Label
    Private WithEvents LNK_FECHAR As System.Windows.Forms.LinkLabel
    Private WithEvents LBL_UNIDADE As System.Windows.Forms.Label
    Private WithEvents Label5 As System.Windows.Forms.Label
    Private WithEvents LBL_TOTAL As System.Windows.Forms.Label
    Private WithEvents LBL_PRECO As System.Windows.Forms.Label
    Private WithEvents Label4 As System.Windows.Forms.Label
    Private WithEvents Label7 As System.Windows.Forms.Label
    Private WithEvents TXT_CODIGO As System.Windows.Forms.TextBox
    Private WithEvents Label3 As System.Windows.Forms.Label
    Private WithEvents Label_Grupo As System.Windows.Forms.Label
    Private WithEvents Label8 As System.Windows.Forms.Label
    Private WithEvents OPT_FOTO1 As System.Windows.Forms.RadioButton
    Private WithEvents OPT_FOTO2 As System.Windows.Forms.RadioButton
    Private WithEvents TXT_QTD As System.Windows.Forms.NumericUpDown
    Private WithEvents Label9 As System.Windows.Forms.Label
    Private WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Private WithEvents LBL_MOTIVO_BLOQUEIO As System.Windows.Forms.Label
    Private WithEvents PictureBox_FILHOS As System.Windows.Forms.PictureBox
    Private WithEvents OPT_FOTO3 As System.Windows.Forms.RadioButton
    Private WithEvents LBL_SALDO As System.Windows.Forms.Label
    Private WithEvents Label11 As System.Windows.Forms.Label
    Private WithEvents PictureBoxMarcaDagua As System.Windows.Forms.PictureBox
    Private WithEvents DataGridView_Equiv As System.Windows.Forms.DataGridView
    Private WithEvents LBL_APLIC As System.Windows.Forms.RichTextBox
    Private WithEvents LBL_DESCRICAO As System.Windows.Forms.TextBox
    Private WithEvents Label10 As System.Windows.Forms.Label
    Private WithEvents LBL_DT_PRECO As System.Windows.Forms.Label
    Private WithEvents DataGridViewEmbalagem As System.Windows.Forms.DataGridView
    Private WithEvents COL_EMBALAGEM As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents COL_PRECO_EMBALAGEM As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents LBL_INFO_PROMO As System.Windows.Forms.Label
    Private WithEvents LBL_PROMOCAO As System.Windows.Forms.Label
    Private WithEvents LabelPromocao As System.Windows.Forms.Label
    Private WithEvents EQUIV_GRUPO As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents EQUIV_COD_USER As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents EQUIV_PRECO As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents EQUIV_PROMOCAO As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents EQUIV_NOME As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents EQUIV_EMBALAGEM As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents EQUIV_CODIGO As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents EQUIV_SALDO As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents DataGridViewSaldo As System.Windows.Forms.DataGridView
    Private WithEvents COL_FILIAL_SALDO As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents COL_SALDO As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents BT_AUMENTA As System.Windows.Forms.Button
    Private WithEvents BT_DIMINUI As System.Windows.Forms.Button
End Class
