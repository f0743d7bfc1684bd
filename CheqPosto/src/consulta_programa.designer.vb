Partial Friend Class consulta_programa
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents cbo_operador As System.Windows.Forms.ComboBox
	Public WithEvents txt_condicao As System.Windows.Forms.TextBox
	Public WithEvents cbo_campo As System.Windows.Forms.ComboBox
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents cmd_ok As System.Windows.Forms.Button
    Public WithEvents cmd_sair As System.Windows.Forms.Button
    Friend WithEvents dgDados As System.Windows.Forms.DataGrid
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Me.dgDados = New System.Windows.Forms.DataGrid
        Me.cmd_ok = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.cmd_sair = New System.Windows.Forms.Button
        Me.cbo_operador = New System.Windows.Forms.ComboBox
        Me.txt_condicao = New System.Windows.Forms.TextBox
        Me.cbo_campo = New System.Windows.Forms.ComboBox
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.Label2 = New System.Windows.Forms.Label
        CType(Me.dgDados, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame1.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgDados
        '
        Me.dgDados.DataMember = ""
        Me.dgDados.Location = New System.Drawing.Point(224, 56)
        Me.dgDados.Name = "dgDados"
        Me.dgDados.Size = New System.Drawing.Size(360, 120)
        Me.dgDados.TabIndex = 5
        '
        'cmd_ok
        '
        Me.cmd_ok.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_ok.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_ok.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_ok.Location = New System.Drawing.Point(8, 104)
        Me.cmd_ok.Name = "cmd_ok"
        Me.cmd_ok.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_ok.Size = New System.Drawing.Size(96, 36)
        Me.cmd_ok.TabIndex = 3
        Me.cmd_ok.Text = "&Pesquisar"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Enabled = False
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(8, 24)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(48, 16)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Campo:"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Enabled = False
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(123, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(56, 16)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Operador:"
        '
        'cmd_sair
        '
        Me.cmd_sair.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_sair.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_sair.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_sair.Location = New System.Drawing.Point(8, 144)
        Me.cmd_sair.Name = "cmd_sair"
        Me.cmd_sair.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_sair.Size = New System.Drawing.Size(96, 36)
        Me.cmd_sair.TabIndex = 4
        Me.cmd_sair.Text = "S&air"
        '
        'cbo_operador
        '
        Me.cbo_operador.CausesValidation = False
        Me.cbo_operador.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_operador.Location = New System.Drawing.Point(123, 40)
        Me.cbo_operador.Name = "cbo_operador"
        Me.cbo_operador.Size = New System.Drawing.Size(88, 21)
        Me.cbo_operador.TabIndex = 1
        '
        'txt_condicao
        '
        Me.txt_condicao.Location = New System.Drawing.Point(8, 72)
        Me.txt_condicao.Name = "txt_condicao"
        Me.txt_condicao.Size = New System.Drawing.Size(203, 20)
        Me.txt_condicao.TabIndex = 2
        Me.txt_condicao.Text = ""
        '
        'cbo_campo
        '
        Me.cbo_campo.CausesValidation = False
        Me.cbo_campo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_campo.Location = New System.Drawing.Point(8, 40)
        Me.cbo_campo.Name = "cbo_campo"
        Me.cbo_campo.Size = New System.Drawing.Size(107, 21)
        Me.cbo_campo.TabIndex = 0
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.Label2)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(8, 16)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(208, 80)
        Me.Frame1.TabIndex = 6
        Me.Frame1.TabStop = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Enabled = False
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(8, 64)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(48, 16)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Condição:"
        '
        'consulta_programa
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(592, 192)
        Me.Controls.Add(Me.dgDados)
        Me.Controls.Add(Me.cmd_ok)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cmd_sair)
        Me.Controls.Add(Me.cbo_operador)
        Me.Controls.Add(Me.txt_condicao)
        Me.Controls.Add(Me.cbo_campo)
        Me.Controls.Add(Me.Frame1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.KeyPreview = True
        Me.Name = "consulta_programa"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Consulta a Programa"
        CType(Me.dgDados, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
