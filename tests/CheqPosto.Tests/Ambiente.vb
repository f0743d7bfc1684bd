Imports System.IO
Imports Mono.Data.Sqlite

''' <summary>
''' Every test class is in this one collection, so that they run one at a time and share the
''' settings file the program reads as c:\CheqPosto.ini (here /CheqPosto.ini). The file found
''' before the run is put back after it.
''' </summary>
<CollectionDefinition("Programa")>
Public Class Programa
    Implements ICollectionFixture(Of Configuracao)
End Class

Public Class Configuracao
    Implements IDisposable

    Private ReadOnly mGuardado As String = If(File.Exists(Ambiente.Ini), File.ReadAllText(Ambiente.Ini), Nothing)

    Public Sub Dispose() Implements IDisposable.Dispose
        If mGuardado Is Nothing Then File.Delete(Ambiente.Ini) Else File.WriteAllText(Ambiente.Ini, mGuardado)
    End Sub
End Class

''' <summary>
''' The settings file names a database of the tests' own, made anew from the schema, in the data
''' folder of the installation (the program looks for the launching system's request file beside
''' that folder).
''' </summary>
Public Module Ambiente

    Public ReadOnly Raiz As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../.."))
    Public Const Ini As String = "/CheqPosto.ini"
    Public Const Pasta As String = "/Bradeza.Net/CheqPosto/Data/"
    Public Const Banco As String = Pasta & "CheqPostoTestes.db"
    Public Const Pedido As String = "/Bradeza.Net/CheqPosto/CheqPosto_cadastro.ini"

    ''' <summary>
    ''' A new database from the schema and the settings file that names it, and, as the start
    ''' command makes them, the blank day images that the calendar opens as \vb5\sgp\icons\*.bmp
    ''' (on Linux a file name of the data folder, the program's current folder).
    ''' </summary>
    Public Sub Prepara()
        Directory.CreateDirectory(Pasta)
        For Each xIcone As String In {"dia_vermelho", "dia_azul", "dia_inicial", "dia_final"}
            File.Copy(Path.Combine(Raiz, "CheqPosto/dados/icones/dia.bmp"), Pasta & "\vb5\sgp\icons\" & xIcone & ".bmp", True)
        Next
        File.WriteAllText(Ini, File.ReadAllText(Path.Combine(Raiz, "CheqPosto/dados/CheqPosto.ini")) _
                          .Replace("Nome do Banco de Dados=CheqPosto.db", "Nome do Banco de Dados=" & Path.GetFileName(Banco)))
        If File.Exists(Banco) Then File.Delete(Banco)
        Executa(File.ReadAllText(Path.Combine(Raiz, "CheqPosto/dados/CheqPosto.sql")))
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
