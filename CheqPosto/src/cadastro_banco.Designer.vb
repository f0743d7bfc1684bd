<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class cadastro_banco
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
	Public WithEvents txt_nome As System.Windows.Forms.TextBox
	Public WithEvents txt_codigo As System.Windows.Forms.TextBox
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents frm_dados As System.Windows.Forms.GroupBox
	Public WithEvents cmd_novo As System.Windows.Forms.Button
	Public WithEvents cmd_alterar As System.Windows.Forms.Button
	Public WithEvents cmd_excluir As System.Windows.Forms.Button
	Public WithEvents cmd_sair As System.Windows.Forms.Button
	Public WithEvents cmd_primeiro As System.Windows.Forms.Button
	Public WithEvents cmd_ultimo As System.Windows.Forms.Button
	Public WithEvents cmd_anterior As System.Windows.Forms.Button
	Public WithEvents cmd_proximo As System.Windows.Forms.Button
	Public WithEvents frm_move As System.Windows.Forms.GroupBox
	Public WithEvents cmd_cancelar As System.Windows.Forms.Button
	Public WithEvents cmd_ok As System.Windows.Forms.Button
	Friend WithEvents dgDados As System.Windows.Forms.DataGrid
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(cadastro_banco))
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txt_nome = New System.Windows.Forms.TextBox
        Me.txt_codigo = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.frm_dados = New System.Windows.Forms.GroupBox
        Me.cmd_novo = New System.Windows.Forms.Button
        Me.cmd_alterar = New System.Windows.Forms.Button
        Me.cmd_excluir = New System.Windows.Forms.Button
        Me.cmd_sair = New System.Windows.Forms.Button
        Me.cmd_primeiro = New System.Windows.Forms.Button
        Me.cmd_ultimo = New System.Windows.Forms.Button
        Me.cmd_anterior = New System.Windows.Forms.Button
        Me.cmd_proximo = New System.Windows.Forms.Button
        Me.frm_move = New System.Windows.Forms.GroupBox
        Me.cmd_cancelar = New System.Windows.Forms.Button
        Me.cmd_ok = New System.Windows.Forms.Button
        Me.dgDados = New System.Windows.Forms.DataGrid
        Me.frm_dados.SuspendLayout()
        Me.frm_move.SuspendLayout()
        Me.SuspendLayout()
        '
        'txt_nome
        '
        Me.txt_nome.AcceptsReturn = True
        Me.txt_nome.BackColor = System.Drawing.SystemColors.Window
        Me.txt_nome.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_nome.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_nome.Location = New System.Drawing.Point(119, 40)
        Me.txt_nome.MaxLength = 40
        Me.txt_nome.Name = "txt_nome"
        Me.txt_nome.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_nome.Size = New System.Drawing.Size(369, 20)
        Me.txt_nome.TabIndex = 1
        '
        'txt_codigo
        '
        Me.txt_codigo.AcceptsReturn = True
        Me.txt_codigo.BackColor = System.Drawing.SystemColors.Window
        Me.txt_codigo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_codigo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_codigo.Location = New System.Drawing.Point(119, 16)
        Me.txt_codigo.MaxLength = 3
        Me.txt_codigo.Name = "txt_codigo"
        Me.txt_codigo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_codigo.Size = New System.Drawing.Size(89, 20)
        Me.txt_codigo.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label2.Location = New System.Drawing.Point(10, 41)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(106, 17)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Nome"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label1.Location = New System.Drawing.Point(10, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(105, 18)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Código"
        '
        'frm_dados
        '
        Me.frm_dados.BackColor = System.Drawing.SystemColors.Control
        Me.frm_dados.Controls.Add(Me.txt_nome)
        Me.frm_dados.Controls.Add(Me.txt_codigo)
        Me.frm_dados.Controls.Add(Me.Label2)
        Me.frm_dados.Controls.Add(Me.Label1)
        Me.frm_dados.Cursor = System.Windows.Forms.Cursors.Default
        Me.frm_dados.Enabled = False
        Me.frm_dados.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frm_dados.Location = New System.Drawing.Point(0, 0)
        Me.frm_dados.Name = "frm_dados"
        Me.frm_dados.Padding = New System.Windows.Forms.Padding(0)
        Me.frm_dados.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frm_dados.Size = New System.Drawing.Size(560, 64)
        Me.frm_dados.TabIndex = 5
        Me.frm_dados.TabStop = False
        '
        'cmd_novo
        '
        Me.cmd_novo.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_novo.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_novo.Image = CType(resources.GetObject("cmd_novo.Image"), System.Drawing.Image)
        Me.cmd_novo.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmd_novo.Location = New System.Drawing.Point(250, 484)
        Me.cmd_novo.Name = "cmd_novo"
        Me.cmd_novo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_novo.Size = New System.Drawing.Size(55, 55)
        Me.cmd_novo.TabIndex = 10
        Me.ToolTip1.SetToolTip(Me.cmd_novo, "Novo Banco")
        '
        'cmd_alterar
        '
        Me.cmd_alterar.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_alterar.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_alterar.Image = CType(resources.GetObject("cmd_alterar.Image"), System.Drawing.Image)
        Me.cmd_alterar.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmd_alterar.Location = New System.Drawing.Point(310, 484)
        Me.cmd_alterar.Name = "cmd_alterar"
        Me.cmd_alterar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_alterar.Size = New System.Drawing.Size(55, 55)
        Me.cmd_alterar.TabIndex = 14
        Me.ToolTip1.SetToolTip(Me.cmd_alterar, "Alterar Banco")
        '
        'cmd_excluir
        '
        Me.cmd_excluir.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_excluir.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_excluir.Image = CType(resources.GetObject("cmd_excluir.Image"), System.Drawing.Image)
        Me.cmd_excluir.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmd_excluir.Location = New System.Drawing.Point(370, 484)
        Me.cmd_excluir.Name = "cmd_excluir"
        Me.cmd_excluir.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_excluir.Size = New System.Drawing.Size(55, 55)
        Me.cmd_excluir.TabIndex = 13
        Me.ToolTip1.SetToolTip(Me.cmd_excluir, "Excluir Banco")
        '
        'cmd_sair
        '
        Me.cmd_sair.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_sair.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_sair.Image = CType(resources.GetObject("cmd_sair.Image"), System.Drawing.Image)
        Me.cmd_sair.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmd_sair.Location = New System.Drawing.Point(495, 484)
        Me.cmd_sair.Name = "cmd_sair"
        Me.cmd_sair.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_sair.Size = New System.Drawing.Size(55, 55)
        Me.cmd_sair.TabIndex = 15
        Me.ToolTip1.SetToolTip(Me.cmd_sair, "Sair do Cadastro")
        '
        'cmd_primeiro
        '
        Me.cmd_primeiro.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_primeiro.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_primeiro.Image = CType(resources.GetObject("cmd_primeiro.Image"), System.Drawing.Image)
        Me.cmd_primeiro.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmd_primeiro.Location = New System.Drawing.Point(7, 12)
        Me.cmd_primeiro.Name = "cmd_primeiro"
        Me.cmd_primeiro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_primeiro.Size = New System.Drawing.Size(55, 55)
        Me.cmd_primeiro.TabIndex = 18
        Me.ToolTip1.SetToolTip(Me.cmd_primeiro, "Primeiro Bancos")
        '
        'cmd_ultimo
        '
        Me.cmd_ultimo.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_ultimo.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_ultimo.Image = CType(resources.GetObject("cmd_ultimo.Image"), System.Drawing.Image)
        Me.cmd_ultimo.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmd_ultimo.Location = New System.Drawing.Point(127, 12)
        Me.cmd_ultimo.Name = "cmd_ultimo"
        Me.cmd_ultimo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_ultimo.Size = New System.Drawing.Size(55, 55)
        Me.cmd_ultimo.TabIndex = 20
        Me.ToolTip1.SetToolTip(Me.cmd_ultimo, "Último Bancos")
        '
        'cmd_anterior
        '
        Me.cmd_anterior.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_anterior.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_anterior.Image = CType(resources.GetObject("cmd_anterior.Image"), System.Drawing.Image)
        Me.cmd_anterior.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmd_anterior.Location = New System.Drawing.Point(70, 12)
        Me.cmd_anterior.Name = "cmd_anterior"
        Me.cmd_anterior.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_anterior.Size = New System.Drawing.Size(55, 55)
        Me.cmd_anterior.TabIndex = 19
        Me.ToolTip1.SetToolTip(Me.cmd_anterior, "Anterior Bancos")
        '
        'cmd_proximo
        '
        Me.cmd_proximo.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_proximo.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_proximo.Image = CType(resources.GetObject("cmd_proximo.Image"), System.Drawing.Image)
        Me.cmd_proximo.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmd_proximo.Location = New System.Drawing.Point(184, 12)
        Me.cmd_proximo.Name = "cmd_proximo"
        Me.cmd_proximo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_proximo.Size = New System.Drawing.Size(55, 55)
        Me.cmd_proximo.TabIndex = 21
        Me.ToolTip1.SetToolTip(Me.cmd_proximo, "Próximo Bancos")
        '
        'frm_move
        '
        Me.frm_move.BackColor = System.Drawing.SystemColors.Control
        Me.frm_move.Controls.Add(Me.cmd_primeiro)
        Me.frm_move.Controls.Add(Me.cmd_proximo)
        Me.frm_move.Controls.Add(Me.cmd_anterior)
        Me.frm_move.Controls.Add(Me.cmd_ultimo)
        Me.frm_move.Cursor = System.Windows.Forms.Cursors.Default
        Me.frm_move.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frm_move.Location = New System.Drawing.Point(0, 472)
        Me.frm_move.Name = "frm_move"
        Me.frm_move.Padding = New System.Windows.Forms.Padding(0)
        Me.frm_move.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frm_move.Size = New System.Drawing.Size(245, 74)
        Me.frm_move.TabIndex = 8
        Me.frm_move.TabStop = False
        '
        'cmd_cancelar
        '
        Me.cmd_cancelar.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_cancelar.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_cancelar.Image = CType(resources.GetObject("cmd_cancelar.Image"), System.Drawing.Image)
        Me.cmd_cancelar.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmd_cancelar.Location = New System.Drawing.Point(70, 484)
        Me.cmd_cancelar.Name = "cmd_cancelar"
        Me.cmd_cancelar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_cancelar.Size = New System.Drawing.Size(55, 55)
        Me.cmd_cancelar.TabIndex = 23
        Me.ToolTip1.SetToolTip(Me.cmd_cancelar, "Cancela a Operação")
        '
        'cmd_ok
        '
        Me.cmd_ok.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_ok.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_ok.Image = CType(resources.GetObject("cmd_ok.Image"), System.Drawing.Image)
        Me.cmd_ok.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmd_ok.Location = New System.Drawing.Point(7, 484)
        Me.cmd_ok.Name = "cmd_ok"
        Me.cmd_ok.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_ok.Size = New System.Drawing.Size(55, 55)
        Me.cmd_ok.TabIndex = 22
        Me.ToolTip1.SetToolTip(Me.cmd_ok, "Confirmar a Operação")
        '
        'dgDados
        '
        Me.dgDados.AlternatingBackColor = System.Drawing.Color.Gainsboro
        Me.dgDados.BackColor = System.Drawing.Color.LightGray
        Me.dgDados.BackgroundColor = System.Drawing.SystemColors.ActiveBorder
        Me.dgDados.CaptionBackColor = System.Drawing.Color.Gray
        Me.dgDados.CaptionForeColor = System.Drawing.Color.AntiqueWhite
        Me.dgDados.DataMember = ""
        Me.dgDados.ForeColor = System.Drawing.Color.Black
        Me.dgDados.GridLineColor = System.Drawing.Color.Silver
        Me.dgDados.HeaderBackColor = System.Drawing.Color.Gray
        Me.dgDados.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        Me.dgDados.HeaderForeColor = System.Drawing.Color.AntiqueWhite
        Me.dgDados.LinkColor = System.Drawing.SystemColors.Highlight
        Me.dgDados.Location = New System.Drawing.Point(0, 63)
        Me.dgDados.Name = "dgDados"
        Me.dgDados.PreferredColumnWidth = 40
        Me.dgDados.ReadOnly = True
        Me.dgDados.RowHeaderWidth = 10
        Me.dgDados.Size = New System.Drawing.Size(560, 410)
        Me.dgDados.TabIndex = 9
        '
        'cadastro_banco
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(561, 547)
        Me.Controls.Add(Me.dgDados)
        Me.Controls.Add(Me.frm_dados)
        Me.Controls.Add(Me.cmd_ok)
        Me.Controls.Add(Me.cmd_cancelar)
        Me.Controls.Add(Me.cmd_novo)
        Me.Controls.Add(Me.cmd_alterar)
        Me.Controls.Add(Me.cmd_excluir)
        Me.Controls.Add(Me.cmd_sair)
        Me.Controls.Add(Me.frm_move)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.KeyPreview = True
        Me.Name = "cadastro_banco"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cadastro de Banco"
        Me.frm_dados.ResumeLayout(False)
        Me.frm_move.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
