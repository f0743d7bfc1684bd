<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class cadastro_situacao_cheque_devolvido
#Region "Windows Form Designer generated code "
	Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Arrow
		CentraForm(Me)
		AtualizaMSFlexGrid()
		If lFlagCadastro = 0 Then
			DesativaBotoes()
			If SituacaoChequeDevolvido.LocalizarUltimo = True Then
				AtualTela()
				AtivaBotoes()
			Else
				cmd_novo.Enabled = True
				cmd_sair.Enabled = True
			End If
			cmd_novo.Focus()
		Else
			lFlagCadastro = 0
		End If
		AddHandler MyBase.KeyDown, AddressOf cadastro_situacao_cheque_devolvido_KeyDown
	End Sub
	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents cmd_ok As System.Windows.Forms.Button
	Public WithEvents txt_nome As System.Windows.Forms.TextBox
	Public WithEvents cmd_cancelar As System.Windows.Forms.Button
	Public WithEvents cmd_sair As System.Windows.Forms.Button
	Public WithEvents cmd_ultimo As System.Windows.Forms.Button
	Public WithEvents cmd_excluir As System.Windows.Forms.Button
	Public WithEvents cmd_alterar As System.Windows.Forms.Button
	Public WithEvents txt_codigo As System.Windows.Forms.TextBox
	Public WithEvents frm_move As System.Windows.Forms.GroupBox
	Friend WithEvents dgDados As System.Windows.Forms.DataGrid
	Public WithEvents cmd_novo As System.Windows.Forms.Button
	Public WithEvents cmd_anterior As System.Windows.Forms.Button
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents cmd_proximo As System.Windows.Forms.Button
	Public WithEvents cmd_primeiro As System.Windows.Forms.Button
	Public WithEvents frm_dados As System.Windows.Forms.GroupBox
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	
	Public Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(cadastro_situacao_cheque_devolvido))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmd_ok = New System.Windows.Forms.Button
        Me.txt_nome = New System.Windows.Forms.TextBox
        Me.cmd_cancelar = New System.Windows.Forms.Button
        Me.cmd_sair = New System.Windows.Forms.Button
        Me.cmd_ultimo = New System.Windows.Forms.Button
        Me.cmd_excluir = New System.Windows.Forms.Button
        Me.cmd_alterar = New System.Windows.Forms.Button
        Me.txt_codigo = New System.Windows.Forms.TextBox
        Me.frm_move = New System.Windows.Forms.GroupBox
        Me.dgDados = New System.Windows.Forms.DataGrid
        Me.cmd_novo = New System.Windows.Forms.Button
        Me.cmd_anterior = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmd_proximo = New System.Windows.Forms.Button
        Me.cmd_primeiro = New System.Windows.Forms.Button
        Me.frm_dados = New System.Windows.Forms.GroupBox
        Me.frm_move.SuspendLayout()
        Me.frm_dados.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(8, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 16)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Código"
        '
        'cmd_ok
        '
        Me.cmd_ok.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_ok.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_ok.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_ok.Location = New System.Drawing.Point(10, 24)
        Me.cmd_ok.Name = "cmd_ok"
        Me.cmd_ok.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_ok.Size = New System.Drawing.Size(77, 25)
        Me.cmd_ok.TabIndex = 1
        Me.cmd_ok.Text = "&OK"
        '
        'txt_nome
        '
        Me.txt_nome.AcceptsReturn = True
        Me.txt_nome.BackColor = System.Drawing.SystemColors.Window
        Me.txt_nome.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_nome.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_nome.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.txt_nome.Location = New System.Drawing.Point(72, 56)
        Me.txt_nome.MaxLength = 30
        Me.txt_nome.Name = "txt_nome"
        Me.txt_nome.Size = New System.Drawing.Size(377, 20)
        Me.txt_nome.TabIndex = 4
        Me.txt_nome.Text = ""
        '
        'cmd_cancelar
        '
        Me.cmd_cancelar.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_cancelar.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_cancelar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_cancelar.Location = New System.Drawing.Point(96, 24)
        Me.cmd_cancelar.Name = "cmd_cancelar"
        Me.cmd_cancelar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_cancelar.Size = New System.Drawing.Size(77, 25)
        Me.cmd_cancelar.TabIndex = 0
        Me.cmd_cancelar.Text = "&Cancelar"
        '
        'cmd_sair
        '
        Me.cmd_sair.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_sair.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_sair.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_sair.Location = New System.Drawing.Point(384, 544)
        Me.cmd_sair.Name = "cmd_sair"
        Me.cmd_sair.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_sair.Size = New System.Drawing.Size(121, 33)
        Me.cmd_sair.TabIndex = 5
        Me.cmd_sair.Text = "&Sair"
        '
        'cmd_ultimo
        '
        Me.cmd_ultimo.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_ultimo.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_ultimo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_ultimo.Image = CType(resources.GetObject("cmd_ultimo.Image"), System.Drawing.Image)
        Me.cmd_ultimo.Location = New System.Drawing.Point(216, 16)
        Me.cmd_ultimo.Name = "cmd_ultimo"
        Me.cmd_ultimo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_ultimo.Size = New System.Drawing.Size(41, 33)
        Me.cmd_ultimo.TabIndex = 15
        '
        'cmd_excluir
        '
        Me.cmd_excluir.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_excluir.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_excluir.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_excluir.Location = New System.Drawing.Point(358, 8)
        Me.cmd_excluir.Name = "cmd_excluir"
        Me.cmd_excluir.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_excluir.Size = New System.Drawing.Size(89, 33)
        Me.cmd_excluir.TabIndex = 2
        Me.cmd_excluir.Text = "&Excluir"
        '
        'cmd_alterar
        '
        Me.cmd_alterar.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_alterar.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_alterar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_alterar.Location = New System.Drawing.Point(264, 8)
        Me.cmd_alterar.Name = "cmd_alterar"
        Me.cmd_alterar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_alterar.Size = New System.Drawing.Size(89, 33)
        Me.cmd_alterar.TabIndex = 1
        Me.cmd_alterar.Text = "&Alterar"
        '
        'txt_codigo
        '
        Me.txt_codigo.AcceptsReturn = True
        Me.txt_codigo.BackColor = System.Drawing.SystemColors.Window
        Me.txt_codigo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_codigo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_codigo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.txt_codigo.Location = New System.Drawing.Point(72, 38)
        Me.txt_codigo.MaxLength = 1000
        Me.txt_codigo.Name = "txt_codigo"
        Me.txt_codigo.Size = New System.Drawing.Size(52, 20)
        Me.txt_codigo.TabIndex = 3
        Me.txt_codigo.Text = ""
        '
        'frm_move
        '
        Me.frm_move.BackColor = System.Drawing.SystemColors.Control
        Me.frm_move.Controls.Add(Me.dgDados)
        Me.frm_move.Controls.Add(Me.cmd_anterior)
        Me.frm_move.Controls.Add(Me.Label1)
        Me.frm_move.Controls.Add(Me.cmd_proximo)
        Me.frm_move.Controls.Add(Me.cmd_primeiro)
        Me.frm_move.Controls.Add(Me.cmd_ultimo)
        Me.frm_move.Controls.Add(Me.cmd_excluir)
        Me.frm_move.Controls.Add(Me.cmd_alterar)
        Me.frm_move.Cursor = System.Windows.Forms.Cursors.Default
        Me.frm_move.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frm_move.Location = New System.Drawing.Point(8, 160)
        Me.frm_move.Name = "frm_move"
        Me.frm_move.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frm_move.Size = New System.Drawing.Size(457, 417)
        Me.frm_move.TabIndex = 13
        Me.frm_move.TabStop = False
        '
        'dgDados
        '
        Me.dgDados.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.dgDados.DataMember = ""
        Me.dgDados.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgDados.Location = New System.Drawing.Point(8, 56)
        Me.dgDados.Name = "dgDados"
        Me.dgDados.Size = New System.Drawing.Size(441, 304)
        Me.dgDados.TabIndex = 17
        '
        'cmd_novo
        '
        Me.cmd_novo.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_novo.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_novo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_novo.Location = New System.Drawing.Point(16, 168)
        Me.cmd_novo.Name = "cmd_novo"
        Me.cmd_novo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_novo.Size = New System.Drawing.Size(81, 33)
        Me.cmd_novo.TabIndex = 0
        Me.cmd_novo.Text = "&Inserir"
        '
        'cmd_anterior
        '
        Me.cmd_anterior.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_anterior.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_anterior.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_anterior.Image = CType(resources.GetObject("cmd_anterior.Image"), System.Drawing.Image)
        Me.cmd_anterior.Location = New System.Drawing.Point(124, 16)
        Me.cmd_anterior.Name = "cmd_anterior"
        Me.cmd_anterior.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_anterior.Size = New System.Drawing.Size(41, 33)
        Me.cmd_anterior.TabIndex = 13
        '
        'Label1
        '
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, ((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic) _
                    Or System.Drawing.FontStyle.Underline), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(280, 360)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(169, 25)
        Me.Label1.TabIndex = 16
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmd_proximo
        '
        Me.cmd_proximo.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_proximo.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_proximo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_proximo.Image = CType(resources.GetObject("cmd_proximo.Image"), System.Drawing.Image)
        Me.cmd_proximo.Location = New System.Drawing.Point(174, 16)
        Me.cmd_proximo.Name = "cmd_proximo"
        Me.cmd_proximo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_proximo.Size = New System.Drawing.Size(41, 33)
        Me.cmd_proximo.TabIndex = 14
        '
        'cmd_primeiro
        '
        Me.cmd_primeiro.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_primeiro.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_primeiro.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_primeiro.Image = CType(resources.GetObject("cmd_primeiro.Image"), System.Drawing.Image)
        Me.cmd_primeiro.Location = New System.Drawing.Point(92, 16)
        Me.cmd_primeiro.Name = "cmd_primeiro"
        Me.cmd_primeiro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_primeiro.Size = New System.Drawing.Size(41, 33)
        Me.cmd_primeiro.TabIndex = 12
        '
        'frm_dados
        '
        Me.frm_dados.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.frm_dados.Controls.Add(Me.cmd_ok)
        Me.frm_dados.Controls.Add(Me.cmd_cancelar)
        Me.frm_dados.Controls.Add(Me.txt_codigo)
        Me.frm_dados.Controls.Add(Me.txt_nome)
        Me.frm_dados.Controls.Add(Me.Label2)
        Me.frm_dados.Location = New System.Drawing.Point(8, 16)
        Me.frm_dados.Name = "frm_dados"
        Me.frm_dados.Size = New System.Drawing.Size(457, 123)
        Me.frm_dados.TabIndex = 6
        Me.frm_dados.TabStop = False
        Me.frm_dados.Text = "Cadastro de Situações de Cheque Devolvido"
        '
        'cadastro_situacao_cheque_devolvido
        '
        Me.AcceptButton = Me.cmd_ok
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(472, 583)
        Me.Controls.Add(Me.cmd_novo)
        Me.Controls.Add(Me.cmd_sair)
        Me.Controls.Add(Me.frm_move)
        Me.Controls.Add(Me.frm_dados)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Location = New System.Drawing.Point(4, 23)
        Me.KeyPreview = True
        Me.Name = "cadastro_situacao_cheque_devolvido"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text = "Cadastro de Situações do Cheque Devolvido"
        Me.frm_move.ResumeLayout(False)
        Me.frm_dados.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
