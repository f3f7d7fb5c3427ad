<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSplash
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
    'Ele pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.LBL_INFO = New System.Windows.Forms.Label()
        Me.LBL_VERSAO = New System.Windows.Forms.Label()
        Me.lblCompanyProduct = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(357, 174)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(273, 14)
        Me.ProgressBar1.Style = System.Windows.Forms.ProgressBarStyle.Marquee
        Me.ProgressBar1.TabIndex = 40
        '
        'LBL_INFO
        '
        Me.LBL_INFO.BackColor = System.Drawing.Color.Transparent
        Me.LBL_INFO.ForeColor = System.Drawing.Color.White
        Me.LBL_INFO.Location = New System.Drawing.Point(357, 156)
        Me.LBL_INFO.Name = "LBL_INFO"
        Me.LBL_INFO.Size = New System.Drawing.Size(272, 15)
        Me.LBL_INFO.TabIndex = 39
        Me.LBL_INFO.Text = "LBL_INFO"
        Me.LBL_INFO.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LBL_VERSAO
        '
        Me.LBL_VERSAO.BackColor = System.Drawing.Color.Transparent
        Me.LBL_VERSAO.ForeColor = System.Drawing.Color.White
        Me.LBL_VERSAO.Location = New System.Drawing.Point(453, 9)
        Me.LBL_VERSAO.Name = "LBL_VERSAO"
        Me.LBL_VERSAO.Size = New System.Drawing.Size(255, 16)
        Me.LBL_VERSAO.TabIndex = 42
        Me.LBL_VERSAO.Text = "Versão xxx"
        Me.LBL_VERSAO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCompanyProduct
        '
        Me.lblCompanyProduct.BackColor = System.Drawing.Color.Transparent
        Me.lblCompanyProduct.Font = New System.Drawing.Font("Microsoft Sans Serif", 33.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCompanyProduct.ForeColor = System.Drawing.Color.White
        Me.lblCompanyProduct.Location = New System.Drawing.Point(280, 62)
        Me.lblCompanyProduct.Name = "lblCompanyProduct"
        Me.lblCompanyProduct.Size = New System.Drawing.Size(428, 64)
        Me.lblCompanyProduct.TabIndex = 43
        Me.lblCompanyProduct.Tag = "CompanyProduct"
        Me.lblCompanyProduct.Text = "Catálogo de Peças"
        Me.lblCompanyProduct.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'frmSplash
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Global.CatalogoPecas.My.Resources.Resources.FundoNewDarkTheme
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(720, 258)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblCompanyProduct)
        Me.Controls.Add(Me.LBL_VERSAO)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.LBL_INFO)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSplash"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Private WithEvents LBL_INFO As System.Windows.Forms.Label
    Private WithEvents LBL_VERSAO As System.Windows.Forms.Label
    Private WithEvents lblCompanyProduct As System.Windows.Forms.Label
End Class
