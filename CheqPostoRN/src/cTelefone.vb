' Holds one telephone entry, keyed by Codigo and Ordem, and maps it to the Telefone table over the
' shared gConn connection. Lookups build a SELECT in the shared gSQL through PreparaSQL and pass
' it to Localizar. Its flags decide whether a row is read, whether it is copied into the
' properties, and whether the reader and command are closed. QuantidadeTelefone keeps the reader
' open on purpose so it can read the total column itself, and closes it afterwards. Incluir
' numbers a new phone after that Codigo's highest Ordem. Excluir removes every phone of a Codigo.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports System.Windows.Forms

Public Class cTelefone
	Private mCodigo As Integer
	Private mOrdem As Short
	Private mTipo As Short
	Private mFone As String
	Private mEmpresa As Short

	Private daTabela As OleDb.OleDbDataAdapter
	Private drTabela As OleDb.OleDbDataReader
	Private cmd As OleDb.OleDbCommand

	Public Property Codigo() As Integer
		Get
			Codigo = mCodigo
		End Get
		Set(ByVal Value As Integer)
			mCodigo = Value
		End Set
	End Property

	Public Property Ordem() As Short
		Get
			Ordem = mOrdem
		End Get
		Set(ByVal Value As Short)
			mOrdem = Value
		End Set
	End Property

	Public Property Tipo() As Short
		Get
			Tipo = mTipo
		End Get
		Set(ByVal Value As Short)
			mTipo = Value
		End Set
	End Property

	Public Property Fone() As String
		Get
			Fone = mFone
		End Get
		Set(ByVal Value As String)
			mFone = Value
		End Set
	End Property

	Public Property Empresa() As Short
		Get
			Empresa = mEmpresa
		End Get
		Set(ByVal Value As Short)
			mEmpresa = Value
		End Set
	End Property

	''' <summary>
	''' pCodigo and pOrdem name the row as it is now. The SET list writes all five fields from the
	''' properties, so the key itself can move to another Codigo or Ordem.
	''' </summary>
	Public Function Alterar(ByVal pCodigo As Integer, ByVal pOrdem As Short) As Boolean
		Dim bRetorno As Boolean = False

		Try
			gSQL = "UPDATE Telefone SET "
			sqlNumero(2, "Codigo = ", mCodigo)
			sqlNumero(2, ", Ordem = ", mOrdem)
			sqlNumero(2, ", Tipo = ", mTipo)
			sqlTexto(2, ", Telefone = ", mFone)
			sqlNumero(2, ", Empresa = ", mEmpresa)

			gSQL = gSQL & " WHERE Codigo = " & pCodigo
			gSQL = gSQL & " AND Ordem = " & pOrdem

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

	''' <summary>
	''' Removes every Ordem under pCodigo. Returns True when at least one row was deleted.
	''' </summary>
	Public Function Excluir(ByVal pCodigo As Integer) As Boolean
		Dim bRetorno As Boolean = False

		Try
			gSQL = "DELETE FROM Telefone"
			gSQL = gSQL & " WHERE Codigo = " & pCodigo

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

	Public Function Incluir() As Boolean
		Dim bRetorno As Boolean = False

		Try
			' The next Ordem follows the customer's highest, so with phones at Ordem 1 and 3 the
			' new one gets 4.
			mOrdem = LeTotal(ComandoParametros("SELECT MAX(Ordem) AS Total FROM Telefone WHERE Codigo = ?", mCodigo), "Incluir") + 1

			' From here mOrdem holds the assigned number, so Ordem reads it back after the insert.
			gSQL = "INSERT INTO Telefone ( Codigo, Ordem, Tipo, Telefone, Empresa ) VALUES ( "
			sqlNumero(1, mCodigo, ", ")
			sqlNumero(1, mOrdem, ", ")
			sqlNumero(1, mTipo, ", ")
			sqlTexto(1, mFone, ", ")
			sqlNumero(1, mEmpresa, " )")

			cmd = New OleDbCommand(gSQL, gConn)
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

	Public Function LocalizarCodigo(ByVal pCodigo As Integer, ByVal pOrdem As Short) As Boolean
		Dim bRetorno As Boolean = False
		Dim xCondicao As String

		xCondicao = " WHERE Codigo = " & pCodigo
		xCondicao = xCondicao & " AND Ordem = " & pOrdem
		gSQL = PreparaSQL(xCondicao, "")
		' TOP 1, read the row, copy it into the properties, then close the reader and command.
		bRetorno = Localizar(1, True, True, True)

		LocalizarCodigo = bRetorno
	End Function

	Public Function LocalizarTelefone(ByVal pCodigo As Integer, ByVal pFone As String) As Boolean
		Dim bRetorno As Boolean = False
		Dim xCondicao As String

		xCondicao = " WHERE Codigo = " & pCodigo
		xCondicao = xCondicao & " AND Telefone = " & preparaTexto(pFone)
		gSQL = PreparaSQL(xCondicao, "")
		bRetorno = Localizar(1, True, True, True)

		LocalizarTelefone = bRetorno
	End Function

	Public Function LocalizarUltimoTipo(ByVal pCodigo As Integer, ByVal pTipo As Short) As Boolean
		Dim bRetorno As Boolean = False
		Dim xCondicao As String

		xCondicao = " WHERE Codigo = " & pCodigo
		xCondicao = xCondicao & " AND Tipo = " & pTipo
		' Descending Ordem with TOP 1 loads the highest-numbered phone of that type: for type 3 at
		' Ordem 2 and 5, row 5.
		gSQL = PreparaSQL(xCondicao, "ORDER BY Ordem DESC")
		bRetorno = Localizar(1, True, True, True)

		LocalizarUltimoTipo = bRetorno
	End Function

	Public Function MontaDS(ByVal pSQL As String) As DataSet
		Dim dst As New DataSet()

		Try
			daTabela = New OleDb.OleDbDataAdapter(pSQL, gConn)
			daTabela.Fill(dst, "Telefone")

			MontaDS = dst

		Catch e As Exception
			MessageBox.Show(Err.Description, "Erro: MontaDS", MessageBoxButtons.OK, MessageBoxIcon.Error)
		Finally

		End Try
	End Function

	Public Function QuantidadeTelefone(ByVal pCodigo As Integer) As Short
		Dim bRetorno As Short = 0

		' SUM(1) counts the rows but yields NULL when there are none, which is turned into 0
		' below.
		gSQL = "SELECT SUM(1) AS Total FROM Telefone"
		gSQL = gSQL & " WHERE Codigo = " & pCodigo
		' No TOP and no copy, and the reader is left open so the aggregate row can be read here.
		If Localizar(0, True, False, False) Then
			If IsDBNull(drTabela.Item("Total")) Then
				bRetorno = 0
			Else
				bRetorno = drTabela.Item("Total")
			End If
		End If
		' Closed here because Localizar was told not to close it.
		If drTabela IsNot Nothing Then drTabela.Close()
		cmd.Cancel()
		cmd.Dispose()

		QuantidadeTelefone = bRetorno
	End Function

	Private Function PreparaSQL(ByVal xCondicao As String, ByVal xTipoOrdem As String) As String
		PreparaSQL = Trim("SELECT Codigo, Ordem, Tipo, Telefone, Empresa FROM Telefone " & xCondicao & " " & xTipoOrdem)
	End Function

	Private Sub AtribuiValor()
		Codigo = drTabela.Item("Codigo")
		Ordem = drTabela.Item("Ordem")
		Tipo = drTabela.Item("Tipo")
		Fone = drTabela.Item("Telefone")
		Empresa = drTabela.Item("Empresa")
	End Sub

	''' <summary>
	''' pQtdRegistro adds a TOP clause when above 0. pLeRegistro reads the first row, pAtribuiValor
	''' copies it into the properties, and pFecha closes the reader and command at the end.
	''' </summary>
	Private Function Localizar(ByVal pQtdRegistro As Short, ByVal pLeRegistro As Boolean, ByVal pAtribuiValor As Boolean, ByVal pFecha As Boolean) As Boolean
		Dim nTamanho As Short
		Dim bRetorno As Boolean = False

		nTamanho = Len(gSQL)

		If pQtdRegistro > 0 Then
			' The clause goes after "SELECT", as in "SELECT Top 1 Codigo, Ordem, ...".
			gSQL = Mid(gSQL, 1, 6) & " Top " & pQtdRegistro & Mid(gSQL, 7, nTamanho - 6)
		End If

		Try
			cmd = New OleDbCommand(gSQL, gConn)
			drTabela = cmd.ExecuteReader

			If pLeRegistro Then
				If drTabela.Read Then
					If pAtribuiValor Then AtribuiValor()
					bRetorno = True
				End If
			Else
				' Without a read, True means only that the query ran.
				bRetorno = True
			End If

		Catch e As Exception
			MessageBox.Show(Err.Description, "Erro: AtualizaRecordset", MessageBoxButtons.OK, MessageBoxIcon.Error)
		Finally
			' When pFecha is False, the caller must close drTabela and dispose cmd.
			If pFecha Then
				If drTabela IsNot Nothing Then drTabela.Close()
				cmd.Dispose()
			End If
		End Try

		Localizar = bRetorno
	End Function
End Class
