' Builds a client record automatically from the last cheque movement found for a CPF or CNPJ, and
' only when the cheque type is "CHEQUE". IncluiPessoa takes one new code and uses it as the key
' for three rows, inserted in this order: the person, its first address, then either the
' individual or the company row. Each object is filled field by field before its Incluir call, and
' a failed inclusion shows a message and ends the procedure.
Imports CheqPostoRN.cPessoa
Imports CheqPostoRN.cPessoaFisica
Imports CheqPostoRN.cPessoaJuridica
Imports CheqPostoRN.cEndereco
Imports CheqPostoRN.cEmpresa

Partial Friend Class cadastroCliente
    Inherits System.Windows.Forms.Form
	
	Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
	End Sub
	
	
	Private Sub IncluiPessoa(ByVal pTipoPessoa As String, ByVal pTipoCheque As String, ByVal pCpfCnpj As String)
		
		Dim CodPessoa As Integer
		' The code is drawn before the cheque-type check, so it is requested even when nothing is
		' inserted.
		CodPessoa = Pessoa.NovoCodigo(g_empresa)
		
		If pTipoCheque = "CHEQUE" Then
			' The emitter name used below comes from MovimentoCheque after this lookup succeeds.
			If MovimentoCheque.LocalizarUltimoCpfCnpj(g_empresa, pCpfCnpj) Then
			Else
				MessageBox.Show("CPF/CNPJ Inexistente:" & pCpfCnpj)
				Exit Sub
			End If
			
			'------- Pessoa ------
			Pessoa.Empresa = g_empresa
			Pessoa.Codigo = CodPessoa
			Pessoa.Nome = MovimentoCheque.Emitente
			Pessoa.Email = ""
			Pessoa.Inativo = False
			' Only "F" gives type 1; any other value, including lowercase "f", gives type 2
			' (company).
			If pTipoPessoa = "F" Then
				Pessoa.Tipo = 1
			Else
				Pessoa.Tipo = 2
			End If
			Pessoa.DataCadastro = Now.Date
			Pessoa.DataUltimaAlteracao = "00:00:00"
			Pessoa.Observacao = "Recadastro Automático"
			Pessoa.Condicao = "B"
			Pessoa.Aprovado = "S"
			Pessoa.Prazo = 30
			Pessoa.LimiteCredito = 150
			
			' A failure here stops before any address or F/J row is written.
			If Not Pessoa.Incluir Then
				MessageBox.Show("Erro ao incluir Pessoa")
				Exit Sub
			End If
			
			'--------- Endereco -------------
			Endereco.Empresa = g_empresa
			Endereco.Codigo = CodPessoa
			' Ordem 1 makes this the client's first address.
			Endereco.Ordem = 1
			Endereco.Logradouro = "..."
			Endereco.Bairro = "..."
			Endereco.Cidade = "TRINDADE"
			Endereco.UF = "GO"
			Endereco.CEP = "75380000"
			
			If Not Endereco.Incluir Then
				MessageBox.Show("Erro ao incluir Endereço")
				Exit Sub
			End If
			
			If pTipoPessoa = "F" Then
				'------ Pessoa Fisica -------
				PessoaFisica.Codigo = CodPessoa
				PessoaFisica.CPF = pCpfCnpj
				PessoaFisica.DataNascimento = "00:00:00"
				PessoaFisica.Sexo = 3 ' Dados não informados
				PessoaFisica.RG = "0"
				PessoaFisica.OrgaoEmissor = "..."
				PessoaFisica.RendaMensal = 0
				PessoaFisica.EstadoCivil = 6 ' Dados não informados
				PessoaFisica.Trabalho = "..."
				PessoaFisica.Profissao = "..."
				PessoaFisica.TipoResidencia = "..."
				
				' A failure here only shows a message, because the procedure ends right after
				' either way.
				If Not PessoaFisica.Incluir Then
					MessageBox.Show("Erro ao incluir PessoaFisica")
				End If
			Else
				'------ Pessoa Juridica -------
				PessoaJuridica.Codigo = CodPessoa
				PessoaJuridica.CNPJ = pCpfCnpj
				PessoaJuridica.InscricaoEstadual = "0"
				PessoaJuridica.RamoAtividade = "..."
				PessoaJuridica.FaturamentoAnual = 0
				PessoaJuridica.QuantidadeFuncionario = 0
				PessoaJuridica.Proprietario = "..."
				
				If Not PessoaJuridica.Incluir Then
					MessageBox.Show("Erro ao incluir PessoaJuridica")
				End If
			End If
		End If
		
	End Sub
End Class
