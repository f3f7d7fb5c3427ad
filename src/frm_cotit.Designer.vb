<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_cotit
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_cotit))
        Me.StatusBar1 = New System.Windows.Forms.StatusStrip()
        Me.StatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.LBL_USUARIO = New System.Windows.Forms.ToolStripStatusLabel()
        Me.LBL_DATA = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.DataGridViewTitulos = New System.Windows.Forms.DataGridView()
        Me.Coluna_Branco = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Coluna_TituloVV = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Coluna_PVV = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Coluna_ValorVV = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Coluna_VenctoVV = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Coluna_EspVV = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Coluna_EmissaoVV = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Coluna_NossoNumVV = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Coluna_BcoVV = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Coluna_FilialVV = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Coluna_operVV = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.REPR_VV = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NProtDep = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VENCER_VENCTO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.STREAM_BOLETO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EMITIR_BOLETO = New System.Windows.Forms.DataGridViewLinkColumn()
        Me.LBL_TOT_VENCIDAS = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.LBL_INFO = New System.Windows.Forms.Label()
        Me.LNK_SEGUNDA_VIA = New System.Windows.Forms.LinkLabel()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.StatusBar1.SuspendLayout()
        CType(Me.DataGridViewTitulos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'StatusBar1
        '
        Me.StatusBar1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StatusLabel1, Me.LBL_USUARIO, Me.LBL_DATA, Me.ToolStripStatusLabel3, Me.ToolStripStatusLabel2})
        Me.StatusBar1.Location = New System.Drawing.Point(0, 520)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.StatusBar1.Size = New System.Drawing.Size(562, 31)
        Me.StatusBar1.TabIndex = 274
        Me.StatusBar1.Text = "StatusStrip1"
        '
        'StatusLabel1
        '
        Me.StatusLabel1.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.StatusLabel1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.StatusLabel1.Name = "StatusLabel1"
        Me.StatusLabel1.Size = New System.Drawing.Size(278, 26)
        Me.StatusLabel1.Spring = True
        '
        'LBL_USUARIO
        '
        Me.LBL_USUARIO.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.LBL_USUARIO.Image = My.Resources.Resources.User
        Me.LBL_USUARIO.Margin = New System.Windows.Forms.Padding(0, 3, 3, 2)
        Me.LBL_USUARIO.Name = "LBL_USUARIO"
        Me.LBL_USUARIO.Size = New System.Drawing.Size(100, 26)
        Me.LBL_USUARIO.Text = "LBL_USUARIO"
        '
        'LBL_DATA
        '
        Me.LBL_DATA.Image = My.Resources.Resources.Calendario
        Me.LBL_DATA.Margin = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.LBL_DATA.Name = "LBL_DATA"
        Me.LBL_DATA.Size = New System.Drawing.Size(75, 26)
        Me.LBL_DATA.Text = "LBL_DATA"
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.BorderStyle = System.Windows.Forms.Border3DStyle.Adjust
        Me.ToolStripStatusLabel3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(0, 26)
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ToolStripStatusLabel2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripStatusLabel2.Image = My.Resources.Resources.DordetecLogoNome
        Me.ToolStripStatusLabel2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(85, 26)
        '
        'DataGridViewTitulos
        '
        Me.DataGridViewTitulos.AllowUserToAddRows = False
        Me.DataGridViewTitulos.AllowUserToDeleteRows = False
        Me.DataGridViewTitulos.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Gainsboro
        Me.DataGridViewTitulos.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridViewTitulos.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.DataGridViewTitulos.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTitulos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridViewTitulos.ColumnHeadersHeight = 40
        Me.DataGridViewTitulos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridViewTitulos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Coluna_Branco, Me.Coluna_TituloVV, Me.Coluna_PVV, Me.Coluna_ValorVV, Me.Coluna_VenctoVV, Me.Coluna_EspVV, Me.Coluna_EmissaoVV, Me.Coluna_NossoNumVV, Me.Coluna_BcoVV, Me.Coluna_FilialVV, Me.Coluna_operVV, Me.REPR_VV, Me.NProtDep, Me.VENCER_VENCTO, Me.STREAM_BOLETO, Me.EMITIR_BOLETO})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTitulos.DefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridViewTitulos.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DataGridViewTitulos.Location = New System.Drawing.Point(-1, 34)
        Me.DataGridViewTitulos.MultiSelect = False
        Me.DataGridViewTitulos.Name = "DataGridViewTitulos"
        Me.DataGridViewTitulos.ReadOnly = True
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTitulos.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridViewTitulos.RowHeadersVisible = False
        Me.DataGridViewTitulos.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DataGridViewTitulos.RowTemplate.Height = 18
        Me.DataGridViewTitulos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DataGridViewTitulos.Size = New System.Drawing.Size(564, 455)
        Me.DataGridViewTitulos.TabIndex = 275
        '
        'Coluna_Branco
        '
        Me.Coluna_Branco.DataPropertyName = "Coluna_Branco"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Coluna_Branco.DefaultCellStyle = DataGridViewCellStyle5
        Me.Coluna_Branco.HeaderText = ""
        Me.Coluna_Branco.Name = "Coluna_Branco"
        Me.Coluna_Branco.ReadOnly = True
        Me.Coluna_Branco.Width = 5
        '
        'Coluna_TituloVV
        '
        Me.Coluna_TituloVV.DataPropertyName = "Coluna_TituloVV"
        Me.Coluna_TituloVV.HeaderText = "Título"
        Me.Coluna_TituloVV.Name = "Coluna_TituloVV"
        Me.Coluna_TituloVV.ReadOnly = True
        Me.Coluna_TituloVV.Width = 54
        '
        'Coluna_PVV
        '
        Me.Coluna_PVV.DataPropertyName = "Coluna_PVV"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Coluna_PVV.DefaultCellStyle = DataGridViewCellStyle6
        Me.Coluna_PVV.HeaderText = "P"
        Me.Coluna_PVV.Name = "Coluna_PVV"
        Me.Coluna_PVV.ReadOnly = True
        Me.Coluna_PVV.Width = 28
        '
        'Coluna_ValorVV
        '
        Me.Coluna_ValorVV.DataPropertyName = "Coluna_ValorVV"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Coluna_ValorVV.DefaultCellStyle = DataGridViewCellStyle7
        Me.Coluna_ValorVV.HeaderText = "Valor"
        Me.Coluna_ValorVV.Name = "Coluna_ValorVV"
        Me.Coluna_ValorVV.ReadOnly = True
        Me.Coluna_ValorVV.Width = 70
        '
        'Coluna_VenctoVV
        '
        Me.Coluna_VenctoVV.DataPropertyName = "Coluna_VenctoVV"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Coluna_VenctoVV.DefaultCellStyle = DataGridViewCellStyle8
        Me.Coluna_VenctoVV.HeaderText = "Vencimento"
        Me.Coluna_VenctoVV.Name = "Coluna_VenctoVV"
        Me.Coluna_VenctoVV.ReadOnly = True
        Me.Coluna_VenctoVV.Width = 90
        '
        'Coluna_EspVV
        '
        Me.Coluna_EspVV.DataPropertyName = "Coluna_EspVV"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Coluna_EspVV.DefaultCellStyle = DataGridViewCellStyle9
        Me.Coluna_EspVV.HeaderText = "Esp"
        Me.Coluna_EspVV.Name = "Coluna_EspVV"
        Me.Coluna_EspVV.ReadOnly = True
        Me.Coluna_EspVV.Visible = False
        Me.Coluna_EspVV.Width = 25
        '
        'Coluna_EmissaoVV
        '
        Me.Coluna_EmissaoVV.DataPropertyName = "Coluna_EmissaoVV"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Coluna_EmissaoVV.DefaultCellStyle = DataGridViewCellStyle10
        Me.Coluna_EmissaoVV.HeaderText = "Emissão"
        Me.Coluna_EmissaoVV.Name = "Coluna_EmissaoVV"
        Me.Coluna_EmissaoVV.ReadOnly = True
        Me.Coluna_EmissaoVV.Visible = False
        Me.Coluna_EmissaoVV.Width = 90
        '
        'Coluna_NossoNumVV
        '
        Me.Coluna_NossoNumVV.DataPropertyName = "Coluna_NossoNumVV"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Coluna_NossoNumVV.DefaultCellStyle = DataGridViewCellStyle11
        Me.Coluna_NossoNumVV.HeaderText = "Nosso nº"
        Me.Coluna_NossoNumVV.Name = "Coluna_NossoNumVV"
        Me.Coluna_NossoNumVV.ReadOnly = True
        Me.Coluna_NossoNumVV.Width = 111
        '
        'Coluna_BcoVV
        '
        Me.Coluna_BcoVV.DataPropertyName = "Coluna_BcoVV"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Coluna_BcoVV.DefaultCellStyle = DataGridViewCellStyle12
        Me.Coluna_BcoVV.HeaderText = "Bco"
        Me.Coluna_BcoVV.Name = "Coluna_BcoVV"
        Me.Coluna_BcoVV.ReadOnly = True
        Me.Coluna_BcoVV.Width = 33
        '
        'Coluna_FilialVV
        '
        Me.Coluna_FilialVV.DataPropertyName = "Coluna_FilialVV"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Coluna_FilialVV.DefaultCellStyle = DataGridViewCellStyle13
        Me.Coluna_FilialVV.HeaderText = "Filial"
        Me.Coluna_FilialVV.Name = "Coluna_FilialVV"
        Me.Coluna_FilialVV.ReadOnly = True
        Me.Coluna_FilialVV.Visible = False
        Me.Coluna_FilialVV.Width = 35
        '
        'Coluna_operVV
        '
        Me.Coluna_operVV.DataPropertyName = "Coluna_operVV"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Coluna_operVV.DefaultCellStyle = DataGridViewCellStyle14
        Me.Coluna_operVV.HeaderText = "Op"
        Me.Coluna_operVV.Name = "Coluna_operVV"
        Me.Coluna_operVV.ReadOnly = True
        Me.Coluna_operVV.Visible = False
        Me.Coluna_operVV.Width = 30
        '
        'REPR_VV
        '
        Me.REPR_VV.DataPropertyName = "REPR_VV"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.REPR_VV.DefaultCellStyle = DataGridViewCellStyle15
        Me.REPR_VV.HeaderText = "Representante"
        Me.REPR_VV.Name = "REPR_VV"
        Me.REPR_VV.ReadOnly = True
        Me.REPR_VV.Visible = False
        Me.REPR_VV.Width = 120
        '
        'NProtDep
        '
        Me.NProtDep.DataPropertyName = "NProtDep"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.NProtDep.DefaultCellStyle = DataGridViewCellStyle16
        Me.NProtDep.HeaderText = "Nº Prot Depósito"
        Me.NProtDep.Name = "NProtDep"
        Me.NProtDep.ReadOnly = True
        Me.NProtDep.Visible = False
        Me.NProtDep.Width = 60
        '
        'VENCER_VENCTO
        '
        Me.VENCER_VENCTO.DataPropertyName = "VENCER_VENCTO"
        Me.VENCER_VENCTO.HeaderText = "Vencto"
        Me.VENCER_VENCTO.Name = "VENCER_VENCTO"
        Me.VENCER_VENCTO.ReadOnly = True
        Me.VENCER_VENCTO.Visible = False
        '
        'STREAM_BOLETO
        '
        Me.STREAM_BOLETO.DataPropertyName = "STREAM_BOLETO"
        Me.STREAM_BOLETO.HeaderText = "STREAM_BOLETO"
        Me.STREAM_BOLETO.Name = "STREAM_BOLETO"
        Me.STREAM_BOLETO.ReadOnly = True
        Me.STREAM_BOLETO.Visible = False
        '
        'EMITIR_BOLETO
        '
        Me.EMITIR_BOLETO.DataPropertyName = "EMITIR_BOLETO"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.EMITIR_BOLETO.DefaultCellStyle = DataGridViewCellStyle17
        Me.EMITIR_BOLETO.HeaderText = "Boleto"
        Me.EMITIR_BOLETO.Name = "EMITIR_BOLETO"
        Me.EMITIR_BOLETO.ReadOnly = True
        Me.EMITIR_BOLETO.Text = "Gerar Boleto"
        '
        'LBL_TOT_VENCIDAS
        '
        Me.LBL_TOT_VENCIDAS.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LBL_TOT_VENCIDAS.Location = New System.Drawing.Point(177, 495)
        Me.LBL_TOT_VENCIDAS.Name = "LBL_TOT_VENCIDAS"
        Me.LBL_TOT_VENCIDAS.Size = New System.Drawing.Size(118, 17)
        Me.LBL_TOT_VENCIDAS.TabIndex = 277
        Me.LBL_TOT_VENCIDAS.Text = "LBL_TOT_VENCIDAS"
        Me.LBL_TOT_VENCIDAS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label21
        '
        Me.Label21.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Location = New System.Drawing.Point(141, 495)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(41, 17)
        Me.Label21.TabIndex = 276
        Me.Label21.Text = "Total:"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LBL_INFO
        '
        Me.LBL_INFO.BackColor = System.Drawing.Color.White
        Me.LBL_INFO.Font = New System.Drawing.Font("Segoe UI", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_INFO.Location = New System.Drawing.Point(3, 128)
        Me.LBL_INFO.Name = "LBL_INFO"
        Me.LBL_INFO.Size = New System.Drawing.Size(556, 243)
        Me.LBL_INFO.TabIndex = 278
        Me.LBL_INFO.Text = "Nenhum título pendente"
        Me.LBL_INFO.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LBL_INFO.Visible = False
        '
        'LNK_SEGUNDA_VIA
        '
        Me.LNK_SEGUNDA_VIA.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LNK_SEGUNDA_VIA.AutoSize = True
        Me.LNK_SEGUNDA_VIA.Location = New System.Drawing.Point(443, 495)
        Me.LNK_SEGUNDA_VIA.Name = "LNK_SEGUNDA_VIA"
        Me.LNK_SEGUNDA_VIA.Size = New System.Drawing.Size(114, 13)
        Me.LNK_SEGUNDA_VIA.TabIndex = 279
        Me.LNK_SEGUNDA_VIA.TabStop = True
        Me.LNK_SEGUNDA_VIA.Text = "Segunda via de boleto"
        '
        'Label61
        '
        Me.Label61.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(29, 497)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(86, 13)
        Me.Label61.TabIndex = 281
        Me.Label61.Text = "Títulos vencidos"
        '
        'Panel6
        '
        Me.Panel6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel6.BackColor = System.Drawing.Color.OrangeRed
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel6.Location = New System.Drawing.Point(12, 495)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(17, 16)
        Me.Panel6.TabIndex = 280
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.Label1.Location = New System.Drawing.Point(-1, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(563, 35)
        Me.Label1.TabIndex = 282
        Me.Label1.Text = "Importante: Caso já tenha realizado o pagamento de alguma fatura, ela está em pro" & _
    "cessamento, e o status será atualizado em até 1 dia útil."
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frm_cotit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(562, 551)
        Me.Controls.Add(Me.LBL_INFO)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label61)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.LNK_SEGUNDA_VIA)
        Me.Controls.Add(Me.LBL_TOT_VENCIDAS)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.DataGridViewTitulos)
        Me.Controls.Add(Me.StatusBar1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frm_cotit"
        Me.Text = "Financeiro"
        Me.StatusBar1.ResumeLayout(False)
        Me.StatusBar1.PerformLayout()
        CType(Me.DataGridViewTitulos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents StatusBar1 As System.Windows.Forms.StatusStrip
    Private WithEvents StatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Private WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Private WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Private WithEvents DataGridViewTitulos As System.Windows.Forms.DataGridView
    Private WithEvents LBL_TOT_VENCIDAS As System.Windows.Forms.Label
    Private WithEvents Label21 As System.Windows.Forms.Label
    Private WithEvents LBL_INFO As System.Windows.Forms.Label
    Private WithEvents LBL_DATA As System.Windows.Forms.ToolStripStatusLabel
    Private WithEvents LNK_SEGUNDA_VIA As System.Windows.Forms.LinkLabel
    Private WithEvents LBL_USUARIO As System.Windows.Forms.ToolStripStatusLabel
    Private WithEvents Label61 As System.Windows.Forms.Label
    Private WithEvents Panel6 As System.Windows.Forms.Panel
    Private WithEvents Coluna_Branco As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents Coluna_TituloVV As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents Coluna_PVV As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents Coluna_ValorVV As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents Coluna_VenctoVV As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents Coluna_EspVV As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents Coluna_EmissaoVV As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents Coluna_NossoNumVV As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents Coluna_BcoVV As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents Coluna_FilialVV As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents Coluna_operVV As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents REPR_VV As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents NProtDep As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents VENCER_VENCTO As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents STREAM_BOLETO As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents EMITIR_BOLETO As System.Windows.Forms.DataGridViewLinkColumn
    Private WithEvents Label1 As System.Windows.Forms.Label
End Class
