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
#End Region
End Class
