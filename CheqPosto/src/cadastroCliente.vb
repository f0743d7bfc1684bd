' Declares a Windows Forms form's labels, text boxes and group box, a few private state fields,
' and one instance each of business classes from CheqPostoRN and CadastroDLL. The constructor runs
' InitializeComponent to build the controls and then sets the arrow cursor. Dispose releases the
' designer's components container before disposing the base form.
Partial Friend Class cadastroCliente
	Inherits System.Windows.Forms.Form
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    ''' <summary>
    ''' The VB6 compatibility LabelArray lets several labels be addressed by index, as a VB6 control
    ''' array did.
    ''' </summary>
    Public WithEvents Label3 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents txtLogradouro As System.Windows.Forms.TextBox
    Public WithEvents txtCidade As System.Windows.Forms.TextBox
    Public WithEvents frm_move As System.Windows.Forms.GroupBox
    Public WithEvents _Label30_1 As System.Windows.Forms.Label
    Public WithEvents txtCEP As System.Windows.Forms.TextBox
    Public WithEvents Label31 As System.Windows.Forms.Label
    Public WithEvents _Label3_0 As System.Windows.Forms.Label
    Public WithEvents Label30 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents txtNome As System.Windows.Forms.TextBox
    Public WithEvents txtCodigo As System.Windows.Forms.TextBox
    Public WithEvents Label1 As System.Windows.Forms.Label
	Private lFlagCadastro As Short
	Private lOpcao As Short
	Private lCodigo As Integer
	Private lOrdemEndereco As Short
	Private lTipoPessoa As Short
	''' <summary>
	''' These objects are created by field initializers, which VB runs after MyBase.New and before
	''' the rest of the constructor, so each form instance gets its own set.
	''' </summary>
	Dim Endereco As New CheqPostoRN.cEndereco
	Dim EstadoCivil As New CheqPostoRN.cEstadoCivil
    Dim Observacao As New CheqPostoRN.cObservacao
    Dim Pessoa As New CheqPostoRN.cPessoa
    Dim PessoaFisica As New CheqPostoRN.cPessoaFisica
    Dim PessoaJuridica As New CheqPostoRN.cPessoaJuridica
    Dim Referencia As New CheqPostoRN.cReferencia
    Dim Sexo As New CheqPostoRN.cSexo
    Dim Telefone As New CheqPostoRN.cTelefone
    Dim TipoPessoa As New CheqPostoRN.cTipoPessoa
    Dim TipoTelefone As New CheqPostoRN.cTipoTelefone
    Dim MovimentoCheque As New CadastroDLL.cMovimentoCheque
    Dim MovimentoChequeDevolvido As New CadastroDLL.cMovimentoChequeDevolvido
    Dim MovimentoBaixaCheque As New CadastroDLL.cMovimentoBaixaCheque
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
	
	Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
        Cursor.Current = System.Windows.Forms.Cursors.Arrow
	End Sub
	
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            ' The components container is disposed only when it exists and only on explicit
            ' disposal, not from a finalizer; the base form is still disposed in every case.
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
End Class
