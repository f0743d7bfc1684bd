'==============================================================================
'Nome da aplicação..: CHEQUE
' Programa..........: CadastroDLL/cMovimentoChequeDevolvido.vb
' Objetivo..........: Rotinas de acesso a tabela de Movimento_Cheque_Devolvido
'==============================================================================
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports System.Windows.Forms
Imports CheqPostoRN

Namespace Global.CadastroDLL

	''' <summary>
	''' The returned cheques, by the issuer's [CNPJ CPF]: its issuer, how many there are and their
	''' total value.
	''' </summary>
	Public Class cMovimentoChequeDevolvido
		Private mEmitente As String

		''' <summary>
		''' daTabela is used only by MontaDS, while drTabela and cmd are reused by each lookup and
		''' released in its Finally block.
		''' </summary>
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

		Public Function LocalizarCpfCnpj(ByVal pCpfCnpj As String) As Boolean
			Dim bRetorno As Boolean = False

			Try
				' TOP 1 without ORDER BY: when the CPF/CNPJ has several returned cheques, the
				' query does not decide whose Emitente is loaded. The column here is [CNPJ CPF],
				' the reverse of [CPF CNPJ] in the other cheque tables.
				cmd = ComandoParametros("SELECT TOP 1 Emitente FROM Movimento_Cheque_Devolvido WHERE [CNPJ CPF] = ?", pCpfCnpj)
				drTabela = cmd.ExecuteReader
				If drTabela.Read Then
					Emitente = drTabela.Item("Emitente")
					bRetorno = True
				End If

			Catch e As Exception
				' After an error the message is shown and the function returns False, with
				' Emitente keeping its earlier value.
				MessageBox.Show(Err.Description, "Erro: LocalizarCpfCnpj", MessageBoxButtons.OK, MessageBoxIcon.Error)
			Finally
				If drTabela IsNot Nothing Then drTabela.Close()
				cmd.Dispose()
			End Try

			LocalizarCpfCnpj = bRetorno
		End Function

		Public Function TotalQtdCpfCnpj(ByVal pCpfCnpj As String) As Short
			' COUNT(1) counts every row for the CPF/CNPJ, and the result is narrowed to Short on
			' return, which Option Strict Off allows.
			TotalQtdCpfCnpj = LeTotal(ComandoParametros("SELECT COUNT(1) AS Total FROM Movimento_Cheque_Devolvido WHERE [CNPJ CPF] = ?", pCpfCnpj), "TotalQtdCpfCnpj")
		End Function

		Public Function TotalValorCpfCnpj(ByVal pCpfCnpj As String) As Decimal
			TotalValorCpfCnpj = LeTotal(ComandoParametros("SELECT SUM(Valor) AS Total FROM Movimento_Cheque_Devolvido WHERE [CNPJ CPF] = ?", pCpfCnpj), "TotalValorCpfCnpj")
		End Function

		'Monta um dataset a partir de uma instrução SQL
		Public Function MontaDS(ByVal pSQL As String) As DataSet
			Dim dst As New DataSet()

			Try
				daTabela = New OleDbDataAdapter(pSQL, gConn)
				daTabela.Fill(dst, "Movimento_Cheque_Devolvido")

				' Reached only when Fill succeeds. After an error the function returns Nothing, so
				' callers must check for it before using the DataSet.
				MontaDS = dst

			Catch e As Exception
				MessageBox.Show(Err.Description, "Erro: MontaDS", MessageBoxButtons.OK, MessageBoxIcon.Error)
			End Try
		End Function

	End Class

End Namespace
