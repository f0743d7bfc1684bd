Partial Class cadastro_usuario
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
    Public WithEvents cmd_novo As System.Windows.Forms.Button
    Public WithEvents cmd_alterar As System.Windows.Forms.Button
    Public WithEvents cmd_excluir As System.Windows.Forms.Button
    Public WithEvents cmd_sair As System.Windows.Forms.Button
    Public WithEvents cbo_nivel_acesso As System.Windows.Forms.ComboBox
    Public WithEvents txt_senha As System.Windows.Forms.TextBox
    Public WithEvents txt_nome As System.Windows.Forms.TextBox
    Public WithEvents txt_codigo As System.Windows.Forms.TextBox
    Public WithEvents msk_hora_saida As AxMSMask.AxMaskEdBox
    Public WithEvents msk_hora_entrada As AxMSMask.AxMaskEdBox
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents frm_dados As System.Windows.Forms.GroupBox
    Public WithEvents cmd_primeiro As System.Windows.Forms.Button
    Public WithEvents cmd_ultimo As System.Windows.Forms.Button
    Public WithEvents cmd_anterior As System.Windows.Forms.Button
    Public WithEvents cmd_proximo As System.Windows.Forms.Button
    Public WithEvents frm_move As System.Windows.Forms.GroupBox
    Public WithEvents cmd_cancelar As System.Windows.Forms.Button
    Public WithEvents cmd_ok As System.Windows.Forms.Button
    Friend WithEvents rbtAtivo As System.Windows.Forms.RadioButton
    Friend WithEvents rbtInativo As System.Windows.Forms.RadioButton
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.frm_dados = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txt_codigo = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txt_nome = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.msk_hora_entrada = New AxMSMask.AxMaskEdBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.msk_hora_saida = New AxMSMask.AxMaskEdBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.rbtAtivo = New System.Windows.Forms.RadioButton
        Me.rbtInativo = New System.Windows.Forms.RadioButton
        Me.Label6 = New System.Windows.Forms.Label
        Me.cbo_nivel_acesso = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txt_senha = New System.Windows.Forms.TextBox
        Me.frm_move = New System.Windows.Forms.GroupBox
        Me.cmd_primeiro = New System.Windows.Forms.Button
        Me.cmd_anterior = New System.Windows.Forms.Button
        Me.cmd_proximo = New System.Windows.Forms.Button
        Me.cmd_ultimo = New System.Windows.Forms.Button
        Me.cmd_novo = New System.Windows.Forms.Button
        Me.cmd_alterar = New System.Windows.Forms.Button
        Me.cmd_excluir = New System.Windows.Forms.Button
        Me.cmd_ok = New System.Windows.Forms.Button
        Me.cmd_cancelar = New System.Windows.Forms.Button
        Me.cmd_sair = New System.Windows.Forms.Button
        Me.frm_dados.SuspendLayout()
        Me.frm_move.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 17)
        Me.Label1.Text = "Código"
        '
        'txt_codigo
        '
        Me.txt_codigo.Location = New System.Drawing.Point(112, 16)
        Me.txt_codigo.MaxLength = 2
        Me.txt_codigo.Name = "txt_codigo"
        Me.txt_codigo.Size = New System.Drawing.Size(40, 20)
        Me.txt_codigo.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 43)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 17)
        Me.Label2.Text = "Nome"
        '
        'txt_nome
        '
        Me.txt_nome.Location = New System.Drawing.Point(112, 40)
        Me.txt_nome.MaxLength = 30
        Me.txt_nome.Name = "txt_nome"
        Me.txt_nome.Size = New System.Drawing.Size(240, 20)
        Me.txt_nome.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 67)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 17)
        Me.Label3.Text = "Hora de Entrada"
        '
        'msk_hora_entrada
        '
        Me.msk_hora_entrada.Location = New System.Drawing.Point(112, 64)
        Me.msk_hora_entrada.Mask = "00:00"
        Me.msk_hora_entrada.Name = "msk_hora_entrada"
        Me.msk_hora_entrada.Size = New System.Drawing.Size(50, 20)
        Me.msk_hora_entrada.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 91)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 17)
        Me.Label4.Text = "Hora de Saída"
        '
        'msk_hora_saida
        '
        Me.msk_hora_saida.Location = New System.Drawing.Point(112, 88)
        Me.msk_hora_saida.Mask = "00:00"
        Me.msk_hora_saida.Name = "msk_hora_saida"
        Me.msk_hora_saida.Size = New System.Drawing.Size(50, 20)
        Me.msk_hora_saida.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(8, 115)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(100, 17)
        Me.Label5.Text = "Situação"
        '
        'rbtAtivo
        '
        Me.rbtAtivo.Checked = True
        Me.rbtAtivo.Location = New System.Drawing.Point(112, 112)
        Me.rbtAtivo.Name = "rbtAtivo"
        Me.rbtAtivo.Size = New System.Drawing.Size(70, 20)
        Me.rbtAtivo.TabIndex = 4
        Me.rbtAtivo.TabStop = True
        Me.rbtAtivo.Text = "Ativo"
        '
        'rbtInativo
        '
        Me.rbtInativo.Location = New System.Drawing.Point(190, 112)
        Me.rbtInativo.Name = "rbtInativo"
        Me.rbtInativo.Size = New System.Drawing.Size(70, 20)
        Me.rbtInativo.TabIndex = 5
        Me.rbtInativo.Text = "Inativo"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(8, 139)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(100, 17)
        Me.Label6.Text = "Nível de Acesso"
        '
        'cbo_nivel_acesso
        '
        Me.cbo_nivel_acesso.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_nivel_acesso.Location = New System.Drawing.Point(112, 136)
        Me.cbo_nivel_acesso.Name = "cbo_nivel_acesso"
        Me.cbo_nivel_acesso.Size = New System.Drawing.Size(140, 21)
        Me.cbo_nivel_acesso.TabIndex = 6
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(8, 163)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(100, 17)
        Me.Label7.Text = "Senha"
        '
        'txt_senha
        '
        Me.txt_senha.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txt_senha.Location = New System.Drawing.Point(112, 160)
        Me.txt_senha.MaxLength = 10
        Me.txt_senha.Name = "txt_senha"
        Me.txt_senha.PasswordChar = ChrW(42)
        Me.txt_senha.Size = New System.Drawing.Size(100, 20)
        Me.txt_senha.TabIndex = 7
        '
        'frm_dados
        '
        Me.frm_dados.Controls.Add(Me.Label1)
        Me.frm_dados.Controls.Add(Me.txt_codigo)
        Me.frm_dados.Controls.Add(Me.Label2)
        Me.frm_dados.Controls.Add(Me.txt_nome)
        Me.frm_dados.Controls.Add(Me.Label3)
        Me.frm_dados.Controls.Add(Me.msk_hora_entrada)
        Me.frm_dados.Controls.Add(Me.Label4)
        Me.frm_dados.Controls.Add(Me.msk_hora_saida)
        Me.frm_dados.Controls.Add(Me.Label5)
        Me.frm_dados.Controls.Add(Me.rbtAtivo)
        Me.frm_dados.Controls.Add(Me.rbtInativo)
        Me.frm_dados.Controls.Add(Me.Label6)
        Me.frm_dados.Controls.Add(Me.cbo_nivel_acesso)
        Me.frm_dados.Controls.Add(Me.Label7)
        Me.frm_dados.Controls.Add(Me.txt_senha)
        Me.frm_dados.Enabled = False
        Me.frm_dados.Location = New System.Drawing.Point(0, 0)
        Me.frm_dados.Name = "frm_dados"
        Me.frm_dados.Size = New System.Drawing.Size(520, 190)
        Me.frm_dados.TabIndex = 0
        Me.frm_dados.TabStop = False
        '
        'frm_move
        '
        Me.frm_move.Controls.Add(Me.cmd_primeiro)
        Me.frm_move.Controls.Add(Me.cmd_anterior)
        Me.frm_move.Controls.Add(Me.cmd_proximo)
        Me.frm_move.Controls.Add(Me.cmd_ultimo)
        Me.frm_move.Location = New System.Drawing.Point(0, 190)
        Me.frm_move.Name = "frm_move"
        Me.frm_move.Size = New System.Drawing.Size(520, 40)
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
        '
        'cmd_anterior
        '
        Me.cmd_anterior.Location = New System.Drawing.Point(80, 12)
        Me.cmd_anterior.Name = "cmd_anterior"
        Me.cmd_anterior.Size = New System.Drawing.Size(70, 24)
        Me.cmd_anterior.TabIndex = 1
        Me.cmd_anterior.Text = "<"
        '
        'cmd_proximo
        '
        Me.cmd_proximo.Location = New System.Drawing.Point(152, 12)
        Me.cmd_proximo.Name = "cmd_proximo"
        Me.cmd_proximo.Size = New System.Drawing.Size(70, 24)
        Me.cmd_proximo.TabIndex = 2
        Me.cmd_proximo.Text = ">"
        '
        'cmd_ultimo
        '
        Me.cmd_ultimo.Location = New System.Drawing.Point(224, 12)
        Me.cmd_ultimo.Name = "cmd_ultimo"
        Me.cmd_ultimo.Size = New System.Drawing.Size(70, 24)
        Me.cmd_ultimo.TabIndex = 3
        Me.cmd_ultimo.Text = ">|"
        '
        'cmd_novo
        '
        Me.cmd_novo.Location = New System.Drawing.Point(8, 236)
        Me.cmd_novo.Name = "cmd_novo"
        Me.cmd_novo.Size = New System.Drawing.Size(70, 24)
        Me.cmd_novo.TabIndex = 2
        Me.cmd_novo.Text = "&Novo"
        '
        'cmd_alterar
        '
        Me.cmd_alterar.Location = New System.Drawing.Point(80, 236)
        Me.cmd_alterar.Name = "cmd_alterar"
        Me.cmd_alterar.Size = New System.Drawing.Size(70, 24)
        Me.cmd_alterar.TabIndex = 3
        Me.cmd_alterar.Text = "&Alterar"
        '
        'cmd_excluir
        '
        Me.cmd_excluir.Location = New System.Drawing.Point(152, 236)
        Me.cmd_excluir.Name = "cmd_excluir"
        Me.cmd_excluir.Size = New System.Drawing.Size(70, 24)
        Me.cmd_excluir.TabIndex = 4
        Me.cmd_excluir.Text = "&Excluir"
        '
        'cmd_ok
        '
        Me.cmd_ok.Location = New System.Drawing.Point(296, 236)
        Me.cmd_ok.Name = "cmd_ok"
        Me.cmd_ok.Size = New System.Drawing.Size(70, 24)
        Me.cmd_ok.TabIndex = 5
        Me.cmd_ok.Text = "&OK"
        '
        'cmd_cancelar
        '
        Me.cmd_cancelar.Location = New System.Drawing.Point(368, 236)
        Me.cmd_cancelar.Name = "cmd_cancelar"
        Me.cmd_cancelar.Size = New System.Drawing.Size(70, 24)
        Me.cmd_cancelar.TabIndex = 6
        Me.cmd_cancelar.Text = "&Cancelar"
        '
        'cmd_sair
        '
        Me.cmd_sair.Location = New System.Drawing.Point(442, 236)
        Me.cmd_sair.Name = "cmd_sair"
        Me.cmd_sair.Size = New System.Drawing.Size(70, 24)
        Me.cmd_sair.TabIndex = 7
        Me.cmd_sair.Text = "&Sair"
        '
        'cadastro_usuario
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(520, 268)
        Me.Controls.Add(Me.frm_dados)
        Me.Controls.Add(Me.frm_move)
        Me.Controls.Add(Me.cmd_novo)
        Me.Controls.Add(Me.cmd_alterar)
        Me.Controls.Add(Me.cmd_excluir)
        Me.Controls.Add(Me.cmd_ok)
        Me.Controls.Add(Me.cmd_cancelar)
        Me.Controls.Add(Me.cmd_sair)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "cadastro_usuario"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cadastro de Usuário"
        Me.frm_dados.ResumeLayout(False)
        Me.frm_dados.PerformLayout()
        Me.frm_move.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
