'==============================================================================
'Nome da aplicação..: CHEQUE
' Programa..........: CadastroDLL/cMovimentoCheque.vb
' Objetivo..........: Rotinas de acesso a tabela de Movimento_Cheque
'                     (cheques recebidos e ainda em aberto)
'==============================================================================
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports System.Windows.Forms
Imports CheqPostoRN

Namespace Global.CadastroDLL

	''' <summary>
	''' The cheques received and not yet cleared. LocalizarUltimoCpfCnpj loads the issuer of the
	''' latest cheque of a CPF/CNPJ; TotalAbertoCpf sums the cheques still to come due.
	''' </summary>
	Public Class cMovimentoCheque
		Private mEmitente As String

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

		Public Function LocalizarUltimoCpfCnpj(ByVal pEmpresa As Short, ByVal pCpfCnpj As String) As Boolean
			Dim bRetorno As Boolean = False

			Try
				cmd = ComandoParametros(PreparaSQL("WHERE Empresa = ? AND [CPF CNPJ] = ?", "ORDER BY [Data de Emissao] DESC"), pEmpresa, pCpfCnpj)
				drTabela = cmd.ExecuteReader
				If drTabela.Read Then
					AtribuiValor()
					bRetorno = True
				End If

			Catch e As Exception
				MessageBox.Show(Err.Description, "Erro: LocalizarUltimoCpfCnpj", MessageBoxButtons.OK, MessageBoxIcon.Error)
			Finally
				If drTabela IsNot Nothing Then drTabela.Close()
				cmd.Dispose()
			End Try

			LocalizarUltimoCpfCnpj = bRetorno
		End Function

		''' <summary>
		''' The cheques of the CPF/CNPJ due on pData or later, summed; 0 when there are none.
		''' </summary>
		Public Function TotalAbertoCpf(ByVal pCpfCnpj As String, ByVal pData As Date) As Decimal
			TotalAbertoCpf = LeTotal(ComandoParametros("SELECT SUM(Valor) AS Total FROM Movimento_Cheque WHERE [CPF CNPJ] = ? AND [Data de Vencimento] >= ?", pCpfCnpj, pData.Date), "TotalAbertoCpf")
		End Function

		Private Function PreparaSQL(ByVal xCondicao As String, ByVal xTipoOrdem As String) As String
			PreparaSQL = Trim("SELECT TOP 1 Emitente FROM Movimento_Cheque " & xCondicao & " " & xTipoOrdem)
		End Function

		Private Sub AtribuiValor()
			Emitente = drTabela.Item("Emitente")
		End Sub

	End Class

End Namespace
