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
		'_cmd_dia_1
		'
		Me._cmd_dia_1.Location = New System.Drawing.Point(0, 24)
		Me._cmd_dia_1.Name = "_cmd_dia_1"
		Me._cmd_dia_1.Size = New System.Drawing.Size(38, 28)
		Me._cmd_dia_1.TabIndex = 2
		'
		'_cmd_dia_2
		'
		Me._cmd_dia_2.Location = New System.Drawing.Point(38, 24)
		Me._cmd_dia_2.Name = "_cmd_dia_2"
		Me._cmd_dia_2.Size = New System.Drawing.Size(38, 28)
		Me._cmd_dia_2.TabIndex = 3
		'
		'_cmd_dia_3
		'
		Me._cmd_dia_3.Location = New System.Drawing.Point(76, 24)
		Me._cmd_dia_3.Name = "_cmd_dia_3"
		Me._cmd_dia_3.Size = New System.Drawing.Size(38, 28)
		Me._cmd_dia_3.TabIndex = 4
		'
		'_cmd_dia_4
		'
		Me._cmd_dia_4.Location = New System.Drawing.Point(114, 24)
		Me._cmd_dia_4.Name = "_cmd_dia_4"
		Me._cmd_dia_4.Size = New System.Drawing.Size(38, 28)
		Me._cmd_dia_4.TabIndex = 5
		'
		'_cmd_dia_5
		'
		Me._cmd_dia_5.Location = New System.Drawing.Point(152, 24)
		Me._cmd_dia_5.Name = "_cmd_dia_5"
		Me._cmd_dia_5.Size = New System.Drawing.Size(38, 28)
		Me._cmd_dia_5.TabIndex = 6
		'
		'_cmd_dia_6
		'
		Me._cmd_dia_6.Location = New System.Drawing.Point(190, 24)
		Me._cmd_dia_6.Name = "_cmd_dia_6"
		Me._cmd_dia_6.Size = New System.Drawing.Size(38, 28)
		Me._cmd_dia_6.TabIndex = 7
		'
		'_cmd_dia_7
		'
		Me._cmd_dia_7.Location = New System.Drawing.Point(228, 24)
		Me._cmd_dia_7.Name = "_cmd_dia_7"
		Me._cmd_dia_7.Size = New System.Drawing.Size(38, 28)
		Me._cmd_dia_7.TabIndex = 8
		'
		'_cmd_dia_8
		'
		Me._cmd_dia_8.Location = New System.Drawing.Point(0, 52)
		Me._cmd_dia_8.Name = "_cmd_dia_8"
		Me._cmd_dia_8.Size = New System.Drawing.Size(38, 28)
		Me._cmd_dia_8.TabIndex = 9
		'
		'_cmd_dia_9
		'
		Me._cmd_dia_9.Location = New System.Drawing.Point(38, 52)
		Me._cmd_dia_9.Name = "_cmd_dia_9"
		Me._cmd_dia_9.Size = New System.Drawing.Size(38, 28)
		Me._cmd_dia_9.TabIndex = 10
		'
		'_cmd_dia_10
		'
		Me._cmd_dia_10.Location = New System.Drawing.Point(76, 52)
		Me._cmd_dia_10.Name = "_cmd_dia_10"
		Me._cmd_dia_10.Size = New System.Drawing.Size(38, 28)
		Me._cmd_dia_10.TabIndex = 11
		'
		'_cmd_dia_11
		'
		Me._cmd_dia_11.Location = New System.Drawing.Point(114, 52)
		Me._cmd_dia_11.Name = "_cmd_dia_11"
		Me._cmd_dia_11.Size = New System.Drawing.Size(38, 28)
		Me._cmd_dia_11.TabIndex = 12
		'
		'_cmd_dia_12
		'
		Me._cmd_dia_12.Location = New System.Drawing.Point(152, 52)
		Me._cmd_dia_12.Name = "_cmd_dia_12"
		Me._cmd_dia_12.Size = New System.Drawing.Size(38, 28)
		Me._cmd_dia_12.TabIndex = 13
		'
		'_cmd_dia_13
		'
		Me._cmd_dia_13.Location = New System.Drawing.Point(190, 52)
		Me._cmd_dia_13.Name = "_cmd_dia_13"
		Me._cmd_dia_13.Size = New System.Drawing.Size(38, 28)
		Me._cmd_dia_13.TabIndex = 14
		'
		'_cmd_dia_14
		'
		Me._cmd_dia_14.Location = New System.Drawing.Point(228, 52)
		Me._cmd_dia_14.Name = "_cmd_dia_14"
		Me._cmd_dia_14.Size = New System.Drawing.Size(38, 28)
		Me._cmd_dia_14.TabIndex = 15
		'
		'_cmd_dia_15
		'
		Me._cmd_dia_15.Location = New System.Drawing.Point(0, 80)
		Me._cmd_dia_15.Name = "_cmd_dia_15"
		Me._cmd_dia_15.Size = New System.Drawing.Size(38, 28)
		Me._cmd_dia_15.TabIndex = 16
		'
		'_cmd_dia_16
		'
		Me._cmd_dia_16.Location = New System.Drawing.Point(38, 80)
		Me._cmd_dia_16.Name = "_cmd_dia_16"
		Me._cmd_dia_16.Size = New System.Drawing.Size(38, 28)
		Me._cmd_dia_16.TabIndex = 17
		'
		'_cmd_dia_17
		'
		Me._cmd_dia_17.Location = New System.Drawing.Point(76, 80)
		Me._cmd_dia_17.Name = "_cmd_dia_17"
		Me._cmd_dia_17.Size = New System.Drawing.Size(38, 28)
		Me._cmd_dia_17.TabIndex = 18
		'
		'_cmd_dia_18
		'
		Me._cmd_dia_18.Location = New System.Drawing.Point(114, 80)
		Me._cmd_dia_18.Name = "_cmd_dia_18"
		Me._cmd_dia_18.Size = New System.Drawing.Size(38, 28)
		Me._cmd_dia_18.TabIndex = 19
		'
		'_cmd_dia_19
		'
		Me._cmd_dia_19.Location = New System.Drawing.Point(152, 80)
		Me._cmd_dia_19.Name = "_cmd_dia_19"
		Me._cmd_dia_19.Size = New System.Drawing.Size(38, 28)
		Me._cmd_dia_19.TabIndex = 20
		'
		'_cmd_dia_20
		'
		Me._cmd_dia_20.Location = New System.Drawing.Point(190, 80)
		Me._cmd_dia_20.Name = "_cmd_dia_20"
		Me._cmd_dia_20.Size = New System.Drawing.Size(38, 28)
		Me._cmd_dia_20.TabIndex = 21
		'
		'_cmd_dia_21
		'
		Me._cmd_dia_21.Location = New System.Drawing.Point(228, 80)
		Me._cmd_dia_21.Name = "_cmd_dia_21"
		Me._cmd_dia_21.Size = New System.Drawing.Size(38, 28)
		Me._cmd_dia_21.TabIndex = 22
		'
		'_cmd_dia_22
		'
		Me._cmd_dia_22.Location = New System.Drawing.Point(0, 108)
		Me._cmd_dia_22.Name = "_cmd_dia_22"
		Me._cmd_dia_22.Size = New System.Drawing.Size(38, 28)
		Me._cmd_dia_22.TabIndex = 23
		'
		'_cmd_dia_23
		'
		Me._cmd_dia_23.Location = New System.Drawing.Point(38, 108)
		Me._cmd_dia_23.Name = "_cmd_dia_23"
		Me._cmd_dia_23.Size = New System.Drawing.Size(38, 28)
		Me._cmd_dia_23.TabIndex = 24
		'
		'_cmd_dia_24
		'
		Me._cmd_dia_24.Location = New System.Drawing.Point(76, 108)
		Me._cmd_dia_24.Name = "_cmd_dia_24"
		Me._cmd_dia_24.Size = New System.Drawing.Size(38, 28)
		Me._cmd_dia_24.TabIndex = 25
		'
		'_cmd_dia_25
		'
		Me._cmd_dia_25.Location = New System.Drawing.Point(114, 108)
		Me._cmd_dia_25.Name = "_cmd_dia_25"
		Me._cmd_dia_25.Size = New System.Drawing.Size(38, 28)
		Me._cmd_dia_25.TabIndex = 26
		'
		'_cmd_dia_26
		'
		Me._cmd_dia_26.Location = New System.Drawing.Point(152, 108)
		Me._cmd_dia_26.Name = "_cmd_dia_26"
		Me._cmd_dia_26.Size = New System.Drawing.Size(38, 28)
		Me._cmd_dia_26.TabIndex = 27
		'
		'_cmd_dia_27
		'
		Me._cmd_dia_27.Location = New System.Drawing.Point(190, 108)
		Me._cmd_dia_27.Name = "_cmd_dia_27"
		Me._cmd_dia_27.Size = New System.Drawing.Size(38, 28)
		Me._cmd_dia_27.TabIndex = 28
		'
		'_cmd_dia_28
		'
		Me._cmd_dia_28.Location = New System.Drawing.Point(228, 108)
		Me._cmd_dia_28.Name = "_cmd_dia_28"
		Me._cmd_dia_28.Size = New System.Drawing.Size(38, 28)
		Me._cmd_dia_28.TabIndex = 29
		'
		'_cmd_dia_29
		'
		Me._cmd_dia_29.Location = New System.Drawing.Point(0, 136)
		Me._cmd_dia_29.Name = "_cmd_dia_29"
		Me._cmd_dia_29.Size = New System.Drawing.Size(38, 28)
		Me._cmd_dia_29.TabIndex = 30
		'
		'_cmd_dia_30
		'
		Me._cmd_dia_30.Location = New System.Drawing.Point(38, 136)
		Me._cmd_dia_30.Name = "_cmd_dia_30"
		Me._cmd_dia_30.Size = New System.Drawing.Size(38, 28)
		Me._cmd_dia_30.TabIndex = 31
		'
		'_cmd_dia_31
		'
		Me._cmd_dia_31.Location = New System.Drawing.Point(76, 136)
		Me._cmd_dia_31.Name = "_cmd_dia_31"
		Me._cmd_dia_31.Size = New System.Drawing.Size(38, 28)
		Me._cmd_dia_31.TabIndex = 32
		'
		'_cmd_dia_32
		'
		Me._cmd_dia_32.Location = New System.Drawing.Point(114, 136)
		Me._cmd_dia_32.Name = "_cmd_dia_32"
		Me._cmd_dia_32.Size = New System.Drawing.Size(38, 28)
		Me._cmd_dia_32.TabIndex = 33
		'
		'_cmd_dia_33
		'
		Me._cmd_dia_33.Location = New System.Drawing.Point(152, 136)
		Me._cmd_dia_33.Name = "_cmd_dia_33"
		Me._cmd_dia_33.Size = New System.Drawing.Size(38, 28)
		Me._cmd_dia_33.TabIndex = 34
		'
		'_cmd_dia_34
		'
		Me._cmd_dia_34.Location = New System.Drawing.Point(190, 136)
		Me._cmd_dia_34.Name = "_cmd_dia_34"
		Me._cmd_dia_34.Size = New System.Drawing.Size(38, 28)
		Me._cmd_dia_34.TabIndex = 35
		'
		'_cmd_dia_35
		'
		Me._cmd_dia_35.Location = New System.Drawing.Point(228, 136)
		Me._cmd_dia_35.Name = "_cmd_dia_35"
		Me._cmd_dia_35.Size = New System.Drawing.Size(38, 28)
		Me._cmd_dia_35.TabIndex = 36
		'
		'_cmd_dia_36
		'
		Me._cmd_dia_36.Location = New System.Drawing.Point(0, 164)
		Me._cmd_dia_36.Name = "_cmd_dia_36"
		Me._cmd_dia_36.Size = New System.Drawing.Size(38, 28)
		Me._cmd_dia_36.TabIndex = 37
		'
		'_cmd_dia_37
		'
		Me._cmd_dia_37.Location = New System.Drawing.Point(38, 164)
		Me._cmd_dia_37.Name = "_cmd_dia_37"
		Me._cmd_dia_37.Size = New System.Drawing.Size(38, 28)
		Me._cmd_dia_37.TabIndex = 38
		'
		'_cmd_dia_38
		'
		Me._cmd_dia_38.Location = New System.Drawing.Point(76, 164)
		Me._cmd_dia_38.Name = "_cmd_dia_38"
		Me._cmd_dia_38.Size = New System.Drawing.Size(38, 28)
		Me._cmd_dia_38.TabIndex = 39
		'
		'_cmd_dia_39
		'
		Me._cmd_dia_39.Location = New System.Drawing.Point(114, 164)
		Me._cmd_dia_39.Name = "_cmd_dia_39"
		Me._cmd_dia_39.Size = New System.Drawing.Size(38, 28)
		Me._cmd_dia_39.TabIndex = 40
		'
		'_cmd_dia_40
		'
		Me._cmd_dia_40.Location = New System.Drawing.Point(152, 164)
		Me._cmd_dia_40.Name = "_cmd_dia_40"
		Me._cmd_dia_40.Size = New System.Drawing.Size(38, 28)
		Me._cmd_dia_40.TabIndex = 41
		'
		'_cmd_dia_41
		'
		Me._cmd_dia_41.Location = New System.Drawing.Point(190, 164)
		Me._cmd_dia_41.Name = "_cmd_dia_41"
		Me._cmd_dia_41.Size = New System.Drawing.Size(38, 28)
		Me._cmd_dia_41.TabIndex = 42
		'
		'_cmd_dia_42
		'
		Me._cmd_dia_42.Location = New System.Drawing.Point(228, 164)
		Me._cmd_dia_42.Name = "_cmd_dia_42"
		Me._cmd_dia_42.Size = New System.Drawing.Size(38, 28)
		Me._cmd_dia_42.TabIndex = 43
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
		Me.Panel1.Controls.Add(Me._cmd_dia_1)
		Me.Panel1.Controls.Add(Me._cmd_dia_2)
		Me.Panel1.Controls.Add(Me._cmd_dia_3)
		Me.Panel1.Controls.Add(Me._cmd_dia_4)
		Me.Panel1.Controls.Add(Me._cmd_dia_5)
		Me.Panel1.Controls.Add(Me._cmd_dia_6)
		Me.Panel1.Controls.Add(Me._cmd_dia_7)
		Me.Panel1.Controls.Add(Me._cmd_dia_8)
		Me.Panel1.Controls.Add(Me._cmd_dia_9)
		Me.Panel1.Controls.Add(Me._cmd_dia_10)
		Me.Panel1.Controls.Add(Me._cmd_dia_11)
		Me.Panel1.Controls.Add(Me._cmd_dia_12)
		Me.Panel1.Controls.Add(Me._cmd_dia_13)
		Me.Panel1.Controls.Add(Me._cmd_dia_14)
		Me.Panel1.Controls.Add(Me._cmd_dia_15)
		Me.Panel1.Controls.Add(Me._cmd_dia_16)
		Me.Panel1.Controls.Add(Me._cmd_dia_17)
		Me.Panel1.Controls.Add(Me._cmd_dia_18)
		Me.Panel1.Controls.Add(Me._cmd_dia_19)
		Me.Panel1.Controls.Add(Me._cmd_dia_20)
		Me.Panel1.Controls.Add(Me._cmd_dia_21)
		Me.Panel1.Controls.Add(Me._cmd_dia_22)
		Me.Panel1.Controls.Add(Me._cmd_dia_23)
		Me.Panel1.Controls.Add(Me._cmd_dia_24)
		Me.Panel1.Controls.Add(Me._cmd_dia_25)
		Me.Panel1.Controls.Add(Me._cmd_dia_26)
		Me.Panel1.Controls.Add(Me._cmd_dia_27)
		Me.Panel1.Controls.Add(Me._cmd_dia_28)
		Me.Panel1.Controls.Add(Me._cmd_dia_29)
		Me.Panel1.Controls.Add(Me._cmd_dia_30)
		Me.Panel1.Controls.Add(Me._cmd_dia_31)
		Me.Panel1.Controls.Add(Me._cmd_dia_32)
		Me.Panel1.Controls.Add(Me._cmd_dia_33)
		Me.Panel1.Controls.Add(Me._cmd_dia_34)
		Me.Panel1.Controls.Add(Me._cmd_dia_35)
		Me.Panel1.Controls.Add(Me._cmd_dia_36)
		Me.Panel1.Controls.Add(Me._cmd_dia_37)
		Me.Panel1.Controls.Add(Me._cmd_dia_38)
		Me.Panel1.Controls.Add(Me._cmd_dia_39)
		Me.Panel1.Controls.Add(Me._cmd_dia_40)
		Me.Panel1.Controls.Add(Me._cmd_dia_41)
		Me.Panel1.Controls.Add(Me._cmd_dia_42)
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
		'cmd_dia
		'
		Me.cmd_dia.SetIndex(Me._cmd_dia_1, CType(1, Short))
		Me.cmd_dia.SetIndex(Me._cmd_dia_2, CType(2, Short))
		Me.cmd_dia.SetIndex(Me._cmd_dia_3, CType(3, Short))
		Me.cmd_dia.SetIndex(Me._cmd_dia_4, CType(4, Short))
		Me.cmd_dia.SetIndex(Me._cmd_dia_5, CType(5, Short))
		Me.cmd_dia.SetIndex(Me._cmd_dia_6, CType(6, Short))
		Me.cmd_dia.SetIndex(Me._cmd_dia_7, CType(7, Short))
		Me.cmd_dia.SetIndex(Me._cmd_dia_8, CType(8, Short))
		Me.cmd_dia.SetIndex(Me._cmd_dia_9, CType(9, Short))
		Me.cmd_dia.SetIndex(Me._cmd_dia_10, CType(10, Short))
		Me.cmd_dia.SetIndex(Me._cmd_dia_11, CType(11, Short))
		Me.cmd_dia.SetIndex(Me._cmd_dia_12, CType(12, Short))
		Me.cmd_dia.SetIndex(Me._cmd_dia_13, CType(13, Short))
		Me.cmd_dia.SetIndex(Me._cmd_dia_14, CType(14, Short))
		Me.cmd_dia.SetIndex(Me._cmd_dia_15, CType(15, Short))
		Me.cmd_dia.SetIndex(Me._cmd_dia_16, CType(16, Short))
		Me.cmd_dia.SetIndex(Me._cmd_dia_17, CType(17, Short))
		Me.cmd_dia.SetIndex(Me._cmd_dia_18, CType(18, Short))
		Me.cmd_dia.SetIndex(Me._cmd_dia_19, CType(19, Short))
		Me.cmd_dia.SetIndex(Me._cmd_dia_20, CType(20, Short))
		Me.cmd_dia.SetIndex(Me._cmd_dia_21, CType(21, Short))
		Me.cmd_dia.SetIndex(Me._cmd_dia_22, CType(22, Short))
		Me.cmd_dia.SetIndex(Me._cmd_dia_23, CType(23, Short))
		Me.cmd_dia.SetIndex(Me._cmd_dia_24, CType(24, Short))
		Me.cmd_dia.SetIndex(Me._cmd_dia_25, CType(25, Short))
		Me.cmd_dia.SetIndex(Me._cmd_dia_26, CType(26, Short))
		Me.cmd_dia.SetIndex(Me._cmd_dia_27, CType(27, Short))
		Me.cmd_dia.SetIndex(Me._cmd_dia_28, CType(28, Short))
		Me.cmd_dia.SetIndex(Me._cmd_dia_29, CType(29, Short))
		Me.cmd_dia.SetIndex(Me._cmd_dia_30, CType(30, Short))
		Me.cmd_dia.SetIndex(Me._cmd_dia_31, CType(31, Short))
		Me.cmd_dia.SetIndex(Me._cmd_dia_32, CType(32, Short))
		Me.cmd_dia.SetIndex(Me._cmd_dia_33, CType(33, Short))
		Me.cmd_dia.SetIndex(Me._cmd_dia_34, CType(34, Short))
		Me.cmd_dia.SetIndex(Me._cmd_dia_35, CType(35, Short))
		Me.cmd_dia.SetIndex(Me._cmd_dia_36, CType(36, Short))
		Me.cmd_dia.SetIndex(Me._cmd_dia_37, CType(37, Short))
		Me.cmd_dia.SetIndex(Me._cmd_dia_38, CType(38, Short))
		Me.cmd_dia.SetIndex(Me._cmd_dia_39, CType(39, Short))
		Me.cmd_dia.SetIndex(Me._cmd_dia_40, CType(40, Short))
		Me.cmd_dia.SetIndex(Me._cmd_dia_41, CType(41, Short))
		Me.cmd_dia.SetIndex(Me._cmd_dia_42, CType(42, Short))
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
