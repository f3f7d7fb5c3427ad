<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_incluir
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

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_incluir))
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.LBL_DESCRICAO = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.LBL_GRUPO = New System.Windows.Forms.Label()
        Me.LBL_UNIDADE = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.LBL_TOTAL = New System.Windows.Forms.Label()
        Me.LBL_PRECO = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TXT_CODIGO = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LabelPromocao = New System.Windows.Forms.Label()
        Me.LBL_PROMOCAO = New System.Windows.Forms.Label()
        Me.BT_INCLUIR = New System.Windows.Forms.Button()
        Me.BT_CANCELAR = New System.Windows.Forms.Button()
        Me.TXT_QTD = New System.Windows.Forms.NumericUpDown()
        Me.BT_AUMENTA = New System.Windows.Forms.Button()
        Me.BT_DIMINUI = New System.Windows.Forms.Button()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXT_QTD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.White
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox1.Image = Global.CatalogoPecas.My.Resources.Resources.ImagemBranco
        Me.PictureBox1.Location = New System.Drawing.Point(12, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(165, 165)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 336
        Me.PictureBox1.TabStop = False
        '
        'LBL_DESCRICAO
        '
        Me.LBL_DESCRICAO.Location = New System.Drawing.Point(183, 9)
        Me.LBL_DESCRICAO.Name = "LBL_DESCRICAO"
        Me.LBL_DESCRICAO.Size = New System.Drawing.Size(209, 46)
        Me.LBL_DESCRICAO.TabIndex = 356
        Me.LBL_DESCRICAO.Text = "LBL_DESCRICAO"
        Me.LBL_DESCRICAO.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(180, 84)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(56, 15)
        Me.Label8.TabIndex = 355
        Me.Label8.Text = "Código:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(187, 60)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(50, 15)
        Me.Label6.TabIndex = 354
        Me.Label6.Text = "Grupo:"
        '
        'LBL_GRUPO
        '
        Me.LBL_GRUPO.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_GRUPO.Location = New System.Drawing.Point(235, 60)
        Me.LBL_GRUPO.Name = "LBL_GRUPO"
        Me.LBL_GRUPO.Size = New System.Drawing.Size(52, 15)
        Me.LBL_GRUPO.TabIndex = 343
        Me.LBL_GRUPO.Text = "LBL_GRUPO"
        '
        'LBL_UNIDADE
        '
        Me.LBL_UNIDADE.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_UNIDADE.Location = New System.Drawing.Point(235, 109)
        Me.LBL_UNIDADE.Name = "LBL_UNIDADE"
        Me.LBL_UNIDADE.Size = New System.Drawing.Size(37, 15)
        Me.LBL_UNIDADE.TabIndex = 344
        Me.LBL_UNIDADE.Text = "LBL_UNIDADE"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(191, 110)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(45, 15)
        Me.Label5.TabIndex = 345
        Me.Label5.Text = "Unid.:"
        '
        'LBL_TOTAL
        '
        Me.LBL_TOTAL.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_TOTAL.Location = New System.Drawing.Point(235, 183)
        Me.LBL_TOTAL.Name = "LBL_TOTAL"
        Me.LBL_TOTAL.Size = New System.Drawing.Size(152, 15)
        Me.LBL_TOTAL.TabIndex = 353
        Me.LBL_TOTAL.Text = "LBL_TOTAL"
        '
        'LBL_PRECO
        '
        Me.LBL_PRECO.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_PRECO.Location = New System.Drawing.Point(235, 133)
        Me.LBL_PRECO.Name = "LBL_PRECO"
        Me.LBL_PRECO.Size = New System.Drawing.Size(152, 15)
        Me.LBL_PRECO.TabIndex = 346
        Me.LBL_PRECO.Text = "LBL_PRECO"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(195, 182)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(43, 15)
        Me.Label4.TabIndex = 352
        Me.Label4.Text = "Total:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(191, 133)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(44, 15)
        Me.Label7.TabIndex = 347
        Me.Label7.Text = "Valor:"
        '
        'TXT_CODIGO
        '
        Me.TXT_CODIGO.AcceptsReturn = True
        Me.TXT_CODIGO.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.TXT_CODIGO.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TXT_CODIGO.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TXT_CODIGO.Location = New System.Drawing.Point(238, 85)
        Me.TXT_CODIGO.Name = "TXT_CODIGO"
        Me.TXT_CODIGO.ReadOnly = True
        Me.TXT_CODIGO.Size = New System.Drawing.Size(150, 14)
        Me.TXT_CODIGO.TabIndex = 348
        Me.TXT_CODIGO.Text = "TXT_CODIGO"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(13, 184)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(33, 15)
        Me.Label3.TabIndex = 351
        Me.Label3.Text = "Qtd:"
        '
        'LabelPromocao
        '
        Me.LabelPromocao.AutoSize = True
        Me.LabelPromocao.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelPromocao.ForeColor = System.Drawing.Color.Green
        Me.LabelPromocao.Location = New System.Drawing.Point(187, 156)
        Me.LabelPromocao.Name = "LabelPromocao"
        Me.LabelPromocao.Size = New System.Drawing.Size(76, 15)
        Me.LabelPromocao.TabIndex = 349
        Me.LabelPromocao.Text = "Promoção:"
        '
        'LBL_PROMOCAO
        '
        Me.LBL_PROMOCAO.AutoSize = True
        Me.LBL_PROMOCAO.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_PROMOCAO.ForeColor = System.Drawing.Color.Green
        Me.LBL_PROMOCAO.Location = New System.Drawing.Point(269, 156)
        Me.LBL_PROMOCAO.Name = "LBL_PROMOCAO"
        Me.LBL_PROMOCAO.Size = New System.Drawing.Size(118, 15)
        Me.LBL_PROMOCAO.TabIndex = 350
        Me.LBL_PROMOCAO.Text = "LBL_PROMOCAO"
        '
        'BT_INCLUIR
        '
        Me.BT_INCLUIR.Location = New System.Drawing.Point(102, 218)
        Me.BT_INCLUIR.Name = "BT_INCLUIR"
        Me.BT_INCLUIR.Size = New System.Drawing.Size(75, 23)
        Me.BT_INCLUIR.TabIndex = 357
        Me.BT_INCLUIR.Text = "Incluir"
        Me.BT_INCLUIR.UseVisualStyleBackColor = True
        '
        'BT_CANCELAR
        '
        Me.BT_CANCELAR.Location = New System.Drawing.Point(183, 218)
        Me.BT_CANCELAR.Name = "BT_CANCELAR"
        Me.BT_CANCELAR.Size = New System.Drawing.Size(75, 23)
        Me.BT_CANCELAR.TabIndex = 358
        Me.BT_CANCELAR.Text = "Cancelar"
        Me.BT_CANCELAR.UseVisualStyleBackColor = True
        '
        'TXT_QTD
        '
        Me.TXT_QTD.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TXT_QTD.Location = New System.Drawing.Point(69, 182)
        Me.TXT_QTD.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.TXT_QTD.Name = "TXT_QTD"
        Me.TXT_QTD.Size = New System.Drawing.Size(86, 26)
        Me.TXT_QTD.TabIndex = 359
        Me.TXT_QTD.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'BT_AUMENTA
        '
        Me.BT_AUMENTA.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BT_AUMENTA.BackColor = System.Drawing.SystemColors.ControlLight
        Me.BT_AUMENTA.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BT_AUMENTA.FlatAppearance.BorderSize = 0
        Me.BT_AUMENTA.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BT_AUMENTA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BT_AUMENTA.Location = New System.Drawing.Point(140, 182)
        Me.BT_AUMENTA.Name = "BT_AUMENTA"
        Me.BT_AUMENTA.Size = New System.Drawing.Size(19, 26)
        Me.BT_AUMENTA.TabIndex = 361
        Me.BT_AUMENTA.Text = "+"
        Me.BT_AUMENTA.UseVisualStyleBackColor = False
        '
        'BT_DIMINUI
        '
        Me.BT_DIMINUI.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BT_DIMINUI.BackColor = System.Drawing.SystemColors.ControlLight
        Me.BT_DIMINUI.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BT_DIMINUI.FlatAppearance.BorderSize = 0
        Me.BT_DIMINUI.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BT_DIMINUI.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BT_DIMINUI.Location = New System.Drawing.Point(49, 182)
        Me.BT_DIMINUI.Name = "BT_DIMINUI"
        Me.BT_DIMINUI.Size = New System.Drawing.Size(19, 25)
        Me.BT_DIMINUI.TabIndex = 360
        Me.BT_DIMINUI.Text = "-"
        Me.BT_DIMINUI.UseVisualStyleBackColor = False
        '
        'Frm_incluir
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(404, 251)
        Me.Controls.Add(Me.BT_AUMENTA)
        Me.Controls.Add(Me.BT_DIMINUI)
        Me.Controls.Add(Me.TXT_QTD)
        Me.Controls.Add(Me.BT_CANCELAR)
        Me.Controls.Add(Me.BT_INCLUIR)
        Me.Controls.Add(Me.LBL_DESCRICAO)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.LBL_GRUPO)
        Me.Controls.Add(Me.LBL_UNIDADE)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.LBL_TOTAL)
        Me.Controls.Add(Me.LBL_PRECO)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.TXT_CODIGO)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.LabelPromocao)
        Me.Controls.Add(Me.LBL_PROMOCAO)
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Frm_incluir"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Informe a Quantidade"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXT_QTD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Private WithEvents LBL_DESCRICAO As System.Windows.Forms.Label
    Private WithEvents Label8 As System.Windows.Forms.Label
    Private WithEvents Label6 As System.Windows.Forms.Label
    Private WithEvents LBL_GRUPO As System.Windows.Forms.Label
    Private WithEvents LBL_UNIDADE As System.Windows.Forms.Label
    Private WithEvents Label5 As System.Windows.Forms.Label
    Private WithEvents LBL_TOTAL As System.Windows.Forms.Label
    Private WithEvents LBL_PRECO As System.Windows.Forms.Label
    Private WithEvents Label4 As System.Windows.Forms.Label
    Private WithEvents Label7 As System.Windows.Forms.Label
    Private WithEvents TXT_CODIGO As System.Windows.Forms.TextBox
    Private WithEvents Label3 As System.Windows.Forms.Label
    Private WithEvents LabelPromocao As System.Windows.Forms.Label
    Private WithEvents LBL_PROMOCAO As System.Windows.Forms.Label
    Private WithEvents BT_INCLUIR As System.Windows.Forms.Button
    Private WithEvents BT_CANCELAR As System.Windows.Forms.Button
    Private WithEvents TXT_QTD As System.Windows.Forms.NumericUpDown
    Private WithEvents BT_AUMENTA As System.Windows.Forms.Button
    Private WithEvents BT_DIMINUI As System.Windows.Forms.Button
End Class
