Partial Class cadastro_programa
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
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents cmd_novo As System.Windows.Forms.Button
	Public WithEvents cmd_alterar As System.Windows.Forms.Button
	Public WithEvents cmd_excluir As System.Windows.Forms.Button
	Public WithEvents cmd_pesquisa As System.Windows.Forms.Button
	Public WithEvents cmd_sair As System.Windows.Forms.Button
	Public WithEvents txt_configuravel As System.Windows.Forms.TextBox
	Public WithEvents txt_observacao As System.Windows.Forms.TextBox
	Public WithEvents txt_disco As System.Windows.Forms.TextBox
	Public WithEvents txt_interno As System.Windows.Forms.TextBox
	Public WithEvents cbo_tipo As System.Windows.Forms.ComboBox
	Public WithEvents txt_menu As System.Windows.Forms.TextBox
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Label8 As System.Windows.Forms.Label
	Public WithEvents Label6 As System.Windows.Forms.Label
	Public WithEvents _Label3_1 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents frm_dados As System.Windows.Forms.GroupBox
	Public WithEvents cmd_proximo As System.Windows.Forms.Button
	Public WithEvents cmd_anterior As System.Windows.Forms.Button
	Public WithEvents cmd_ultimo As System.Windows.Forms.Button
	Public WithEvents cmd_primeiro As System.Windows.Forms.Button
	Public WithEvents frm_move As System.Windows.Forms.GroupBox
	Public WithEvents cmd_cancelar As System.Windows.Forms.Button
	Public WithEvents cmd_ok As System.Windows.Forms.Button
	Public WithEvents Label3 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.frm_dados = New System.Windows.Forms.GroupBox
		Me.Label1 = New System.Windows.Forms.Label
		Me.txt_menu = New System.Windows.Forms.TextBox
		Me._Label3_1 = New System.Windows.Forms.Label
		Me.txt_interno = New System.Windows.Forms.TextBox
		Me.Label4 = New System.Windows.Forms.Label
		Me.txt_disco = New System.Windows.Forms.TextBox
		Me.Label6 = New System.Windows.Forms.Label
		Me.txt_observacao = New System.Windows.Forms.TextBox
		Me.Label2 = New System.Windows.Forms.Label
		Me.cbo_tipo = New System.Windows.Forms.ComboBox
		Me.Label8 = New System.Windows.Forms.Label
		Me.txt_configuravel = New System.Windows.Forms.TextBox
		Me.frm_move = New System.Windows.Forms.GroupBox
		Me.cmd_primeiro = New System.Windows.Forms.Button
		Me.cmd_anterior = New System.Windows.Forms.Button
		Me.cmd_proximo = New System.Windows.Forms.Button
		Me.cmd_ultimo = New System.Windows.Forms.Button
		Me.cmd_novo = New System.Windows.Forms.Button
		Me.cmd_alterar = New System.Windows.Forms.Button
		Me.cmd_excluir = New System.Windows.Forms.Button
		Me.cmd_pesquisa = New System.Windows.Forms.Button
		Me.cmd_sair = New System.Windows.Forms.Button
		Me.cmd_ok = New System.Windows.Forms.Button
		Me.cmd_cancelar = New System.Windows.Forms.Button
		Me.Label3 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
		Me.frm_dados.SuspendLayout()
		Me.frm_move.SuspendLayout()
		CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'Label1
		'
		Me.Label1.Location = New System.Drawing.Point(8, 19)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(105, 17)
		Me.Label1.Text = "Nome para Menu"
		'
		'txt_menu
		'
		Me.txt_menu.Location = New System.Drawing.Point(116, 16)
		Me.txt_menu.MaxLength = 40
		Me.txt_menu.Name = "txt_menu"
		Me.txt_menu.Size = New System.Drawing.Size(300, 20)
		Me.txt_menu.TabIndex = 0
		'
		'_Label3_1
		'
		Me._Label3_1.Location = New System.Drawing.Point(8, 43)
		Me._Label3_1.Name = "_Label3_1"
		Me._Label3_1.Size = New System.Drawing.Size(105, 17)
		Me._Label3_1.Text = "Nome Interno"
		'
		'txt_interno
		'
		Me.txt_interno.Location = New System.Drawing.Point(116, 40)
		Me.txt_interno.MaxLength = 40
		Me.txt_interno.Name = "txt_interno"
		Me.txt_interno.Size = New System.Drawing.Size(300, 20)
		Me.txt_interno.TabIndex = 1
		'
		'Label4
		'
		Me.Label4.Location = New System.Drawing.Point(8, 67)
		Me.Label4.Name = "Label4"
		Me.Label4.Size = New System.Drawing.Size(105, 17)
		Me.Label4.Text = "Nome no Disco"
		'
		'txt_disco
		'
		Me.txt_disco.Location = New System.Drawing.Point(116, 64)
		Me.txt_disco.MaxLength = 40
		Me.txt_disco.Name = "txt_disco"
		Me.txt_disco.Size = New System.Drawing.Size(300, 20)
		Me.txt_disco.TabIndex = 2
		'
		'Label6
		'
		Me.Label6.Location = New System.Drawing.Point(8, 91)
		Me.Label6.Name = "Label6"
		Me.Label6.Size = New System.Drawing.Size(105, 17)
		Me.Label6.Text = "Observação"
		'
		'txt_observacao
		'
		Me.txt_observacao.Location = New System.Drawing.Point(116, 88)
		Me.txt_observacao.MaxLength = 100
		Me.txt_observacao.Name = "txt_observacao"
		Me.txt_observacao.Size = New System.Drawing.Size(300, 20)
		Me.txt_observacao.TabIndex = 3
		'
		'Label2
		'
		Me.Label2.Location = New System.Drawing.Point(8, 115)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(105, 17)
		Me.Label2.Text = "Tipo"
		'
		'cbo_tipo
		'
		Me.cbo_tipo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbo_tipo.Location = New System.Drawing.Point(116, 112)
		Me.cbo_tipo.Name = "cbo_tipo"
		Me.cbo_tipo.Size = New System.Drawing.Size(60, 21)
		Me.cbo_tipo.TabIndex = 4
		'
		'Label8
		'
		Me.Label8.Location = New System.Drawing.Point(8, 139)
		Me.Label8.Name = "Label8"
		Me.Label8.Size = New System.Drawing.Size(105, 17)
		Me.Label8.Text = "Configurável (S/N)"
		'
		'txt_configuravel
		'
		Me.txt_configuravel.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
		Me.txt_configuravel.Location = New System.Drawing.Point(116, 136)
		Me.txt_configuravel.MaxLength = 1
		Me.txt_configuravel.Name = "txt_configuravel"
		Me.txt_configuravel.Size = New System.Drawing.Size(30, 20)
		Me.txt_configuravel.TabIndex = 5
		'
		'frm_dados
		'
		Me.frm_dados.Controls.Add(Me.Label1)
		Me.frm_dados.Controls.Add(Me.txt_menu)
		Me.frm_dados.Controls.Add(Me._Label3_1)
		Me.frm_dados.Controls.Add(Me.txt_interno)
		Me.frm_dados.Controls.Add(Me.Label4)
		Me.frm_dados.Controls.Add(Me.txt_disco)
		Me.frm_dados.Controls.Add(Me.Label6)
		Me.frm_dados.Controls.Add(Me.txt_observacao)
		Me.frm_dados.Controls.Add(Me.Label2)
		Me.frm_dados.Controls.Add(Me.cbo_tipo)
		Me.frm_dados.Controls.Add(Me.Label8)
		Me.frm_dados.Controls.Add(Me.txt_configuravel)
		Me.frm_dados.Enabled = False
		Me.frm_dados.Location = New System.Drawing.Point(0, 0)
		Me.frm_dados.Name = "frm_dados"
		Me.frm_dados.Size = New System.Drawing.Size(600, 166)
		Me.frm_dados.TabIndex = 0
		Me.frm_dados.TabStop = False
		'
		'frm_move
		'
		Me.frm_move.Controls.Add(Me.cmd_primeiro)
		Me.frm_move.Controls.Add(Me.cmd_anterior)
		Me.frm_move.Controls.Add(Me.cmd_proximo)
		Me.frm_move.Controls.Add(Me.cmd_ultimo)
		Me.frm_move.Location = New System.Drawing.Point(0, 166)
		Me.frm_move.Name = "frm_move"
		Me.frm_move.Size = New System.Drawing.Size(600, 40)
		Me.frm_move.TabIndex = 1
		Me.frm_move.TabStop = False
		'
		'cmd_primeiro
		'
		Me.cmd_primeiro.Location = New System.Drawing.Point(8, 12)
		Me.cmd_primeiro.Name = "cmd_primeiro"
		Me.cmd_primeiro.Size = New System.Drawing.Size(70, 24)
		Me.cmd_primeiro.TabIndex = 0
		Me.cmd_primeiro.Text = "|<"
		Me.ToolTip1.SetToolTip(Me.cmd_primeiro, "Primeiro Programa")
		'
		'cmd_anterior
		'
		Me.cmd_anterior.Location = New System.Drawing.Point(80, 12)
		Me.cmd_anterior.Name = "cmd_anterior"
		Me.cmd_anterior.Size = New System.Drawing.Size(70, 24)
		Me.cmd_anterior.TabIndex = 1
		Me.cmd_anterior.Text = "<"
		Me.ToolTip1.SetToolTip(Me.cmd_anterior, "Programa Anterior")
		'
		'cmd_proximo
		'
		Me.cmd_proximo.Location = New System.Drawing.Point(152, 12)
		Me.cmd_proximo.Name = "cmd_proximo"
		Me.cmd_proximo.Size = New System.Drawing.Size(70, 24)
		Me.cmd_proximo.TabIndex = 2
		Me.cmd_proximo.Text = ">"
		Me.ToolTip1.SetToolTip(Me.cmd_proximo, "Próximo Programa")
		'
		'cmd_ultimo
		'
		Me.cmd_ultimo.Location = New System.Drawing.Point(224, 12)
		Me.cmd_ultimo.Name = "cmd_ultimo"
		Me.cmd_ultimo.Size = New System.Drawing.Size(70, 24)
		Me.cmd_ultimo.TabIndex = 3
		Me.cmd_ultimo.Text = ">|"
		Me.ToolTip1.SetToolTip(Me.cmd_ultimo, "Último Programa")
		'
		'cmd_novo
		'
		Me.cmd_novo.Location = New System.Drawing.Point(8, 212)
		Me.cmd_novo.Name = "cmd_novo"
		Me.cmd_novo.Size = New System.Drawing.Size(70, 24)
		Me.cmd_novo.TabIndex = 2
		Me.cmd_novo.Text = "&Novo"
		'
		'cmd_alterar
		'
		Me.cmd_alterar.Location = New System.Drawing.Point(80, 212)
		Me.cmd_alterar.Name = "cmd_alterar"
		Me.cmd_alterar.Size = New System.Drawing.Size(70, 24)
		Me.cmd_alterar.TabIndex = 3
		Me.cmd_alterar.Text = "&Alterar"
		'
		'cmd_excluir
		'
		Me.cmd_excluir.Location = New System.Drawing.Point(152, 212)
		Me.cmd_excluir.Name = "cmd_excluir"
		Me.cmd_excluir.Size = New System.Drawing.Size(70, 24)
		Me.cmd_excluir.TabIndex = 4
		Me.cmd_excluir.Text = "&Excluir"
		'
		'cmd_pesquisa
		'
		Me.cmd_pesquisa.Location = New System.Drawing.Point(224, 212)
		Me.cmd_pesquisa.Name = "cmd_pesquisa"
		Me.cmd_pesquisa.Size = New System.Drawing.Size(70, 24)
		Me.cmd_pesquisa.TabIndex = 5
		Me.cmd_pesquisa.Text = "&Pesquisa"
		'
		'cmd_ok
		'
		Me.cmd_ok.Location = New System.Drawing.Point(368, 212)
		Me.cmd_ok.Name = "cmd_ok"
		Me.cmd_ok.Size = New System.Drawing.Size(70, 24)
		Me.cmd_ok.TabIndex = 6
		Me.cmd_ok.Text = "&OK"
		'
		'cmd_cancelar
		'
		Me.cmd_cancelar.Location = New System.Drawing.Point(440, 212)
		Me.cmd_cancelar.Name = "cmd_cancelar"
		Me.cmd_cancelar.Size = New System.Drawing.Size(70, 24)
		Me.cmd_cancelar.TabIndex = 7
		Me.cmd_cancelar.Text = "&Cancelar"
		'
		'cmd_sair
		'
		Me.cmd_sair.Location = New System.Drawing.Point(522, 212)
		Me.cmd_sair.Name = "cmd_sair"
		Me.cmd_sair.Size = New System.Drawing.Size(70, 24)
		Me.cmd_sair.TabIndex = 8
		Me.cmd_sair.Text = "&Sair"
		'
		'Label3
		'
		Me.Label3.SetIndex(Me._Label3_1, CType(1, Short))
		'
		'cadastro_programa
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.ClientSize = New System.Drawing.Size(600, 244)
		Me.Controls.Add(Me.frm_dados)
		Me.Controls.Add(Me.frm_move)
		Me.Controls.Add(Me.cmd_novo)
		Me.Controls.Add(Me.cmd_alterar)
		Me.Controls.Add(Me.cmd_excluir)
		Me.Controls.Add(Me.cmd_pesquisa)
		Me.Controls.Add(Me.cmd_ok)
		Me.Controls.Add(Me.cmd_cancelar)
		Me.Controls.Add(Me.cmd_sair)
		Me.KeyPreview = True
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "cadastro_programa"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Cadastro de Programa"
		Me.frm_dados.ResumeLayout(False)
		Me.frm_dados.PerformLayout()
		Me.frm_move.ResumeLayout(False)
		CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub

#End Region
End Class
