<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class cadastro_empresa
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Public Sub New()
		
		' This call is required by the Windows Form Designer.
		InitializeComponent()
		AddHandler KeyDown, AddressOf cadastro_empresa_KeyDown
	End Sub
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
    Public WithEvents txt_bairro As System.Windows.Forms.TextBox
    Public WithEvents txt_endereco As System.Windows.Forms.TextBox
	Public WithEvents txt_nome As System.Windows.Forms.TextBox
	Public WithEvents txt_codigo As System.Windows.Forms.TextBox
	Public WithEvents txt_cidade As System.Windows.Forms.TextBox
	Public WithEvents txt_estado As System.Windows.Forms.TextBox
	Public WithEvents txt_distribuidora As System.Windows.Forms.TextBox
	Public WithEvents chk_inativo As System.Windows.Forms.CheckBox
	Public WithEvents Label6 As System.Windows.Forms.Label
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Label7 As System.Windows.Forms.Label
	Public WithEvents Label8 As System.Windows.Forms.Label
	Public WithEvents Label9 As System.Windows.Forms.Label
	Public WithEvents Label11 As System.Windows.Forms.Label
	Public WithEvents cmd_novo As System.Windows.Forms.Button
	Public WithEvents cmd_alterar As System.Windows.Forms.Button
	Public WithEvents cmd_excluir As System.Windows.Forms.Button
	Public WithEvents cmd_sair As System.Windows.Forms.Button
	Public WithEvents cmd_primeiro As System.Windows.Forms.Button
	Public WithEvents cmd_ultimo As System.Windows.Forms.Button
	Public WithEvents cmd_anterior As System.Windows.Forms.Button
	Public WithEvents cmd_proximo As System.Windows.Forms.Button
	Public WithEvents frm_dados As System.Windows.Forms.GroupBox
    Public WithEvents frm_move As System.Windows.Forms.GroupBox
	Public WithEvents cmd_cancelar As System.Windows.Forms.Button
	Public WithEvents cmd_ok As System.Windows.Forms.Button
    Public WithEvents txtCEP As System.Windows.Forms.TextBox
    Public WithEvents txtCNPJ As System.Windows.Forms.TextBox
    Public WithEvents txtInscricaoEstadual As System.Windows.Forms.TextBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(cadastro_empresa))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.cmd_novo = New System.Windows.Forms.Button
		Me.cmd_alterar = New System.Windows.Forms.Button
		Me.cmd_excluir = New System.Windows.Forms.Button
		Me.cmd_sair = New System.Windows.Forms.Button
		Me.cmd_primeiro = New System.Windows.Forms.Button
		Me.cmd_ultimo = New System.Windows.Forms.Button
		Me.cmd_anterior = New System.Windows.Forms.Button
		Me.cmd_proximo = New System.Windows.Forms.Button
		Me.cmd_cancelar = New System.Windows.Forms.Button
		Me.cmd_ok = New System.Windows.Forms.Button
		Me.frm_dados = New System.Windows.Forms.GroupBox
		Me.txtCNPJ = New System.Windows.Forms.TextBox
		Me.txtCEP = New System.Windows.Forms.TextBox
		Me.txtInscricaoEstadual = New System.Windows.Forms.TextBox
		Me.txt_bairro = New System.Windows.Forms.TextBox
		Me.txt_endereco = New System.Windows.Forms.TextBox
		Me.txt_nome = New System.Windows.Forms.TextBox
		Me.txt_codigo = New System.Windows.Forms.TextBox
		Me.txt_cidade = New System.Windows.Forms.TextBox
		Me.txt_estado = New System.Windows.Forms.TextBox
		Me.txt_distribuidora = New System.Windows.Forms.TextBox
		Me.chk_inativo = New System.Windows.Forms.CheckBox
		Me.Label6 = New System.Windows.Forms.Label
		Me.Label5 = New System.Windows.Forms.Label
		Me.Label4 = New System.Windows.Forms.Label
		Me.Label3 = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.Label1 = New System.Windows.Forms.Label
		Me.Label7 = New System.Windows.Forms.Label
		Me.Label8 = New System.Windows.Forms.Label
		Me.Label9 = New System.Windows.Forms.Label
		Me.Label11 = New System.Windows.Forms.Label
		Me.frm_move = New System.Windows.Forms.GroupBox
		Me.frm_dados.SuspendLayout()
		Me.frm_move.SuspendLayout()
		Me.SuspendLayout()
		Me.cmd_novo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.cmd_novo.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_novo.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmd_novo.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_novo.Image = CType(resources.GetObject("cmd_novo.Image"), System.Drawing.Image)
		Me.cmd_novo.Location = New System.Drawing.Point(8, 272)
		Me.cmd_novo.Name = "cmd_novo"
		Me.cmd_novo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_novo.Size = New System.Drawing.Size(53, 57)
		Me.cmd_novo.TabIndex = 24
		Me.cmd_novo.Text = "&Novo"
		Me.cmd_novo.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.ToolTip1.SetToolTip(Me.cmd_novo, "Cria um novo registro.")
		Me.cmd_alterar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.cmd_alterar.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_alterar.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmd_alterar.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_alterar.Image = CType(resources.GetObject("cmd_alterar.Image"), System.Drawing.Image)
		Me.cmd_alterar.Location = New System.Drawing.Point(68, 272)
		Me.cmd_alterar.Name = "cmd_alterar"
		Me.cmd_alterar.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_alterar.Size = New System.Drawing.Size(53, 57)
		Me.cmd_alterar.TabIndex = 25
		Me.cmd_alterar.Text = "&Alterar"
		Me.cmd_alterar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.ToolTip1.SetToolTip(Me.cmd_alterar, "Altera o registro atual.")
		Me.cmd_excluir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.cmd_excluir.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_excluir.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmd_excluir.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_excluir.Image = CType(resources.GetObject("cmd_excluir.Image"), System.Drawing.Image)
		Me.cmd_excluir.Location = New System.Drawing.Point(128, 272)
		Me.cmd_excluir.Name = "cmd_excluir"
		Me.cmd_excluir.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_excluir.Size = New System.Drawing.Size(53, 57)
		Me.cmd_excluir.TabIndex = 26
		Me.cmd_excluir.Text = "&Excluir"
		Me.cmd_excluir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.ToolTip1.SetToolTip(Me.cmd_excluir, "Exclui o registro atual.")
		Me.cmd_sair.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.cmd_sair.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_sair.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmd_sair.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmd_sair.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_sair.Image = CType(resources.GetObject("cmd_sair.Image"), System.Drawing.Image)
		Me.cmd_sair.Location = New System.Drawing.Point(188, 272)
		Me.cmd_sair.Name = "cmd_sair"
		Me.cmd_sair.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_sair.Size = New System.Drawing.Size(53, 57)
		Me.cmd_sair.TabIndex = 27
		Me.cmd_sair.Text = "&Sair"
		Me.cmd_sair.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.ToolTip1.SetToolTip(Me.cmd_sair, "Sai e fecha esta janela.")
		Me.cmd_primeiro.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_primeiro.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmd_primeiro.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_primeiro.Image = CType(resources.GetObject("cmd_primeiro.Image"), System.Drawing.Image)
		Me.cmd_primeiro.Location = New System.Drawing.Point(8, 16)
		Me.cmd_primeiro.Name = "cmd_primeiro"
		Me.cmd_primeiro.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_primeiro.Size = New System.Drawing.Size(25, 41)
		Me.cmd_primeiro.TabIndex = 29
		Me.cmd_primeiro.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.ToolTip1.SetToolTip(Me.cmd_primeiro, "Vai para o primeiro registro.")
		Me.cmd_ultimo.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_ultimo.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmd_ultimo.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_ultimo.Image = CType(resources.GetObject("cmd_ultimo.Image"), System.Drawing.Image)
		Me.cmd_ultimo.Location = New System.Drawing.Point(112, 16)
		Me.cmd_ultimo.Name = "cmd_ultimo"
		Me.cmd_ultimo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_ultimo.Size = New System.Drawing.Size(25, 41)
		Me.cmd_ultimo.TabIndex = 32
		Me.cmd_ultimo.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.ToolTip1.SetToolTip(Me.cmd_ultimo, "Vai para o último registro.")
		Me.cmd_anterior.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_anterior.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmd_anterior.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_anterior.Image = CType(resources.GetObject("cmd_anterior.Image"), System.Drawing.Image)
		Me.cmd_anterior.Location = New System.Drawing.Point(40, 16)
		Me.cmd_anterior.Name = "cmd_anterior"
		Me.cmd_anterior.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_anterior.Size = New System.Drawing.Size(25, 41)
		Me.cmd_anterior.TabIndex = 30
		Me.cmd_anterior.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.ToolTip1.SetToolTip(Me.cmd_anterior, "Vai para o registro anterior.")
		Me.cmd_proximo.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_proximo.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmd_proximo.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_proximo.Image = CType(resources.GetObject("cmd_proximo.Image"), System.Drawing.Image)
		Me.cmd_proximo.Location = New System.Drawing.Point(80, 16)
		Me.cmd_proximo.Name = "cmd_proximo"
		Me.cmd_proximo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_proximo.Size = New System.Drawing.Size(25, 41)
		Me.cmd_proximo.TabIndex = 31
		Me.cmd_proximo.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.ToolTip1.SetToolTip(Me.cmd_proximo, "Vai para o próximo registro.")
		Me.cmd_cancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cmd_cancelar.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_cancelar.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmd_cancelar.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_cancelar.Image = CType(resources.GetObject("cmd_cancelar.Image"), System.Drawing.Image)
		Me.cmd_cancelar.Location = New System.Drawing.Point(396, 272)
		Me.cmd_cancelar.Name = "cmd_cancelar"
		Me.cmd_cancelar.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.cmd_cancelar.Size = New System.Drawing.Size(53, 57)
		Me.cmd_cancelar.TabIndex = 23
		Me.cmd_cancelar.Text = "&Cancelar"
		Me.cmd_cancelar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.ToolTip1.SetToolTip(Me.cmd_cancelar, "Cancela o registro atual.")
		Me.cmd_ok.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cmd_ok.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_ok.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmd_ok.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_ok.Image = CType(resources.GetObject("cmd_ok.Image"), System.Drawing.Image)
		Me.cmd_ok.Location = New System.Drawing.Point(336, 272)
		Me.cmd_ok.Name = "cmd_ok"
		Me.cmd_ok.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_ok.Size = New System.Drawing.Size(53, 57)
		Me.cmd_ok.TabIndex = 22
		Me.cmd_ok.Text = "&Ok"
		Me.cmd_ok.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.ToolTip1.SetToolTip(Me.cmd_ok, "Confirma o registro atual.")
		Me.frm_dados.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.frm_dados.BackColor = System.Drawing.SystemColors.Control
		Me.frm_dados.Controls.Add(Me.txtCNPJ)
		Me.frm_dados.Controls.Add(Me.txtCEP)
		Me.frm_dados.Controls.Add(Me.txtInscricaoEstadual)
		Me.frm_dados.Controls.Add(Me.txt_bairro)
		Me.frm_dados.Controls.Add(Me.txt_endereco)
		Me.frm_dados.Controls.Add(Me.txt_nome)
		Me.frm_dados.Controls.Add(Me.txt_codigo)
		Me.frm_dados.Controls.Add(Me.txt_cidade)
		Me.frm_dados.Controls.Add(Me.txt_estado)
		Me.frm_dados.Controls.Add(Me.txt_distribuidora)
		Me.frm_dados.Controls.Add(Me.chk_inativo)
		Me.frm_dados.Controls.Add(Me.Label6)
		Me.frm_dados.Controls.Add(Me.Label5)
		Me.frm_dados.Controls.Add(Me.Label4)
		Me.frm_dados.Controls.Add(Me.Label3)
        Me.frm_dados.Controls.Add(Me.Label2)
        Me.frm_dados.Controls.Add(Me.Label1)
        Me.frm_dados.Controls.Add(Me.Label7)
        Me.frm_dados.Controls.Add(Me.Label8)
        Me.frm_dados.Controls.Add(Me.Label9)
        Me.frm_dados.Controls.Add(Me.Label11)
		Me.frm_dados.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frm_dados.Location = New System.Drawing.Point(4, 4)
		Me.frm_dados.Name = "frm_dados"
		Me.frm_dados.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.frm_dados.Size = New System.Drawing.Size(445, 261)
		Me.frm_dados.TabIndex = 0
		Me.frm_dados.TabStop = False
		Me.txtCNPJ.AcceptsReturn = True
		Me.txtCNPJ.AutoSize = False
		Me.txtCNPJ.BackColor = System.Drawing.SystemColors.Window
		Me.txtCNPJ.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtCNPJ.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtCNPJ.Location = New System.Drawing.Point(112, 160)
		Me.txtCNPJ.MaxLength = 20
		Me.txtCNPJ.Name = "txtCNPJ"
		Me.txtCNPJ.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtCNPJ.Size = New System.Drawing.Size(169, 19)
		Me.txtCNPJ.TabIndex = 40
		Me.txtCNPJ.Text = ""
		Me.txtCEP.AutoSize = False
		Me.txtCEP.BackColor = System.Drawing.SystemColors.Window
		Me.txtCEP.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtCEP.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtCEP.Location = New System.Drawing.Point(353, 136)
		Me.txtCEP.MaxLength = 8
		Me.txtCEP.Name = "txtCEP"
		Me.txtCEP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtCEP.Size = New System.Drawing.Size(81, 19)
		Me.txtCEP.TabIndex = 22
		Me.txtCEP.Text = ""
		Me.txtInscricaoEstadual.AcceptsReturn = True
		Me.txtInscricaoEstadual.AutoSize = False
		Me.txtInscricaoEstadual.BackColor = System.Drawing.SystemColors.Window
		Me.txtInscricaoEstadual.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtInscricaoEstadual.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtInscricaoEstadual.Location = New System.Drawing.Point(112, 184)
		Me.txtInscricaoEstadual.MaxLength = 20
		Me.txtInscricaoEstadual.Name = "txtInscricaoEstadual"
		Me.txtInscricaoEstadual.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtInscricaoEstadual.Size = New System.Drawing.Size(169, 19)
		Me.txtInscricaoEstadual.TabIndex = 18
		Me.txtInscricaoEstadual.Text = ""
		Me.txt_bairro.AcceptsReturn = True
		Me.txt_bairro.AutoSize = False
		Me.txt_bairro.BackColor = System.Drawing.SystemColors.Window
		Me.txt_bairro.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_bairro.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_bairro.Location = New System.Drawing.Point(112, 88)
		Me.txt_bairro.MaxLength = 20
		Me.txt_bairro.Name = "txt_bairro"
		Me.txt_bairro.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_bairro.Size = New System.Drawing.Size(169, 19)
		Me.txt_bairro.TabIndex = 8
		Me.txt_bairro.Text = ""
		Me.txt_endereco.AcceptsReturn = True
		Me.txt_endereco.AutoSize = False
		Me.txt_endereco.BackColor = System.Drawing.SystemColors.Window
		Me.txt_endereco.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_endereco.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_endereco.Location = New System.Drawing.Point(112, 64)
		Me.txt_endereco.MaxLength = 40
		Me.txt_endereco.Name = "txt_endereco"
		Me.txt_endereco.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_endereco.Size = New System.Drawing.Size(321, 19)
		Me.txt_endereco.TabIndex = 6
		Me.txt_endereco.Text = ""
		Me.txt_nome.AcceptsReturn = True
		Me.txt_nome.AutoSize = False
		Me.txt_nome.BackColor = System.Drawing.SystemColors.Window
		Me.txt_nome.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_nome.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_nome.Location = New System.Drawing.Point(112, 40)
		Me.txt_nome.MaxLength = 40
		Me.txt_nome.Name = "txt_nome"
		Me.txt_nome.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_nome.Size = New System.Drawing.Size(321, 19)
		Me.txt_nome.TabIndex = 4
		Me.txt_nome.Text = ""
		Me.txt_codigo.AcceptsReturn = True
		Me.txt_codigo.AutoSize = False
		Me.txt_codigo.BackColor = System.Drawing.SystemColors.Window
		Me.txt_codigo.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_codigo.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_codigo.Location = New System.Drawing.Point(112, 16)
		Me.txt_codigo.MaxLength = 3
		Me.txt_codigo.Name = "txt_codigo"
		Me.txt_codigo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_codigo.Size = New System.Drawing.Size(41, 19)
		Me.txt_codigo.TabIndex = 2
		Me.txt_codigo.TabStop = False
		Me.txt_codigo.Text = ""
		Me.txt_cidade.AcceptsReturn = True
		Me.txt_cidade.AutoSize = False
		Me.txt_cidade.BackColor = System.Drawing.SystemColors.Window
		Me.txt_cidade.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_cidade.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_cidade.Location = New System.Drawing.Point(112, 112)
		Me.txt_cidade.MaxLength = 30
		Me.txt_cidade.Name = "txt_cidade"
		Me.txt_cidade.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_cidade.Size = New System.Drawing.Size(249, 19)
		Me.txt_cidade.TabIndex = 10
		Me.txt_cidade.Text = ""
		Me.txt_estado.AcceptsReturn = True
		Me.txt_estado.AutoSize = False
		Me.txt_estado.BackColor = System.Drawing.SystemColors.Window
		Me.txt_estado.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_estado.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_estado.Location = New System.Drawing.Point(112, 136)
		Me.txt_estado.MaxLength = 2
		Me.txt_estado.Name = "txt_estado"
		Me.txt_estado.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_estado.Size = New System.Drawing.Size(25, 19)
		Me.txt_estado.TabIndex = 12
		Me.txt_estado.Text = ""
		Me.txt_distribuidora.AcceptsReturn = True
		Me.txt_distribuidora.AutoSize = False
		Me.txt_distribuidora.BackColor = System.Drawing.SystemColors.Window
		Me.txt_distribuidora.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_distribuidora.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_distribuidora.Location = New System.Drawing.Point(112, 208)
		Me.txt_distribuidora.MaxLength = 40
		Me.txt_distribuidora.Name = "txt_distribuidora"
		Me.txt_distribuidora.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_distribuidora.Size = New System.Drawing.Size(321, 19)
		Me.txt_distribuidora.TabIndex = 20
		Me.txt_distribuidora.Text = ""
		Me.chk_inativo.BackColor = System.Drawing.SystemColors.Control
		Me.chk_inativo.Cursor = System.Windows.Forms.Cursors.Default
		Me.chk_inativo.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chk_inativo.Location = New System.Drawing.Point(112, 236)
		Me.chk_inativo.Name = "chk_inativo"
		Me.chk_inativo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chk_inativo.Size = New System.Drawing.Size(112, 17)
		Me.chk_inativo.TabIndex = 21
		Me.chk_inativo.Text = "&Empresa Inativa"
		Me.Label6.BackColor = System.Drawing.SystemColors.Control
		Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label6.Location = New System.Drawing.Point(8, 184)
		Me.Label6.Name = "Label6"
		Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label6.Size = New System.Drawing.Size(97, 17)
		Me.Label6.TabIndex = 17
		Me.Label6.Text = "Inscrição Estadual"
		Me.Label5.BackColor = System.Drawing.SystemColors.Control
		Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label5.Location = New System.Drawing.Point(8, 160)
		Me.Label5.Name = "Label5"
		Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label5.Size = New System.Drawing.Size(97, 17)
		Me.Label5.TabIndex = 15
		Me.Label5.Text = "C.N.P.J."
		Me.Label4.BackColor = System.Drawing.SystemColors.Control
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.Location = New System.Drawing.Point(8, 88)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.Size = New System.Drawing.Size(97, 17)
		Me.Label4.TabIndex = 7
		Me.Label4.Text = "Bairro"
		Me.Label3.BackColor = System.Drawing.SystemColors.Control
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(8, 64)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(97, 17)
		Me.Label3.TabIndex = 5
		Me.Label3.Text = "Endereço"
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(8, 40)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(97, 17)
		Me.Label2.TabIndex = 3
		Me.Label2.Text = "Razão Social"
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(8, 16)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(97, 17)
		Me.Label1.TabIndex = 1
		Me.Label1.Text = "Código"
		Me.Label7.BackColor = System.Drawing.SystemColors.Control
		Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label7.Location = New System.Drawing.Point(8, 112)
		Me.Label7.Name = "Label7"
		Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label7.Size = New System.Drawing.Size(97, 17)
		Me.Label7.TabIndex = 9
		Me.Label7.Text = "Cidade"
		Me.Label8.BackColor = System.Drawing.SystemColors.Control
		Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label8.Location = New System.Drawing.Point(8, 136)
		Me.Label8.Name = "Label8"
		Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label8.Size = New System.Drawing.Size(97, 17)
		Me.Label8.TabIndex = 11
		Me.Label8.Text = "Estado"
		Me.Label9.BackColor = System.Drawing.SystemColors.Control
		Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label9.Location = New System.Drawing.Point(8, 208)
		Me.Label9.Name = "Label9"
		Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label9.Size = New System.Drawing.Size(97, 17)
		Me.Label9.TabIndex = 19
		Me.Label9.Text = "Distribuidora"
		Me.Label11.BackColor = System.Drawing.SystemColors.Control
		Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label11.Location = New System.Drawing.Point(288, 136)
		Me.Label11.Name = "Label11"
		Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label11.Size = New System.Drawing.Size(64, 13)
		Me.Label11.TabIndex = 13
		Me.Label11.Text = "C.E.P."
		Me.frm_move.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.frm_move.BackColor = System.Drawing.SystemColors.Control
		Me.frm_move.Controls.Add(Me.cmd_primeiro)
		Me.frm_move.Controls.Add(Me.cmd_ultimo)
		Me.frm_move.Controls.Add(Me.cmd_anterior)
		Me.frm_move.Controls.Add(Me.cmd_proximo)
		Me.frm_move.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frm_move.Location = New System.Drawing.Point(304, 264)
		Me.frm_move.Name = "frm_move"
		Me.frm_move.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.frm_move.Size = New System.Drawing.Size(145, 65)
		Me.frm_move.TabIndex = 28
		Me.frm_move.TabStop = False
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.CancelButton = Me.cmd_sair
		Me.ClientSize = New System.Drawing.Size(459, 335)
		Me.Controls.Add(Me.frm_dados)
		Me.Controls.Add(Me.cmd_novo)
		Me.Controls.Add(Me.cmd_alterar)
		Me.Controls.Add(Me.cmd_excluir)
		Me.Controls.Add(Me.cmd_sair)
		Me.Controls.Add(Me.frm_move)
		Me.Controls.Add(Me.cmd_cancelar)
		Me.Controls.Add(Me.cmd_ok)
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.KeyPreview = True
		Me.Location = New System.Drawing.Point(12, 197)
		Me.Name = "cadastro_empresa"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "Cadastro de Empresas"
		Me.frm_dados.ResumeLayout(False)
		Me.frm_move.ResumeLayout(False)
		Me.ResumeLayout(False)
	End Sub
#End Region 
End Class
