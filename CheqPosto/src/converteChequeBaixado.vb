' Rebuilds customer records from check data. The first button empties the customer tables, creates
' an approved customer for each CPF/CNPJ in Baixa_Cheque with enough checks since 01/07/2005, then
' sets limits from check totals. The second button blocks each CPF/CNPJ found in
' Movimento_Cheque_Devolvido and creates a blocked customer when none exists. The helpers share
' the form-level business objects: a successful Localizar call loads a record, and the next helper
' reads or overwrites that loaded state.
Option Strict Off

Public Class converteChequeBaixado

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Dim lCodigo As Integer
    ''' <summary>
    ''' These objects are reused across loop iterations, so each lookup replaces the previous
    ''' record's values; the order of lookup and helper calls matters.
    ''' </summary>
    Dim Endereco As New CheqPostoRN.cEndereco()
    Dim Pessoa As New CheqPostoRN.cPessoa()
    Dim PessoaFisica As New CheqPostoRN.cPessoaFisica()
    Dim PessoaJuridica As New CheqPostoRN.cPessoaJuridica()
    Dim Telefone As New CheqPostoRN.cTelefone()
    Dim MovimentoChequeDevolvido As New CadastroDLL.cMovimentoChequeDevolvido()
    Dim MovimentoBaixaCheque As New CadastroDLL.cMovimentoBaixaCheque()

    Private Sub btnConverte_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConverte.Click
        Dim objDS As New DataSet()
        Dim sSql As String
        Dim iQtdRegistros As Short
        Dim i As Short

        ' Every run of this conversion starts from empty customer tables, so running it twice does
        ' not duplicate customers.
        Conectar.ExecutaComandoSQLSemRetorno("DELETE FROM Pessoa")
        Conectar.ExecutaComandoSQLSemRetorno("DELETE FROM PessoaFisica")
        Conectar.ExecutaComandoSQLSemRetorno("DELETE FROM PessoaJuridica")
        Conectar.ExecutaComandoSQLSemRetorno("DELETE FROM Telefone")
        Conectar.ExecutaComandoSQLSemRetorno("DELETE FROM Endereco")
        Conectar.ExecutaComandoSQLSemRetorno("DELETE FROM Referencia")

        sSql = "SELECT [CPF CNPJ], Count(1) As Quantidade"
        sSql = sSql & "  FROM [Baixa_Cheque]"
        ' The same date filter and grouping appear in the limit query below, so both loops see the
        ' same set of CPF/CNPJ values.
        sSql = sSql & " WHERE [DATA DE EMISSAO] >= '01/07/2005'"
        sSql = sSql & " GROUP BY [CPF CNPJ]"
        sSql = sSql & " ORDER BY Quantidade"
        objDS = MovimentoChequeDevolvido.MontaDS(sSql)
        ' iQtdRegistros and i are Short, so more than 32,767 groups would overflow.
        iQtdRegistros = objDS.Tables(0).Rows.Count()

        If iQtdRegistros > 0 Then
            For i = 0 To iQtdRegistros - 1
                ' Val gives 0 for empty or non-numeric text, so every group then qualifies.
                ' Example: with 3 typed, a CPF with Quantidade 2 is skipped and one with 3 is
                ' converted.
                If objDS.Tables(0).Rows(i).Item("Quantidade") >= Val(txtQtd.Text) Then
                    ' A successful lookup loads the check into MovimentoBaixaCheque; its Emitente
                    ' becomes the customer name and its Telefone is read later by IncluiTelefone.
                    If MovimentoBaixaCheque.LocalizarCpfCnpj(1, objDS.Tables(0).Rows(i).Item("CPF CNPJ")) Then
                        Call IncluiPessoa(objDS.Tables(0).Rows(i).Item("CPF CNPJ"), MovimentoBaixaCheque.Emitente, "N")
                    Else
                        MessageBox.Show("Cheque Baixado Inexistente!", "Erro de Integridade", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                End If
            Next
        End If
        objDS.Dispose()

        ' Alterar Limite de Credito
        sSql = "SELECT [CPF CNPJ], (Sum(Valor) / 6) As Total"
        sSql = sSql & "  FROM [Baixa_Cheque]"
        sSql = sSql & " WHERE [DATA DE EMISSAO] >= '01/07/2005'"
        sSql = sSql & " GROUP BY [CPF CNPJ]"
        sSql = sSql & " ORDER BY [CPF CNPJ]"
        ' Total is the summed Valor divided by 6, so checks totalling 900 give a limit of 150.
        ' This covers every group since the date, not only those that passed the quantity
        ' threshold; groups with no matching customer are skipped.
        objDS = MovimentoBaixaCheque.MontaDS(sSql)
        iQtdRegistros = objDS.Tables(0).Rows.Count()

        If iQtdRegistros > 0 Then
            For i = 0 To iQtdRegistros - 1
                ' The CPF lookup is tried before the CNPJ lookup, and the one that succeeds leaves
                ' its Codigo loaded for AlteraLimiteCredito.
                If PessoaFisica.LocalizarCPF(objDS.Tables(0).Rows(i).Item("CPF CNPJ")) Then
                    Call AlteraLimiteCredito(PessoaFisica.Codigo, objDS.Tables(0).Rows(i).Item("Total"))
                ElseIf PessoaJuridica.LocalizarCNPJ(objDS.Tables(0).Rows(i).Item("CPF CNPJ")) Then
                    Call AlteraLimiteCredito(PessoaJuridica.Codigo, objDS.Tables(0).Rows(i).Item("Total"))
                End If
            Next
        End If
        objDS.Dispose()
    End Sub

    ''' <summary>
    ''' Only LimiteCredito changes on the loaded Pessoa; a code that is not found is skipped without
    ''' a message, unlike in Negativa.
    ''' </summary>
    Private Sub AlteraLimiteCredito(ByVal pCodigo As Integer, ByVal pLimite As Decimal)
        If Pessoa.LocalizarCodigo(pCodigo) Then
            Pessoa.LimiteCredito = pLimite
            If Not Pessoa.Alterar(pCodigo) Then
                MessageBox.Show("Não possível alterar Pessoa:" & pCodigo, "Erro na Alteração", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Creates the Pessoa with a new code from NovoCodigo for g_empresa, then adds the PessoaFisica
    ''' or PessoaJuridica row keyed by that code. pNegativado "N" gives condition B, approved, a
    ''' 30-day term, a limit of 150 and a phone; any other value gives a blocked customer with no
    ''' term, no limit and no phone.
    ''' </summary>
    Private Sub IncluiPessoa(ByVal pCpfCnpj As String, ByVal pNome As String, ByVal pNegativado As String)
        Pessoa.Empresa = g_empresa
        Pessoa.Codigo = Pessoa.NovoCodigo(g_empresa)
        Pessoa.Nome = pNome
        Pessoa.Email = ""
        Pessoa.Inativo = False
        ' A 14-character document is stored as Tipo 2 with a CNPJ row; any other length, such as
        ' an 11-digit CPF, is stored as Tipo 1 with a CPF row.
        If pCpfCnpj.Length = 14 Then
            Pessoa.Tipo = 2
        Else
            Pessoa.Tipo = 1
        End If
        Pessoa.DataCadastro = Now.Date
        Pessoa.DataUltimaAlteracao = Now.Date.ToShortDateString
        Pessoa.Observacao = ""
        If pNegativado = "N" Then
            Pessoa.Condicao = "B"
            Pessoa.Aprovado = "S"
            Pessoa.Prazo = "30"
            Pessoa.LimiteCredito = 150
        Else
            Pessoa.Condicao = "N"
            Pessoa.Aprovado = "N"
            Pessoa.Prazo = "0"
            Pessoa.LimiteCredito = 0
        End If

        ' Child rows are added only after the Pessoa insert succeeds, because they reuse
        ' Pessoa.Codigo.
        If Pessoa.Incluir Then
            If Pessoa.Tipo = 2 Then
                Call IncluiPessoaJuridica(Pessoa.Codigo, pCpfCnpj)
            ElseIf Pessoa.Tipo = 1 Then
                Call IncluiPessoaFisica(Pessoa.Codigo, pCpfCnpj)
            End If
            If pNegativado = "N" Then
                ' Only the approved path reaches this call, which reads the phone from the check
                ' most recently loaded by MovimentoBaixaCheque.LocalizarCpfCnpj.
                Call IncluiTelefone(Pessoa.Codigo)
            End If
        Else
            MessageBox.Show("Não possível incluir Pessoa:" & pCpfCnpj, "Erro na Inclusão", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    ''' <summary>
    ''' Only the code and CPF come from the source data; every other field gets a fixed default.
    ''' </summary>
    Private Sub IncluiPessoaFisica(ByVal pCodigo As Integer, ByVal pCpfCnpj As String)
        PessoaFisica.Codigo = pCodigo
        PessoaFisica.CPF = pCpfCnpj
        PessoaFisica.DataNascimento = "00:00:00"
        PessoaFisica.Sexo = 3
        PessoaFisica.RG = ""
        PessoaFisica.OrgaoEmissor = ""
        PessoaFisica.RendaMensal = 0
        PessoaFisica.EstadoCivil = 6
        PessoaFisica.Trabalho = ""
        PessoaFisica.Profissao = ""
        PessoaFisica.TipoResidencia = ""

        If Not PessoaFisica.Incluir Then
            MessageBox.Show("Não possível incluir PessoaFisica:" & pCpfCnpj, "Erro na Inclusão", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    Private Sub IncluiPessoaJuridica(ByVal pCodigo As Integer, ByVal pCpfCnpj As String)
        PessoaJuridica.Codigo = pCodigo
        PessoaJuridica.CNPJ = pCpfCnpj
        PessoaJuridica.InscricaoEstadual = ""
        PessoaJuridica.RamoAtividade = ""
        PessoaJuridica.FaturamentoAnual = 0
        PessoaJuridica.QuantidadeFuncionario = 0
        PessoaJuridica.Proprietario = ""

        If Not PessoaJuridica.Incluir Then
            MessageBox.Show("Não possível incluir PessoaJuridica:" & pCpfCnpj, "Erro na Inclusão", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    Private Sub IncluiTelefone(ByVal pCodigo As Integer)
        Telefone.Codigo = pCodigo
        Telefone.Ordem = 1
        Telefone.Tipo = 6
        ' This phone comes from the shared MovimentoBaixaCheque object, so it belongs to whatever
        ' check was loaded last.
        Telefone.Fone = MovimentoBaixaCheque.Telefone
        Telefone.Empresa = g_empresa

        If Not Telefone.Incluir Then
            MessageBox.Show("Erro ao incluir telefone." & pCodigo, "Erro de Integridade!", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    ''' <summary>
    ''' Each distinct CNPJ CPF value is matched against existing customers first. A blocked customer
    ''' is created from the check's Emitente only when neither the CPF nor the CNPJ lookup succeeds.
    ''' No tables are cleared here, so existing customers keep their codes.
    ''' </summary>
    Private Sub btnConverteChequeDevolvido_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConverteChequeDevolvido.Click
        Dim objDS As New DataSet()
        Dim sSql As String
        Dim iQtdRegistros As Short
        Dim i As Short

        sSql = "SELECT [CNPJ CPF]"
        sSql = sSql & "  FROM Movimento_Cheque_Devolvido"
        sSql = sSql & " GROUP BY [CNPJ CPF]"
        sSql = sSql & " ORDER BY [CNPJ CPF]"
        objDS = MovimentoChequeDevolvido.MontaDS(sSql)
        iQtdRegistros = objDS.Tables(0).Rows.Count()

        If iQtdRegistros > 0 Then
            For i = 0 To iQtdRegistros - 1
                If PessoaFisica.LocalizarCPF(objDS.Tables(0).Rows(i).Item("CNPJ CPF")) Then
                    Call Negativa(PessoaFisica.Codigo)
                ElseIf PessoaJuridica.LocalizarCNPJ(objDS.Tables(0).Rows(i).Item("CNPJ CPF")) Then
                    Call Negativa(PessoaJuridica.Codigo)
                ElseIf MovimentoChequeDevolvido.LocalizarCpfCnpj(objDS.Tables(0).Rows(i).Item("CNPJ CPF")) Then
                    Call IncluiPessoa(objDS.Tables(0).Rows(i).Item("CNPJ CPF"), MovimentoChequeDevolvido.Emitente, "S")
                Else
                    MessageBox.Show("Cheque Devolvido Inexistente!", "Erro de Integridade", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Next
        End If
        objDS.Dispose()
    End Sub

    ''' <summary>
    ''' Applies the same blocked values that IncluiPessoa uses for a negative customer: condition N,
    ''' not approved, term 0 and limit 0.
    ''' </summary>
    Private Sub Negativa(ByVal pCodigo As Integer)
        If Pessoa.LocalizarCodigo(pCodigo) Then
            Pessoa.Condicao = "N"
            Pessoa.Aprovado = "N"
            Pessoa.Prazo = "0"
            Pessoa.LimiteCredito = 0
            If Not Pessoa.Alterar(pCodigo) Then
                MessageBox.Show("Não possível alterar Pessoa:" & pCodigo, "Erro na Negativação", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Else
            MessageBox.Show("Não possível ler Pessoa:" & pCodigo, "Erro na Negativação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

End Class
