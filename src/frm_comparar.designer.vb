Partial Class Frm_comparar
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle55 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle56 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle57 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle58 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle59 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle60 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle61 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle62 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle63 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle64 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle65 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle66 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle67 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle68 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle69 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle70 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle71 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle72 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle73 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle74 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle75 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle76 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_comparar))
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.DataGridView_Equiv6 = New System.Windows.Forms.DataGridView()
        Me.EQUIV_GRUPO6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EQUIV_COD_USER = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EQUIV_PRECO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EQUIV_PROMOCAO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EQUIV_NOME = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EQUIV_EMBALAGEM = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EQUIV_CODIGO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EQUIV_SALDO6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PictureBox8 = New System.Windows.Forms.PictureBox()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.LBL_COD_FABRICA_6 = New System.Windows.Forms.Label()
        Me.OPT_EQUIV6 = New System.Windows.Forms.RadioButton()
        Me.OPT_APLIC6 = New System.Windows.Forms.RadioButton()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.LBL_GRUPO6 = New System.Windows.Forms.Label()
        Me.TXT_COD_ITEM6 = New System.Windows.Forms.TextBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LBL_PBRUTO6 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.LBL_MULTV6 = New System.Windows.Forms.Label()
        Me.LBL_UNID6 = New System.Windows.Forms.Label()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.LBL_LOCAL6 = New System.Windows.Forms.Label()
        Me.LBL_MVA6 = New System.Windows.Forms.Label()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.LBL_N_ITEM6 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.LBL_POFERTA6 = New System.Windows.Forms.Label()
        Me.ListView_Aplic6 = New System.Windows.Forms.RichTextBox()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.DataGridView_Equiv7 = New System.Windows.Forms.DataGridView()
        Me.EQUIV_GRUPO7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EQUIV_SALDO7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.LBL_COD_FABRICA_7 = New System.Windows.Forms.Label()
        Me.OPT_EQUIV7 = New System.Windows.Forms.RadioButton()
        Me.OPT_APLIC7 = New System.Windows.Forms.RadioButton()
        Me.PictureBox10 = New System.Windows.Forms.PictureBox()
        Me.LBL_GRUPO7 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.LBL_LOCAL7 = New System.Windows.Forms.Label()
        Me.LBL_PBRUTO7 = New System.Windows.Forms.Label()
        Me.TXT_COD_ITEM7 = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.LBL_UNID7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.LBL_MULTV7 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.LBL_MVA7 = New System.Windows.Forms.Label()
        Me.LBL_POFERTA7 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.LBL_N_ITEM7 = New System.Windows.Forms.Label()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.ListView_Aplic7 = New System.Windows.Forms.RichTextBox()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.DataGridView_Equiv4 = New System.Windows.Forms.DataGridView()
        Me.EQUIV_GRUPO4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn30 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn31 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn32 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn33 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn34 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn35 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EQUIV_SALDO4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel16 = New System.Windows.Forms.Panel()
        Me.LBL_COD_FABRICA_4 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.LBL_GRUPO4 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.LBL_N_ITEM4 = New System.Windows.Forms.Label()
        Me.LBL_MVA4 = New System.Windows.Forms.Label()
        Me.LBL_MULTV4 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.LBL_POFERTA4 = New System.Windows.Forms.Label()
        Me.LBL_UNID4 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.LBL_LOCAL4 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.TXT_COD_ITEM4 = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.LBL_PBRUTO4 = New System.Windows.Forms.Label()
        Me.Panel15 = New System.Windows.Forms.Panel()
        Me.OPT_EQUIV4 = New System.Windows.Forms.RadioButton()
        Me.OPT_APLIC4 = New System.Windows.Forms.RadioButton()
        Me.PictureBox9 = New System.Windows.Forms.PictureBox()
        Me.ListView_Aplic4 = New System.Windows.Forms.RichTextBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.DataGridView_Equiv2 = New System.Windows.Forms.DataGridView()
        Me.EQUIV_GRUPO2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn23 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn24 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn25 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn26 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn27 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn28 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EQUIV_SALDO2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.LBL_COD_FABRICA_2 = New System.Windows.Forms.Label()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.LBL_GRUPO2 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.LBL_N_ITEM2 = New System.Windows.Forms.Label()
        Me.LBL_MVA2 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.LBL_MULTV2 = New System.Windows.Forms.Label()
        Me.LBL_UNID2 = New System.Windows.Forms.Label()
        Me.LBL_POFERTA2 = New System.Windows.Forms.Label()
        Me.LBL_LOCAL2 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TXT_COD_ITEM2 = New System.Windows.Forms.TextBox()
        Me.LBL_PBRUTO2 = New System.Windows.Forms.Label()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.OPT_EQUIV2 = New System.Windows.Forms.RadioButton()
        Me.OPT_APLIC2 = New System.Windows.Forms.RadioButton()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.ListView_Aplic2 = New System.Windows.Forms.RichTextBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.DataGridView_Equiv3 = New System.Windows.Forms.DataGridView()
        Me.EQUIV_GRUPO3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn18 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn19 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn20 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn21 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EQUIV_SALDO3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.LBL_COD_FABRICA_3 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.LBL_GRUPO3 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.LBL_N_ITEM3 = New System.Windows.Forms.Label()
        Me.LBL_MVA3 = New System.Windows.Forms.Label()
        Me.LBL_MULTV3 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LBL_POFERTA3 = New System.Windows.Forms.Label()
        Me.LBL_UNID3 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.LBL_LOCAL3 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.TXT_COD_ITEM3 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.LBL_PBRUTO3 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.OPT_EQUIV3 = New System.Windows.Forms.RadioButton()
        Me.OPT_APLIC3 = New System.Windows.Forms.RadioButton()
        Me.PictureBox12 = New System.Windows.Forms.PictureBox()
        Me.ListView_Aplic3 = New System.Windows.Forms.RichTextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.DataGridView_Equiv1 = New System.Windows.Forms.DataGridView()
        Me.EQUIV_GRUPO1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EQUIV_SALDO1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.OPT_EQUIV1 = New System.Windows.Forms.RadioButton()
        Me.OPT_APLIC1 = New System.Windows.Forms.RadioButton()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.LBL_COD_FABRICA_1 = New System.Windows.Forms.Label()
        Me.LBL_GRUPO1 = New System.Windows.Forms.Label()
        Me.PictureBox33 = New System.Windows.Forms.PictureBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.LBL_MVA1 = New System.Windows.Forms.Label()
        Me.LBL_POFERTA1 = New System.Windows.Forms.Label()
        Me.TXT_COD_ITEM1 = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LBL_UNID1 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.LBL_MULTV1 = New System.Windows.Forms.Label()
        Me.LBL_PBRUTO1 = New System.Windows.Forms.Label()
        Me.LBL_LOCAL1 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.LBL_N_ITEM1 = New System.Windows.Forms.Label()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.ListView_Aplic1 = New System.Windows.Forms.RichTextBox()
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip()
        Me.arquivo = New System.Windows.Forms.ToolStripMenuItem()
        Me.LimparToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.barr2 = New System.Windows.Forms.ToolStripSeparator()
        Me.retorna = New System.Windows.Forms.ToolStripMenuItem()
        Me.avanca = New System.Windows.Forms.ToolStripMenuItem()
        Me.barr = New System.Windows.Forms.ToolStripSeparator()
        Me.sair = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusBar1 = New System.Windows.Forms.StatusStrip()
        Me.StatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TabControl1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.Panel5.SuspendLayout()
        CType(Me.DataGridView_Equiv6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel7.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel6.SuspendLayout()
        CType(Me.DataGridView_Equiv7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel8.SuspendLayout()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage1.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.DataGridView_Equiv4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel16.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel15.SuspendLayout()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        CType(Me.DataGridView_Equiv2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel12.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel11.SuspendLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.DataGridView_Equiv3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel14.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel13.SuspendLayout()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.DataGridView_Equiv1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel10.SuspendLayout()
        Me.Panel9.SuspendLayout()
        CType(Me.PictureBox33, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainMenu1.SuspendLayout()
        Me.StatusBar1.SuspendLayout()
        Me.SuspendLayout()
        'TabControl1
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Location = New System.Drawing.Point(3, 24)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(985, 622)
        Me.TabControl1.TabIndex = 270
        'TabPage2
        Me.TabPage2.Controls.Add(Me.TableLayoutPanel2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(977, 596)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "2 Itens"
        Me.TabPage2.UseVisualStyleBackColor = True
        'TableLayoutPanel2
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.Panel5, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Panel6, 1, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 590.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(971, 590)
        Me.TableLayoutPanel2.TabIndex = 1
        'Panel5
        Me.Panel5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.DataGridView_Equiv6)
        Me.Panel5.Controls.Add(Me.PictureBox8)
        Me.Panel5.Controls.Add(Me.Panel7)
        Me.Panel5.Controls.Add(Me.ListView_Aplic6)
        Me.Panel5.Location = New System.Drawing.Point(3, 3)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(479, 584)
        Me.Panel5.TabIndex = 0
        'DataGridView_Equiv6
        Me.DataGridView_Equiv6.AllowUserToAddRows = False
        Me.DataGridView_Equiv6.AllowUserToDeleteRows = False
        Me.DataGridView_Equiv6.AllowUserToOrderColumns = True
        Me.DataGridView_Equiv6.AllowUserToResizeRows = False
        DataGridViewCellStyle33.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.DataGridView_Equiv6.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle33
        Me.DataGridView_Equiv6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridView_Equiv6.BackgroundColor = System.Drawing.Color.White
        Me.DataGridView_Equiv6.ColumnHeadersHeight = 20
        Me.DataGridView_Equiv6.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridView_Equiv6.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.EQUIV_GRUPO6, Me.EQUIV_COD_USER, Me.EQUIV_PRECO, Me.EQUIV_PROMOCAO, Me.EQUIV_NOME, Me.EQUIV_EMBALAGEM, Me.EQUIV_CODIGO, Me.EQUIV_SALDO6})
        Me.DataGridView_Equiv6.Location = New System.Drawing.Point(3, 435)
        Me.DataGridView_Equiv6.MultiSelect = False
        Me.DataGridView_Equiv6.Name = "DataGridView_Equiv6"
        Me.DataGridView_Equiv6.ReadOnly = True
        Me.DataGridView_Equiv6.RowHeadersVisible = False
        Me.DataGridView_Equiv6.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.White
        Me.DataGridView_Equiv6.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Black
        Me.DataGridView_Equiv6.RowTemplate.Height = 18
        Me.DataGridView_Equiv6.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView_Equiv6.Size = New System.Drawing.Size(471, 148)
        Me.DataGridView_Equiv6.TabIndex = 419
        Me.DataGridView_Equiv6.TabStop = False
        'EQUIV_GRUPO6
        Me.EQUIV_GRUPO6.DataPropertyName = "EQUIV_GRUPO"
        Me.EQUIV_GRUPO6.HeaderText = "Grupo"
        Me.EQUIV_GRUPO6.Name = "EQUIV_GRUPO6"
        Me.EQUIV_GRUPO6.ReadOnly = True
        Me.EQUIV_GRUPO6.Width = 44
        'EQUIV_COD_USER
        Me.EQUIV_COD_USER.DataPropertyName = "EQUIV_COD_USER"
        Me.EQUIV_COD_USER.HeaderText = "Equivalente"
        Me.EQUIV_COD_USER.Name = "EQUIV_COD_USER"
        Me.EQUIV_COD_USER.ReadOnly = True
        'EQUIV_PRECO
        Me.EQUIV_PRECO.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.EQUIV_PRECO.DataPropertyName = "EQUIV_PRECO"
        DataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.EQUIV_PRECO.DefaultCellStyle = DataGridViewCellStyle34
        Me.EQUIV_PRECO.HeaderText = "Preço"
        Me.EQUIV_PRECO.Name = "EQUIV_PRECO"
        Me.EQUIV_PRECO.ReadOnly = True
        Me.EQUIV_PRECO.Width = 60
        'EQUIV_PROMOCAO
        Me.EQUIV_PROMOCAO.DataPropertyName = "EQUIV_PROMOCAO"
        DataGridViewCellStyle55.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.EQUIV_PROMOCAO.DefaultCellStyle = DataGridViewCellStyle55
        Me.EQUIV_PROMOCAO.HeaderText = "Promoção"
        Me.EQUIV_PROMOCAO.Name = "EQUIV_PROMOCAO"
        Me.EQUIV_PROMOCAO.ReadOnly = True
        Me.EQUIV_PROMOCAO.Width = 60
        'EQUIV_NOME
        Me.EQUIV_NOME.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.EQUIV_NOME.DataPropertyName = "EQUIV_NOME"
        Me.EQUIV_NOME.HeaderText = "Nome"
        Me.EQUIV_NOME.Name = "EQUIV_NOME"
        Me.EQUIV_NOME.ReadOnly = True
        Me.EQUIV_NOME.Width = 60
        'EQUIV_EMBALAGEM
        Me.EQUIV_EMBALAGEM.DataPropertyName = "EQUIV_EMBALAGEM"
        Me.EQUIV_EMBALAGEM.HeaderText = "Embalagem"
        Me.EQUIV_EMBALAGEM.Name = "EQUIV_EMBALAGEM"
        Me.EQUIV_EMBALAGEM.ReadOnly = True
        Me.EQUIV_EMBALAGEM.Visible = False
        'EQUIV_CODIGO
        Me.EQUIV_CODIGO.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.EQUIV_CODIGO.DataPropertyName = "EQUIV_CODIGO"
        Me.EQUIV_CODIGO.HeaderText = "Equivalente"
        Me.EQUIV_CODIGO.Name = "EQUIV_CODIGO"
        Me.EQUIV_CODIGO.ReadOnly = True
        Me.EQUIV_CODIGO.Visible = False
        Me.EQUIV_CODIGO.Width = 88
        'EQUIV_SALDO6
        Me.EQUIV_SALDO6.DataPropertyName = "EQUIV_SALDO"
        DataGridViewCellStyle56.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.EQUIV_SALDO6.DefaultCellStyle = DataGridViewCellStyle56
        Me.EQUIV_SALDO6.HeaderText = "Saldo"
        Me.EQUIV_SALDO6.Name = "EQUIV_SALDO6"
        Me.EQUIV_SALDO6.ReadOnly = True
        Me.EQUIV_SALDO6.Width = 60
        'PictureBox8
        Me.PictureBox8.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox8.BackColor = System.Drawing.Color.White
        Me.PictureBox8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox8.Location = New System.Drawing.Point(67, 3)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(297, 295)
        Me.PictureBox8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox8.TabIndex = 412
        Me.PictureBox8.TabStop = False
        'Panel7
        Me.Panel7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel7.Controls.Add(Me.LBL_COD_FABRICA_6)
        Me.Panel7.Controls.Add(Me.OPT_EQUIV6)
        Me.Panel7.Controls.Add(Me.OPT_APLIC6)
        Me.Panel7.Controls.Add(Me.PictureBox5)
        Me.Panel7.Controls.Add(Me.LBL_GRUPO6)
        Me.Panel7.Controls.Add(Me.TXT_COD_ITEM6)
        Me.Panel7.Controls.Add(Me.Label47)
        Me.Panel7.Controls.Add(Me.Label10)
        Me.Panel7.Controls.Add(Me.Label1)
        Me.Panel7.Controls.Add(Me.LBL_PBRUTO6)
        Me.Panel7.Controls.Add(Me.Label53)
        Me.Panel7.Controls.Add(Me.LBL_MULTV6)
        Me.Panel7.Controls.Add(Me.LBL_UNID6)
        Me.Panel7.Controls.Add(Me.Label73)
        Me.Panel7.Controls.Add(Me.Label62)
        Me.Panel7.Controls.Add(Me.LBL_LOCAL6)
        Me.Panel7.Controls.Add(Me.LBL_MVA6)
        Me.Panel7.Controls.Add(Me.Label69)
        Me.Panel7.Controls.Add(Me.Label64)
        Me.Panel7.Controls.Add(Me.Label50)
        Me.Panel7.Controls.Add(Me.Label67)
        Me.Panel7.Controls.Add(Me.LBL_N_ITEM6)
        Me.Panel7.Controls.Add(Me.Label39)
        Me.Panel7.Controls.Add(Me.Label75)
        Me.Panel7.Controls.Add(Me.LBL_POFERTA6)
        Me.Panel7.Location = New System.Drawing.Point(4, 299)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(470, 138)
        Me.Panel7.TabIndex = 417
        'LBL_COD_FABRICA_6
        Me.LBL_COD_FABRICA_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_COD_FABRICA_6.Location = New System.Drawing.Point(277, 31)
        Me.LBL_COD_FABRICA_6.Name = "LBL_COD_FABRICA_6"
        Me.LBL_COD_FABRICA_6.Size = New System.Drawing.Size(188, 15)
        Me.LBL_COD_FABRICA_6.TabIndex = 422
        Me.LBL_COD_FABRICA_6.Text = "LBL_COD_FABRICA_6"
        'OPT_EQUIV6
        Me.OPT_EQUIV6.Appearance = System.Windows.Forms.Appearance.Button
        Me.OPT_EQUIV6.AutoSize = True
        Me.OPT_EQUIV6.Checked = True
        Me.OPT_EQUIV6.Location = New System.Drawing.Point(10, 103)
        Me.OPT_EQUIV6.Name = "OPT_EQUIV6"
        Me.OPT_EQUIV6.Size = New System.Drawing.Size(44, 23)
        Me.OPT_EQUIV6.TabIndex = 421
        Me.OPT_EQUIV6.TabStop = True
        Me.OPT_EQUIV6.Text = "Equiv"
        Me.ToolTip1.SetToolTip(Me.OPT_EQUIV6, "Mostra Tabela de Equivalentes")
        Me.OPT_EQUIV6.UseVisualStyleBackColor = True
        'OPT_APLIC6
        Me.OPT_APLIC6.Appearance = System.Windows.Forms.Appearance.Button
        Me.OPT_APLIC6.Location = New System.Drawing.Point(10, 76)
        Me.OPT_APLIC6.Name = "OPT_APLIC6"
        Me.OPT_APLIC6.Size = New System.Drawing.Size(44, 23)
        Me.OPT_APLIC6.TabIndex = 420
        Me.OPT_APLIC6.Text = "Aplic"
        Me.ToolTip1.SetToolTip(Me.OPT_APLIC6, "Mostra Tabela de Aplicações")
        Me.OPT_APLIC6.UseVisualStyleBackColor = True
        'PictureBox5
        Me.PictureBox5.ErrorImage = My.Resources.Resources.PesquisaFoco
        Me.PictureBox5.Image = My.Resources.Resources.Pesquisa
        Me.PictureBox5.InitialImage = My.Resources.Resources.Pesquisa
        Me.PictureBox5.Location = New System.Drawing.Point(248, 27)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(24, 20)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox5.TabIndex = 418
        Me.PictureBox5.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox5, "Tabela de Grupos")
        'LBL_GRUPO6
        Me.LBL_GRUPO6.BackColor = System.Drawing.SystemColors.Control
        Me.LBL_GRUPO6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LBL_GRUPO6.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_GRUPO6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_GRUPO6.Location = New System.Drawing.Point(52, 6)
        Me.LBL_GRUPO6.Name = "LBL_GRUPO6"
        Me.LBL_GRUPO6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_GRUPO6.Size = New System.Drawing.Size(48, 17)
        Me.LBL_GRUPO6.TabIndex = 417
        Me.LBL_GRUPO6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'TXT_COD_ITEM6
        Me.TXT_COD_ITEM6.AcceptsReturn = True
        Me.TXT_COD_ITEM6.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_COD_ITEM6.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TXT_COD_ITEM6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TXT_COD_ITEM6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TXT_COD_ITEM6.Location = New System.Drawing.Point(52, 27)
        Me.TXT_COD_ITEM6.MaxLength = 0
        Me.TXT_COD_ITEM6.Name = "TXT_COD_ITEM6"
        Me.TXT_COD_ITEM6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TXT_COD_ITEM6.Size = New System.Drawing.Size(196, 20)
        Me.TXT_COD_ITEM6.TabIndex = 374
        'Label47
        Me.Label47.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label47.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label47.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label47.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label47.Location = New System.Drawing.Point(61, 113)
        Me.Label47.Name = "Label47"
        Me.Label47.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label47.Size = New System.Drawing.Size(69, 17)
        Me.Label47.TabIndex = 386
        Me.Label47.Text = "Preço Oferta"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label10
        Me.Label10.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(218, 72)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(69, 17)
        Me.Label10.TabIndex = 414
        Me.Label10.Text = "Local"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label1
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(61, 73)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(69, 17)
        Me.Label1.TabIndex = 413
        Me.Label1.Text = "Unid"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'LBL_PBRUTO6
        Me.LBL_PBRUTO6.BackColor = System.Drawing.SystemColors.Control
        Me.LBL_PBRUTO6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LBL_PBRUTO6.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_PBRUTO6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_PBRUTO6.Location = New System.Drawing.Point(134, 93)
        Me.LBL_PBRUTO6.Name = "LBL_PBRUTO6"
        Me.LBL_PBRUTO6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_PBRUTO6.Size = New System.Drawing.Size(77, 17)
        Me.LBL_PBRUTO6.TabIndex = 385
        Me.LBL_PBRUTO6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'Label53
        Me.Label53.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label53.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label53.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label53.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label53.Location = New System.Drawing.Point(61, 93)
        Me.Label53.Name = "Label53"
        Me.Label53.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label53.Size = New System.Drawing.Size(69, 17)
        Me.Label53.TabIndex = 384
        Me.Label53.Text = "Preço Bruto"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'LBL_MULTV6
        Me.LBL_MULTV6.BackColor = System.Drawing.SystemColors.Control
        Me.LBL_MULTV6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LBL_MULTV6.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_MULTV6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_MULTV6.Location = New System.Drawing.Point(292, 116)
        Me.LBL_MULTV6.Name = "LBL_MULTV6"
        Me.LBL_MULTV6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_MULTV6.Size = New System.Drawing.Size(79, 17)
        Me.LBL_MULTV6.TabIndex = 394
        Me.LBL_MULTV6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'LBL_UNID6
        Me.LBL_UNID6.BackColor = System.Drawing.SystemColors.Control
        Me.LBL_UNID6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LBL_UNID6.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_UNID6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_UNID6.Location = New System.Drawing.Point(134, 73)
        Me.LBL_UNID6.Name = "LBL_UNID6"
        Me.LBL_UNID6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_UNID6.Size = New System.Drawing.Size(77, 17)
        Me.LBL_UNID6.TabIndex = 383
        Me.LBL_UNID6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'Label73
        Me.Label73.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label73.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label73.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label73.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label73.Location = New System.Drawing.Point(4, 4)
        Me.Label73.Name = "Label73"
        Me.Label73.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label73.Size = New System.Drawing.Size(44, 17)
        Me.Label73.TabIndex = 380
        Me.Label73.Text = "Fábrica"
        Me.Label73.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label62
        Me.Label62.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label62.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label62.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label62.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label62.Location = New System.Drawing.Point(218, 114)
        Me.Label62.Name = "Label62"
        Me.Label62.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label62.Size = New System.Drawing.Size(69, 17)
        Me.Label62.TabIndex = 393
        Me.Label62.Text = "Mult V"
        Me.Label62.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'LBL_LOCAL6
        Me.LBL_LOCAL6.BackColor = System.Drawing.SystemColors.Control
        Me.LBL_LOCAL6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LBL_LOCAL6.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_LOCAL6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_LOCAL6.Location = New System.Drawing.Point(292, 74)
        Me.LBL_LOCAL6.Name = "LBL_LOCAL6"
        Me.LBL_LOCAL6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_LOCAL6.Size = New System.Drawing.Size(79, 17)
        Me.LBL_LOCAL6.TabIndex = 383
        Me.LBL_LOCAL6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'LBL_MVA6
        Me.LBL_MVA6.BackColor = System.Drawing.SystemColors.Control
        Me.LBL_MVA6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LBL_MVA6.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_MVA6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_MVA6.Location = New System.Drawing.Point(292, 95)
        Me.LBL_MVA6.Name = "LBL_MVA6"
        Me.LBL_MVA6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_MVA6.Size = New System.Drawing.Size(79, 17)
        Me.LBL_MVA6.TabIndex = 392
        Me.LBL_MVA6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'Label69
        Me.Label69.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label69.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label69.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label69.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label69.Location = New System.Drawing.Point(65, 93)
        Me.Label69.Name = "Label69"
        Me.Label69.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label69.Size = New System.Drawing.Size(69, 17)
        Me.Label69.TabIndex = 384
        Me.Label69.Text = "Preço Bruto"
        Me.Label69.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label64
        Me.Label64.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label64.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label64.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label64.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label64.Location = New System.Drawing.Point(218, 93)
        Me.Label64.Name = "Label64"
        Me.Label64.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label64.Size = New System.Drawing.Size(69, 17)
        Me.Label64.TabIndex = 391
        Me.Label64.Text = "% MVA"
        Me.Label64.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label50
        Me.Label50.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label50.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label50.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label50.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label50.Location = New System.Drawing.Point(4, 5)
        Me.Label50.Name = "Label50"
        Me.Label50.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label50.Size = New System.Drawing.Size(42, 17)
        Me.Label50.TabIndex = 380
        Me.Label50.Text = "Grupo "
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label67
        Me.Label67.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label67.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label67.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label67.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label67.Location = New System.Drawing.Point(65, 113)
        Me.Label67.Name = "Label67"
        Me.Label67.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label67.Size = New System.Drawing.Size(69, 17)
        Me.Label67.TabIndex = 386
        Me.Label67.Text = "Preço Oferta"
        Me.Label67.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'LBL_N_ITEM6
        Me.LBL_N_ITEM6.BackColor = System.Drawing.SystemColors.Control
        Me.LBL_N_ITEM6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LBL_N_ITEM6.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_N_ITEM6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_N_ITEM6.Location = New System.Drawing.Point(4, 51)
        Me.LBL_N_ITEM6.Name = "LBL_N_ITEM6"
        Me.LBL_N_ITEM6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_N_ITEM6.Size = New System.Drawing.Size(370, 17)
        Me.LBL_N_ITEM6.TabIndex = 375
        Me.LBL_N_ITEM6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'Label39
        Me.Label39.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label39.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label39.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label39.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label39.Location = New System.Drawing.Point(4, 27)
        Me.Label39.Name = "Label39"
        Me.Label39.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label39.Size = New System.Drawing.Size(44, 17)
        Me.Label39.TabIndex = 376
        Me.Label39.Text = "Código "
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label75
        Me.Label75.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label75.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label75.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label75.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label75.Location = New System.Drawing.Point(4, 28)
        Me.Label75.Name = "Label75"
        Me.Label75.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label75.Size = New System.Drawing.Size(42, 17)
        Me.Label75.TabIndex = 376
        Me.Label75.Text = "Código "
        Me.Label75.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'LBL_POFERTA6
        Me.LBL_POFERTA6.BackColor = System.Drawing.SystemColors.Control
        Me.LBL_POFERTA6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LBL_POFERTA6.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_POFERTA6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_POFERTA6.Location = New System.Drawing.Point(134, 113)
        Me.LBL_POFERTA6.Name = "LBL_POFERTA6"
        Me.LBL_POFERTA6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_POFERTA6.Size = New System.Drawing.Size(77, 17)
        Me.LBL_POFERTA6.TabIndex = 387
        Me.LBL_POFERTA6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'ListView_Aplic6
        Me.ListView_Aplic6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListView_Aplic6.BackColor = System.Drawing.Color.White
        Me.ListView_Aplic6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ListView_Aplic6.Location = New System.Drawing.Point(4, 435)
        Me.ListView_Aplic6.Name = "ListView_Aplic6"
        Me.ListView_Aplic6.ReadOnly = True
        Me.ListView_Aplic6.Size = New System.Drawing.Size(470, 144)
        Me.ListView_Aplic6.TabIndex = 449
        Me.ListView_Aplic6.Text = ""
        'Panel6
        Me.Panel6.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Controls.Add(Me.DataGridView_Equiv7)
        Me.Panel6.Controls.Add(Me.Panel8)
        Me.Panel6.Controls.Add(Me.PictureBox7)
        Me.Panel6.Controls.Add(Me.ListView_Aplic7)
        Me.Panel6.Location = New System.Drawing.Point(488, 3)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(480, 584)
        Me.Panel6.TabIndex = 1
        'DataGridView_Equiv7
        Me.DataGridView_Equiv7.AllowUserToAddRows = False
        Me.DataGridView_Equiv7.AllowUserToDeleteRows = False
        Me.DataGridView_Equiv7.AllowUserToOrderColumns = True
        Me.DataGridView_Equiv7.AllowUserToResizeRows = False
        DataGridViewCellStyle57.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.DataGridView_Equiv7.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle57
        Me.DataGridView_Equiv7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridView_Equiv7.BackgroundColor = System.Drawing.Color.White
        Me.DataGridView_Equiv7.ColumnHeadersHeight = 20
        Me.DataGridView_Equiv7.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridView_Equiv7.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.EQUIV_GRUPO7, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn7, Me.EQUIV_SALDO7})
        Me.DataGridView_Equiv7.Location = New System.Drawing.Point(3, 435)
        Me.DataGridView_Equiv7.MultiSelect = False
        Me.DataGridView_Equiv7.Name = "DataGridView_Equiv7"
        Me.DataGridView_Equiv7.ReadOnly = True
        Me.DataGridView_Equiv7.RowHeadersVisible = False
        Me.DataGridView_Equiv7.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.White
        Me.DataGridView_Equiv7.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Black
        Me.DataGridView_Equiv7.RowTemplate.Height = 18
        Me.DataGridView_Equiv7.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView_Equiv7.Size = New System.Drawing.Size(472, 148)
        Me.DataGridView_Equiv7.TabIndex = 423
        Me.DataGridView_Equiv7.TabStop = False
        'EQUIV_GRUPO7
        Me.EQUIV_GRUPO7.DataPropertyName = "EQUIV_GRUPO"
        Me.EQUIV_GRUPO7.HeaderText = "Grupo"
        Me.EQUIV_GRUPO7.Name = "EQUIV_GRUPO7"
        Me.EQUIV_GRUPO7.ReadOnly = True
        Me.EQUIV_GRUPO7.Width = 44
        'DataGridViewTextBoxColumn2
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "EQUIV_COD_USER"
        Me.DataGridViewTextBoxColumn2.HeaderText = "Equivalente"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        'DataGridViewTextBoxColumn3
        Me.DataGridViewTextBoxColumn3.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "EQUIV_PRECO"
        DataGridViewCellStyle58.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle58
        Me.DataGridViewTextBoxColumn3.HeaderText = "Preço"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Width = 60
        'DataGridViewTextBoxColumn4
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "EQUIV_PROMOCAO"
        DataGridViewCellStyle59.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle59
        Me.DataGridViewTextBoxColumn4.HeaderText = "Promoção"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Width = 60
        'DataGridViewTextBoxColumn5
        Me.DataGridViewTextBoxColumn5.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "EQUIV_NOME"
        Me.DataGridViewTextBoxColumn5.HeaderText = "Nome"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Width = 60
        'DataGridViewTextBoxColumn6
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "EQUIV_EMBALAGEM"
        Me.DataGridViewTextBoxColumn6.HeaderText = "Embalagem"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Visible = False
        'DataGridViewTextBoxColumn7
        Me.DataGridViewTextBoxColumn7.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "EQUIV_CODIGO"
        Me.DataGridViewTextBoxColumn7.HeaderText = "Equivalente"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.Visible = False
        Me.DataGridViewTextBoxColumn7.Width = 88
        'EQUIV_SALDO7
        Me.EQUIV_SALDO7.DataPropertyName = "EQUIV_SALDO"
        DataGridViewCellStyle60.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.EQUIV_SALDO7.DefaultCellStyle = DataGridViewCellStyle60
        Me.EQUIV_SALDO7.HeaderText = "Saldo"
        Me.EQUIV_SALDO7.Name = "EQUIV_SALDO7"
        Me.EQUIV_SALDO7.ReadOnly = True
        Me.EQUIV_SALDO7.Width = 60
        'Panel8
        Me.Panel8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel8.Controls.Add(Me.LBL_COD_FABRICA_7)
        Me.Panel8.Controls.Add(Me.OPT_EQUIV7)
        Me.Panel8.Controls.Add(Me.OPT_APLIC7)
        Me.Panel8.Controls.Add(Me.PictureBox10)
        Me.Panel8.Controls.Add(Me.LBL_GRUPO7)
        Me.Panel8.Controls.Add(Me.Label14)
        Me.Panel8.Controls.Add(Me.LBL_LOCAL7)
        Me.Panel8.Controls.Add(Me.LBL_PBRUTO7)
        Me.Panel8.Controls.Add(Me.TXT_COD_ITEM7)
        Me.Panel8.Controls.Add(Me.Label27)
        Me.Panel8.Controls.Add(Me.Label4)
        Me.Panel8.Controls.Add(Me.LBL_UNID7)
        Me.Panel8.Controls.Add(Me.Label6)
        Me.Panel8.Controls.Add(Me.Label29)
        Me.Panel8.Controls.Add(Me.Label16)
        Me.Panel8.Controls.Add(Me.LBL_MULTV7)
        Me.Panel8.Controls.Add(Me.Label22)
        Me.Panel8.Controls.Add(Me.LBL_MVA7)
        Me.Panel8.Controls.Add(Me.LBL_POFERTA7)
        Me.Panel8.Controls.Add(Me.Label33)
        Me.Panel8.Controls.Add(Me.LBL_N_ITEM7)
        Me.Panel8.Location = New System.Drawing.Point(3, 301)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(472, 132)
        Me.Panel8.TabIndex = 421
        'LBL_COD_FABRICA_7
        Me.LBL_COD_FABRICA_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_COD_FABRICA_7.Location = New System.Drawing.Point(277, 26)
        Me.LBL_COD_FABRICA_7.Name = "LBL_COD_FABRICA_7"
        Me.LBL_COD_FABRICA_7.Size = New System.Drawing.Size(188, 15)
        Me.LBL_COD_FABRICA_7.TabIndex = 425
        Me.LBL_COD_FABRICA_7.Text = "LBL_COD_FABRICA_7"
        'OPT_EQUIV7
        Me.OPT_EQUIV7.Appearance = System.Windows.Forms.Appearance.Button
        Me.OPT_EQUIV7.AutoSize = True
        Me.OPT_EQUIV7.Checked = True
        Me.OPT_EQUIV7.Location = New System.Drawing.Point(12, 101)
        Me.OPT_EQUIV7.Name = "OPT_EQUIV7"
        Me.OPT_EQUIV7.Size = New System.Drawing.Size(44, 23)
        Me.OPT_EQUIV7.TabIndex = 424
        Me.OPT_EQUIV7.TabStop = True
        Me.OPT_EQUIV7.Text = "Equiv"
        Me.ToolTip1.SetToolTip(Me.OPT_EQUIV7, "Mostra Tabela de Equivalentes")
        Me.OPT_EQUIV7.UseVisualStyleBackColor = True
        'OPT_APLIC7
        Me.OPT_APLIC7.Appearance = System.Windows.Forms.Appearance.Button
        Me.OPT_APLIC7.Location = New System.Drawing.Point(12, 74)
        Me.OPT_APLIC7.Name = "OPT_APLIC7"
        Me.OPT_APLIC7.Size = New System.Drawing.Size(44, 23)
        Me.OPT_APLIC7.TabIndex = 423
        Me.OPT_APLIC7.Text = "Aplic"
        Me.ToolTip1.SetToolTip(Me.OPT_APLIC7, "Mostra Tabela de Aplicações")
        Me.OPT_APLIC7.UseVisualStyleBackColor = True
        'PictureBox10
        Me.PictureBox10.ErrorImage = My.Resources.Resources.PesquisaFoco
        Me.PictureBox10.Image = My.Resources.Resources.Pesquisa
        Me.PictureBox10.InitialImage = My.Resources.Resources.Pesquisa
        Me.PictureBox10.Location = New System.Drawing.Point(247, 24)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Size = New System.Drawing.Size(24, 20)
        Me.PictureBox10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox10.TabIndex = 422
        Me.PictureBox10.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox10, "Tabela de Grupos")
        'LBL_GRUPO7
        Me.LBL_GRUPO7.BackColor = System.Drawing.SystemColors.Control
        Me.LBL_GRUPO7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LBL_GRUPO7.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_GRUPO7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_GRUPO7.Location = New System.Drawing.Point(51, 4)
        Me.LBL_GRUPO7.Name = "LBL_GRUPO7"
        Me.LBL_GRUPO7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_GRUPO7.Size = New System.Drawing.Size(48, 17)
        Me.LBL_GRUPO7.TabIndex = 421
        Me.LBL_GRUPO7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'Label14
        Me.Label14.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(3, 3)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(44, 17)
        Me.Label14.TabIndex = 380
        Me.Label14.Text = "Fábrica"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'LBL_LOCAL7
        Me.LBL_LOCAL7.BackColor = System.Drawing.SystemColors.Control
        Me.LBL_LOCAL7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LBL_LOCAL7.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_LOCAL7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_LOCAL7.Location = New System.Drawing.Point(293, 70)
        Me.LBL_LOCAL7.Name = "LBL_LOCAL7"
        Me.LBL_LOCAL7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_LOCAL7.Size = New System.Drawing.Size(79, 17)
        Me.LBL_LOCAL7.TabIndex = 383
        Me.LBL_LOCAL7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'LBL_PBRUTO7
        Me.LBL_PBRUTO7.BackColor = System.Drawing.SystemColors.Control
        Me.LBL_PBRUTO7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LBL_PBRUTO7.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_PBRUTO7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_PBRUTO7.Location = New System.Drawing.Point(138, 91)
        Me.LBL_PBRUTO7.Name = "LBL_PBRUTO7"
        Me.LBL_PBRUTO7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_PBRUTO7.Size = New System.Drawing.Size(77, 17)
        Me.LBL_PBRUTO7.TabIndex = 385
        Me.LBL_PBRUTO7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'TXT_COD_ITEM7
        Me.TXT_COD_ITEM7.AcceptsReturn = True
        Me.TXT_COD_ITEM7.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_COD_ITEM7.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TXT_COD_ITEM7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TXT_COD_ITEM7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TXT_COD_ITEM7.Location = New System.Drawing.Point(51, 24)
        Me.TXT_COD_ITEM7.MaxLength = 0
        Me.TXT_COD_ITEM7.Name = "TXT_COD_ITEM7"
        Me.TXT_COD_ITEM7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TXT_COD_ITEM7.Size = New System.Drawing.Size(196, 20)
        Me.TXT_COD_ITEM7.TabIndex = 374
        'Label27
        Me.Label27.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label27.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label27.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label27.Location = New System.Drawing.Point(221, 91)
        Me.Label27.Name = "Label27"
        Me.Label27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label27.Size = New System.Drawing.Size(69, 17)
        Me.Label27.TabIndex = 391
        Me.Label27.Text = "% MVA"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label4
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(65, 70)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(69, 17)
        Me.Label4.TabIndex = 415
        Me.Label4.Text = "Unid"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'LBL_UNID7
        Me.LBL_UNID7.BackColor = System.Drawing.SystemColors.Control
        Me.LBL_UNID7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LBL_UNID7.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_UNID7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_UNID7.Location = New System.Drawing.Point(138, 70)
        Me.LBL_UNID7.Name = "LBL_UNID7"
        Me.LBL_UNID7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_UNID7.Size = New System.Drawing.Size(77, 17)
        Me.LBL_UNID7.TabIndex = 414
        Me.LBL_UNID7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'Label6
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(65, 91)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(69, 17)
        Me.Label6.TabIndex = 384
        Me.Label6.Text = "Preço Bruto"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label29
        Me.Label29.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label29.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label29.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29.Location = New System.Drawing.Point(221, 71)
        Me.Label29.Name = "Label29"
        Me.Label29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label29.Size = New System.Drawing.Size(69, 17)
        Me.Label29.TabIndex = 414
        Me.Label29.Text = "Local"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label16
        Me.Label16.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label16.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(65, 111)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(69, 17)
        Me.Label16.TabIndex = 386
        Me.Label16.Text = "Preço Oferta"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'LBL_MULTV7
        Me.LBL_MULTV7.BackColor = System.Drawing.SystemColors.Control
        Me.LBL_MULTV7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LBL_MULTV7.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_MULTV7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_MULTV7.Location = New System.Drawing.Point(293, 112)
        Me.LBL_MULTV7.Name = "LBL_MULTV7"
        Me.LBL_MULTV7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_MULTV7.Size = New System.Drawing.Size(79, 17)
        Me.LBL_MULTV7.TabIndex = 396
        Me.LBL_MULTV7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'Label22
        Me.Label22.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label22.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label22.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Location = New System.Drawing.Point(3, 25)
        Me.Label22.Name = "Label22"
        Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label22.Size = New System.Drawing.Size(44, 17)
        Me.Label22.TabIndex = 376
        Me.Label22.Text = "Código "
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'LBL_MVA7
        Me.LBL_MVA7.BackColor = System.Drawing.SystemColors.Control
        Me.LBL_MVA7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LBL_MVA7.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_MVA7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_MVA7.Location = New System.Drawing.Point(293, 91)
        Me.LBL_MVA7.Name = "LBL_MVA7"
        Me.LBL_MVA7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_MVA7.Size = New System.Drawing.Size(79, 17)
        Me.LBL_MVA7.TabIndex = 395
        Me.LBL_MVA7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'LBL_POFERTA7
        Me.LBL_POFERTA7.BackColor = System.Drawing.SystemColors.Control
        Me.LBL_POFERTA7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LBL_POFERTA7.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_POFERTA7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_POFERTA7.Location = New System.Drawing.Point(138, 111)
        Me.LBL_POFERTA7.Name = "LBL_POFERTA7"
        Me.LBL_POFERTA7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_POFERTA7.Size = New System.Drawing.Size(77, 17)
        Me.LBL_POFERTA7.TabIndex = 387
        Me.LBL_POFERTA7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'Label33
        Me.Label33.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label33.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label33.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label33.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label33.Location = New System.Drawing.Point(221, 112)
        Me.Label33.Name = "Label33"
        Me.Label33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label33.Size = New System.Drawing.Size(69, 17)
        Me.Label33.TabIndex = 393
        Me.Label33.Text = "Mult V"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'LBL_N_ITEM7
        Me.LBL_N_ITEM7.BackColor = System.Drawing.SystemColors.Control
        Me.LBL_N_ITEM7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LBL_N_ITEM7.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_N_ITEM7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_N_ITEM7.Location = New System.Drawing.Point(3, 48)
        Me.LBL_N_ITEM7.Name = "LBL_N_ITEM7"
        Me.LBL_N_ITEM7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_N_ITEM7.Size = New System.Drawing.Size(369, 17)
        Me.LBL_N_ITEM7.TabIndex = 375
        Me.LBL_N_ITEM7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'PictureBox7
        Me.PictureBox7.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox7.BackColor = System.Drawing.Color.White
        Me.PictureBox7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox7.Location = New System.Drawing.Point(64, 3)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(300, 295)
        Me.PictureBox7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox7.TabIndex = 373
        Me.PictureBox7.TabStop = False
        'ListView_Aplic7
        Me.ListView_Aplic7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListView_Aplic7.BackColor = System.Drawing.Color.White
        Me.ListView_Aplic7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ListView_Aplic7.Location = New System.Drawing.Point(3, 433)
        Me.ListView_Aplic7.Name = "ListView_Aplic7"
        Me.ListView_Aplic7.ReadOnly = True
        Me.ListView_Aplic7.Size = New System.Drawing.Size(471, 146)
        Me.ListView_Aplic7.TabIndex = 449
        Me.ListView_Aplic7.Text = ""
        'TabPage1
        Me.TabPage1.Controls.Add(Me.TableLayoutPanel1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(977, 596)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "4 Itens"
        Me.TabPage1.UseVisualStyleBackColor = True
        'TableLayoutPanel1
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel4, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel3, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.GrowStyle = System.Windows.Forms.TableLayoutPanelGrowStyle.FixedSize
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 49.89899!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.10101!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(971, 590)
        Me.TableLayoutPanel1.TabIndex = 2
        'Panel4
        Me.Panel4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.DataGridView_Equiv4)
        Me.Panel4.Controls.Add(Me.Panel16)
        Me.Panel4.Controls.Add(Me.Panel15)
        Me.Panel4.Controls.Add(Me.PictureBox9)
        Me.Panel4.Controls.Add(Me.ListView_Aplic4)
        Me.Panel4.Location = New System.Drawing.Point(488, 297)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(480, 290)
        Me.Panel4.TabIndex = 3
        'DataGridView_Equiv4
        Me.DataGridView_Equiv4.AllowUserToAddRows = False
        Me.DataGridView_Equiv4.AllowUserToDeleteRows = False
        Me.DataGridView_Equiv4.AllowUserToOrderColumns = True
        Me.DataGridView_Equiv4.AllowUserToResizeRows = False
        DataGridViewCellStyle61.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.DataGridView_Equiv4.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle61
        Me.DataGridView_Equiv4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridView_Equiv4.BackgroundColor = System.Drawing.Color.White
        Me.DataGridView_Equiv4.ColumnHeadersHeight = 20
        Me.DataGridView_Equiv4.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridView_Equiv4.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.EQUIV_GRUPO4, Me.DataGridViewTextBoxColumn30, Me.DataGridViewTextBoxColumn31, Me.DataGridViewTextBoxColumn32, Me.DataGridViewTextBoxColumn33, Me.DataGridViewTextBoxColumn34, Me.DataGridViewTextBoxColumn35, Me.EQUIV_SALDO4})
        Me.DataGridView_Equiv4.Location = New System.Drawing.Point(194, 193)
        Me.DataGridView_Equiv4.MultiSelect = False
        Me.DataGridView_Equiv4.Name = "DataGridView_Equiv4"
        Me.DataGridView_Equiv4.ReadOnly = True
        Me.DataGridView_Equiv4.RowHeadersVisible = False
        Me.DataGridView_Equiv4.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.White
        Me.DataGridView_Equiv4.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Black
        Me.DataGridView_Equiv4.RowTemplate.Height = 18
        Me.DataGridView_Equiv4.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView_Equiv4.Size = New System.Drawing.Size(282, 95)
        Me.DataGridView_Equiv4.TabIndex = 427
        Me.DataGridView_Equiv4.TabStop = False
        'EQUIV_GRUPO4
        Me.EQUIV_GRUPO4.DataPropertyName = "EQUIV_GRUPO"
        Me.EQUIV_GRUPO4.HeaderText = "Grupo"
        Me.EQUIV_GRUPO4.Name = "EQUIV_GRUPO4"
        Me.EQUIV_GRUPO4.ReadOnly = True
        Me.EQUIV_GRUPO4.Width = 44
        'DataGridViewTextBoxColumn30
        Me.DataGridViewTextBoxColumn30.DataPropertyName = "EQUIV_COD_USER"
        Me.DataGridViewTextBoxColumn30.HeaderText = "Equivalente"
        Me.DataGridViewTextBoxColumn30.Name = "DataGridViewTextBoxColumn30"
        Me.DataGridViewTextBoxColumn30.ReadOnly = True
        'DataGridViewTextBoxColumn31
        Me.DataGridViewTextBoxColumn31.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn31.DataPropertyName = "EQUIV_PRECO"
        DataGridViewCellStyle62.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn31.DefaultCellStyle = DataGridViewCellStyle62
        Me.DataGridViewTextBoxColumn31.HeaderText = "Preço"
        Me.DataGridViewTextBoxColumn31.Name = "DataGridViewTextBoxColumn31"
        Me.DataGridViewTextBoxColumn31.ReadOnly = True
        Me.DataGridViewTextBoxColumn31.Width = 60
        'DataGridViewTextBoxColumn32
        Me.DataGridViewTextBoxColumn32.DataPropertyName = "EQUIV_PROMOCAO"
        DataGridViewCellStyle63.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn32.DefaultCellStyle = DataGridViewCellStyle63
        Me.DataGridViewTextBoxColumn32.HeaderText = "Promoção"
        Me.DataGridViewTextBoxColumn32.Name = "DataGridViewTextBoxColumn32"
        Me.DataGridViewTextBoxColumn32.ReadOnly = True
        Me.DataGridViewTextBoxColumn32.Width = 60
        'DataGridViewTextBoxColumn33
        Me.DataGridViewTextBoxColumn33.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn33.DataPropertyName = "EQUIV_NOME"
        Me.DataGridViewTextBoxColumn33.HeaderText = "Nome"
        Me.DataGridViewTextBoxColumn33.Name = "DataGridViewTextBoxColumn33"
        Me.DataGridViewTextBoxColumn33.ReadOnly = True
        Me.DataGridViewTextBoxColumn33.Width = 60
        'DataGridViewTextBoxColumn34
        Me.DataGridViewTextBoxColumn34.DataPropertyName = "EQUIV_EMBALAGEM"
        Me.DataGridViewTextBoxColumn34.HeaderText = "Embalagem"
        Me.DataGridViewTextBoxColumn34.Name = "DataGridViewTextBoxColumn34"
        Me.DataGridViewTextBoxColumn34.ReadOnly = True
        Me.DataGridViewTextBoxColumn34.Visible = False
        'DataGridViewTextBoxColumn35
        Me.DataGridViewTextBoxColumn35.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn35.DataPropertyName = "EQUIV_CODIGO"
        Me.DataGridViewTextBoxColumn35.HeaderText = "Equivalente"
        Me.DataGridViewTextBoxColumn35.Name = "DataGridViewTextBoxColumn35"
        Me.DataGridViewTextBoxColumn35.ReadOnly = True
        Me.DataGridViewTextBoxColumn35.Visible = False
        Me.DataGridViewTextBoxColumn35.Width = 88
        'EQUIV_SALDO4
        Me.EQUIV_SALDO4.DataPropertyName = "EQUIV_SALDO"
        DataGridViewCellStyle64.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.EQUIV_SALDO4.DefaultCellStyle = DataGridViewCellStyle64
        Me.EQUIV_SALDO4.HeaderText = "Saldo"
        Me.EQUIV_SALDO4.Name = "EQUIV_SALDO4"
        Me.EQUIV_SALDO4.ReadOnly = True
        Me.EQUIV_SALDO4.Width = 60
        'Panel16
        Me.Panel16.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel16.Controls.Add(Me.LBL_COD_FABRICA_4)
        Me.Panel16.Controls.Add(Me.PictureBox2)
        Me.Panel16.Controls.Add(Me.LBL_GRUPO4)
        Me.Panel16.Controls.Add(Me.Label41)
        Me.Panel16.Controls.Add(Me.Label34)
        Me.Panel16.Controls.Add(Me.LBL_N_ITEM4)
        Me.Panel16.Controls.Add(Me.LBL_MVA4)
        Me.Panel16.Controls.Add(Me.LBL_MULTV4)
        Me.Panel16.Controls.Add(Me.Label30)
        Me.Panel16.Controls.Add(Me.LBL_POFERTA4)
        Me.Panel16.Controls.Add(Me.LBL_UNID4)
        Me.Panel16.Controls.Add(Me.Label43)
        Me.Panel16.Controls.Add(Me.LBL_LOCAL4)
        Me.Panel16.Controls.Add(Me.Label40)
        Me.Panel16.Controls.Add(Me.Label36)
        Me.Panel16.Controls.Add(Me.Label32)
        Me.Panel16.Controls.Add(Me.TXT_COD_ITEM4)
        Me.Panel16.Controls.Add(Me.Label38)
        Me.Panel16.Controls.Add(Me.LBL_PBRUTO4)
        Me.Panel16.Location = New System.Drawing.Point(194, 3)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(282, 171)
        Me.Panel16.TabIndex = 417
        'LBL_COD_FABRICA_4
        Me.LBL_COD_FABRICA_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_COD_FABRICA_4.Location = New System.Drawing.Point(182, 30)
        Me.LBL_COD_FABRICA_4.Name = "LBL_COD_FABRICA_4"
        Me.LBL_COD_FABRICA_4.Size = New System.Drawing.Size(188, 15)
        Me.LBL_COD_FABRICA_4.TabIndex = 423
        Me.LBL_COD_FABRICA_4.Text = "LBL_COD_FABRICA_4"
        'PictureBox2
        Me.PictureBox2.ErrorImage = My.Resources.Resources.PesquisaFoco
        Me.PictureBox2.Image = My.Resources.Resources.Pesquisa
        Me.PictureBox2.InitialImage = My.Resources.Resources.Pesquisa
        Me.PictureBox2.Location = New System.Drawing.Point(152, 27)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(24, 20)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 407
        Me.PictureBox2.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox2, "Tabela de Grupos")
        'LBL_GRUPO4
        Me.LBL_GRUPO4.BackColor = System.Drawing.SystemColors.Control
        Me.LBL_GRUPO4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LBL_GRUPO4.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_GRUPO4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_GRUPO4.Location = New System.Drawing.Point(53, 5)
        Me.LBL_GRUPO4.Name = "LBL_GRUPO4"
        Me.LBL_GRUPO4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_GRUPO4.Size = New System.Drawing.Size(52, 17)
        Me.LBL_GRUPO4.TabIndex = 406
        Me.LBL_GRUPO4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'Label41
        Me.Label41.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label41.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label41.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label41.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label41.Location = New System.Drawing.Point(3, 3)
        Me.Label41.Name = "Label41"
        Me.Label41.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label41.Size = New System.Drawing.Size(44, 17)
        Me.Label41.TabIndex = 380
        Me.Label41.Text = "Fábrica"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label34
        Me.Label34.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label34.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label34.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label34.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label34.Location = New System.Drawing.Point(2, 108)
        Me.Label34.Name = "Label34"
        Me.Label34.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label34.Size = New System.Drawing.Size(39, 17)
        Me.Label34.TabIndex = 397
        Me.Label34.Text = "Mult V"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'LBL_N_ITEM4
        Me.LBL_N_ITEM4.BackColor = System.Drawing.SystemColors.Control
        Me.LBL_N_ITEM4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LBL_N_ITEM4.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_N_ITEM4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_N_ITEM4.Location = New System.Drawing.Point(2, 50)
        Me.LBL_N_ITEM4.Name = "LBL_N_ITEM4"
        Me.LBL_N_ITEM4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_N_ITEM4.Size = New System.Drawing.Size(185, 34)
        Me.LBL_N_ITEM4.TabIndex = 375
        Me.LBL_N_ITEM4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'LBL_MVA4
        Me.LBL_MVA4.BackColor = System.Drawing.SystemColors.Control
        Me.LBL_MVA4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LBL_MVA4.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_MVA4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_MVA4.Location = New System.Drawing.Point(139, 108)
        Me.LBL_MVA4.Name = "LBL_MVA4"
        Me.LBL_MVA4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_MVA4.Size = New System.Drawing.Size(47, 17)
        Me.LBL_MVA4.TabIndex = 405
        Me.LBL_MVA4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'LBL_MULTV4
        Me.LBL_MULTV4.BackColor = System.Drawing.SystemColors.Control
        Me.LBL_MULTV4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LBL_MULTV4.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_MULTV4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_MULTV4.Location = New System.Drawing.Point(44, 108)
        Me.LBL_MULTV4.Name = "LBL_MULTV4"
        Me.LBL_MULTV4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_MULTV4.Size = New System.Drawing.Size(50, 17)
        Me.LBL_MULTV4.TabIndex = 398
        Me.LBL_MULTV4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'Label30
        Me.Label30.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label30.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label30.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label30.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label30.Location = New System.Drawing.Point(97, 107)
        Me.Label30.Name = "Label30"
        Me.Label30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label30.Size = New System.Drawing.Size(40, 17)
        Me.Label30.TabIndex = 404
        Me.Label30.Text = "%MVA"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'LBL_POFERTA4
        Me.LBL_POFERTA4.BackColor = System.Drawing.SystemColors.Control
        Me.LBL_POFERTA4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LBL_POFERTA4.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_POFERTA4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_POFERTA4.Location = New System.Drawing.Point(75, 148)
        Me.LBL_POFERTA4.Name = "LBL_POFERTA4"
        Me.LBL_POFERTA4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_POFERTA4.Size = New System.Drawing.Size(77, 17)
        Me.LBL_POFERTA4.TabIndex = 387
        Me.LBL_POFERTA4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'LBL_UNID4
        Me.LBL_UNID4.BackColor = System.Drawing.SystemColors.Control
        Me.LBL_UNID4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LBL_UNID4.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_UNID4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_UNID4.Location = New System.Drawing.Point(44, 87)
        Me.LBL_UNID4.Name = "LBL_UNID4"
        Me.LBL_UNID4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_UNID4.Size = New System.Drawing.Size(50, 17)
        Me.LBL_UNID4.TabIndex = 383
        Me.LBL_UNID4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'Label43
        Me.Label43.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label43.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label43.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label43.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label43.Location = New System.Drawing.Point(5, 28)
        Me.Label43.Name = "Label43"
        Me.Label43.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label43.Size = New System.Drawing.Size(42, 17)
        Me.Label43.TabIndex = 376
        Me.Label43.Text = "Código "
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'LBL_LOCAL4
        Me.LBL_LOCAL4.BackColor = System.Drawing.SystemColors.Control
        Me.LBL_LOCAL4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LBL_LOCAL4.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_LOCAL4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_LOCAL4.Location = New System.Drawing.Point(139, 88)
        Me.LBL_LOCAL4.Name = "LBL_LOCAL4"
        Me.LBL_LOCAL4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_LOCAL4.Size = New System.Drawing.Size(47, 17)
        Me.LBL_LOCAL4.TabIndex = 403
        Me.LBL_LOCAL4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'Label40
        Me.Label40.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label40.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label40.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label40.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label40.Location = New System.Drawing.Point(3, 87)
        Me.Label40.Name = "Label40"
        Me.Label40.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label40.Size = New System.Drawing.Size(38, 17)
        Me.Label40.TabIndex = 382
        Me.Label40.Text = "Unid"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label36
        Me.Label36.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label36.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label36.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label36.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label36.Location = New System.Drawing.Point(3, 148)
        Me.Label36.Name = "Label36"
        Me.Label36.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label36.Size = New System.Drawing.Size(69, 17)
        Me.Label36.TabIndex = 386
        Me.Label36.Text = "Preço Oferta"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label32
        Me.Label32.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label32.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label32.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label32.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label32.Location = New System.Drawing.Point(97, 87)
        Me.Label32.Name = "Label32"
        Me.Label32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label32.Size = New System.Drawing.Size(40, 17)
        Me.Label32.TabIndex = 402
        Me.Label32.Text = "Local"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'TXT_COD_ITEM4
        Me.TXT_COD_ITEM4.AcceptsReturn = True
        Me.TXT_COD_ITEM4.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_COD_ITEM4.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TXT_COD_ITEM4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TXT_COD_ITEM4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TXT_COD_ITEM4.Location = New System.Drawing.Point(50, 27)
        Me.TXT_COD_ITEM4.MaxLength = 0
        Me.TXT_COD_ITEM4.Name = "TXT_COD_ITEM4"
        Me.TXT_COD_ITEM4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TXT_COD_ITEM4.Size = New System.Drawing.Size(102, 20)
        Me.TXT_COD_ITEM4.TabIndex = 374
        'Label38
        Me.Label38.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label38.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label38.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label38.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label38.Location = New System.Drawing.Point(3, 128)
        Me.Label38.Name = "Label38"
        Me.Label38.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label38.Size = New System.Drawing.Size(69, 17)
        Me.Label38.TabIndex = 384
        Me.Label38.Text = "Preço Bruto"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'LBL_PBRUTO4
        Me.LBL_PBRUTO4.BackColor = System.Drawing.SystemColors.Control
        Me.LBL_PBRUTO4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LBL_PBRUTO4.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_PBRUTO4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_PBRUTO4.Location = New System.Drawing.Point(75, 128)
        Me.LBL_PBRUTO4.Name = "LBL_PBRUTO4"
        Me.LBL_PBRUTO4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_PBRUTO4.Size = New System.Drawing.Size(77, 17)
        Me.LBL_PBRUTO4.TabIndex = 385
        Me.LBL_PBRUTO4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'Panel15
        Me.Panel15.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel15.Controls.Add(Me.OPT_EQUIV4)
        Me.Panel15.Controls.Add(Me.OPT_APLIC4)
        Me.Panel15.Location = New System.Drawing.Point(11, 246)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(175, 41)
        Me.Panel15.TabIndex = 416
        'OPT_EQUIV4
        Me.OPT_EQUIV4.Appearance = System.Windows.Forms.Appearance.Button
        Me.OPT_EQUIV4.AutoSize = True
        Me.OPT_EQUIV4.Checked = True
        Me.OPT_EQUIV4.Location = New System.Drawing.Point(124, 9)
        Me.OPT_EQUIV4.Name = "OPT_EQUIV4"
        Me.OPT_EQUIV4.Size = New System.Drawing.Size(44, 23)
        Me.OPT_EQUIV4.TabIndex = 419
        Me.OPT_EQUIV4.TabStop = True
        Me.OPT_EQUIV4.Text = "Equiv"
        Me.ToolTip1.SetToolTip(Me.OPT_EQUIV4, "Mostra Tabela de Equivalentes")
        Me.OPT_EQUIV4.UseVisualStyleBackColor = True
        'OPT_APLIC4
        Me.OPT_APLIC4.Appearance = System.Windows.Forms.Appearance.Button
        Me.OPT_APLIC4.AutoSize = True
        Me.OPT_APLIC4.Location = New System.Drawing.Point(80, 9)
        Me.OPT_APLIC4.Name = "OPT_APLIC4"
        Me.OPT_APLIC4.Size = New System.Drawing.Size(40, 23)
        Me.OPT_APLIC4.TabIndex = 418
        Me.OPT_APLIC4.Text = "Aplic"
        Me.ToolTip1.SetToolTip(Me.OPT_APLIC4, "Mostra Tabela de Aplicações")
        Me.OPT_APLIC4.UseVisualStyleBackColor = True
        'PictureBox9
        Me.PictureBox9.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox9.BackColor = System.Drawing.Color.White
        Me.PictureBox9.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox9.Location = New System.Drawing.Point(2, 2)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(190, 190)
        Me.PictureBox9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox9.TabIndex = 373
        Me.PictureBox9.TabStop = False
        'ListView_Aplic4
        Me.ListView_Aplic4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListView_Aplic4.BackColor = System.Drawing.Color.White
        Me.ListView_Aplic4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ListView_Aplic4.Location = New System.Drawing.Point(194, 193)
        Me.ListView_Aplic4.Name = "ListView_Aplic4"
        Me.ListView_Aplic4.ReadOnly = True
        Me.ListView_Aplic4.Size = New System.Drawing.Size(281, 95)
        Me.ListView_Aplic4.TabIndex = 449
        Me.ListView_Aplic4.Text = ""
        'Panel3
        Me.Panel3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.DataGridView_Equiv2)
        Me.Panel3.Controls.Add(Me.Panel12)
        Me.Panel3.Controls.Add(Me.Panel11)
        Me.Panel3.Controls.Add(Me.PictureBox6)
        Me.Panel3.Controls.Add(Me.ListView_Aplic2)
        Me.Panel3.Location = New System.Drawing.Point(3, 297)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(479, 290)
        Me.Panel3.TabIndex = 2
        'DataGridView_Equiv2
        Me.DataGridView_Equiv2.AllowUserToAddRows = False
        Me.DataGridView_Equiv2.AllowUserToDeleteRows = False
        Me.DataGridView_Equiv2.AllowUserToOrderColumns = True
        Me.DataGridView_Equiv2.AllowUserToResizeRows = False
        DataGridViewCellStyle65.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.DataGridView_Equiv2.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle65
        Me.DataGridView_Equiv2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridView_Equiv2.BackgroundColor = System.Drawing.Color.White
        Me.DataGridView_Equiv2.ColumnHeadersHeight = 20
        Me.DataGridView_Equiv2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridView_Equiv2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.EQUIV_GRUPO2, Me.DataGridViewTextBoxColumn23, Me.DataGridViewTextBoxColumn24, Me.DataGridViewTextBoxColumn25, Me.DataGridViewTextBoxColumn26, Me.DataGridViewTextBoxColumn27, Me.DataGridViewTextBoxColumn28, Me.EQUIV_SALDO2})
        Me.DataGridView_Equiv2.Location = New System.Drawing.Point(196, 193)
        Me.DataGridView_Equiv2.MultiSelect = False
        Me.DataGridView_Equiv2.Name = "DataGridView_Equiv2"
        Me.DataGridView_Equiv2.ReadOnly = True
        Me.DataGridView_Equiv2.RowHeadersVisible = False
        Me.DataGridView_Equiv2.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.White
        Me.DataGridView_Equiv2.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Black
        Me.DataGridView_Equiv2.RowTemplate.Height = 18
        Me.DataGridView_Equiv2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView_Equiv2.Size = New System.Drawing.Size(278, 96)
        Me.DataGridView_Equiv2.TabIndex = 426
        Me.DataGridView_Equiv2.TabStop = False
        'EQUIV_GRUPO2
        Me.EQUIV_GRUPO2.DataPropertyName = "EQUIV_GRUPO"
        Me.EQUIV_GRUPO2.HeaderText = "Grupo"
        Me.EQUIV_GRUPO2.Name = "EQUIV_GRUPO2"
        Me.EQUIV_GRUPO2.ReadOnly = True
        Me.EQUIV_GRUPO2.Width = 44
        'DataGridViewTextBoxColumn23
        Me.DataGridViewTextBoxColumn23.DataPropertyName = "EQUIV_COD_USER"
        Me.DataGridViewTextBoxColumn23.HeaderText = "Equivalente"
        Me.DataGridViewTextBoxColumn23.Name = "DataGridViewTextBoxColumn23"
        Me.DataGridViewTextBoxColumn23.ReadOnly = True
        'DataGridViewTextBoxColumn24
        Me.DataGridViewTextBoxColumn24.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn24.DataPropertyName = "EQUIV_PRECO"
        DataGridViewCellStyle66.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn24.DefaultCellStyle = DataGridViewCellStyle66
        Me.DataGridViewTextBoxColumn24.HeaderText = "Preço"
        Me.DataGridViewTextBoxColumn24.Name = "DataGridViewTextBoxColumn24"
        Me.DataGridViewTextBoxColumn24.ReadOnly = True
        Me.DataGridViewTextBoxColumn24.Width = 60
        'DataGridViewTextBoxColumn25
        Me.DataGridViewTextBoxColumn25.DataPropertyName = "EQUIV_PROMOCAO"
        DataGridViewCellStyle67.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn25.DefaultCellStyle = DataGridViewCellStyle67
        Me.DataGridViewTextBoxColumn25.HeaderText = "Promoção"
        Me.DataGridViewTextBoxColumn25.Name = "DataGridViewTextBoxColumn25"
        Me.DataGridViewTextBoxColumn25.ReadOnly = True
        Me.DataGridViewTextBoxColumn25.Width = 60
        'DataGridViewTextBoxColumn26
        Me.DataGridViewTextBoxColumn26.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn26.DataPropertyName = "EQUIV_NOME"
        Me.DataGridViewTextBoxColumn26.HeaderText = "Nome"
        Me.DataGridViewTextBoxColumn26.Name = "DataGridViewTextBoxColumn26"
        Me.DataGridViewTextBoxColumn26.ReadOnly = True
        Me.DataGridViewTextBoxColumn26.Width = 60
        'DataGridViewTextBoxColumn27
        Me.DataGridViewTextBoxColumn27.DataPropertyName = "EQUIV_EMBALAGEM"
        Me.DataGridViewTextBoxColumn27.HeaderText = "Embalagem"
        Me.DataGridViewTextBoxColumn27.Name = "DataGridViewTextBoxColumn27"
        Me.DataGridViewTextBoxColumn27.ReadOnly = True
        Me.DataGridViewTextBoxColumn27.Visible = False
        'DataGridViewTextBoxColumn28
        Me.DataGridViewTextBoxColumn28.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn28.DataPropertyName = "EQUIV_CODIGO"
        Me.DataGridViewTextBoxColumn28.HeaderText = "Equivalente"
        Me.DataGridViewTextBoxColumn28.Name = "DataGridViewTextBoxColumn28"
        Me.DataGridViewTextBoxColumn28.ReadOnly = True
        Me.DataGridViewTextBoxColumn28.Visible = False
        Me.DataGridViewTextBoxColumn28.Width = 88
        'EQUIV_SALDO2
        Me.EQUIV_SALDO2.DataPropertyName = "EQUIV_SALDO"
        DataGridViewCellStyle68.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.EQUIV_SALDO2.DefaultCellStyle = DataGridViewCellStyle68
        Me.EQUIV_SALDO2.HeaderText = "Saldo"
        Me.EQUIV_SALDO2.Name = "EQUIV_SALDO2"
        Me.EQUIV_SALDO2.ReadOnly = True
        Me.EQUIV_SALDO2.Width = 60
        'Panel12
        Me.Panel12.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel12.Controls.Add(Me.LBL_COD_FABRICA_2)
        Me.Panel12.Controls.Add(Me.PictureBox4)
        Me.Panel12.Controls.Add(Me.LBL_GRUPO2)
        Me.Panel12.Controls.Add(Me.Label26)
        Me.Panel12.Controls.Add(Me.Label19)
        Me.Panel12.Controls.Add(Me.Label23)
        Me.Panel12.Controls.Add(Me.LBL_N_ITEM2)
        Me.Panel12.Controls.Add(Me.LBL_MVA2)
        Me.Panel12.Controls.Add(Me.Label15)
        Me.Panel12.Controls.Add(Me.LBL_MULTV2)
        Me.Panel12.Controls.Add(Me.LBL_UNID2)
        Me.Panel12.Controls.Add(Me.LBL_POFERTA2)
        Me.Panel12.Controls.Add(Me.LBL_LOCAL2)
        Me.Panel12.Controls.Add(Me.Label28)
        Me.Panel12.Controls.Add(Me.Label25)
        Me.Panel12.Controls.Add(Me.Label17)
        Me.Panel12.Controls.Add(Me.Label21)
        Me.Panel12.Controls.Add(Me.TXT_COD_ITEM2)
        Me.Panel12.Controls.Add(Me.LBL_PBRUTO2)
        Me.Panel12.Location = New System.Drawing.Point(196, 2)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(278, 172)
        Me.Panel12.TabIndex = 413
        'LBL_COD_FABRICA_2
        Me.LBL_COD_FABRICA_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_COD_FABRICA_2.Location = New System.Drawing.Point(185, 31)
        Me.LBL_COD_FABRICA_2.Name = "LBL_COD_FABRICA_2"
        Me.LBL_COD_FABRICA_2.Size = New System.Drawing.Size(188, 15)
        Me.LBL_COD_FABRICA_2.TabIndex = 423
        Me.LBL_COD_FABRICA_2.Text = "LBL_COD_FABRICA_2"
        'PictureBox4
        Me.PictureBox4.ErrorImage = My.Resources.Resources.PesquisaFoco
        Me.PictureBox4.Image = My.Resources.Resources.Pesquisa
        Me.PictureBox4.InitialImage = My.Resources.Resources.Pesquisa
        Me.PictureBox4.Location = New System.Drawing.Point(155, 28)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(24, 20)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox4.TabIndex = 407
        Me.PictureBox4.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox4, "Tabela de Grupos")
        'LBL_GRUPO2
        Me.LBL_GRUPO2.BackColor = System.Drawing.SystemColors.Control
        Me.LBL_GRUPO2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LBL_GRUPO2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_GRUPO2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_GRUPO2.Location = New System.Drawing.Point(53, 5)
        Me.LBL_GRUPO2.Name = "LBL_GRUPO2"
        Me.LBL_GRUPO2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_GRUPO2.Size = New System.Drawing.Size(52, 17)
        Me.LBL_GRUPO2.TabIndex = 406
        Me.LBL_GRUPO2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'Label26
        Me.Label26.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label26.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label26.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label26.Location = New System.Drawing.Point(3, 4)
        Me.Label26.Name = "Label26"
        Me.Label26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label26.Size = New System.Drawing.Size(45, 17)
        Me.Label26.TabIndex = 380
        Me.Label26.Text = "Fábrica"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label19
        Me.Label19.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(2, 109)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(39, 17)
        Me.Label19.TabIndex = 397
        Me.Label19.Text = "Mult V"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label23
        Me.Label23.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label23.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label23.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label23.Location = New System.Drawing.Point(2, 130)
        Me.Label23.Name = "Label23"
        Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label23.Size = New System.Drawing.Size(69, 17)
        Me.Label23.TabIndex = 384
        Me.Label23.Text = "Preço Bruto"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'LBL_N_ITEM2
        Me.LBL_N_ITEM2.BackColor = System.Drawing.SystemColors.Control
        Me.LBL_N_ITEM2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LBL_N_ITEM2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_N_ITEM2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_N_ITEM2.Location = New System.Drawing.Point(3, 53)
        Me.LBL_N_ITEM2.Name = "LBL_N_ITEM2"
        Me.LBL_N_ITEM2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_N_ITEM2.Size = New System.Drawing.Size(180, 34)
        Me.LBL_N_ITEM2.TabIndex = 375
        Me.LBL_N_ITEM2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'LBL_MVA2
        Me.LBL_MVA2.BackColor = System.Drawing.SystemColors.Control
        Me.LBL_MVA2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LBL_MVA2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_MVA2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_MVA2.Location = New System.Drawing.Point(131, 109)
        Me.LBL_MVA2.Name = "LBL_MVA2"
        Me.LBL_MVA2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_MVA2.Size = New System.Drawing.Size(52, 17)
        Me.LBL_MVA2.TabIndex = 405
        Me.LBL_MVA2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'Label15
        Me.Label15.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label15.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(91, 108)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(36, 17)
        Me.Label15.TabIndex = 404
        Me.Label15.Text = "%MVA"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'LBL_MULTV2
        Me.LBL_MULTV2.BackColor = System.Drawing.SystemColors.Control
        Me.LBL_MULTV2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LBL_MULTV2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_MULTV2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_MULTV2.Location = New System.Drawing.Point(45, 109)
        Me.LBL_MULTV2.Name = "LBL_MULTV2"
        Me.LBL_MULTV2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_MULTV2.Size = New System.Drawing.Size(44, 17)
        Me.LBL_MULTV2.TabIndex = 398
        Me.LBL_MULTV2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'LBL_UNID2
        Me.LBL_UNID2.BackColor = System.Drawing.SystemColors.Control
        Me.LBL_UNID2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LBL_UNID2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_UNID2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_UNID2.Location = New System.Drawing.Point(45, 89)
        Me.LBL_UNID2.Name = "LBL_UNID2"
        Me.LBL_UNID2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_UNID2.Size = New System.Drawing.Size(44, 17)
        Me.LBL_UNID2.TabIndex = 383
        Me.LBL_UNID2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'LBL_POFERTA2
        Me.LBL_POFERTA2.BackColor = System.Drawing.SystemColors.Control
        Me.LBL_POFERTA2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LBL_POFERTA2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_POFERTA2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_POFERTA2.Location = New System.Drawing.Point(75, 150)
        Me.LBL_POFERTA2.Name = "LBL_POFERTA2"
        Me.LBL_POFERTA2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_POFERTA2.Size = New System.Drawing.Size(77, 17)
        Me.LBL_POFERTA2.TabIndex = 387
        Me.LBL_POFERTA2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'LBL_LOCAL2
        Me.LBL_LOCAL2.BackColor = System.Drawing.SystemColors.Control
        Me.LBL_LOCAL2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LBL_LOCAL2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_LOCAL2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_LOCAL2.Location = New System.Drawing.Point(131, 89)
        Me.LBL_LOCAL2.Name = "LBL_LOCAL2"
        Me.LBL_LOCAL2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_LOCAL2.Size = New System.Drawing.Size(52, 17)
        Me.LBL_LOCAL2.TabIndex = 403
        Me.LBL_LOCAL2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'Label28
        Me.Label28.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label28.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label28.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label28.Location = New System.Drawing.Point(3, 29)
        Me.Label28.Name = "Label28"
        Me.Label28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label28.Size = New System.Drawing.Size(44, 17)
        Me.Label28.TabIndex = 376
        Me.Label28.Text = "Código "
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label25
        Me.Label25.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label25.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label25.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label25.Location = New System.Drawing.Point(3, 89)
        Me.Label25.Name = "Label25"
        Me.Label25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label25.Size = New System.Drawing.Size(38, 17)
        Me.Label25.TabIndex = 382
        Me.Label25.Text = "Unid"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label17
        Me.Label17.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label17.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(92, 88)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(35, 17)
        Me.Label17.TabIndex = 402
        Me.Label17.Text = "Local"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label21
        Me.Label21.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label21.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(2, 150)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label21.Size = New System.Drawing.Size(69, 17)
        Me.Label21.TabIndex = 386
        Me.Label21.Text = "Preço Oferta"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'TXT_COD_ITEM2
        Me.TXT_COD_ITEM2.AcceptsReturn = True
        Me.TXT_COD_ITEM2.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_COD_ITEM2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TXT_COD_ITEM2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TXT_COD_ITEM2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TXT_COD_ITEM2.Location = New System.Drawing.Point(53, 28)
        Me.TXT_COD_ITEM2.MaxLength = 0
        Me.TXT_COD_ITEM2.Name = "TXT_COD_ITEM2"
        Me.TXT_COD_ITEM2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TXT_COD_ITEM2.Size = New System.Drawing.Size(102, 20)
        Me.TXT_COD_ITEM2.TabIndex = 374
        'LBL_PBRUTO2
        Me.LBL_PBRUTO2.BackColor = System.Drawing.SystemColors.Control
        Me.LBL_PBRUTO2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LBL_PBRUTO2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_PBRUTO2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_PBRUTO2.Location = New System.Drawing.Point(75, 130)
        Me.LBL_PBRUTO2.Name = "LBL_PBRUTO2"
        Me.LBL_PBRUTO2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_PBRUTO2.Size = New System.Drawing.Size(77, 17)
        Me.LBL_PBRUTO2.TabIndex = 385
        Me.LBL_PBRUTO2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'Panel11
        Me.Panel11.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel11.Controls.Add(Me.OPT_EQUIV2)
        Me.Panel11.Controls.Add(Me.OPT_APLIC2)
        Me.Panel11.Location = New System.Drawing.Point(12, 246)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(181, 42)
        Me.Panel11.TabIndex = 412
        'OPT_EQUIV2
        Me.OPT_EQUIV2.Appearance = System.Windows.Forms.Appearance.Button
        Me.OPT_EQUIV2.AutoSize = True
        Me.OPT_EQUIV2.Checked = True
        Me.OPT_EQUIV2.Location = New System.Drawing.Point(128, 10)
        Me.OPT_EQUIV2.Name = "OPT_EQUIV2"
        Me.OPT_EQUIV2.Size = New System.Drawing.Size(44, 23)
        Me.OPT_EQUIV2.TabIndex = 413
        Me.OPT_EQUIV2.TabStop = True
        Me.OPT_EQUIV2.Text = "Equiv"
        Me.ToolTip1.SetToolTip(Me.OPT_EQUIV2, "Mostra Tabela de Equivalentes")
        Me.OPT_EQUIV2.UseVisualStyleBackColor = True
        'OPT_APLIC2
        Me.OPT_APLIC2.Appearance = System.Windows.Forms.Appearance.Button
        Me.OPT_APLIC2.AutoSize = True
        Me.OPT_APLIC2.Location = New System.Drawing.Point(84, 10)
        Me.OPT_APLIC2.Name = "OPT_APLIC2"
        Me.OPT_APLIC2.Size = New System.Drawing.Size(40, 23)
        Me.OPT_APLIC2.TabIndex = 412
        Me.OPT_APLIC2.Text = "Aplic"
        Me.ToolTip1.SetToolTip(Me.OPT_APLIC2, "Mostra Tabela de Aplicações")
        Me.OPT_APLIC2.UseVisualStyleBackColor = True
        'PictureBox6
        Me.PictureBox6.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox6.BackColor = System.Drawing.Color.White
        Me.PictureBox6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox6.Location = New System.Drawing.Point(3, 3)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(190, 190)
        Me.PictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox6.TabIndex = 373
        Me.PictureBox6.TabStop = False
        'ListView_Aplic2
        Me.ListView_Aplic2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListView_Aplic2.BackColor = System.Drawing.Color.White
        Me.ListView_Aplic2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ListView_Aplic2.Location = New System.Drawing.Point(196, 193)
        Me.ListView_Aplic2.Name = "ListView_Aplic2"
        Me.ListView_Aplic2.ReadOnly = True
        Me.ListView_Aplic2.Size = New System.Drawing.Size(278, 92)
        Me.ListView_Aplic2.TabIndex = 449
        Me.ListView_Aplic2.Text = ""
        'Panel2
        Me.Panel2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.DataGridView_Equiv3)
        Me.Panel2.Controls.Add(Me.Panel14)
        Me.Panel2.Controls.Add(Me.Panel13)
        Me.Panel2.Controls.Add(Me.PictureBox12)
        Me.Panel2.Controls.Add(Me.ListView_Aplic3)
        Me.Panel2.Location = New System.Drawing.Point(488, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(480, 288)
        Me.Panel2.TabIndex = 1
        'DataGridView_Equiv3
        Me.DataGridView_Equiv3.AllowUserToAddRows = False
        Me.DataGridView_Equiv3.AllowUserToDeleteRows = False
        Me.DataGridView_Equiv3.AllowUserToOrderColumns = True
        Me.DataGridView_Equiv3.AllowUserToResizeRows = False
        DataGridViewCellStyle69.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.DataGridView_Equiv3.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle69
        Me.DataGridView_Equiv3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridView_Equiv3.BackgroundColor = System.Drawing.Color.White
        Me.DataGridView_Equiv3.ColumnHeadersHeight = 20
        Me.DataGridView_Equiv3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridView_Equiv3.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.EQUIV_GRUPO3, Me.DataGridViewTextBoxColumn16, Me.DataGridViewTextBoxColumn17, Me.DataGridViewTextBoxColumn18, Me.DataGridViewTextBoxColumn19, Me.DataGridViewTextBoxColumn20, Me.DataGridViewTextBoxColumn21, Me.EQUIV_SALDO3})
        Me.DataGridView_Equiv3.Location = New System.Drawing.Point(194, 194)
        Me.DataGridView_Equiv3.MultiSelect = False
        Me.DataGridView_Equiv3.Name = "DataGridView_Equiv3"
        Me.DataGridView_Equiv3.ReadOnly = True
        Me.DataGridView_Equiv3.RowHeadersVisible = False
        Me.DataGridView_Equiv3.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.White
        Me.DataGridView_Equiv3.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Black
        Me.DataGridView_Equiv3.RowTemplate.Height = 18
        Me.DataGridView_Equiv3.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView_Equiv3.Size = New System.Drawing.Size(282, 93)
        Me.DataGridView_Equiv3.TabIndex = 425
        Me.DataGridView_Equiv3.TabStop = False
        'EQUIV_GRUPO3
        Me.EQUIV_GRUPO3.DataPropertyName = "EQUIV_GRUPO"
        Me.EQUIV_GRUPO3.HeaderText = "Grupo"
        Me.EQUIV_GRUPO3.Name = "EQUIV_GRUPO3"
        Me.EQUIV_GRUPO3.ReadOnly = True
        Me.EQUIV_GRUPO3.Width = 44
        'DataGridViewTextBoxColumn16
        Me.DataGridViewTextBoxColumn16.DataPropertyName = "EQUIV_COD_USER"
        Me.DataGridViewTextBoxColumn16.HeaderText = "Equivalente"
        Me.DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
        Me.DataGridViewTextBoxColumn16.ReadOnly = True
        'DataGridViewTextBoxColumn17
        Me.DataGridViewTextBoxColumn17.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn17.DataPropertyName = "EQUIV_PRECO"
        DataGridViewCellStyle70.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn17.DefaultCellStyle = DataGridViewCellStyle70
        Me.DataGridViewTextBoxColumn17.HeaderText = "Preço"
        Me.DataGridViewTextBoxColumn17.Name = "DataGridViewTextBoxColumn17"
        Me.DataGridViewTextBoxColumn17.ReadOnly = True
        Me.DataGridViewTextBoxColumn17.Width = 60
        'DataGridViewTextBoxColumn18
        Me.DataGridViewTextBoxColumn18.DataPropertyName = "EQUIV_PROMOCAO"
        DataGridViewCellStyle71.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn18.DefaultCellStyle = DataGridViewCellStyle71
        Me.DataGridViewTextBoxColumn18.HeaderText = "Promoção"
        Me.DataGridViewTextBoxColumn18.Name = "DataGridViewTextBoxColumn18"
        Me.DataGridViewTextBoxColumn18.ReadOnly = True
        Me.DataGridViewTextBoxColumn18.Width = 60
        'DataGridViewTextBoxColumn19
        Me.DataGridViewTextBoxColumn19.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn19.DataPropertyName = "EQUIV_NOME"
        Me.DataGridViewTextBoxColumn19.HeaderText = "Nome"
        Me.DataGridViewTextBoxColumn19.Name = "DataGridViewTextBoxColumn19"
        Me.DataGridViewTextBoxColumn19.ReadOnly = True
        Me.DataGridViewTextBoxColumn19.Width = 60
        'DataGridViewTextBoxColumn20
        Me.DataGridViewTextBoxColumn20.DataPropertyName = "EQUIV_EMBALAGEM"
        Me.DataGridViewTextBoxColumn20.HeaderText = "Embalagem"
        Me.DataGridViewTextBoxColumn20.Name = "DataGridViewTextBoxColumn20"
        Me.DataGridViewTextBoxColumn20.ReadOnly = True
        Me.DataGridViewTextBoxColumn20.Visible = False
        'DataGridViewTextBoxColumn21
        Me.DataGridViewTextBoxColumn21.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn21.DataPropertyName = "EQUIV_CODIGO"
        Me.DataGridViewTextBoxColumn21.HeaderText = "Equivalente"
        Me.DataGridViewTextBoxColumn21.Name = "DataGridViewTextBoxColumn21"
        Me.DataGridViewTextBoxColumn21.ReadOnly = True
        Me.DataGridViewTextBoxColumn21.Visible = False
        Me.DataGridViewTextBoxColumn21.Width = 88
        'EQUIV_SALDO3
        Me.EQUIV_SALDO3.DataPropertyName = "EQUIV_SALDO"
        DataGridViewCellStyle72.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.EQUIV_SALDO3.DefaultCellStyle = DataGridViewCellStyle72
        Me.EQUIV_SALDO3.HeaderText = "Saldo"
        Me.EQUIV_SALDO3.Name = "EQUIV_SALDO3"
        Me.EQUIV_SALDO3.ReadOnly = True
        Me.EQUIV_SALDO3.Width = 60
        'Panel14
        Me.Panel14.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel14.Controls.Add(Me.LBL_COD_FABRICA_3)
        Me.Panel14.Controls.Add(Me.PictureBox1)
        Me.Panel14.Controls.Add(Me.LBL_GRUPO3)
        Me.Panel14.Controls.Add(Me.Label49)
        Me.Panel14.Controls.Add(Me.Label8)
        Me.Panel14.Controls.Add(Me.LBL_N_ITEM3)
        Me.Panel14.Controls.Add(Me.LBL_MVA3)
        Me.Panel14.Controls.Add(Me.LBL_MULTV3)
        Me.Panel14.Controls.Add(Me.Label3)
        Me.Panel14.Controls.Add(Me.LBL_POFERTA3)
        Me.Panel14.Controls.Add(Me.LBL_UNID3)
        Me.Panel14.Controls.Add(Me.Label51)
        Me.Panel14.Controls.Add(Me.LBL_LOCAL3)
        Me.Panel14.Controls.Add(Me.Label44)
        Me.Panel14.Controls.Add(Me.Label48)
        Me.Panel14.Controls.Add(Me.TXT_COD_ITEM3)
        Me.Panel14.Controls.Add(Me.Label5)
        Me.Panel14.Controls.Add(Me.LBL_PBRUTO3)
        Me.Panel14.Controls.Add(Me.Label46)
        Me.Panel14.Location = New System.Drawing.Point(195, 3)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(283, 170)
        Me.Panel14.TabIndex = 415
        'LBL_COD_FABRICA_3
        Me.LBL_COD_FABRICA_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_COD_FABRICA_3.Location = New System.Drawing.Point(186, 30)
        Me.LBL_COD_FABRICA_3.Name = "LBL_COD_FABRICA_3"
        Me.LBL_COD_FABRICA_3.Size = New System.Drawing.Size(188, 15)
        Me.LBL_COD_FABRICA_3.TabIndex = 423
        Me.LBL_COD_FABRICA_3.Text = "LBL_COD_FABRICA_3"
        'PictureBox1
        Me.PictureBox1.ErrorImage = My.Resources.Resources.PesquisaFoco
        Me.PictureBox1.Image = My.Resources.Resources.Pesquisa
        Me.PictureBox1.InitialImage = My.Resources.Resources.Pesquisa
        Me.PictureBox1.Location = New System.Drawing.Point(156, 27)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(24, 20)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 409
        Me.PictureBox1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox1, "Tabela de Grupos")
        'LBL_GRUPO3
        Me.LBL_GRUPO3.BackColor = System.Drawing.SystemColors.Control
        Me.LBL_GRUPO3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LBL_GRUPO3.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_GRUPO3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_GRUPO3.Location = New System.Drawing.Point(54, 7)
        Me.LBL_GRUPO3.Name = "LBL_GRUPO3"
        Me.LBL_GRUPO3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_GRUPO3.Size = New System.Drawing.Size(48, 17)
        Me.LBL_GRUPO3.TabIndex = 408
        Me.LBL_GRUPO3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'Label49
        Me.Label49.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label49.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label49.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label49.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label49.Location = New System.Drawing.Point(3, 6)
        Me.Label49.Name = "Label49"
        Me.Label49.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label49.Size = New System.Drawing.Size(45, 17)
        Me.Label49.TabIndex = 380
        Me.Label49.Text = "Fábrica"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label8
        Me.Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(2, 109)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(39, 17)
        Me.Label8.TabIndex = 397
        Me.Label8.Text = "Mult V"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'LBL_N_ITEM3
        Me.LBL_N_ITEM3.BackColor = System.Drawing.SystemColors.Control
        Me.LBL_N_ITEM3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LBL_N_ITEM3.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_N_ITEM3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_N_ITEM3.Location = New System.Drawing.Point(2, 50)
        Me.LBL_N_ITEM3.Name = "LBL_N_ITEM3"
        Me.LBL_N_ITEM3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_N_ITEM3.Size = New System.Drawing.Size(185, 34)
        Me.LBL_N_ITEM3.TabIndex = 375
        Me.LBL_N_ITEM3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'LBL_MVA3
        Me.LBL_MVA3.BackColor = System.Drawing.SystemColors.Control
        Me.LBL_MVA3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LBL_MVA3.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_MVA3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_MVA3.Location = New System.Drawing.Point(133, 108)
        Me.LBL_MVA3.Name = "LBL_MVA3"
        Me.LBL_MVA3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_MVA3.Size = New System.Drawing.Size(52, 17)
        Me.LBL_MVA3.TabIndex = 405
        Me.LBL_MVA3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'LBL_MULTV3
        Me.LBL_MULTV3.BackColor = System.Drawing.SystemColors.Control
        Me.LBL_MULTV3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LBL_MULTV3.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_MULTV3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_MULTV3.Location = New System.Drawing.Point(46, 109)
        Me.LBL_MULTV3.Name = "LBL_MULTV3"
        Me.LBL_MULTV3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_MULTV3.Size = New System.Drawing.Size(44, 17)
        Me.LBL_MULTV3.TabIndex = 398
        Me.LBL_MULTV3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'Label3
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(92, 108)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(40, 17)
        Me.Label3.TabIndex = 404
        Me.Label3.Text = "%MVA"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'LBL_POFERTA3
        Me.LBL_POFERTA3.BackColor = System.Drawing.SystemColors.Control
        Me.LBL_POFERTA3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LBL_POFERTA3.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_POFERTA3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_POFERTA3.Location = New System.Drawing.Point(76, 151)
        Me.LBL_POFERTA3.Name = "LBL_POFERTA3"
        Me.LBL_POFERTA3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_POFERTA3.Size = New System.Drawing.Size(77, 17)
        Me.LBL_POFERTA3.TabIndex = 387
        Me.LBL_POFERTA3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'LBL_UNID3
        Me.LBL_UNID3.BackColor = System.Drawing.SystemColors.Control
        Me.LBL_UNID3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LBL_UNID3.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_UNID3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_UNID3.Location = New System.Drawing.Point(46, 88)
        Me.LBL_UNID3.Name = "LBL_UNID3"
        Me.LBL_UNID3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_UNID3.Size = New System.Drawing.Size(44, 17)
        Me.LBL_UNID3.TabIndex = 383
        Me.LBL_UNID3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'Label51
        Me.Label51.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label51.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label51.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label51.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label51.Location = New System.Drawing.Point(3, 28)
        Me.Label51.Name = "Label51"
        Me.Label51.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label51.Size = New System.Drawing.Size(45, 17)
        Me.Label51.TabIndex = 376
        Me.Label51.Text = "Código "
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'LBL_LOCAL3
        Me.LBL_LOCAL3.BackColor = System.Drawing.SystemColors.Control
        Me.LBL_LOCAL3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LBL_LOCAL3.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_LOCAL3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_LOCAL3.Location = New System.Drawing.Point(133, 87)
        Me.LBL_LOCAL3.Name = "LBL_LOCAL3"
        Me.LBL_LOCAL3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_LOCAL3.Size = New System.Drawing.Size(52, 17)
        Me.LBL_LOCAL3.TabIndex = 403
        Me.LBL_LOCAL3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'Label44
        Me.Label44.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label44.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label44.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label44.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label44.Location = New System.Drawing.Point(3, 151)
        Me.Label44.Name = "Label44"
        Me.Label44.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label44.Size = New System.Drawing.Size(69, 17)
        Me.Label44.TabIndex = 386
        Me.Label44.Text = "Preço Oferta"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label48
        Me.Label48.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label48.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label48.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label48.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label48.Location = New System.Drawing.Point(3, 88)
        Me.Label48.Name = "Label48"
        Me.Label48.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label48.Size = New System.Drawing.Size(38, 17)
        Me.Label48.TabIndex = 382
        Me.Label48.Text = "Unid"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'TXT_COD_ITEM3
        Me.TXT_COD_ITEM3.AcceptsReturn = True
        Me.TXT_COD_ITEM3.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_COD_ITEM3.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TXT_COD_ITEM3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TXT_COD_ITEM3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TXT_COD_ITEM3.Location = New System.Drawing.Point(54, 27)
        Me.TXT_COD_ITEM3.MaxLength = 0
        Me.TXT_COD_ITEM3.Name = "TXT_COD_ITEM3"
        Me.TXT_COD_ITEM3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TXT_COD_ITEM3.Size = New System.Drawing.Size(102, 20)
        Me.TXT_COD_ITEM3.TabIndex = 374
        'Label5
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(93, 87)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(39, 17)
        Me.Label5.TabIndex = 402
        Me.Label5.Text = "Local"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'LBL_PBRUTO3
        Me.LBL_PBRUTO3.BackColor = System.Drawing.SystemColors.Control
        Me.LBL_PBRUTO3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LBL_PBRUTO3.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_PBRUTO3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_PBRUTO3.Location = New System.Drawing.Point(76, 131)
        Me.LBL_PBRUTO3.Name = "LBL_PBRUTO3"
        Me.LBL_PBRUTO3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_PBRUTO3.Size = New System.Drawing.Size(77, 17)
        Me.LBL_PBRUTO3.TabIndex = 385
        Me.LBL_PBRUTO3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'Label46
        Me.Label46.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label46.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label46.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label46.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label46.Location = New System.Drawing.Point(3, 131)
        Me.Label46.Name = "Label46"
        Me.Label46.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label46.Size = New System.Drawing.Size(69, 17)
        Me.Label46.TabIndex = 384
        Me.Label46.Text = "Preço Bruto"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Panel13
        Me.Panel13.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel13.Controls.Add(Me.OPT_EQUIV3)
        Me.Panel13.Controls.Add(Me.OPT_APLIC3)
        Me.Panel13.Location = New System.Drawing.Point(9, 245)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(174, 40)
        Me.Panel13.TabIndex = 414
        'OPT_EQUIV3
        Me.OPT_EQUIV3.Appearance = System.Windows.Forms.Appearance.Button
        Me.OPT_EQUIV3.AutoSize = True
        Me.OPT_EQUIV3.Checked = True
        Me.OPT_EQUIV3.Location = New System.Drawing.Point(123, 9)
        Me.OPT_EQUIV3.Name = "OPT_EQUIV3"
        Me.OPT_EQUIV3.Size = New System.Drawing.Size(44, 23)
        Me.OPT_EQUIV3.TabIndex = 417
        Me.OPT_EQUIV3.TabStop = True
        Me.OPT_EQUIV3.Text = "Equiv"
        Me.ToolTip1.SetToolTip(Me.OPT_EQUIV3, "Mostra Tabela de Equivalentes")
        Me.OPT_EQUIV3.UseVisualStyleBackColor = True
        'OPT_APLIC3
        Me.OPT_APLIC3.Appearance = System.Windows.Forms.Appearance.Button
        Me.OPT_APLIC3.AutoSize = True
        Me.OPT_APLIC3.Location = New System.Drawing.Point(79, 9)
        Me.OPT_APLIC3.Name = "OPT_APLIC3"
        Me.OPT_APLIC3.Size = New System.Drawing.Size(40, 23)
        Me.OPT_APLIC3.TabIndex = 416
        Me.OPT_APLIC3.Text = "Aplic"
        Me.ToolTip1.SetToolTip(Me.OPT_APLIC3, "Mostra Tabela de Aplicações")
        Me.OPT_APLIC3.UseVisualStyleBackColor = True
        'PictureBox12
        Me.PictureBox12.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox12.BackColor = System.Drawing.Color.White
        Me.PictureBox12.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox12.Location = New System.Drawing.Point(3, 2)
        Me.PictureBox12.Name = "PictureBox12"
        Me.PictureBox12.Size = New System.Drawing.Size(190, 190)
        Me.PictureBox12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox12.TabIndex = 373
        Me.PictureBox12.TabStop = False
        'ListView_Aplic3
        Me.ListView_Aplic3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListView_Aplic3.BackColor = System.Drawing.Color.White
        Me.ListView_Aplic3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ListView_Aplic3.Location = New System.Drawing.Point(195, 194)
        Me.ListView_Aplic3.Name = "ListView_Aplic3"
        Me.ListView_Aplic3.ReadOnly = True
        Me.ListView_Aplic3.Size = New System.Drawing.Size(281, 90)
        Me.ListView_Aplic3.TabIndex = 449
        Me.ListView_Aplic3.Text = ""
        'Panel1
        Me.Panel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.DataGridView_Equiv1)
        Me.Panel1.Controls.Add(Me.Panel10)
        Me.Panel1.Controls.Add(Me.Panel9)
        Me.Panel1.Controls.Add(Me.PictureBox3)
        Me.Panel1.Controls.Add(Me.ListView_Aplic1)
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(479, 288)
        Me.Panel1.TabIndex = 0
        'DataGridView_Equiv1
        Me.DataGridView_Equiv1.AllowUserToAddRows = False
        Me.DataGridView_Equiv1.AllowUserToDeleteRows = False
        Me.DataGridView_Equiv1.AllowUserToOrderColumns = True
        Me.DataGridView_Equiv1.AllowUserToResizeRows = False
        DataGridViewCellStyle73.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.DataGridView_Equiv1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle73
        Me.DataGridView_Equiv1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridView_Equiv1.BackgroundColor = System.Drawing.Color.White
        Me.DataGridView_Equiv1.ColumnHeadersHeight = 20
        Me.DataGridView_Equiv1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridView_Equiv1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.EQUIV_GRUPO1, Me.DataGridViewTextBoxColumn9, Me.DataGridViewTextBoxColumn10, Me.DataGridViewTextBoxColumn11, Me.DataGridViewTextBoxColumn12, Me.DataGridViewTextBoxColumn13, Me.DataGridViewTextBoxColumn14, Me.EQUIV_SALDO1})
        Me.DataGridView_Equiv1.Location = New System.Drawing.Point(197, 194)
        Me.DataGridView_Equiv1.MultiSelect = False
        Me.DataGridView_Equiv1.Name = "DataGridView_Equiv1"
        Me.DataGridView_Equiv1.ReadOnly = True
        Me.DataGridView_Equiv1.RowHeadersVisible = False
        Me.DataGridView_Equiv1.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.White
        Me.DataGridView_Equiv1.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Black
        Me.DataGridView_Equiv1.RowTemplate.Height = 18
        Me.DataGridView_Equiv1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView_Equiv1.Size = New System.Drawing.Size(281, 93)
        Me.DataGridView_Equiv1.TabIndex = 424
        Me.DataGridView_Equiv1.TabStop = False
        'EQUIV_GRUPO1
        Me.EQUIV_GRUPO1.DataPropertyName = "EQUIV_GRUPO"
        Me.EQUIV_GRUPO1.HeaderText = "Grupo"
        Me.EQUIV_GRUPO1.Name = "EQUIV_GRUPO1"
        Me.EQUIV_GRUPO1.ReadOnly = True
        Me.EQUIV_GRUPO1.Width = 44
        'DataGridViewTextBoxColumn9
        Me.DataGridViewTextBoxColumn9.DataPropertyName = "EQUIV_COD_USER"
        Me.DataGridViewTextBoxColumn9.HeaderText = "Equivalente"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        'DataGridViewTextBoxColumn10
        Me.DataGridViewTextBoxColumn10.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn10.DataPropertyName = "EQUIV_PRECO"
        DataGridViewCellStyle74.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn10.DefaultCellStyle = DataGridViewCellStyle74
        Me.DataGridViewTextBoxColumn10.HeaderText = "Preço"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.ReadOnly = True
        Me.DataGridViewTextBoxColumn10.Width = 60
        'DataGridViewTextBoxColumn11
        Me.DataGridViewTextBoxColumn11.DataPropertyName = "EQUIV_PROMOCAO"
        DataGridViewCellStyle75.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn11.DefaultCellStyle = DataGridViewCellStyle75
        Me.DataGridViewTextBoxColumn11.HeaderText = "Promoção"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.ReadOnly = True
        Me.DataGridViewTextBoxColumn11.Width = 60
        'DataGridViewTextBoxColumn12
        Me.DataGridViewTextBoxColumn12.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn12.DataPropertyName = "EQUIV_NOME"
        Me.DataGridViewTextBoxColumn12.HeaderText = "Nome"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.ReadOnly = True
        Me.DataGridViewTextBoxColumn12.Width = 60
        'DataGridViewTextBoxColumn13
        Me.DataGridViewTextBoxColumn13.DataPropertyName = "EQUIV_EMBALAGEM"
        Me.DataGridViewTextBoxColumn13.HeaderText = "Embalagem"
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        Me.DataGridViewTextBoxColumn13.ReadOnly = True
        Me.DataGridViewTextBoxColumn13.Visible = False
        'DataGridViewTextBoxColumn14
        Me.DataGridViewTextBoxColumn14.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn14.DataPropertyName = "EQUIV_CODIGO"
        Me.DataGridViewTextBoxColumn14.HeaderText = "Equivalente"
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        Me.DataGridViewTextBoxColumn14.ReadOnly = True
        Me.DataGridViewTextBoxColumn14.Visible = False
        Me.DataGridViewTextBoxColumn14.Width = 88
        'EQUIV_SALDO1
        Me.EQUIV_SALDO1.DataPropertyName = "EQUIV_SALDO"
        DataGridViewCellStyle76.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.EQUIV_SALDO1.DefaultCellStyle = DataGridViewCellStyle76
        Me.EQUIV_SALDO1.HeaderText = "Saldo"
        Me.EQUIV_SALDO1.Name = "EQUIV_SALDO1"
        Me.EQUIV_SALDO1.ReadOnly = True
        Me.EQUIV_SALDO1.Width = 60
        'Panel10
        Me.Panel10.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel10.Controls.Add(Me.OPT_EQUIV1)
        Me.Panel10.Controls.Add(Me.OPT_APLIC1)
        Me.Panel10.Location = New System.Drawing.Point(1, 245)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(187, 39)
        Me.Panel10.TabIndex = 411
        'OPT_EQUIV1
        Me.OPT_EQUIV1.Appearance = System.Windows.Forms.Appearance.Button
        Me.OPT_EQUIV1.AutoSize = True
        Me.OPT_EQUIV1.Checked = True
        Me.OPT_EQUIV1.Location = New System.Drawing.Point(137, 8)
        Me.OPT_EQUIV1.Name = "OPT_EQUIV1"
        Me.OPT_EQUIV1.Size = New System.Drawing.Size(44, 23)
        Me.OPT_EQUIV1.TabIndex = 415
        Me.OPT_EQUIV1.TabStop = True
        Me.OPT_EQUIV1.Text = "Equiv"
        Me.ToolTip1.SetToolTip(Me.OPT_EQUIV1, "Mostra Tabela de Equivalentes")
        Me.OPT_EQUIV1.UseVisualStyleBackColor = True
        'OPT_APLIC1
        Me.OPT_APLIC1.Appearance = System.Windows.Forms.Appearance.Button
        Me.OPT_APLIC1.AutoSize = True
        Me.OPT_APLIC1.Location = New System.Drawing.Point(93, 8)
        Me.OPT_APLIC1.Name = "OPT_APLIC1"
        Me.OPT_APLIC1.Size = New System.Drawing.Size(40, 23)
        Me.OPT_APLIC1.TabIndex = 414
        Me.OPT_APLIC1.Text = "Aplic"
        Me.ToolTip1.SetToolTip(Me.OPT_APLIC1, "Mostra Tabela de Aplicações")
        Me.OPT_APLIC1.UseVisualStyleBackColor = True
        'Panel9
        Me.Panel9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel9.Controls.Add(Me.LBL_COD_FABRICA_1)
        Me.Panel9.Controls.Add(Me.LBL_GRUPO1)
        Me.Panel9.Controls.Add(Me.PictureBox33)
        Me.Panel9.Controls.Add(Me.Label13)
        Me.Panel9.Controls.Add(Me.Label7)
        Me.Panel9.Controls.Add(Me.Label9)
        Me.Panel9.Controls.Add(Me.LBL_MVA1)
        Me.Panel9.Controls.Add(Me.LBL_POFERTA1)
        Me.Panel9.Controls.Add(Me.TXT_COD_ITEM1)
        Me.Panel9.Controls.Add(Me.Label11)
        Me.Panel9.Controls.Add(Me.Label2)
        Me.Panel9.Controls.Add(Me.LBL_UNID1)
        Me.Panel9.Controls.Add(Me.Label12)
        Me.Panel9.Controls.Add(Me.LBL_MULTV1)
        Me.Panel9.Controls.Add(Me.LBL_PBRUTO1)
        Me.Panel9.Controls.Add(Me.LBL_LOCAL1)
        Me.Panel9.Controls.Add(Me.Label60)
        Me.Panel9.Controls.Add(Me.LBL_N_ITEM1)
        Me.Panel9.Controls.Add(Me.Label91)
        Me.Panel9.Location = New System.Drawing.Point(197, 3)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(281, 170)
        Me.Panel9.TabIndex = 410
        'LBL_COD_FABRICA_1
        Me.LBL_COD_FABRICA_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_COD_FABRICA_1.Location = New System.Drawing.Point(183, 26)
        Me.LBL_COD_FABRICA_1.Name = "LBL_COD_FABRICA_1"
        Me.LBL_COD_FABRICA_1.Size = New System.Drawing.Size(188, 15)
        Me.LBL_COD_FABRICA_1.TabIndex = 423
        Me.LBL_COD_FABRICA_1.Text = "LBL_COD_FABRICA_1"
        'LBL_GRUPO1
        Me.LBL_GRUPO1.BackColor = System.Drawing.SystemColors.Control
        Me.LBL_GRUPO1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LBL_GRUPO1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_GRUPO1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_GRUPO1.Location = New System.Drawing.Point(51, 3)
        Me.LBL_GRUPO1.Name = "LBL_GRUPO1"
        Me.LBL_GRUPO1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_GRUPO1.Size = New System.Drawing.Size(48, 17)
        Me.LBL_GRUPO1.TabIndex = 407
        Me.LBL_GRUPO1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'PictureBox33
        Me.PictureBox33.ErrorImage = My.Resources.Resources.PesquisaFoco
        Me.PictureBox33.Image = My.Resources.Resources.Pesquisa
        Me.PictureBox33.InitialImage = My.Resources.Resources.Pesquisa
        Me.PictureBox33.Location = New System.Drawing.Point(153, 23)
        Me.PictureBox33.Name = "PictureBox33"
        Me.PictureBox33.Size = New System.Drawing.Size(24, 20)
        Me.PictureBox33.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox33.TabIndex = 406
        Me.PictureBox33.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox33, "Tabela de Grupos")
        'Label13
        Me.Label13.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(3, 2)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(44, 17)
        Me.Label13.TabIndex = 380
        Me.Label13.Text = "Fábrica"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label7
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(3, 150)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(69, 17)
        Me.Label7.TabIndex = 386
        Me.Label7.Text = "Preço Oferta"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label9
        Me.Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(3, 130)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(69, 17)
        Me.Label9.TabIndex = 384
        Me.Label9.Text = "Preço Bruto"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'LBL_MVA1
        Me.LBL_MVA1.BackColor = System.Drawing.SystemColors.Control
        Me.LBL_MVA1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LBL_MVA1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_MVA1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_MVA1.Location = New System.Drawing.Point(136, 106)
        Me.LBL_MVA1.Name = "LBL_MVA1"
        Me.LBL_MVA1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_MVA1.Size = New System.Drawing.Size(48, 17)
        Me.LBL_MVA1.TabIndex = 405
        Me.LBL_MVA1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'LBL_POFERTA1
        Me.LBL_POFERTA1.BackColor = System.Drawing.SystemColors.Control
        Me.LBL_POFERTA1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LBL_POFERTA1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_POFERTA1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_POFERTA1.Location = New System.Drawing.Point(76, 150)
        Me.LBL_POFERTA1.Name = "LBL_POFERTA1"
        Me.LBL_POFERTA1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_POFERTA1.Size = New System.Drawing.Size(77, 17)
        Me.LBL_POFERTA1.TabIndex = 387
        Me.LBL_POFERTA1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'TXT_COD_ITEM1
        Me.TXT_COD_ITEM1.AcceptsReturn = True
        Me.TXT_COD_ITEM1.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_COD_ITEM1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TXT_COD_ITEM1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TXT_COD_ITEM1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TXT_COD_ITEM1.Location = New System.Drawing.Point(51, 23)
        Me.TXT_COD_ITEM1.MaxLength = 0
        Me.TXT_COD_ITEM1.Name = "TXT_COD_ITEM1"
        Me.TXT_COD_ITEM1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TXT_COD_ITEM1.Size = New System.Drawing.Size(102, 20)
        Me.TXT_COD_ITEM1.TabIndex = 374
        'Label11
        Me.Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(3, 86)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(38, 17)
        Me.Label11.TabIndex = 382
        Me.Label11.Text = "Unid"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label2
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(2, 107)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(39, 17)
        Me.Label2.TabIndex = 397
        Me.Label2.Text = "Mult V"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'LBL_UNID1
        Me.LBL_UNID1.BackColor = System.Drawing.SystemColors.Control
        Me.LBL_UNID1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LBL_UNID1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_UNID1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_UNID1.Location = New System.Drawing.Point(44, 86)
        Me.LBL_UNID1.Name = "LBL_UNID1"
        Me.LBL_UNID1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_UNID1.Size = New System.Drawing.Size(46, 17)
        Me.LBL_UNID1.TabIndex = 383
        Me.LBL_UNID1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'Label12
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(93, 106)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(42, 17)
        Me.Label12.TabIndex = 404
        Me.Label12.Text = "%MVA"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'LBL_MULTV1
        Me.LBL_MULTV1.BackColor = System.Drawing.SystemColors.Control
        Me.LBL_MULTV1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LBL_MULTV1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_MULTV1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_MULTV1.Location = New System.Drawing.Point(44, 107)
        Me.LBL_MULTV1.Name = "LBL_MULTV1"
        Me.LBL_MULTV1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_MULTV1.Size = New System.Drawing.Size(46, 17)
        Me.LBL_MULTV1.TabIndex = 398
        Me.LBL_MULTV1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'LBL_PBRUTO1
        Me.LBL_PBRUTO1.BackColor = System.Drawing.SystemColors.Control
        Me.LBL_PBRUTO1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LBL_PBRUTO1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_PBRUTO1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_PBRUTO1.Location = New System.Drawing.Point(76, 130)
        Me.LBL_PBRUTO1.Name = "LBL_PBRUTO1"
        Me.LBL_PBRUTO1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_PBRUTO1.Size = New System.Drawing.Size(77, 17)
        Me.LBL_PBRUTO1.TabIndex = 385
        Me.LBL_PBRUTO1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'LBL_LOCAL1
        Me.LBL_LOCAL1.BackColor = System.Drawing.SystemColors.Control
        Me.LBL_LOCAL1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LBL_LOCAL1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_LOCAL1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_LOCAL1.Location = New System.Drawing.Point(136, 85)
        Me.LBL_LOCAL1.Name = "LBL_LOCAL1"
        Me.LBL_LOCAL1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_LOCAL1.Size = New System.Drawing.Size(48, 17)
        Me.LBL_LOCAL1.TabIndex = 403
        Me.LBL_LOCAL1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'Label60
        Me.Label60.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label60.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label60.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label60.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label60.Location = New System.Drawing.Point(3, 24)
        Me.Label60.Name = "Label60"
        Me.Label60.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label60.Size = New System.Drawing.Size(44, 17)
        Me.Label60.TabIndex = 376
        Me.Label60.Text = "Código "
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'LBL_N_ITEM1
        Me.LBL_N_ITEM1.BackColor = System.Drawing.SystemColors.Control
        Me.LBL_N_ITEM1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LBL_N_ITEM1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_N_ITEM1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_N_ITEM1.Location = New System.Drawing.Point(3, 48)
        Me.LBL_N_ITEM1.Name = "LBL_N_ITEM1"
        Me.LBL_N_ITEM1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_N_ITEM1.Size = New System.Drawing.Size(181, 34)
        Me.LBL_N_ITEM1.TabIndex = 375
        Me.LBL_N_ITEM1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'Label91
        Me.Label91.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label91.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label91.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label91.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label91.Location = New System.Drawing.Point(94, 85)
        Me.Label91.Name = "Label91"
        Me.Label91.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label91.Size = New System.Drawing.Size(41, 17)
        Me.Label91.TabIndex = 402
        Me.Label91.Text = "Local"
        Me.Label91.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'PictureBox3
        Me.PictureBox3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox3.BackColor = System.Drawing.Color.White
        Me.PictureBox3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox3.Location = New System.Drawing.Point(4, 3)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(190, 190)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox3.TabIndex = 373
        Me.PictureBox3.TabStop = False
        'ListView_Aplic1
        Me.ListView_Aplic1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListView_Aplic1.BackColor = System.Drawing.Color.White
        Me.ListView_Aplic1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ListView_Aplic1.Location = New System.Drawing.Point(197, 194)
        Me.ListView_Aplic1.Name = "ListView_Aplic1"
        Me.ListView_Aplic1.ReadOnly = True
        Me.ListView_Aplic1.Size = New System.Drawing.Size(280, 93)
        Me.ListView_Aplic1.TabIndex = 449
        Me.ListView_Aplic1.Text = ""
        'MainMenu1
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.arquivo})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(989, 24)
        Me.MainMenu1.TabIndex = 271
        'arquivo
        Me.arquivo.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LimparToolStripMenuItem, Me.barr2, Me.retorna, Me.avanca, Me.barr, Me.sair})
        Me.arquivo.Name = "arquivo"
        Me.arquivo.Size = New System.Drawing.Size(61, 20)
        Me.arquivo.Text = "&Arquivo"
        'LimparToolStripMenuItem
        Me.LimparToolStripMenuItem.Image = My.Resources.Resources.Limpar2
        Me.LimparToolStripMenuItem.Name = "LimparToolStripMenuItem"
        Me.LimparToolStripMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.LimparToolStripMenuItem.Text = "Limpar"
        'barr2
        Me.barr2.Name = "barr2"
        Me.barr2.Size = New System.Drawing.Size(158, 6)
        'retorna
        Me.retorna.Image = My.Resources.Resources.F7
        Me.retorna.Name = "retorna"
        Me.retorna.ShortcutKeys = System.Windows.Forms.Keys.F7
        Me.retorna.Size = New System.Drawing.Size(161, 22)
        Me.retorna.Text = "Retorna Guia"
        'avanca
        Me.avanca.Image = My.Resources.Resources.F8
        Me.avanca.Name = "avanca"
        Me.avanca.ShortcutKeys = System.Windows.Forms.Keys.F8
        Me.avanca.Size = New System.Drawing.Size(161, 22)
        Me.avanca.Text = "Avança Guia"
        'barr
        Me.barr.Name = "barr"
        Me.barr.Size = New System.Drawing.Size(158, 6)
        'sair
        Me.sair.Name = "sair"
        Me.sair.Size = New System.Drawing.Size(161, 22)
        Me.sair.Text = "&Sair"
        'StatusBar1
        Me.StatusBar1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StatusLabel1, Me.ToolStripStatusLabel3, Me.ToolStripStatusLabel2})
        Me.StatusBar1.Location = New System.Drawing.Point(0, 646)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.StatusBar1.Size = New System.Drawing.Size(989, 31)
        Me.StatusBar1.TabIndex = 272
        Me.StatusBar1.Text = "StatusStrip1"
        'StatusLabel1
        Me.StatusLabel1.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.StatusLabel1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.StatusLabel1.Name = "StatusLabel1"
        Me.StatusLabel1.Size = New System.Drawing.Size(889, 26)
        Me.StatusLabel1.Spring = True
        'ToolStripStatusLabel3
        Me.ToolStripStatusLabel3.BorderStyle = System.Windows.Forms.Border3DStyle.Adjust
        Me.ToolStripStatusLabel3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(0, 26)
        'ToolStripStatusLabel2
        Me.ToolStripStatusLabel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ToolStripStatusLabel2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripStatusLabel2.Image = My.Resources.Resources.DordetecLogoNome
        Me.ToolStripStatusLabel2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(85, 26)
        'Frm_comparar
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(989, 677)
        Me.Controls.Add(Me.StatusBar1)
        Me.Controls.Add(Me.MainMenu1)
        Me.Controls.Add(Me.TabControl1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "Frm_comparar"
        Me.Text = "Comparativo de itens"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        CType(Me.DataGridView_Equiv6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel6.ResumeLayout(False)
        CType(Me.DataGridView_Equiv7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage1.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        CType(Me.DataGridView_Equiv4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel16.ResumeLayout(False)
        Me.Panel16.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel15.ResumeLayout(False)
        Me.Panel15.PerformLayout()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        CType(Me.DataGridView_Equiv2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel12.ResumeLayout(False)
        Me.Panel12.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        CType(Me.DataGridView_Equiv3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel14.ResumeLayout(False)
        Me.Panel14.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(Me.DataGridView_Equiv1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        CType(Me.PictureBox33, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.StatusBar1.ResumeLayout(False)
        Me.StatusBar1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
