Partial Friend Class consulta_pessoa
#Region "Windows Form Designer generated code "
	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents txt_nome As System.Windows.Forms.TextBox
	Public WithEvents cmd_ok As System.Windows.Forms.Button
	Public WithEvents cmd_sair As System.Windows.Forms.Button
	Friend WithEvents dgDados As System.Windows.Forms.DataGrid
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	Private Sub InitializeComponent()
		Me.Label1 = New System.Windows.Forms.Label
		Me.txt_nome = New System.Windows.Forms.TextBox
		Me.cmd_ok = New System.Windows.Forms.Button
		Me.cmd_sair = New System.Windows.Forms.Button
		Me.dgDados = New System.Windows.Forms.DataGrid
		CType(Me.dgDados, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'Label1
		'
		Me.Label1.Location = New System.Drawing.Point(8, 11)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(48, 16)
		Me.Label1.Text = "Nome:"
		'
		'txt_nome
		'
		Me.txt_nome.Location = New System.Drawing.Point(56, 8)
		Me.txt_nome.MaxLength = 50
		Me.txt_nome.Name = "txt_nome"
		Me.txt_nome.Size = New System.Drawing.Size(320, 20)
		Me.txt_nome.TabIndex = 0
		'
		'cmd_ok
		'
		Me.cmd_ok.Location = New System.Drawing.Point(384, 6)
		Me.cmd_ok.Name = "cmd_ok"
		Me.cmd_ok.Size = New System.Drawing.Size(96, 24)
		Me.cmd_ok.TabIndex = 1
		Me.cmd_ok.Text = "&Pesquisar"
		'
		'dgDados
		'
		Me.dgDados.DataMember = ""
		Me.dgDados.Location = New System.Drawing.Point(8, 36)
		Me.dgDados.Name = "dgDados"
		Me.dgDados.ReadOnly = True
		Me.dgDados.Size = New System.Drawing.Size(472, 260)
		Me.dgDados.TabIndex = 2
		'
		'cmd_sair
		'
		Me.cmd_sair.Location = New System.Drawing.Point(384, 302)
		Me.cmd_sair.Name = "cmd_sair"
		Me.cmd_sair.Size = New System.Drawing.Size(96, 24)
		Me.cmd_sair.TabIndex = 3
		Me.cmd_sair.Text = "&Sair"
		'
		'consulta_pessoa
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.ClientSize = New System.Drawing.Size(488, 334)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.txt_nome)
		Me.Controls.Add(Me.cmd_ok)
		Me.Controls.Add(Me.dgDados)
		Me.Controls.Add(Me.cmd_sair)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "consulta_pessoa"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Consulta de Clientes"
		CType(Me.dgDados, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region
End Class
