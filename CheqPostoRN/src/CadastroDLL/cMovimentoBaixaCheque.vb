'==============================================================================
'Nome da aplicação..: CHEQUE
' Programa..........: CadastroDLL/cMovimentoBaixaCheque.vb
' Objetivo..........: Rotinas de acesso a tabela de Baixa_Cheque (cheques baixados)
'==============================================================================
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports System.Windows.Forms
Imports CheqPostoRN

Namespace Global.CadastroDLL

	''' <summary>
	''' The cleared cheques, by the issuer's [CPF CNPJ]. LocalizarCpfCnpj loads the issuer and the
	''' phone of the latest one.
	''' </summary>
	Public Class cMovimentoBaixaCheque
		Private mEmitente As String
		Private mTelefone As String

		Private daTabela As OleDbDataAdapter
		Private drTabela As OleDbDataReader
		Private cmd As OleDbCommand

		Public Property Emitente() As String
			Get
				Emitente = mEmitente
			End Get
			Set(ByVal Value As String)
				mEmitente = Value
			End Set
		End Property

		Public Property Telefone() As String
			Get
				Telefone = mTelefone
			End Get
			Set(ByVal Value As String)
				mTelefone = Value
			End Set
		End Property

		''' <summary>
		''' Reads the pQtdRegistro latest cheques of the CPF/CNPJ and loads the first of them.
		''' </summary>
		Public Function LocalizarCpfCnpj(ByVal pQtdRegistro As Short, ByVal pCpfCnpj As String) As Boolean
			Dim bRetorno As Boolean = False

			Try
				cmd = ComandoParametros(PreparaSQL(pQtdRegistro, "WHERE [CPF CNPJ] = ?", "ORDER BY [DATA DE EMISSAO] DESC"), pCpfCnpj)
				drTabela = cmd.ExecuteReader
				If drTabela.Read Then
					AtribuiValor()
					bRetorno = True
				End If

			Catch e As Exception
				MessageBox.Show(Err.Description, "Erro: LocalizarCpfCnpj", MessageBoxButtons.OK, MessageBoxIcon.Error)
			Finally
				If drTabela IsNot Nothing Then drTabela.Close()
				cmd.Dispose()
			End Try

			LocalizarCpfCnpj = bRetorno
		End Function

		'Monta um dataset a partir de uma instrução SQL
		Public Function MontaDS(ByVal pSQL As String) As DataSet
			Dim dst As New DataSet()

			Try
				daTabela = New OleDbDataAdapter(pSQL, gConn)
				daTabela.Fill(dst, "Baixa_Cheque")

				MontaDS = dst

			Catch e As Exception
				MessageBox.Show(Err.Description, "Erro: MontaDS", MessageBoxButtons.OK, MessageBoxIcon.Error)
			End Try
		End Function

		Private Function PreparaSQL(ByVal xQtdRegistro As Short, ByVal xCondicao As String, ByVal xTipoOrdem As String) As String
			PreparaSQL = Trim("SELECT TOP " & xQtdRegistro & " Emitente, Telefone FROM Baixa_Cheque " & xCondicao & " " & xTipoOrdem)
		End Function

		Private Sub AtribuiValor()
			Emitente = drTabela.Item("Emitente")
			Telefone = drTabela.Item("Telefone")
		End Sub

	End Class

End Namespace
