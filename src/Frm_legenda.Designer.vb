<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_legenda
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_legenda))
        Me.COR_PROMOCAO = New System.Windows.Forms.Label()
        Me.LBL_PROMOCAO = New System.Windows.Forms.Label()
        Me.LBL_DESC_PROMOCAO = New System.Windows.Forms.Label()
        Me.COR_NORMAL = New System.Windows.Forms.Label()
        Me.LBL_NORMAL = New System.Windows.Forms.Label()
        Me.LBL_DESC_NORMAL = New System.Windows.Forms.Label()
        Me.COR_SALDO = New System.Windows.Forms.Label()
        Me.LBL_SALDO = New System.Windows.Forms.Label()
        Me.LBL_DESC_SALDO = New System.Windows.Forms.Label()
        Me.COR_PESQUISA = New System.Windows.Forms.Label()
        Me.LBL_PESQUISA = New System.Windows.Forms.Label()
        Me.LBL_DESC_PESQUISA = New System.Windows.Forms.Label()
        Me.ICONE_COMPONENTE = New System.Windows.Forms.PictureBox()
        Me.LBL_COMPONENTE = New System.Windows.Forms.Label()
        Me.LBL_DESC_COMPONENTE = New System.Windows.Forms.Label()
        Me.OK_Button = New System.Windows.Forms.Button()
        CType(Me.ICONE_COMPONENTE, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'COR_PROMOCAO
        '
        Me.COR_PROMOCAO.BackColor = System.Drawing.Color.LightCoral
        Me.COR_PROMOCAO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.COR_PROMOCAO.Location = New System.Drawing.Point(15, 15)
        Me.COR_PROMOCAO.Name = "COR_PROMOCAO"
        Me.COR_PROMOCAO.Size = New System.Drawing.Size(30, 16)
        Me.COR_PROMOCAO.TabIndex = 0
        '
        'LBL_PROMOCAO
        '
        Me.LBL_PROMOCAO.AutoSize = True
        Me.LBL_PROMOCAO.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_PROMOCAO.Location = New System.Drawing.Point(51, 16)
        Me.LBL_PROMOCAO.Name = "LBL_PROMOCAO"
        Me.LBL_PROMOCAO.TabIndex = 1
        Me.LBL_PROMOCAO.Text = " Promoção"
        '
        'LBL_DESC_PROMOCAO
        '
        Me.LBL_DESC_PROMOCAO.AutoSize = True
        Me.LBL_DESC_PROMOCAO.Location = New System.Drawing.Point(51, 33)
        Me.LBL_DESC_PROMOCAO.Name = "LBL_DESC_PROMOCAO"
        Me.LBL_DESC_PROMOCAO.TabIndex = 2
        Me.LBL_DESC_PROMOCAO.Text = "Item em promoção: o preço aparece nesta cor"
        '
        'COR_NORMAL
        '
        Me.COR_NORMAL.BackColor = System.Drawing.Color.White
        Me.COR_NORMAL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.COR_NORMAL.Location = New System.Drawing.Point(15, 57)
        Me.COR_NORMAL.Name = "COR_NORMAL"
        Me.COR_NORMAL.Size = New System.Drawing.Size(30, 16)
        Me.COR_NORMAL.TabIndex = 3
        '
        'LBL_NORMAL
        '
        Me.LBL_NORMAL.AutoSize = True
        Me.LBL_NORMAL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_NORMAL.Location = New System.Drawing.Point(51, 58)
        Me.LBL_NORMAL.Name = "LBL_NORMAL"
        Me.LBL_NORMAL.TabIndex = 4
        Me.LBL_NORMAL.Text = " Preço Normal"
        '
        'LBL_DESC_NORMAL
        '
        Me.LBL_DESC_NORMAL.AutoSize = True
        Me.LBL_DESC_NORMAL.Location = New System.Drawing.Point(51, 75)
        Me.LBL_DESC_NORMAL.Name = "LBL_DESC_NORMAL"
        Me.LBL_DESC_NORMAL.TabIndex = 5
        Me.LBL_DESC_NORMAL.Text = "Item sem promoção"
        '
        'COR_SALDO
        '
        Me.COR_SALDO.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.COR_SALDO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.COR_SALDO.Location = New System.Drawing.Point(15, 99)
        Me.COR_SALDO.Name = "COR_SALDO"
        Me.COR_SALDO.Size = New System.Drawing.Size(30, 16)
        Me.COR_SALDO.TabIndex = 6
        '
        'LBL_SALDO
        '
        Me.LBL_SALDO.AutoSize = True
        Me.LBL_SALDO.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_SALDO.Location = New System.Drawing.Point(51, 100)
        Me.LBL_SALDO.Name = "LBL_SALDO"
        Me.LBL_SALDO.TabIndex = 7
        Me.LBL_SALDO.Text = " Saldo Insuficiente"
        '
        'LBL_DESC_SALDO
        '
        Me.LBL_DESC_SALDO.AutoSize = True
        Me.LBL_DESC_SALDO.Location = New System.Drawing.Point(51, 117)
        Me.LBL_DESC_SALDO.Name = "LBL_DESC_SALDO"
        Me.LBL_DESC_SALDO.TabIndex = 8
        Me.LBL_DESC_SALDO.Text = "No pedido, a quantidade é maior que o saldo do item"
        '
        'COR_PESQUISA
        '
        Me.COR_PESQUISA.BackColor = System.Drawing.Color.Yellow
        Me.COR_PESQUISA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.COR_PESQUISA.Location = New System.Drawing.Point(15, 141)
        Me.COR_PESQUISA.Name = "COR_PESQUISA"
        Me.COR_PESQUISA.Size = New System.Drawing.Size(30, 16)
        Me.COR_PESQUISA.TabIndex = 9
        '
        'LBL_PESQUISA
        '
        Me.LBL_PESQUISA.AutoSize = True
        Me.LBL_PESQUISA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_PESQUISA.Location = New System.Drawing.Point(51, 142)
        Me.LBL_PESQUISA.Name = "LBL_PESQUISA"
        Me.LBL_PESQUISA.TabIndex = 10
        Me.LBL_PESQUISA.Text = " Texto pesquisado"
        '
        'LBL_DESC_PESQUISA
        '
        Me.LBL_DESC_PESQUISA.AutoSize = True
        Me.LBL_DESC_PESQUISA.Location = New System.Drawing.Point(51, 159)
        Me.LBL_DESC_PESQUISA.Name = "LBL_DESC_PESQUISA"
        Me.LBL_DESC_PESQUISA.TabIndex = 11
        Me.LBL_DESC_PESQUISA.Text = "Palavras pesquisadas destacadas em Descrição, Aplicação e Código"
        '
        'ICONE_COMPONENTE
        '
        Me.ICONE_COMPONENTE.Image = CType(resources.GetObject("ICONE_COMPONENTE.Image"), System.Drawing.Image)
        Me.ICONE_COMPONENTE.Location = New System.Drawing.Point(15, 180)
        Me.ICONE_COMPONENTE.Name = "ICONE_COMPONENTE"
        Me.ICONE_COMPONENTE.Size = New System.Drawing.Size(30, 24)
        Me.ICONE_COMPONENTE.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.ICONE_COMPONENTE.TabStop = False
        '
        'LBL_COMPONENTE
        '
        Me.LBL_COMPONENTE.AutoSize = True
        Me.LBL_COMPONENTE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_COMPONENTE.Location = New System.Drawing.Point(51, 184)
        Me.LBL_COMPONENTE.Name = "LBL_COMPONENTE"
        Me.LBL_COMPONENTE.TabIndex = 12
        Me.LBL_COMPONENTE.Text = " Ícone de componentes"
        '
        'LBL_DESC_COMPONENTE
        '
        Me.LBL_DESC_COMPONENTE.AutoSize = True
        Me.LBL_DESC_COMPONENTE.Location = New System.Drawing.Point(51, 201)
        Me.LBL_DESC_COMPONENTE.Name = "LBL_DESC_COMPONENTE"
        Me.LBL_DESC_COMPONENTE.TabIndex = 13
        Me.LBL_DESC_COMPONENTE.Text = "Item com componentes: clique no ícone para vê-los"
        '
        'OK_Button
        '
        Me.OK_Button.Location = New System.Drawing.Point(331, 233)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 14
        Me.OK_Button.Text = "OK"
        '
        'Frm_legenda
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.OK_Button
        Me.ClientSize = New System.Drawing.Size(410, 268)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.COR_PROMOCAO)
        Me.Controls.Add(Me.LBL_PROMOCAO)
        Me.Controls.Add(Me.LBL_DESC_PROMOCAO)
        Me.Controls.Add(Me.COR_NORMAL)
        Me.Controls.Add(Me.LBL_NORMAL)
        Me.Controls.Add(Me.LBL_DESC_NORMAL)
        Me.Controls.Add(Me.COR_SALDO)
        Me.Controls.Add(Me.LBL_SALDO)
        Me.Controls.Add(Me.LBL_DESC_SALDO)
        Me.Controls.Add(Me.COR_PESQUISA)
        Me.Controls.Add(Me.LBL_PESQUISA)
        Me.Controls.Add(Me.LBL_DESC_PESQUISA)
        Me.Controls.Add(Me.ICONE_COMPONENTE)
        Me.Controls.Add(Me.LBL_COMPONENTE)
        Me.Controls.Add(Me.LBL_DESC_COMPONENTE)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_legenda"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Legendas"
        CType(Me.ICONE_COMPONENTE, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents COR_PROMOCAO As Label
    Private WithEvents LBL_PROMOCAO As Label
    Private WithEvents LBL_DESC_PROMOCAO As Label
    Private WithEvents COR_NORMAL As Label
    Private WithEvents LBL_NORMAL As Label
    Private WithEvents LBL_DESC_NORMAL As Label
    Private WithEvents COR_SALDO As Label
    Private WithEvents LBL_SALDO As Label
    Private WithEvents LBL_DESC_SALDO As Label
    Private WithEvents COR_PESQUISA As Label
    Private WithEvents LBL_PESQUISA As Label
    Private WithEvents LBL_DESC_PESQUISA As Label
    Private WithEvents ICONE_COMPONENTE As PictureBox
    Private WithEvents LBL_COMPONENTE As Label
    Private WithEvents LBL_DESC_COMPONENTE As Label
    Private WithEvents OK_Button As Button
End Class
