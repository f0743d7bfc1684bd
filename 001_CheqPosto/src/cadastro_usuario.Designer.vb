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
#End Region
End Class
