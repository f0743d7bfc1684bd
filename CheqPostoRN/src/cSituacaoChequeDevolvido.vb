' Holds one returned-cheque status, a code and a name, and moves it to and from the
' Situacao_Cheque_Devolvido table over the shared gConn connection. Each Localizar* method writes
' a SELECT into the shared gSQL through PreparaSQL and hands it to Localizar, which runs it as a
' TOP 1 query and copies the row it finds into the properties. The previous and next lookups start
' from the current mCodigo, so a record must be loaded first for them to move relative to it.
' Incluir, Alterar and Excluir build their statements in gSQL and return True only when a row was
' affected.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports System.Windows.Forms

Public Class cSituacaoChequeDevolvido
	Private mCodigo As Short
	Private mNome As String

	''' <summary>
	''' Set by MontaDS. drTabela and cmd are opened by AtualizaRecordset and released by Localizar.
	''' </summary>
	Private daTabela As OleDb.OleDbDataAdapter
	Private drTabela As OleDb.OleDbDataReader
	Private cmd As OleDb.OleDbCommand

	Public Property Codigo() As Short
		Get
			Codigo = mCodigo
		End Get
		Set(ByVal Value As Short)
			mCodigo = Value
		End Set
	End Property

	Public Property Nome() As String
		Get
			Nome = mNome
		End Get
		Set(ByVal Value As String)
			mNome = Value
		End Set
	End Property

	Public Function LocalizarCodigo(ByVal nCodigo As Short) As Boolean
		Dim bRetorno As Boolean = False

		gSQL = PreparaSQL("WHERE Codigo = " & nCodigo, "")
		' When nothing matches, False is returned and the properties keep their previous values.
		bRetorno = Localizar(1)

		LocalizarCodigo = bRetorno
	End Function

	Public Function LocalizarAnterior() As Boolean
		Dim bRetorno As Boolean = False

		' With descending order and TOP 1 this loads the nearest lower code: from current code 7
		' with rows 3, 5 and 9, row 5 is loaded.
		gSQL = PreparaSQL("WHERE Codigo < " & mCodigo, "ORDER BY Codigo DESC")
		bRetorno = Localizar(1)

		LocalizarAnterior = bRetorno
	End Function

	Public Function LocalizarNome(ByVal nNome As String) As Boolean
		Dim bRetorno As Boolean = False

		gSQL = PreparaSQL("WHERE Nome = " & preparaTexto(nNome), "")
		bRetorno = Localizar(1)

		LocalizarNome = bRetorno
	End Function

	Public Function LocalizarPrimeiro() As Boolean
		Dim bRetorno As Boolean = False

		' Rows with Codigo 0 or below are never reached by this lookup.
		gSQL = PreparaSQL("WHERE Codigo > " & 0, "ORDER BY Codigo ASC")
		bRetorno = Localizar(1)

		LocalizarPrimeiro = bRetorno
	End Function

	Public Function LocalizarProximo() As Boolean
		Dim bRetorno As Boolean = False

		' Ascending order with TOP 1 gives the nearest higher code: from 7 with rows 3, 5 and 9,
		' row 9 is loaded.
		gSQL = PreparaSQL("WHERE Codigo > " & mCodigo, "ORDER BY Codigo ASC")
		bRetorno = Localizar(1)

		LocalizarProximo = bRetorno
	End Function

	Public Function LocalizarUltimo() As Boolean
		Dim bRetorno As Boolean = False

		' Rows with Codigo 9999 or above are never reached by this lookup.
		gSQL = PreparaSQL("WHERE Codigo < " & 9999, "ORDER BY Codigo DESC")
		bRetorno = Localizar(1)

		LocalizarUltimo = bRetorno
	End Function

	Public Function Incluir() As Boolean
		Dim bRetorno As Boolean = False

		Try
			gSQL = "INSERT INTO Situacao_Cheque_Devolvido ( Codigo, Nome ) VALUES ( "
			sqlNumero(1, mCodigo, ", ")
			sqlTexto(1, mNome, " )")

			cmd = New OleDbCommand(gSQL, gConn)
			' An error shows a message box and leaves the result False.
			If cmd.ExecuteNonQuery > 0 Then
				bRetorno = True
			End If

		Catch e As Exception
			MessageBox.Show(Err.Description, "Erro: Incluir", MessageBoxButtons.OK, MessageBoxIcon.Error)
		Finally
			cmd.Dispose()
		End Try

		Incluir = bRetorno
	End Function

	Public Function Alterar(ByVal nCodigo As Short) As Boolean
		Dim bRetorno As Boolean = False

		Try
			gSQL = "UPDATE Situacao_Cheque_Devolvido SET "
			' Only Nome is written. The row is chosen by nCodigo, not mCodigo, so the code itself
			' never changes here.
			sqlTexto(2, "Nome = ", mNome)

			gSQL = gSQL & " WHERE Codigo = " & nCodigo

			cmd = New OleDbCommand(gSQL, gConn)
			If cmd.ExecuteNonQuery > 0 Then
				bRetorno = True
			End If

		Catch e As Exception
			MessageBox.Show(Err.Description, "Erro: Alterar", MessageBoxButtons.OK, MessageBoxIcon.Error)
		Finally
			cmd.Dispose()
		End Try

		Alterar = bRetorno
	End Function

	Public Function Excluir(ByVal nCodigo As Short) As Boolean
		Dim bRetorno As Boolean = False

		Try
			gSQL = "DELETE FROM Situacao_Cheque_Devolvido"
			gSQL = gSQL & " WHERE Codigo = " & nCodigo

			cmd = New OleDbCommand(gSQL, gConn)
			If cmd.ExecuteNonQuery > 0 Then
				bRetorno = True
			End If

		Catch e As Exception
			MessageBox.Show(Err.Description, "Erro: Excluir", MessageBoxButtons.OK, MessageBoxIcon.Error)
		Finally
			cmd.Dispose()
		End Try

		Excluir = bRetorno
	End Function

	'Monta um dataset a partir de uma instrução SQL
	Public Function MontaDS(ByVal pSQL As String) As DataSet
		Dim dst As New DataSet()

		Try
			daTabela = New OleDb.OleDbDataAdapter(pSQL, gConn)
			daTabela.Fill(dst, "Situacao_Cheque_Devolvido")

			' If Fill fails, the message is shown and the function returns Nothing, because
			' MontaDS is then never assigned.
			MontaDS = dst

		Catch e As Exception
			MessageBox.Show(Err.Description, "Erro: MontaDS", MessageBoxButtons.OK, MessageBoxIcon.Error)
		Finally

		End Try
	End Function

	Private Function PreparaSQL(ByVal xCondicao As String, ByVal xTipoOrdem As String) As String
		' Trim drops the trailing space left when xTipoOrdem is empty.
		PreparaSQL = Trim("SELECT Codigo, Nome FROM Situacao_Cheque_Devolvido " & xCondicao & " " & xTipoOrdem)
	End Function

	Private Function AtualizaRecordset(ByVal xQtdRegistro As Short) As Boolean
		Dim bRetorno As Boolean = False
		Dim nTamanho As Short = Len(gSQL)

		If xQtdRegistro > 0 Then
			' The first six characters are "SELECT", and the rest from the seventh on follows the
			' inserted clause, so "SELECT Codigo, Nome ..." becomes "SELECT TOP 1 Codigo, Nome
			' ...".
			gSQL = Mid(gSQL, 1, 6) & " TOP " & xQtdRegistro & Mid(gSQL, 7, nTamanho - 6)
		End If

		Try
			cmd = New OleDbCommand(gSQL, gConn)

			' The reader stays open so AtribuiValor can read the current row; Localizar closes it.
			drTabela = cmd.ExecuteReader
			If drTabela.Read Then
				bRetorno = True
			End If

		Catch e As Exception
			MessageBox.Show(Err.Description, "Erro: AtualizaRecordset", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try

		AtualizaRecordset = bRetorno
	End Function

	Private Sub AtribuiValor()
		Codigo = drTabela.Item("Codigo")
		Nome = drTabela.Item("Nome")
	End Sub

	Private Function Localizar(ByVal xQtdRegistro As Short) As Boolean
		Dim bRetorno As Boolean = False

		Try
			' The Finally below closes the reader and command whether a row was found or not.
			If AtualizaRecordset(xQtdRegistro) Then
				bRetorno = True
				AtribuiValor()
			End If

		Finally
			If drTabela IsNot Nothing Then drTabela.Close()
			cmd.Dispose()
		End Try

		Localizar = bRetorno
	End Function
End Class
