Option Strict Off
Option Explicit On
Imports CheqPostoRN
Imports System.Data.OleDb
Partial Friend Class frm_cadastro

    ''' <summary>
    ''' Builds the designer controls before any handler can touch them.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    Private lFlagCadastro As Short
    ''' <summary>
    ''' Form name read from the Programa key of the launch ini; ChamaPrograma compares it against a
    ''' fixed set of names to decide which form to open.
    ''' </summary>
    Private lNomePrograma As String
    Private lFinalizaSGP As Boolean

    ''' <summary>
    ''' Closes both connection wrappers and the shared OleDb connection, then the End statement
    ''' stops the whole process at once, so no code after a call to Finaliza ever runs.
    ''' </summary>
    Private Sub Finaliza()

        Conectar.FechaConexao()
        ConectarSGP.FechaConexao()
        connSGP.Close()
        connSGP.Dispose()
        End
    End Sub


    ''' <summary>
    ''' Reads one value per key from the launch ini into globals. The path drops the last five
    ''' characters of gDiretorioData and prefixes the drive. For example, "\App\Data\" loses "Data\"
    ''' and gives "C:\App\CheqPosto_Cadastro.ini".
    ''' </summary>
    Private Sub LeCheqPostoCadastroIni()

        gSgpIni = "C:" & Mid(gDiretorioData, 1, (Len(gDiretorioData) - 5)) & "CheqPosto_Cadastro.ini"

        Dim sSecao As String
        Dim sRastreador As String

        sSecao = "Empresa"
        sRastreador = "NomeEmpresa"
        g_nome_empresa = ReadINI(sSecao, sRastreador, gSgpIni)

        sSecao = "Empresa"
        sRastreador = "CidadeEmpresa"
        g_cidade_empresa = ReadINI(sSecao, sRastreador, gSgpIni)

        sSecao = "Programa"
        sRastreador = "Programa"
        lNomePrograma = ReadINI(sSecao, sRastreador, gSgpIni)

        sSecao = "Usuario"
        sRastreador = "Usuario"
        g_usuario = ReadINI(sSecao, sRastreador, gSgpIni)

        sSecao = "Usuario"
        sRastreador = "NomeUsuario"
        g_nome_usuario = ReadINI(sSecao, sRastreador, gSgpIni)

        sSecao = "Usuario"
        sRastreador = "NivelAcessoUsuario"
        g_nivel_acesso = ReadINI(sSecao, sRastreador, gSgpIni)

        sSecao = "Outras"
        sRastreador = "DataDef"
        g_data_def = ReadINI(sSecao, sRastreador, gSgpIni)

        sSecao = "Outras"
        sRastreador = "FlagLmc"
        g_lmc = ReadINI(sSecao, sRastreador, gSgpIni)

        sSecao = "Outras"
        sRastreador = "ImpressoraMatricial"
        g_impressora_matricial = ReadINI(sSecao, sRastreador, gSgpIni)

        sSecao = "Outras"
        sRastreador = "CaixaUnificado"
        g_caixa_unificado = ReadINI(sSecao, sRastreador, gSgpIni)

        sSecao = "ContaBancaria"
        sRastreador = "ContaBancaria"
        g_conta_bancaria = ReadINI(sSecao, sRastreador, gSgpIni)

        sSecao = "ContaBancaria"
        sRastreador = "NomeContaBancaria"
        g_nome_conta = ReadINI(sSecao, sRastreador, gSgpIni)

        sSecao = "Liberacao"
        sRastreador = "EmpresaInicial"
        g_cfg_empresa_i = ReadINI(sSecao, sRastreador, gSgpIni)

        sSecao = "Liberacao"
        sRastreador = "EmpresaFinal"
        g_cfg_empresa_f = ReadINI(sSecao, sRastreador, gSgpIni)

        sSecao = "Liberacao"
        sRastreador = "DataInicial"
        g_cfg_data_i = ReadINI(sSecao, sRastreador, gSgpIni)

        sSecao = "Liberacao"
        sRastreador = "DataFinal"
        g_cfg_data_f = ReadINI(sSecao, sRastreador, gSgpIni)

        sSecao = "Liberacao"
        sRastreador = "PeriodoInicial"
        g_cfg_periodo_i = ReadINI(sSecao, sRastreador, gSgpIni)

        sSecao = "Liberacao"
        sRastreador = "PeriodoFinal"
        g_cfg_periodo_f = ReadINI(sSecao, sRastreador, gSgpIni)

        'ler se a empresa tem automação no sistema
        sSecao = "Automacao"
        sRastreador = "Automacao"
        ' CBool accepts text such as "True", "False" or a number; an empty or other value makes
        ' this line throw.
        g_automacao = CBool(ReadINI(sSecao, sRastreador, gSgpIni))

        ' The ini is deleted right after reading, so each launch request is used once. gSgpIni is
        ' then pointed at c:\sgp.ini rather than back to the CheqPosto.ini path set in Load.
        gArqTxt.DeleteFile(gSgpIni, False)
        gSgpIni = "c:\sgp.ini"      'retorna com o valor padrão

    End Sub

    ''' <summary>
    ''' Looks only at this fixed path, not at the path that LeCheqPostoCadastroIni builds. When the
    ''' file exists, the chosen form runs and Finaliza ends the process inside
    ''' PreparaParaChamarPrograma, so the True result is never handed back to the caller.
    ''' </summary>
    Public Function ExisteCheqPostoCadastroIni() As Boolean

        Dim blnRetorno As Boolean = False

        Dim arqCaminho As String = "C:\Bradeza.Net\CheqPosto\CheqPosto_cadastro.ini"

        If gArqTxt.FileExists(arqCaminho) Then

            blnRetorno = True
            lChamadaAutomatica = True
            PreparaParaChamarPrograma()

        End If

        Return blnRetorno

    End Function

    ''' <summary>
    ''' The ini must be read before ChamaPrograma, because that read is what fills lNomePrograma.
    ''' </summary>
    Private Sub PreparaParaChamarPrograma()
        gFormAberto = True
        lFlagCadastro = 1
        Call LeCheqPostoCadastroIni()
        ChamaPrograma()
        ' Called by the launching system, CheqPosto ends when that program is closed.
        If lChamadaAutomatica Then
            Call Finaliza()
        End If
    End Sub

    ''' <summary>
    ''' The match is exact and case-sensitive. An empty or unknown name opens nothing, and the
    ''' caller still goes on to Finaliza. Each form is shown modally, so this method returns only
    ''' after that form closes.
    ''' </summary>
    Private Sub ChamaPrograma()

        If lNomePrograma = "cadastro_banco" Then

            Dim frmCadastro As New cadastro_banco
            frmCadastro.ShowDialog()

        ElseIf lNomePrograma = "cadastroCliente" Then

            Dim frmCadastroCliente As New cadastroCliente
            frmCadastroCliente.ShowDialog()

        ElseIf lNomePrograma = "consultaCheq" Then

            Dim frmConsultaCheq As New consultaCheq
            frmConsultaCheq.ShowDialog()

        ElseIf lNomePrograma = "cadastro_empresa" Then

            Dim frmCadastroEmpresa As New cadastro_empresa
            frmCadastroEmpresa.ShowDialog()

        ElseIf lNomePrograma = "cadastro_menu" Then

            Dim frmCadastroMenu As New cadastro_menu
            frmCadastroMenu.ShowDialog()

        ElseIf lNomePrograma = "cadastro_programa" Then

            Dim frmCadastroPrograma As New cadastro_programa
            frmCadastroPrograma.ShowDialog()

        ElseIf lNomePrograma = "cadastro_situacao_cheque_devolvido" Then

            Dim frmCadastroSituacaoChequeDevolvido As New cadastro_situacao_cheque_devolvido
            frmCadastroSituacaoChequeDevolvido.ShowDialog()

        ElseIf lNomePrograma = "cadastro_usuario" Then

            Dim frmCadastroUsuario As New cadastro_usuario
            frmCadastroUsuario.ShowDialog()

        End If

    End Sub

    ''' <summary>
    ''' Sets the database flags and the connection string, opens the connections, loads the company
    ''' from CheqPosto.ini, and only then checks for a launch request.
    ''' </summary>
    Private Sub frm_cadastro_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Hide()
        gFormAberto = True
        lFinalizaSGP = False

        ChamaDrive()
        Cursor.Current = Cursors.WaitCursor
        Dim TipoBanco As String

        ' All four flags are cleared first, so at most one of them is True after the Select below.
        bdAccess = False
        bdMySql = False
        bdSqlServer = False
        bdOracle = False

        ' The value must match one of the Case texts exactly. Any other value leaves every flag
        ' False, and no connSGP is created in this method.
        TipoBanco = ReadINI("SGBD", "Gerenciador de Banco de Dados", "c:\CheqPosto.ini")

        Select Case TipoBanco
            Case "ACCESS"
                bdAccess = True
            Case "MY SQL"
                bdMySql = True
            Case "SQLSERVER"
                bdSqlServer = True
            Case "ORACLE"
                bdOracle = True
        End Select
        ' The wrapper has to exist before AbreConexao is called further down.
        Conectar = New CConexao

        ' The connection string is built from gDrive, gDiretorioData and gNomeBancoDados, so those
        ' globals must already be set when Load runs; ChamaDrive is called just before.
        If bdAccess = True Then
            gConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Persist Security Info=False;Data Source=" & gDrive & gDiretorioData & gNomeBancoDados
            connSGP = New OleDbConnection(gConnectionString)
        ElseIf bdMySql = True Then
            gConnectionString = "Provider=MySQLProv;Data Source=CheqPosto;User Id=root;Password="
            gConnectionString = "Provider=MySQLProv;SERVER=" & gIP & ";DATABASE=CheqPosto;UID=root;PASSWORD=;"
            connSGP = New OleDbConnection(gConnectionString)
        ElseIf bdSqlServer = True Then
            ' For SQL Server, gNomeBancoDados is used as the server name, while the catalog name
            ' is fixed.
            gConnectionString = "PROVIDER=SQLOLEDB.1;DATA SOURCE=" & gNomeBancoDados & _
                                ";INITIAL CATALOG=CheqPosto_Data;USER ID=sa;PASSWORD=<password>;"
            connSGP = New OleDbConnection(gConnectionString)
        End If

        Conectar.AbreConexao()
        'foi necessário abrir conexao com SGP
        ConectarSGP.AbreConexao()
        gSgpIni = "C:\CheqPosto.ini"
        ' g_nome_empresa read here can be replaced by the NomeEmpresa value from the launch ini,
        ' because that file is read afterwards.
        g_empresa = ReadINI("EMPRESAS", "Codigo da Empresa", gSgpIni)
        g_nome_empresa = ReadINI("EMPRESAS", "Nome da Empresa", gSgpIni)

        ' Cleared before the check, so automatic mode is set only when the launch ini is found.
        lChamadaAutomatica = False

        Call ExisteCheqPostoCadastroIni()

    End Sub

    'UPGRADE_WARNING: Event frm_cadastro.Closed may fire when form is initialized.
    Private Sub frm_cadastro_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Closed
        ' Closing this form ends the whole application, not just the form.
        Call Finaliza()
    End Sub

    ''' <summary>
    ''' Each button opens its form as a modal dialog; the menu waits until that dialog is closed.
    ''' </summary>
    Private Sub btnEstadoCivil_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEstadoCivil.Click
        Dim fEstCiv As New CadastroEstadoCivil()
        fEstCiv.ShowDialog()
    End Sub

    Private Sub btnCliente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCliente.Click
        Dim fCli As New cadastroCliente
        fCli.ShowDialog()
    End Sub

    Private Sub btnTipoTelefone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTipoTelefone.Click
        Dim fTipoTel As New CadastroTipoTelefone
        fTipoTel.ShowDialog()
    End Sub

    Private Sub btnConsultaCheq_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConsultaCheq.Click
        Dim fConsulta As New consultaCheq
        fConsulta.ShowDialog()
    End Sub

    Private Sub btnConverteCheque_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConverteCheque.Click
        Dim fConverte As New converteChequeBaixado
        fConverte.ShowDialog()
    End Sub
End Class
