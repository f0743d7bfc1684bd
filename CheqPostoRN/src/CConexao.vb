'==============================================================================
'Nome da aplicação..: CHEQUE
' Programa..........: CConexao.vb
' Objetivo..........: Conexao da DLL com o banco de dados (gConn)
'==============================================================================
Option Strict Off
Option Explicit On

''' <summary>
''' Opens gConn from c:\CheqPosto.ini, the way frm_cadastro reads the program's settings, so that
''' the bd* flags and gStringConexao of FuncoesDiversas are set for every class of the library.
''' </summary>
Public Class CConexao

	Public Function AbreConexao() As Boolean
		ChamaDrive()

		bdAccess = False
		bdMySql = False
		bdSqlServer = False
		bdOracle = False

		Select Case ReadINI("SGBD", "Gerenciador de Banco de Dados", "c:\CheqPosto.ini")
			Case "ACCESS"
				bdAccess = True
				gStringConexao = "Provider=Microsoft.Jet.OLEDB.4.0;Persist Security Info=False;Data Source=" & gDrive & gDiretorioData & gNomeBancoDados
			Case "MY SQL"
				bdMySql = True
				gStringConexao = "Provider=MySQLProv;SERVER=" & gIP & ";DATABASE=CheqPosto;UID=root;PASSWORD=;"
			Case "SQLSERVER"
				bdSqlServer = True
				gStringConexao = "PROVIDER=SQLOLEDB.1;DATA SOURCE=" & gNomeBancoDados & _
								 ";INITIAL CATALOG=CheqPosto_Data;USER ID=sa;PASSWORD=<password>;"
			Case "ORACLE"
				bdOracle = True
		End Select

		AbreConexao = OpenGConn()
	End Function

	Public Function FechaConexao() As Boolean
		FechaConexao = CloseGConn()
	End Function

	Public Sub ExecutaComandoSQLSemRetorno(ByVal pSQL As String)
		ExecutaComando(ComandoParametros(pSQL), "ExecutaComandoSQLSemRetorno")
	End Sub

End Class
