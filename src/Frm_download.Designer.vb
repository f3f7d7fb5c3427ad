<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_download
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_download))
        Me.Statusbar = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusBar1 = New System.Windows.Forms.StatusStrip()
        Me.ProgressBar1 = New System.Windows.Forms.ToolStripProgressBar()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.LBL_ATUALIZACAO_IMAGENS = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.LBL_ATUALIZACAO_PRECOS = New System.Windows.Forms.Label()
        Me.LBL_INFO = New System.Windows.Forms.Label()
        Me.LBL_CLIENTE = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.LBL_SIGLA_FILIAL = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.LBL_USUARIO = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.LBL_SITUACAO = New System.Windows.Forms.Label()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.TXT_PORTA_PROXY = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TXT_IP_PROXY = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TXT_PROXY_PWD = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TXT_PROXY_USER = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.BT_TESTE = New System.Windows.Forms.Button()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.LBL_RAZAO_SOCIAL = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.StatusBar1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Statusbar
        '
        Me.Statusbar.BackColor = System.Drawing.Color.RoyalBlue
        Me.Statusbar.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenInner
        Me.Statusbar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Statusbar.Name = "Statusbar"
        Me.Statusbar.Size = New System.Drawing.Size(5, 26)
        Me.Statusbar.Spring = True
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ToolStripStatusLabel3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripStatusLabel3.Image = My.Resources.Resources.DordetecLogoNome
        Me.ToolStripStatusLabel3.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(85, 26)
        '
        'StatusBar1
        '
        Me.StatusBar1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ProgressBar1, Me.Statusbar, Me.ToolStripStatusLabel3})
        Me.StatusBar1.Location = New System.Drawing.Point(0, 499)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.StatusBar1.Size = New System.Drawing.Size(507, 31)
        Me.StatusBar1.TabIndex = 213
        Me.StatusBar1.Text = "StatusStrip1"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(400, 25)
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.White
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(5, 2)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(96, 96)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 220
        Me.PictureBox1.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.White
        Me.PictureBox2.Location = New System.Drawing.Point(0, -1)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(527, 102)
        Me.PictureBox2.TabIndex = 221
        Me.PictureBox2.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(110, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(382, 25)
        Me.Label1.TabIndex = 222
        Me.Label1.Text = "Atualização do Catálogo Eletrônico"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(152, 47)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(152, 17)
        Me.Label6.TabIndex = 224
        Me.Label6.Text = "Última Atualização de Preços:"
        '
        'LBL_ATUALIZACAO_IMAGENS
        '
        Me.LBL_ATUALIZACAO_IMAGENS.BackColor = System.Drawing.Color.White
        Me.LBL_ATUALIZACAO_IMAGENS.Location = New System.Drawing.Point(312, 71)
        Me.LBL_ATUALIZACAO_IMAGENS.Name = "LBL_ATUALIZACAO_IMAGENS"
        Me.LBL_ATUALIZACAO_IMAGENS.Size = New System.Drawing.Size(167, 13)
        Me.LBL_ATUALIZACAO_IMAGENS.TabIndex = 226
        Me.LBL_ATUALIZACAO_IMAGENS.Text = "LBL_ATUALIZACAO_IMAGENS"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(152, 70)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(159, 17)
        Me.Label5.TabIndex = 223
        Me.Label5.Text = "Última Atualização de Imagens:"
        '
        'LBL_ATUALIZACAO_PRECOS
        '
        Me.LBL_ATUALIZACAO_PRECOS.BackColor = System.Drawing.Color.White
        Me.LBL_ATUALIZACAO_PRECOS.Location = New System.Drawing.Point(312, 47)
        Me.LBL_ATUALIZACAO_PRECOS.Name = "LBL_ATUALIZACAO_PRECOS"
        Me.LBL_ATUALIZACAO_PRECOS.Size = New System.Drawing.Size(167, 13)
        Me.LBL_ATUALIZACAO_PRECOS.TabIndex = 225
        Me.LBL_ATUALIZACAO_PRECOS.Text = "LBL_ATUALIZACAO_PRECOS"
        '
        'LBL_INFO
        '
        Me.LBL_INFO.Location = New System.Drawing.Point(16, 346)
        Me.LBL_INFO.Name = "LBL_INFO"
        Me.LBL_INFO.Size = New System.Drawing.Size(460, 16)
        Me.LBL_INFO.TabIndex = 234
        Me.LBL_INFO.Text = "Info: "
        '
        'LBL_CLIENTE
        '
        Me.LBL_CLIENTE.AutoSize = True
        Me.LBL_CLIENTE.Location = New System.Drawing.Point(156, 329)
        Me.LBL_CLIENTE.Name = "LBL_CLIENTE"
        Me.LBL_CLIENTE.Size = New System.Drawing.Size(77, 13)
        Me.LBL_CLIENTE.TabIndex = 233
        Me.LBL_CLIENTE.Text = "LBL_CLIENTE"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(108, 329)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(51, 16)
        Me.Label9.TabIndex = 232
        Me.Label9.Text = "Empresa: "
        '
        'LBL_SIGLA_FILIAL
        '
        Me.LBL_SIGLA_FILIAL.Location = New System.Drawing.Point(46, 329)
        Me.LBL_SIGLA_FILIAL.Name = "LBL_SIGLA_FILIAL"
        Me.LBL_SIGLA_FILIAL.Size = New System.Drawing.Size(39, 13)
        Me.LBL_SIGLA_FILIAL.TabIndex = 231
        Me.LBL_SIGLA_FILIAL.Text = "LBL_SIGLA_FILIAL"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(16, 329)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(32, 16)
        Me.Label4.TabIndex = 230
        Me.Label4.Text = "Filial: "
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(13, 131)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(58, 16)
        Me.Label8.TabIndex = 231
        Me.Label8.Text = "Usuário:"
        '
        'LBL_USUARIO
        '
        Me.LBL_USUARIO.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_USUARIO.Location = New System.Drawing.Point(71, 131)
        Me.LBL_USUARIO.Name = "LBL_USUARIO"
        Me.LBL_USUARIO.Size = New System.Drawing.Size(91, 16)
        Me.LBL_USUARIO.TabIndex = 232
        Me.LBL_USUARIO.Text = "LBL_USUARIO"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(277, 131)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(100, 16)
        Me.Label11.TabIndex = 234
        Me.Label11.Text = "Situação Login:"
        '
        'LBL_SITUACAO
        '
        Me.LBL_SITUACAO.AutoSize = True
        Me.LBL_SITUACAO.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_SITUACAO.Location = New System.Drawing.Point(374, 131)
        Me.LBL_SITUACAO.Name = "LBL_SITUACAO"
        Me.LBL_SITUACAO.Size = New System.Drawing.Size(118, 16)
        Me.LBL_SITUACAO.TabIndex = 235
        Me.LBL_SITUACAO.Text = "LBL_SITUACAO"
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(14, 373)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(225, 16)
        Me.Label10.TabIndex = 237
        Me.Label10.Text = "Configuração de Acesso à Internet (opcional)"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.TXT_PORTA_PROXY)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Controls.Add(Me.TXT_IP_PROXY)
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Controls.Add(Me.TXT_PROXY_PWD)
        Me.GroupBox3.Controls.Add(Me.Label14)
        Me.GroupBox3.Controls.Add(Me.TXT_PROXY_USER)
        Me.GroupBox3.Controls.Add(Me.Label15)
        Me.GroupBox3.Location = New System.Drawing.Point(8, 395)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(489, 99)
        Me.GroupBox3.TabIndex = 236
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Proxy Server"
        '
        'TXT_PORTA_PROXY
        '
        Me.TXT_PORTA_PROXY.Location = New System.Drawing.Point(320, 33)
        Me.TXT_PORTA_PROXY.Name = "TXT_PORTA_PROXY"
        Me.TXT_PORTA_PROXY.Size = New System.Drawing.Size(36, 20)
        Me.TXT_PORTA_PROXY.TabIndex = 7
        Me.TXT_PORTA_PROXY.Text = "80"
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(244, 36)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(76, 15)
        Me.Label12.TabIndex = 6
        Me.Label12.Text = "Porta:"
        '
        'TXT_IP_PROXY
        '
        Me.TXT_IP_PROXY.Location = New System.Drawing.Point(96, 33)
        Me.TXT_IP_PROXY.Name = "TXT_IP_PROXY"
        Me.TXT_IP_PROXY.Size = New System.Drawing.Size(135, 20)
        Me.TXT_IP_PROXY.TabIndex = 5
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(16, 36)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(76, 15)
        Me.Label13.TabIndex = 4
        Me.Label13.Text = "Endereço:"
        '
        'TXT_PROXY_PWD
        '
        Me.TXT_PROXY_PWD.Location = New System.Drawing.Point(320, 58)
        Me.TXT_PROXY_PWD.Name = "TXT_PROXY_PWD"
        Me.TXT_PROXY_PWD.Size = New System.Drawing.Size(100, 20)
        Me.TXT_PROXY_PWD.TabIndex = 3
        Me.TXT_PROXY_PWD.UseSystemPasswordChar = True
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(244, 61)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(76, 15)
        Me.Label14.TabIndex = 2
        Me.Label14.Text = "Senha Proxy:"
        '
        'TXT_PROXY_USER
        '
        Me.TXT_PROXY_USER.Location = New System.Drawing.Point(96, 58)
        Me.TXT_PROXY_USER.Name = "TXT_PROXY_USER"
        Me.TXT_PROXY_USER.Size = New System.Drawing.Size(100, 20)
        Me.TXT_PROXY_USER.TabIndex = 1
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(16, 61)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(76, 15)
        Me.Label15.TabIndex = 0
        Me.Label15.Text = "Usuário Proxy:"
        '
        'BT_TESTE
        '
        Me.BT_TESTE.Location = New System.Drawing.Point(405, 369)
        Me.BT_TESTE.Name = "BT_TESTE"
        Me.BT_TESTE.Size = New System.Drawing.Size(96, 23)
        Me.BT_TESTE.TabIndex = 238
        Me.BT_TESTE.Text = "Testar Conexão"
        Me.BT_TESTE.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(13, 110)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(92, 16)
        Me.Label16.TabIndex = 239
        Me.Label16.Text = "Razão Social:"
        '
        'LBL_RAZAO_SOCIAL
        '
        Me.LBL_RAZAO_SOCIAL.AutoSize = True
        Me.LBL_RAZAO_SOCIAL.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_RAZAO_SOCIAL.Location = New System.Drawing.Point(107, 110)
        Me.LBL_RAZAO_SOCIAL.Name = "LBL_RAZAO_SOCIAL"
        Me.LBL_RAZAO_SOCIAL.Size = New System.Drawing.Size(140, 15)
        Me.LBL_RAZAO_SOCIAL.TabIndex = 240
        Me.LBL_RAZAO_SOCIAL.Text = "LBL_RAZAO_SOCIAL"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(58, 207)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(406, 61)
        Me.Label2.TabIndex = 241
        Me.Label2.Text = "A atualização acontece automáticamente em segundo plano."
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Frm_download
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(507, 530)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.LBL_RAZAO_SOCIAL)
        Me.Controls.Add(Me.LBL_INFO)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.LBL_CLIENTE)
        Me.Controls.Add(Me.BT_TESTE)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.LBL_SIGLA_FILIAL)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.LBL_SITUACAO)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.LBL_USUARIO)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.LBL_ATUALIZACAO_IMAGENS)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.LBL_ATUALIZACAO_PRECOS)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.StatusBar1)
        Me.Controls.Add(Me.PictureBox2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Frm_download"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Atualização do Catálogo"
        Me.StatusBar1.ResumeLayout(False)
        Me.StatusBar1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Private WithEvents Statusbar As System.Windows.Forms.ToolStripStatusLabel
    Private WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Private WithEvents StatusBar1 As System.Windows.Forms.StatusStrip
    Private WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Private WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Private WithEvents Label1 As System.Windows.Forms.Label
    Private WithEvents Label6 As System.Windows.Forms.Label
    Private WithEvents LBL_ATUALIZACAO_IMAGENS As System.Windows.Forms.Label
    Private WithEvents Label5 As System.Windows.Forms.Label
    Private WithEvents LBL_ATUALIZACAO_PRECOS As System.Windows.Forms.Label
    Private WithEvents ProgressBar1 As System.Windows.Forms.ToolStripProgressBar
    Private WithEvents LBL_SIGLA_FILIAL As System.Windows.Forms.Label
    Private WithEvents Label4 As System.Windows.Forms.Label
    Private WithEvents LBL_CLIENTE As System.Windows.Forms.Label
    Private WithEvents Label9 As System.Windows.Forms.Label
    Private WithEvents LBL_INFO As System.Windows.Forms.Label
    Private WithEvents Label8 As System.Windows.Forms.Label
    Private WithEvents LBL_USUARIO As System.Windows.Forms.Label
    Private WithEvents Label11 As System.Windows.Forms.Label
    Private WithEvents LBL_SITUACAO As System.Windows.Forms.Label
    Private WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Private WithEvents Label10 As System.Windows.Forms.Label
    Private WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Private WithEvents TXT_PORTA_PROXY As System.Windows.Forms.TextBox
    Private WithEvents Label12 As System.Windows.Forms.Label
    Private WithEvents TXT_IP_PROXY As System.Windows.Forms.TextBox
    Private WithEvents Label13 As System.Windows.Forms.Label
    Private WithEvents TXT_PROXY_PWD As System.Windows.Forms.TextBox
    Private WithEvents Label14 As System.Windows.Forms.Label
    Private WithEvents TXT_PROXY_USER As System.Windows.Forms.TextBox
    Private WithEvents Label15 As System.Windows.Forms.Label
    Private WithEvents BT_TESTE As System.Windows.Forms.Button
    Private WithEvents Label16 As System.Windows.Forms.Label
    Private WithEvents LBL_RAZAO_SOCIAL As System.Windows.Forms.Label
    Private WithEvents Label2 As System.Windows.Forms.Label
End Class
