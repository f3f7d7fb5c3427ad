<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_param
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
        Me.GroupBoxUsuario = New System.Windows.Forms.GroupBox()
        Me.BT_USUARIO = New System.Windows.Forms.Button()
        Me.LBL_USUARIO = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBoxPreco = New System.Windows.Forms.GroupBox()
        Me.TXT_MULTIPLICADOR = New System.Windows.Forms.NumericUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.OPT_CONSUMIDOR = New System.Windows.Forms.RadioButton()
        Me.OPT_LIQUIDO = New System.Windows.Forms.RadioButton()
        Me.OPT_BRUTO = New System.Windows.Forms.RadioButton()
        Me.CHK_ICONE_DESKTOP = New System.Windows.Forms.CheckBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.GroupBoxUsuario.SuspendLayout()
        Me.GroupBoxPreco.SuspendLayout()
        CType(Me.TXT_MULTIPLICADOR, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBoxUsuario
        '
        Me.GroupBoxUsuario.Controls.Add(Me.BT_USUARIO)
        Me.GroupBoxUsuario.Controls.Add(Me.LBL_USUARIO)
        Me.GroupBoxUsuario.Controls.Add(Me.Label1)
        Me.GroupBoxUsuario.Location = New System.Drawing.Point(12, 12)
        Me.GroupBoxUsuario.Name = "GroupBoxUsuario"
        Me.GroupBoxUsuario.Size = New System.Drawing.Size(330, 60)
        Me.GroupBoxUsuario.TabIndex = 0
        Me.GroupBoxUsuario.TabStop = False
        Me.GroupBoxUsuario.Text = "Usuário"
        '
        'BT_USUARIO
        '
        Me.BT_USUARIO.Location = New System.Drawing.Point(150, 22)
        Me.BT_USUARIO.Name = "BT_USUARIO"
        Me.BT_USUARIO.Size = New System.Drawing.Size(170, 25)
        Me.BT_USUARIO.TabIndex = 2
        Me.BT_USUARIO.Text = "Alterar usuário e senha..."
        Me.BT_USUARIO.UseVisualStyleBackColor = True
        '
        'LBL_USUARIO
        '
        Me.LBL_USUARIO.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LBL_USUARIO.Location = New System.Drawing.Point(65, 25)
        Me.LBL_USUARIO.Name = "LBL_USUARIO"
        Me.LBL_USUARIO.Size = New System.Drawing.Size(75, 20)
        Me.LBL_USUARIO.TabIndex = 1
        Me.LBL_USUARIO.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(13, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(46, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Usuário:"
        '
        'GroupBoxPreco
        '
        Me.GroupBoxPreco.Controls.Add(Me.TXT_MULTIPLICADOR)
        Me.GroupBoxPreco.Controls.Add(Me.Label2)
        Me.GroupBoxPreco.Controls.Add(Me.OPT_CONSUMIDOR)
        Me.GroupBoxPreco.Controls.Add(Me.OPT_LIQUIDO)
        Me.GroupBoxPreco.Controls.Add(Me.OPT_BRUTO)
        Me.GroupBoxPreco.Location = New System.Drawing.Point(12, 80)
        Me.GroupBoxPreco.Name = "GroupBoxPreco"
        Me.GroupBoxPreco.Size = New System.Drawing.Size(330, 100)
        Me.GroupBoxPreco.TabIndex = 1
        Me.GroupBoxPreco.TabStop = False
        Me.GroupBoxPreco.Text = "Preço exibido"
        '
        'TXT_MULTIPLICADOR
        '
        Me.TXT_MULTIPLICADOR.DecimalPlaces = 2
        Me.TXT_MULTIPLICADOR.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.TXT_MULTIPLICADOR.Location = New System.Drawing.Point(250, 68)
        Me.TXT_MULTIPLICADOR.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.TXT_MULTIPLICADOR.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.TXT_MULTIPLICADOR.Name = "TXT_MULTIPLICADOR"
        Me.TXT_MULTIPLICADOR.Size = New System.Drawing.Size(70, 20)
        Me.TXT_MULTIPLICADOR.TabIndex = 4
        Me.TXT_MULTIPLICADOR.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(170, 70)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(73, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Multiplicador:"
        '
        'OPT_CONSUMIDOR
        '
        Me.OPT_CONSUMIDOR.AutoSize = True
        Me.OPT_CONSUMIDOR.Location = New System.Drawing.Point(16, 68)
        Me.OPT_CONSUMIDOR.Name = "OPT_CONSUMIDOR"
        Me.OPT_CONSUMIDOR.Size = New System.Drawing.Size(108, 17)
        Me.OPT_CONSUMIDOR.TabIndex = 2
        Me.OPT_CONSUMIDOR.TabStop = True
        Me.OPT_CONSUMIDOR.Text = "Preço Consumidor"
        Me.OPT_CONSUMIDOR.UseVisualStyleBackColor = True
        '
        'OPT_LIQUIDO
        '
        Me.OPT_LIQUIDO.AutoSize = True
        Me.OPT_LIQUIDO.Location = New System.Drawing.Point(16, 45)
        Me.OPT_LIQUIDO.Name = "OPT_LIQUIDO"
        Me.OPT_LIQUIDO.Size = New System.Drawing.Size(122, 17)
        Me.OPT_LIQUIDO.TabIndex = 1
        Me.OPT_LIQUIDO.TabStop = True
        Me.OPT_LIQUIDO.Text = "Preço Líquido (45%)"
        Me.OPT_LIQUIDO.UseVisualStyleBackColor = True
        '
        'OPT_BRUTO
        '
        Me.OPT_BRUTO.AutoSize = True
        Me.OPT_BRUTO.Location = New System.Drawing.Point(16, 22)
        Me.OPT_BRUTO.Name = "OPT_BRUTO"
        Me.OPT_BRUTO.Size = New System.Drawing.Size(81, 17)
        Me.OPT_BRUTO.TabIndex = 0
        Me.OPT_BRUTO.TabStop = True
        Me.OPT_BRUTO.Text = "Preço Bruto"
        Me.OPT_BRUTO.UseVisualStyleBackColor = True
        '
        'CHK_ICONE_DESKTOP
        '
        Me.CHK_ICONE_DESKTOP.AutoSize = True
        Me.CHK_ICONE_DESKTOP.Location = New System.Drawing.Point(22, 192)
        Me.CHK_ICONE_DESKTOP.Name = "CHK_ICONE_DESKTOP"
        Me.CHK_ICONE_DESKTOP.Size = New System.Drawing.Size(228, 17)
        Me.CHK_ICONE_DESKTOP.TabIndex = 2
        Me.CHK_ICONE_DESKTOP.Text = "Criar ícone do catálogo na área de trabalho"
        Me.CHK_ICONE_DESKTOP.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(196, 222)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 29)
        Me.TableLayoutPanel1.TabIndex = 3
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Cancelar"
        '
        'Frm_param
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(354, 263)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.CHK_ICONE_DESKTOP)
        Me.Controls.Add(Me.GroupBoxPreco)
        Me.Controls.Add(Me.GroupBoxUsuario)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_param"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Opções do programa"
        Me.GroupBoxUsuario.ResumeLayout(False)
        Me.GroupBoxUsuario.PerformLayout()
        Me.GroupBoxPreco.ResumeLayout(False)
        Me.GroupBoxPreco.PerformLayout()
        CType(Me.TXT_MULTIPLICADOR, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents GroupBoxUsuario As GroupBox
    Private WithEvents BT_USUARIO As Button
    Private WithEvents LBL_USUARIO As Label
    Private WithEvents Label1 As Label
    Private WithEvents GroupBoxPreco As GroupBox
    Private WithEvents TXT_MULTIPLICADOR As NumericUpDown
    Private WithEvents Label2 As Label
    Private WithEvents OPT_CONSUMIDOR As RadioButton
    Private WithEvents OPT_LIQUIDO As RadioButton
    Private WithEvents OPT_BRUTO As RadioButton
    Private WithEvents CHK_ICONE_DESKTOP As CheckBox
    Private WithEvents TableLayoutPanel1 As TableLayoutPanel
    Private WithEvents OK_Button As Button
    Private WithEvents Cancel_Button As Button
End Class
