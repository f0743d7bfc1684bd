<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class bradeza_calendario
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		AddHandler cbo_ano.KeyUp, AddressOf cbo_ano_KeyUp
		AddHandler cbo_mes.KeyUp, AddressOf cbo_mes_KeyUp
	End Sub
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
	Public WithEvents cmd_sair As System.Windows.Forms.Button
	Public WithEvents cmd_data_hoje As System.Windows.Forms.Button
	Public WithEvents txt_diferenca As System.Windows.Forms.TextBox
	Public WithEvents cmd_data_final As System.Windows.Forms.Button
	Public WithEvents cmd_data_inicial As System.Windows.Forms.Button
	Public WithEvents cbo_ano As System.Windows.Forms.ComboBox
	Public WithEvents cbo_mes As System.Windows.Forms.ComboBox
	Public WithEvents _Label3_1 As System.Windows.Forms.Label
	Public WithEvents _Label3_0 As System.Windows.Forms.Label
	Public WithEvents frm_dados As System.Windows.Forms.GroupBox
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents lbl_diferenca As System.Windows.Forms.Label
	Public WithEvents lbl_data_inicial As System.Windows.Forms.Label
	Public WithEvents lbl_data_final As System.Windows.Forms.Label
	Public WithEvents Label3 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents cmd_dia As Microsoft.VisualBasic.Compatibility.VB6.ButtonArray
	Friend WithEvents Panel1 As System.Windows.Forms.Panel
	Public WithEvents cmd_ter As System.Windows.Forms.Button
	Public WithEvents cmd_qua As System.Windows.Forms.Button
	Public WithEvents cmd_qui As System.Windows.Forms.Button
	Public WithEvents cmd_sex As System.Windows.Forms.Button
	Public WithEvents cmd_sab As System.Windows.Forms.Button
	Public WithEvents cmd_seg As System.Windows.Forms.Button
	Public WithEvents cmd_dom As System.Windows.Forms.Button
	Public WithEvents _cmd_dia_42 As System.Windows.Forms.Button
	Public WithEvents _cmd_dia_41 As System.Windows.Forms.Button
	Public WithEvents _cmd_dia_40 As System.Windows.Forms.Button
	Public WithEvents _cmd_dia_39 As System.Windows.Forms.Button
	Public WithEvents _cmd_dia_38 As System.Windows.Forms.Button
	Public WithEvents _cmd_dia_37 As System.Windows.Forms.Button
	Public WithEvents _cmd_dia_36 As System.Windows.Forms.Button
	Public WithEvents _cmd_dia_35 As System.Windows.Forms.Button
	Public WithEvents _cmd_dia_34 As System.Windows.Forms.Button
	Public WithEvents _cmd_dia_33 As System.Windows.Forms.Button
	Public WithEvents _cmd_dia_32 As System.Windows.Forms.Button
	Public WithEvents _cmd_dia_31 As System.Windows.Forms.Button
	Public WithEvents _cmd_dia_30 As System.Windows.Forms.Button
	Public WithEvents _cmd_dia_29 As System.Windows.Forms.Button
	Public WithEvents _cmd_dia_28 As System.Windows.Forms.Button
	Public WithEvents _cmd_dia_27 As System.Windows.Forms.Button
	Public WithEvents _cmd_dia_26 As System.Windows.Forms.Button
	Public WithEvents _cmd_dia_25 As System.Windows.Forms.Button
	Public WithEvents _cmd_dia_24 As System.Windows.Forms.Button
	Public WithEvents _cmd_dia_23 As System.Windows.Forms.Button
	Public WithEvents _cmd_dia_22 As System.Windows.Forms.Button
	Public WithEvents _cmd_dia_21 As System.Windows.Forms.Button
	Public WithEvents _cmd_dia_20 As System.Windows.Forms.Button
	Public WithEvents _cmd_dia_19 As System.Windows.Forms.Button
	Public WithEvents _cmd_dia_18 As System.Windows.Forms.Button
	Public WithEvents _cmd_dia_17 As System.Windows.Forms.Button
	Public WithEvents _cmd_dia_16 As System.Windows.Forms.Button
	Public WithEvents _cmd_dia_15 As System.Windows.Forms.Button
	Public WithEvents _cmd_dia_14 As System.Windows.Forms.Button
	Public WithEvents _cmd_dia_13 As System.Windows.Forms.Button
	Public WithEvents _cmd_dia_12 As System.Windows.Forms.Button
	Public WithEvents _cmd_dia_11 As System.Windows.Forms.Button
	Public WithEvents _cmd_dia_10 As System.Windows.Forms.Button
	Public WithEvents _cmd_dia_9 As System.Windows.Forms.Button
	Public WithEvents _cmd_dia_8 As System.Windows.Forms.Button
	Public WithEvents _cmd_dia_7 As System.Windows.Forms.Button
	Public WithEvents _cmd_dia_6 As System.Windows.Forms.Button
	Public WithEvents _cmd_dia_5 As System.Windows.Forms.Button
	Public WithEvents _cmd_dia_4 As System.Windows.Forms.Button
	Public WithEvents _cmd_dia_3 As System.Windows.Forms.Button
	Public WithEvents _cmd_dia_2 As System.Windows.Forms.Button
	Public WithEvents _cmd_dia_1 As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me._Label3_0 = New System.Windows.Forms.Label
		Me._Label3_1 = New System.Windows.Forms.Label
		Me.Label1 = New System.Windows.Forms.Label
		Me.lbl_data_inicial = New System.Windows.Forms.Label
		Me.lbl_data_final = New System.Windows.Forms.Label
		Me.lbl_diferenca = New System.Windows.Forms.Label
		Me.cbo_mes = New System.Windows.Forms.ComboBox
		Me.cbo_ano = New System.Windows.Forms.ComboBox
		Me.Panel1 = New System.Windows.Forms.Panel
		Me.cmd_dom = New System.Windows.Forms.Button
		Me.cmd_seg = New System.Windows.Forms.Button
		Me.cmd_ter = New System.Windows.Forms.Button
		Me.cmd_qua = New System.Windows.Forms.Button
		Me.cmd_qui = New System.Windows.Forms.Button
		Me.cmd_sex = New System.Windows.Forms.Button
		Me.cmd_sab = New System.Windows.Forms.Button
		Me._cmd_dia_1 = New System.Windows.Forms.Button
		Me._cmd_dia_2 = New System.Windows.Forms.Button
		Me._cmd_dia_3 = New System.Windows.Forms.Button
		Me._cmd_dia_4 = New System.Windows.Forms.Button
		Me._cmd_dia_5 = New System.Windows.Forms.Button
		Me._cmd_dia_6 = New System.Windows.Forms.Button
		Me._cmd_dia_7 = New System.Windows.Forms.Button
		Me._cmd_dia_8 = New System.Windows.Forms.Button
		Me._cmd_dia_9 = New System.Windows.Forms.Button
		Me._cmd_dia_10 = New System.Windows.Forms.Button
		Me._cmd_dia_11 = New System.Windows.Forms.Button
		Me._cmd_dia_12 = New System.Windows.Forms.Button
		Me._cmd_dia_13 = New System.Windows.Forms.Button
		Me._cmd_dia_14 = New System.Windows.Forms.Button
		Me._cmd_dia_15 = New System.Windows.Forms.Button
		Me._cmd_dia_16 = New System.Windows.Forms.Button
		Me._cmd_dia_17 = New System.Windows.Forms.Button
		Me._cmd_dia_18 = New System.Windows.Forms.Button
		Me._cmd_dia_19 = New System.Windows.Forms.Button
		Me._cmd_dia_20 = New System.Windows.Forms.Button
		Me._cmd_dia_21 = New System.Windows.Forms.Button
		Me._cmd_dia_22 = New System.Windows.Forms.Button
		Me._cmd_dia_23 = New System.Windows.Forms.Button
		Me._cmd_dia_24 = New System.Windows.Forms.Button
		Me._cmd_dia_25 = New System.Windows.Forms.Button
		Me._cmd_dia_26 = New System.Windows.Forms.Button
		Me._cmd_dia_27 = New System.Windows.Forms.Button
		Me._cmd_dia_28 = New System.Windows.Forms.Button
		Me._cmd_dia_29 = New System.Windows.Forms.Button
		Me._cmd_dia_30 = New System.Windows.Forms.Button
		Me._cmd_dia_31 = New System.Windows.Forms.Button
		Me._cmd_dia_32 = New System.Windows.Forms.Button
		Me._cmd_dia_33 = New System.Windows.Forms.Button
		Me._cmd_dia_34 = New System.Windows.Forms.Button
		Me._cmd_dia_35 = New System.Windows.Forms.Button
		Me._cmd_dia_36 = New System.Windows.Forms.Button
		Me._cmd_dia_37 = New System.Windows.Forms.Button
		Me._cmd_dia_38 = New System.Windows.Forms.Button
		Me._cmd_dia_39 = New System.Windows.Forms.Button
		Me._cmd_dia_40 = New System.Windows.Forms.Button
		Me._cmd_dia_41 = New System.Windows.Forms.Button
		Me._cmd_dia_42 = New System.Windows.Forms.Button
		Me.frm_dados = New System.Windows.Forms.GroupBox
		Me.cmd_data_inicial = New System.Windows.Forms.Button
		Me.cmd_data_final = New System.Windows.Forms.Button
		Me.txt_diferenca = New System.Windows.Forms.TextBox
		Me.cmd_data_hoje = New System.Windows.Forms.Button
		Me.cmd_sair = New System.Windows.Forms.Button
		Me.Label3 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
		Me.cmd_dia = New Microsoft.VisualBasic.Compatibility.VB6.ButtonArray(Me.components)
		Me.Panel1.SuspendLayout()
		Me.frm_dados.SuspendLayout()
		CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.cmd_dia, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'Label1
		'
		Me.Label1.Location = New System.Drawing.Point(8, 8)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(264, 17)
		Me.Label1.Text = "Marque a data inicial e a data final."
		'
		'_Label3_0
		'
		Me._Label3_0.Location = New System.Drawing.Point(8, 35)
		Me._Label3_0.Name = "_Label3_0"
		Me._Label3_0.Size = New System.Drawing.Size(30, 17)
		Me._Label3_0.Text = "Mês"
		'
		'cbo_mes
		'
		Me.cbo_mes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbo_mes.Location = New System.Drawing.Point(40, 32)
		Me.cbo_mes.Name = "cbo_mes"
		Me.cbo_mes.Size = New System.Drawing.Size(110, 21)
		Me.cbo_mes.TabIndex = 0
		'
		'_Label3_1
		'
		Me._Label3_1.Location = New System.Drawing.Point(160, 35)
		Me._Label3_1.Name = "_Label3_1"
		Me._Label3_1.Size = New System.Drawing.Size(30, 17)
		Me._Label3_1.Text = "Ano"
		'
		'cbo_ano
		'
		Me.cbo_ano.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbo_ano.Location = New System.Drawing.Point(192, 32)
		Me.cbo_ano.Name = "cbo_ano"
		Me.cbo_ano.Size = New System.Drawing.Size(70, 21)
		Me.cbo_ano.TabIndex = 1
		'
		'cmd_dom
		'
		Me.cmd_dom.Enabled = False
		Me.cmd_dom.Location = New System.Drawing.Point(0, 0)
		Me.cmd_dom.Name = "cmd_dom"
		Me.cmd_dom.Size = New System.Drawing.Size(38, 22)
		Me.cmd_dom.TabStop = False
		Me.cmd_dom.Text = "Dom"
		'
		'cmd_seg
		'
		Me.cmd_seg.Enabled = False
		Me.cmd_seg.Location = New System.Drawing.Point(38, 0)
		Me.cmd_seg.Name = "cmd_seg"
		Me.cmd_seg.Size = New System.Drawing.Size(38, 22)
		Me.cmd_seg.TabStop = False
		Me.cmd_seg.Text = "Seg"
		'
		'cmd_ter
		'
		Me.cmd_ter.Enabled = False
		Me.cmd_ter.Location = New System.Drawing.Point(76, 0)
		Me.cmd_ter.Name = "cmd_ter"
		Me.cmd_ter.Size = New System.Drawing.Size(38, 22)
		Me.cmd_ter.TabStop = False
		Me.cmd_ter.Text = "Ter"
		'
		'cmd_qua
		'
		Me.cmd_qua.Enabled = False
		Me.cmd_qua.Location = New System.Drawing.Point(114, 0)
		Me.cmd_qua.Name = "cmd_qua"
		Me.cmd_qua.Size = New System.Drawing.Size(38, 22)
		Me.cmd_qua.TabStop = False
		Me.cmd_qua.Text = "Qua"
		'
		'cmd_qui
		'
		Me.cmd_qui.Enabled = False
		Me.cmd_qui.Location = New System.Drawing.Point(152, 0)
		Me.cmd_qui.Name = "cmd_qui"
		Me.cmd_qui.Size = New System.Drawing.Size(38, 22)
		Me.cmd_qui.TabStop = False
		Me.cmd_qui.Text = "Qui"
		'
		'cmd_sex
		'
		Me.cmd_sex.Enabled = False
		Me.cmd_sex.Location = New System.Drawing.Point(190, 0)
		Me.cmd_sex.Name = "cmd_sex"
		Me.cmd_sex.Size = New System.Drawing.Size(38, 22)
		Me.cmd_sex.TabStop = False
		Me.cmd_sex.Text = "Sex"
		'
		'cmd_sab
		'
		Me.cmd_sab.Enabled = False
		Me.cmd_sab.Location = New System.Drawing.Point(228, 0)
		Me.cmd_sab.Name = "cmd_sab"
		Me.cmd_sab.Size = New System.Drawing.Size(38, 22)
		Me.cmd_sab.TabStop = False
		Me.cmd_sab.Text = "Sáb"
		'
		'_cmd_dia_1 a _cmd_dia_42: seis semanas de sete dias, no Panel1 e em cmd_dia
		'
		Dim xDias() As System.Windows.Forms.Button = { _
			Me._cmd_dia_1, Me._cmd_dia_2, Me._cmd_dia_3, Me._cmd_dia_4, Me._cmd_dia_5, Me._cmd_dia_6, Me._cmd_dia_7, _
			Me._cmd_dia_8, Me._cmd_dia_9, Me._cmd_dia_10, Me._cmd_dia_11, Me._cmd_dia_12, Me._cmd_dia_13, Me._cmd_dia_14, _
			Me._cmd_dia_15, Me._cmd_dia_16, Me._cmd_dia_17, Me._cmd_dia_18, Me._cmd_dia_19, Me._cmd_dia_20, Me._cmd_dia_21, _
			Me._cmd_dia_22, Me._cmd_dia_23, Me._cmd_dia_24, Me._cmd_dia_25, Me._cmd_dia_26, Me._cmd_dia_27, Me._cmd_dia_28, _
			Me._cmd_dia_29, Me._cmd_dia_30, Me._cmd_dia_31, Me._cmd_dia_32, Me._cmd_dia_33, Me._cmd_dia_34, Me._cmd_dia_35, _
			Me._cmd_dia_36, Me._cmd_dia_37, Me._cmd_dia_38, Me._cmd_dia_39, Me._cmd_dia_40, Me._cmd_dia_41, Me._cmd_dia_42}
		For xDia As Short = 1 To 42
			With xDias(xDia - 1)
				.Location = New System.Drawing.Point(((xDia - 1) Mod 7) * 38, 24 + ((xDia - 1) \ 7) * 28)
				.Name = "_cmd_dia_" & xDia
				.Size = New System.Drawing.Size(38, 28)
				.TabIndex = xDia + 1
			End With
			Me.Panel1.Controls.Add(xDias(xDia - 1))
			Me.cmd_dia.SetIndex(xDias(xDia - 1), xDia)
		Next
		'
		'Panel1
		'
		Me.Panel1.Controls.Add(Me.cmd_dom)
		Me.Panel1.Controls.Add(Me.cmd_seg)
		Me.Panel1.Controls.Add(Me.cmd_ter)
		Me.Panel1.Controls.Add(Me.cmd_qua)
		Me.Panel1.Controls.Add(Me.cmd_qui)
		Me.Panel1.Controls.Add(Me.cmd_sex)
		Me.Panel1.Controls.Add(Me.cmd_sab)
		Me.Panel1.Location = New System.Drawing.Point(8, 60)
		Me.Panel1.Name = "Panel1"
		Me.Panel1.Size = New System.Drawing.Size(266, 194)
		Me.Panel1.TabIndex = 2
		'
		'lbl_data_inicial
		'
		Me.lbl_data_inicial.Location = New System.Drawing.Point(8, 19)
		Me.lbl_data_inicial.Name = "lbl_data_inicial"
		Me.lbl_data_inicial.Size = New System.Drawing.Size(100, 17)
		Me.lbl_data_inicial.Text = "Data Inicial"
		'
		'cmd_data_inicial
		'
		Me.cmd_data_inicial.Location = New System.Drawing.Point(112, 14)
		Me.cmd_data_inicial.Name = "cmd_data_inicial"
		Me.cmd_data_inicial.Size = New System.Drawing.Size(140, 24)
		Me.cmd_data_inicial.TabIndex = 0
		'
		'lbl_data_final
		'
		Me.lbl_data_final.Location = New System.Drawing.Point(8, 47)
		Me.lbl_data_final.Name = "lbl_data_final"
		Me.lbl_data_final.Size = New System.Drawing.Size(100, 17)
		Me.lbl_data_final.Text = "Data Final"
		'
		'cmd_data_final
		'
		Me.cmd_data_final.Location = New System.Drawing.Point(112, 42)
		Me.cmd_data_final.Name = "cmd_data_final"
		Me.cmd_data_final.Size = New System.Drawing.Size(140, 24)
		Me.cmd_data_final.TabIndex = 1
		'
		'lbl_diferenca
		'
		Me.lbl_diferenca.Location = New System.Drawing.Point(8, 75)
		Me.lbl_diferenca.Name = "lbl_diferenca"
		Me.lbl_diferenca.Size = New System.Drawing.Size(100, 17)
		Me.lbl_diferenca.Text = "Diferença (dias)"
		'
		'txt_diferenca
		'
		Me.txt_diferenca.Location = New System.Drawing.Point(112, 72)
		Me.txt_diferenca.Name = "txt_diferenca"
		Me.txt_diferenca.Size = New System.Drawing.Size(60, 20)
		Me.txt_diferenca.TabIndex = 2
		'
		'frm_dados
		'
		Me.frm_dados.Controls.Add(Me.lbl_data_inicial)
		Me.frm_dados.Controls.Add(Me.cmd_data_inicial)
		Me.frm_dados.Controls.Add(Me.lbl_data_final)
		Me.frm_dados.Controls.Add(Me.cmd_data_final)
		Me.frm_dados.Controls.Add(Me.lbl_diferenca)
		Me.frm_dados.Controls.Add(Me.txt_diferenca)
		Me.frm_dados.Location = New System.Drawing.Point(8, 258)
		Me.frm_dados.Name = "frm_dados"
		Me.frm_dados.Size = New System.Drawing.Size(266, 100)
		Me.frm_dados.TabIndex = 3
		Me.frm_dados.TabStop = False
		'
		'cmd_data_hoje
		'
		Me.cmd_data_hoje.Location = New System.Drawing.Point(8, 364)
		Me.cmd_data_hoje.Name = "cmd_data_hoje"
		Me.cmd_data_hoje.Size = New System.Drawing.Size(266, 24)
		Me.cmd_data_hoje.TabIndex = 4
		'
		'cmd_sair
		'
		Me.cmd_sair.Location = New System.Drawing.Point(204, 394)
		Me.cmd_sair.Name = "cmd_sair"
		Me.cmd_sair.Size = New System.Drawing.Size(70, 24)
		Me.cmd_sair.TabIndex = 5
		Me.cmd_sair.Text = "&Sair"
		'
		'Label3
		'
		Me.Label3.SetIndex(Me._Label3_0, CType(0, Short))
		Me.Label3.SetIndex(Me._Label3_1, CType(1, Short))
		'
		'bradeza_calendario
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.ClientSize = New System.Drawing.Size(282, 426)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me._Label3_0)
		Me.Controls.Add(Me.cbo_mes)
		Me.Controls.Add(Me._Label3_1)
		Me.Controls.Add(Me.cbo_ano)
		Me.Controls.Add(Me.Panel1)
		Me.Controls.Add(Me.frm_dados)
		Me.Controls.Add(Me.cmd_data_hoje)
		Me.Controls.Add(Me.cmd_sair)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "bradeza_calendario"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Calendário"
		Me.Panel1.ResumeLayout(False)
		Me.frm_dados.ResumeLayout(False)
		Me.frm_dados.PerformLayout()
		CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.cmd_dia, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
#End Region
End Class
