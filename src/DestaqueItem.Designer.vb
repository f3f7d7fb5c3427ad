<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DestaqueItem
    Inherits System.Windows.Forms.UserControl

    'UserControl1 overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DestaqueItem))
        Me.LBL_NOME = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.LBL_PRECO = New System.Windows.Forms.Label()
        Me.LBL_GRUPO = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBoxMarcaDagua = New System.Windows.Forms.PictureBox()
        Me.BT_ADD = New System.Windows.Forms.Label()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxMarcaDagua, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LBL_NOME
        '
        Me.LBL_NOME.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LBL_NOME.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_NOME.Location = New System.Drawing.Point(3, 191)
        Me.LBL_NOME.Name = "LBL_NOME"
        Me.LBL_NOME.Size = New System.Drawing.Size(259, 31)
        Me.LBL_NOME.TabIndex = 1
        Me.LBL_NOME.Text = "ADESIVO BROS 150"
        Me.LBL_NOME.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BackColor = System.Drawing.Color.White
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(8, 3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(253, 185)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox1.TabIndex = 362
        Me.PictureBox1.TabStop = False
        '
        'LBL_PRECO
        '
        Me.LBL_PRECO.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LBL_PRECO.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_PRECO.Location = New System.Drawing.Point(3, 228)
        Me.LBL_PRECO.Name = "LBL_PRECO"
        Me.LBL_PRECO.Size = New System.Drawing.Size(259, 18)
        Me.LBL_PRECO.TabIndex = 363
        Me.LBL_PRECO.Text = "R$ 1,99"
        Me.LBL_PRECO.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LBL_GRUPO
        '
        Me.LBL_GRUPO.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LBL_GRUPO.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_GRUPO.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.LBL_GRUPO.Location = New System.Drawing.Point(3, 278)
        Me.LBL_GRUPO.Name = "LBL_GRUPO"
        Me.LBL_GRUPO.Size = New System.Drawing.Size(259, 18)
        Me.LBL_GRUPO.TabIndex = 364
        Me.LBL_GRUPO.Text = "SELTEVAN"
        Me.LBL_GRUPO.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(5, 260)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(256, 15)
        Me.Label1.TabIndex = 365
        Me.Label1.Text = "Veja Mais em:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBoxMarcaDagua
        '
        Me.PictureBoxMarcaDagua.Location = New System.Drawing.Point(220, 220)
        Me.PictureBoxMarcaDagua.Name = "PictureBoxMarcaDagua"
        Me.PictureBoxMarcaDagua.Size = New System.Drawing.Size(165, 165)
        Me.PictureBoxMarcaDagua.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxMarcaDagua.TabIndex = 370
        Me.PictureBoxMarcaDagua.TabStop = False
        Me.PictureBoxMarcaDagua.Visible = False
        '
        'BT_ADD
        '
        Me.BT_ADD.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BT_ADD.BackColor = System.Drawing.Color.Transparent
        Me.BT_ADD.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BT_ADD.Image = My.Resources.Resources.ADD
        Me.BT_ADD.Location = New System.Drawing.Point(200, 126)
        Me.BT_ADD.Name = "BT_ADD"
        Me.BT_ADD.Size = New System.Drawing.Size(50, 50)
        Me.BT_ADD.TabIndex = 372
        Me.BT_ADD.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'DestaqueItem
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.BT_ADD)
        Me.Controls.Add(Me.PictureBoxMarcaDagua)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.LBL_GRUPO)
        Me.Controls.Add(Me.LBL_PRECO)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.LBL_NOME)
        Me.Margin = New System.Windows.Forms.Padding(10)
        Me.Name = "DestaqueItem"
        Me.Size = New System.Drawing.Size(265, 304)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxMarcaDagua, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Private WithEvents LBL_NOME As System.Windows.Forms.Label
    Private WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Private WithEvents LBL_PRECO As System.Windows.Forms.Label
    Private WithEvents LBL_GRUPO As System.Windows.Forms.Label
    Private WithEvents Label1 As System.Windows.Forms.Label
    Private WithEvents PictureBoxMarcaDagua As System.Windows.Forms.PictureBox
    Private WithEvents BT_ADD As System.Windows.Forms.Label
End Class
