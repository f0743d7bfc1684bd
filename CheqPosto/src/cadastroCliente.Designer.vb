Option Strict Off
Option Explicit On
Partial Class cadastroCliente
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    Public WithEvents txtBairro As System.Windows.Forms.TextBox
    Public WithEvents txtEmail As System.Windows.Forms.TextBox
    Public WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents chkbInativo As System.Windows.Forms.CheckBox
    Friend WithEvents cboTipoCliente As System.Windows.Forms.ComboBox
    Public WithEvents BtnNovo As System.Windows.Forms.Button
    Public WithEvents btnAlterar As System.Windows.Forms.Button
    Public WithEvents btnExcluir As System.Windows.Forms.Button
    Public WithEvents btnPesquisa As System.Windows.Forms.Button
    Public WithEvents btnSair As System.Windows.Forms.Button
    Public WithEvents btnProximo As System.Windows.Forms.Button
    Public WithEvents btnAnterior As System.Windows.Forms.Button
    Public WithEvents btnUltimo As System.Windows.Forms.Button
    Public WithEvents btnPrimeiro As System.Windows.Forms.Button
    Public WithEvents btnCancelar As System.Windows.Forms.Button
    Public WithEvents btnOk As System.Windows.Forms.Button
    Public WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents dtgTelefone As System.Windows.Forms.DataGrid
    Public WithEvents TabPage0 As System.Windows.Forms.TabPage
    Public WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents grpbReferencia As System.Windows.Forms.GroupBox
    Friend WithEvents DataGridTableStyle1 As System.Windows.Forms.DataGridTableStyle
    Friend WithEvents DataGridTextBoxColumn5 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridTextBoxColumn6 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents dtgReferencia As System.Windows.Forms.DataGrid
    Friend WithEvents DataGridTextBoxColumn7 As System.Windows.Forms.DataGridTextBoxColumn
    Public WithEvents txtObservacao As System.Windows.Forms.TextBox
    Public WithEvents tabDados As System.Windows.Forms.TabControl
    Friend WithEvents txtDataCadastro As System.Windows.Forms.TextBox
    Public WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtDataUltimaAlteracao As System.Windows.Forms.TextBox
    Public WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents grpbPessoaJuridica As System.Windows.Forms.GroupBox
    Public WithEvents txtProprietario As System.Windows.Forms.TextBox
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents txtQtdFuncionario As System.Windows.Forms.TextBox
    Public WithEvents Label42 As System.Windows.Forms.Label
    Public WithEvents txtFaturamentoAnual As System.Windows.Forms.TextBox
    Public WithEvents Label41 As System.Windows.Forms.Label
    Public WithEvents txtRamoAtividade As System.Windows.Forms.TextBox
    Public WithEvents Label40 As System.Windows.Forms.Label
    Public WithEvents txtInscricaoEstadual As System.Windows.Forms.TextBox
    Public WithEvents Label39 As System.Windows.Forms.Label
    Public WithEvents txtCNPJ As System.Windows.Forms.TextBox
    Public WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents grpbPessoaFisica As System.Windows.Forms.GroupBox
    Friend WithEvents cboSexo As System.Windows.Forms.ComboBox
    Friend WithEvents cboEstadoCivil As System.Windows.Forms.ComboBox
    Public WithEvents Label38 As System.Windows.Forms.Label
#End Region
End Class
