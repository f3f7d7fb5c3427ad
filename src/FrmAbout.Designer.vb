<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmAbout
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
        Me.LINK_SITE = New System.Windows.Forms.LinkLabel()
        Me.LINK_EMAIL = New System.Windows.Forms.LinkLabel()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.Picture1 = New System.Windows.Forms.PictureBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblWarning = New System.Windows.Forms.Label()
        Me._Line1_1 = New System.Windows.Forms.Label()
        Me._Line1_0 = New System.Windows.Forms.Label()
        Me._Label6_1 = New System.Windows.Forms.Label()
        Me.LBL_DATA = New System.Windows.Forms.Label()
        Me.Label6_0 = New System.Windows.Forms.Label()
        Me.LBL_INFO = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.LNK_WHATS = New System.Windows.Forms.LinkLabel()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LINK_SITE
        '
        Me.LINK_SITE.AutoSize = True
        Me.LINK_SITE.Location = New System.Drawing.Point(180, 158)
        Me.LINK_SITE.Name = "LINK_SITE"
        Me.LINK_SITE.Size = New System.Drawing.Size(135, 13)
        Me.LINK_SITE.TabIndex = 46
        Me.LINK_SITE.TabStop = True
        Me.LINK_SITE.Text = "https://www.dordetec.example"
        '
        'LINK_EMAIL
        '
        Me.LINK_EMAIL.AutoSize = True
        Me.LINK_EMAIL.Location = New System.Drawing.Point(180, 137)
        Me.LINK_EMAIL.Name = "LINK_EMAIL"
        Me.LINK_EMAIL.Size = New System.Drawing.Size(113, 13)
        Me.LINK_EMAIL.TabIndex = 45
        Me.LINK_EMAIL.TabStop = True
        Me.LINK_EMAIL.Text = "contato@dordetec.example"
        '
        'cmdOK
        '
        Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOK.Location = New System.Drawing.Point(272, 221)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOK.Size = New System.Drawing.Size(84, 23)
        Me.cmdOK.TabIndex = 39
        Me.cmdOK.Tag = "OK"
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseVisualStyleBackColor = False
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.Color.White
        Me.Picture1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Image = My.Resources.Resources.DordetecLogoHd
        Me.Picture1.Location = New System.Drawing.Point(40, 24)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Picture1.Size = New System.Drawing.Size(97, 97)
        Me.Picture1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Picture1.TabIndex = 36
        Me.Picture1.TabStop = False
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.White
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(32, 137)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(129, 17)
        Me.Label5.TabIndex = 42
        Me.Label5.Text = "Envie suas dúvidas para:"
        '
        'lblWarning
        '
        Me.lblWarning.BackColor = System.Drawing.Color.White
        Me.lblWarning.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblWarning.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWarning.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblWarning.Location = New System.Drawing.Point(32, 226)
        Me.lblWarning.Name = "lblWarning"
        Me.lblWarning.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblWarning.Size = New System.Drawing.Size(229, 33)
        Me.lblWarning.TabIndex = 41
        Me.lblWarning.Tag = "Warning"
        Me.lblWarning.Text = "Todos os direitos reservados. Este produto é protegido pelas leis brasileiras de c" & _
    "opyrigt."
        '
        '_Line1_1
        '
        Me._Line1_1.BackColor = System.Drawing.Color.White
        Me._Line1_1.Location = New System.Drawing.Point(12, 207)
        Me._Line1_1.Name = "_Line1_1"
        Me._Line1_1.Size = New System.Drawing.Size(349, 1)
        Me._Line1_1.TabIndex = 43
        '
        '_Line1_0
        '
        Me._Line1_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._Line1_0.Location = New System.Drawing.Point(12, 210)
        Me._Line1_0.Name = "_Line1_0"
        Me._Line1_0.Size = New System.Drawing.Size(348, 1)
        Me._Line1_0.TabIndex = 44
        '
        '_Label6_1
        '
        Me._Label6_1.BackColor = System.Drawing.Color.White
        Me._Label6_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label6_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label6_1.Location = New System.Drawing.Point(32, 158)
        Me._Label6_1.Name = "_Label6_1"
        Me._Label6_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label6_1.Size = New System.Drawing.Size(149, 17)
        Me._Label6_1.TabIndex = 40
        Me._Label6_1.Text = "Visite o nosso site na internet :"
        '
        'LBL_DATA
        '
        Me.LBL_DATA.BackColor = System.Drawing.Color.White
        Me.LBL_DATA.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_DATA.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_DATA.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_DATA.Location = New System.Drawing.Point(248, 64)
        Me.LBL_DATA.Name = "LBL_DATA"
        Me.LBL_DATA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_DATA.Size = New System.Drawing.Size(96, 14)
        Me.LBL_DATA.TabIndex = 38
        Me.LBL_DATA.Tag = "Copyright"
        Me.LBL_DATA.Text = "DATA"
        '
        'Label6_0
        '
        Me.Label6_0.BackColor = System.Drawing.Color.White
        Me.Label6_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6_0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6_0.Location = New System.Drawing.Point(168, 64)
        Me.Label6_0.Name = "Label6_0"
        Me.Label6_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6_0.Size = New System.Drawing.Size(78, 13)
        Me.Label6_0.TabIndex = 37
        Me.Label6_0.Tag = "Copyright"
        Me.Label6_0.Text = "Atualizado em:"
        '
        'LBL_INFO
        '
        Me.LBL_INFO.BackColor = System.Drawing.Color.White
        Me.LBL_INFO.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_INFO.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_INFO.Location = New System.Drawing.Point(168, 48)
        Me.LBL_INFO.Name = "LBL_INFO"
        Me.LBL_INFO.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_INFO.Size = New System.Drawing.Size(121, 17)
        Me.LBL_INFO.TabIndex = 35
        Me.LBL_INFO.Text = "INFO (VERSAO) "
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(168, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(140, 16)
        Me.Label2.TabIndex = 34
        Me.Label2.Text = "Catálogo de Peças"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(168, 92)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(110, 13)
        Me.Label1.TabIndex = 33
        Me.Label1.Text = "Dordetec Software Ltda"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.White
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(168, 108)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(123, 13)
        Me.Label3.TabIndex = 32
        Me.Label3.Text = "Copyright © 1990 - 2023"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.White
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(32, 181)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(149, 17)
        Me.Label4.TabIndex = 47
        Me.Label4.Text = "WhatsApp da Dordetec:"
        '
        'LNK_WHATS
        '
        Me.LNK_WHATS.AutoSize = True
        Me.LNK_WHATS.Location = New System.Drawing.Point(180, 181)
        Me.LNK_WHATS.Name = "LNK_WHATS"
        Me.LNK_WHATS.Size = New System.Drawing.Size(85, 13)
        Me.LNK_WHATS.TabIndex = 48
        Me.LNK_WHATS.TabStop = True
        Me.LNK_WHATS.Text = "(00) 90000-0000"
        '
        'FrmAbout
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(376, 278)
        Me.ControlBox = False
        Me.Controls.Add(Me.LNK_WHATS)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.LINK_SITE)
        Me.Controls.Add(Me.LINK_EMAIL)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lblWarning)
        Me.Controls.Add(Me._Line1_1)
        Me.Controls.Add(Me._Line1_0)
        Me.Controls.Add(Me._Label6_1)
        Me.Controls.Add(Me.LBL_DATA)
        Me.Controls.Add(Me.Label6_0)
        Me.Controls.Add(Me.LBL_INFO)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmAbout"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TopMost = True
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents LINK_SITE As System.Windows.Forms.LinkLabel
    Private WithEvents LINK_EMAIL As System.Windows.Forms.LinkLabel
    Private WithEvents cmdOK As System.Windows.Forms.Button
    Private WithEvents Picture1 As System.Windows.Forms.PictureBox
    Private WithEvents Label5 As System.Windows.Forms.Label
    Private WithEvents lblWarning As System.Windows.Forms.Label
    Private WithEvents _Line1_1 As System.Windows.Forms.Label
    Private WithEvents _Line1_0 As System.Windows.Forms.Label
    Private WithEvents _Label6_1 As System.Windows.Forms.Label
    Private WithEvents LBL_DATA As System.Windows.Forms.Label
    Private WithEvents Label6_0 As System.Windows.Forms.Label
    Private WithEvents LBL_INFO As System.Windows.Forms.Label
    Private WithEvents Label2 As System.Windows.Forms.Label
    Private WithEvents Label1 As System.Windows.Forms.Label
    Private WithEvents Label3 As System.Windows.Forms.Label
    Private WithEvents Label4 As System.Windows.Forms.Label
    Private WithEvents LNK_WHATS As System.Windows.Forms.LinkLabel
End Class
