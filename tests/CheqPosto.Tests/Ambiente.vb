Imports System.IO
Imports Mono.Data.Sqlite

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' A settings file read as c:\CheqPosto.ini (here /CheqPosto.ini) that points at a database made
''' from the schema in a data folder of the tests' own; the settings file found before is put back
''' at the end of the run.
''' </summary>
Public Module Ambiente

    Public ReadOnly Raiz As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../.."))
    Public ReadOnly Pasta As String = Path.Combine(Path.GetTempPath(), "CheqPostoTestes/")
    Public Const Ini As String = "/CheqPosto.ini"
    Public ReadOnly Banco As String = Pasta & "CheqPosto.db"

    Private mGuardado As String

    ''' <summary>
    ''' A new database from the schema and the settings file that names it.
    ''' </summary>
    Public Sub Prepara()
        Directory.CreateDirectory(Pasta)
        If mGuardado Is Nothing Then
            mGuardado = If(File.Exists(Ini), File.ReadAllText(Ini), "")
            AddHandler AppDomain.CurrentDomain.ProcessExit, AddressOf Restaura
        End If
        File.WriteAllText(Ini, File.ReadAllText(Path.Combine(Raiz, "001_CheqPosto/dados/CheqPosto.ini")) _
                          .Replace("Diretorio BD=/Bradeza.Net/CheqPosto/Data/", "Diretorio BD=" & Pasta))
        If File.Exists(Banco) Then File.Delete(Banco)
        Executa(File.ReadAllText(Path.Combine(Raiz, "001_CheqPosto/dados/CheqPosto.sql")))
    End Sub

    Private Sub Restaura(ByVal sender As Object, ByVal e As EventArgs)
        If mGuardado = "" Then File.Delete(Ini) Else File.WriteAllText(Ini, mGuardado)
    End Sub

    ''' <summary>
    ''' The library connected to a new test database through its own CConexao, as the program does.
    ''' </summary>
    Public Sub Conecta()
        If CheqPostoRN.FuncoesDiversas.gConn IsNot Nothing Then CheqPostoRN.FuncoesDiversas.CloseGConn()
        Prepara()
        Assert.True(New CheqPostoRN.CConexao().AbreConexao())
    End Sub

    ''' <summary>
    ''' Runs SQL on the test database outside the program, to write rows or read what it wrote.
    ''' </summary>
    Public Function Executa(ByVal pSQL As String) As Object
        Using xConexao As New SqliteConnection("Data Source=" & Banco & ";Version=3")
            xConexao.Open()
            Using xComando As New SqliteCommand(pSQL, xConexao)
                Return xComando.ExecuteScalar()
            End Using
        End Using
    End Function

End Module
