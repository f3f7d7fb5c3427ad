<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmAbout_cliente
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmAbout_cliente))
        Me.LBL_EMPRESA = New System.Windows.Forms.Label
        Me.Picture_Cliente = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.LBL_LICENCED_TO = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.BT_OK = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.LNK_SITE = New System.Windows.Forms.LinkLabel
        Me.LNK_EMAIL = New System.Windows.Forms.LinkLabel
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.TXT_TELEFONE = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.LBL_ATUALIZACAO_PRECOS = New System.Windows.Forms.Label
        Me.LBL_ATUALIZACAO_IMAGENS = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        CType(Me.Picture_Cliente, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'LBL_EMPRESA
        '
        Me.LBL_EMPRESA.Location = New System.Drawing.Point(86, 165)
        Me.LBL_EMPRESA.Name = "LBL_EMPRESA"
        Me.LBL_EMPRESA.Size = New System.Drawing.Size(328, 13)
        Me.LBL_EMPRESA.TabIndex = 0
        Me.LBL_EMPRESA.Text = "LBL_EMPRESA"
        '
        'Picture_Cliente
        '
        Me.Picture_Cliente.BackColor = System.Drawing.Color.White
        Me.Picture_Cliente.Image = CType(resources.GetObject("Picture_Cliente.Image"), System.Drawing.Image)
        Me.Picture_Cliente.Location = New System.Drawing.Point(8, 2)
        Me.Picture_Cliente.Name = "Picture_Cliente"
        Me.Picture_Cliente.Size = New System.Drawing.Size(75, 66)
        Me.Picture_Cliente.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.Picture_Cliente.TabIndex = 202
        Me.Picture_Cliente.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BackColor = System.Drawing.Color.White
        Me.PictureBox1.Location = New System.Drawing.Point(-3, -1)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(541, 72)
        Me.PictureBox1.TabIndex = 201
        Me.PictureBox1.TabStop = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.White
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(89, 12)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(219, 25)
        Me.Label7.TabIndex = 203
        Me.Label7.Text = "Catálogo Eletrônico"
        '
        'LBL_LICENCED_TO
        '
        Me.LBL_LICENCED_TO.AutoSize = True
        Me.LBL_LICENCED_TO.BackColor = System.Drawing.Color.White
        Me.LBL_LICENCED_TO.Location = New System.Drawing.Point(91, 46)
        Me.LBL_LICENCED_TO.Name = "LBL_LICENCED_TO"
        Me.LBL_LICENCED_TO.Size = New System.Drawing.Size(83, 13)
        Me.LBL_LICENCED_TO.TabIndex = 204
        Me.LBL_LICENCED_TO.Text = "Licenciado para"
        Me.LBL_LICENCED_TO.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(26, 165)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(51, 13)
        Me.Label1.TabIndex = 205
        Me.Label1.Text = "Empresa:"
        '
        'BT_OK
        '
        Me.BT_OK.Location = New System.Drawing.Point(344, 312)
        Me.BT_OK.Name = "BT_OK"
        Me.BT_OK.Size = New System.Drawing.Size(75, 23)
        Me.BT_OK.TabIndex = 206
        Me.BT_OK.Text = "OK"
        Me.BT_OK.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(26, 242)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(63, 13)
        Me.Label2.TabIndex = 207
        Me.Label2.Text = "Telefone(s):"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(26, 188)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(38, 13)
        Me.Label3.TabIndex = 208
        Me.Label3.Text = "E-mail:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(26, 214)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(28, 13)
        Me.Label4.TabIndex = 209
        Me.Label4.Text = "Site:"
        '
        'LNK_SITE
        '
        Me.LNK_SITE.Location = New System.Drawing.Point(86, 214)
        Me.LNK_SITE.Name = "LNK_SITE"
        Me.LNK_SITE.Size = New System.Drawing.Size(337, 17)
        Me.LNK_SITE.TabIndex = 210
        Me.LNK_SITE.TabStop = True
        Me.LNK_SITE.Text = "LNK_SITE"
        '
        'LNK_EMAIL
        '
        Me.LNK_EMAIL.Location = New System.Drawing.Point(86, 188)
        Me.LNK_EMAIL.Name = "LNK_EMAIL"
        Me.LNK_EMAIL.Size = New System.Drawing.Size(337, 17)
        Me.LNK_EMAIL.TabIndex = 211
        Me.LNK_EMAIL.TabStop = True
        Me.LNK_EMAIL.Text = "LNK_EMAIL"
        '
        'GroupBox1
        '
        Me.GroupBox1.Location = New System.Drawing.Point(12, 300)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(407, 7)
        Me.GroupBox1.TabIndex = 213
        Me.GroupBox1.TabStop = False
        '
        'TXT_TELEFONE
        '
        Me.TXT_TELEFONE.Location = New System.Drawing.Point(89, 239)
        Me.TXT_TELEFONE.Multiline = True
        Me.TXT_TELEFONE.Name = "TXT_TELEFONE"
        Me.TXT_TELEFONE.ReadOnly = True
        Me.TXT_TELEFONE.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TXT_TELEFONE.Size = New System.Drawing.Size(326, 51)
        Me.TXT_TELEFONE.TabIndex = 214
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(17, 45)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(159, 17)
        Me.Label5.TabIndex = 215
        Me.Label5.Text = "Última Atualização de Imagens:"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(17, 22)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(152, 17)
        Me.Label6.TabIndex = 216
        Me.Label6.Text = "Última Atualização de Preços:"
        '
        'LBL_ATUALIZACAO_PRECOS
        '
        Me.LBL_ATUALIZACAO_PRECOS.Location = New System.Drawing.Point(177, 22)
        Me.LBL_ATUALIZACAO_PRECOS.Name = "LBL_ATUALIZACAO_PRECOS"
        Me.LBL_ATUALIZACAO_PRECOS.Size = New System.Drawing.Size(209, 13)
        Me.LBL_ATUALIZACAO_PRECOS.TabIndex = 217
        Me.LBL_ATUALIZACAO_PRECOS.Text = "LBL_ATUALIZACAO_PRECOS"
        '
        'LBL_ATUALIZACAO_IMAGENS
        '
        Me.LBL_ATUALIZACAO_IMAGENS.Location = New System.Drawing.Point(177, 46)
        Me.LBL_ATUALIZACAO_IMAGENS.Name = "LBL_ATUALIZACAO_IMAGENS"
        Me.LBL_ATUALIZACAO_IMAGENS.Size = New System.Drawing.Size(209, 13)
        Me.LBL_ATUALIZACAO_IMAGENS.TabIndex = 218
        Me.LBL_ATUALIZACAO_IMAGENS.Text = "LBL_ATUALIZACAO_IMAGENS"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.LBL_ATUALIZACAO_IMAGENS)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.LBL_ATUALIZACAO_PRECOS)
        Me.GroupBox2.Location = New System.Drawing.Point(17, 77)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(397, 73)
        Me.GroupBox2.TabIndex = 219
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Atualização do Catálogo"
        '
        'FrmAbout_cliente
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(431, 358)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.TXT_TELEFONE)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.LNK_EMAIL)
        Me.Controls.Add(Me.LNK_SITE)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.BT_OK)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.LBL_LICENCED_TO)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Picture_Cliente)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.LBL_EMPRESA)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAbout_cliente"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Sobre a Empresa"
        CType(Me.Picture_Cliente, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents LBL_EMPRESA As System.Windows.Forms.Label
    Private WithEvents Picture_Cliente As System.Windows.Forms.PictureBox
    Private WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Private WithEvents Label7 As System.Windows.Forms.Label
    Private WithEvents LBL_LICENCED_TO As System.Windows.Forms.Label
    Private WithEvents Label1 As System.Windows.Forms.Label
    Private WithEvents BT_OK As System.Windows.Forms.Button
    Private WithEvents Label2 As System.Windows.Forms.Label
    Private WithEvents Label3 As System.Windows.Forms.Label
    Private WithEvents Label4 As System.Windows.Forms.Label
    Private WithEvents LNK_SITE As System.Windows.Forms.LinkLabel
    Private WithEvents LNK_EMAIL As System.Windows.Forms.LinkLabel
    Private WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Private WithEvents TXT_TELEFONE As System.Windows.Forms.TextBox
    Private WithEvents Label5 As System.Windows.Forms.Label
    Private WithEvents Label6 As System.Windows.Forms.Label
    Private WithEvents LBL_ATUALIZACAO_PRECOS As System.Windows.Forms.Label
    Private WithEvents LBL_ATUALIZACAO_IMAGENS As System.Windows.Forms.Label
    Private WithEvents GroupBox2 As System.Windows.Forms.GroupBox
End Class
