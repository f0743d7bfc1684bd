' Stand-in for System.Data.OleDb with the Jet provider (an Access database file), which Mono does
' not have. Compiled as source into each project that names OleDb types, so that it wins over
' System.Data's own classes; it hands on to SQLite through Mono.Data.Sqlite. The Data Source of
' the connection string is the database file (Windows path rule of Caminho), which must exist, as
' with Jet. The Access SQL the program writes is translated: "SELECT TOP n ..." becomes
' "... LIMIT n" and #mm/dd/yyyy# and #hh:mm:ss# literals become ISO text. Jet's rules are kept
' where SQLite's differ: / divides without truncating, and a quoted day/month/year date compared
' with a date column is compared as a date. (Text compares without regard to case through the
' schema's COLLATE NOCASE.) ? parameters bind by position.
Option Strict On
Option Explicit On

Imports System.Collections.Generic
Imports System.Globalization
Imports System.Text
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Friend NotInheritable Class OleDbConnection
        Implements IDisposable

        Friend ReadOnly Sqlite As SqliteConnection
        ' The DATETIME columns of the database's tables, read when it opens.
        Friend ReadOnly Datas As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)

        Public Sub New(ByVal connectionString As String)
            Dim xArquivo As String = Nothing
            For Each xParte As String In connectionString.Split(";"c)
                Dim xIgual As Integer = xParte.IndexOf("="c)
                If xIgual > 0 AndAlso String.Equals(xParte.Substring(0, xIgual).Trim(), "Data Source", StringComparison.OrdinalIgnoreCase) Then
                    xArquivo = xParte.Substring(xIgual + 1).Trim()
                End If
            Next
            ' Without a Data Source (another provider's string), Open fails, as it would without
            ' that provider.
            If xArquivo IsNot Nothing Then
                Sqlite = New SqliteConnection("Data Source=" & Stubs.Caminho.Converte(xArquivo) & ";Version=3;FailIfMissing=True")
            Else
                Sqlite = New SqliteConnection()
            End If
        End Sub

        Public Sub Open()
            Sqlite.Open()
            Using xComando As New SqliteCommand("SELECT c.name FROM sqlite_master t, pragma_table_info(t.name) c WHERE t.type = 'table' AND c.type = 'DATETIME'", Sqlite)
                Using xLeitor As SqliteDataReader = xComando.ExecuteReader()
                    Do While xLeitor.Read()
                        Datas.Add(xLeitor.GetString(0))
                    Loop
                End Using
            End Using
        End Sub

        Public Sub Close()
            Sqlite.Close()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Sqlite.Dispose()
        End Sub
    End Class

    Friend NotInheritable Class OleDbParameterCollection
        Friend ReadOnly Valores As New List(Of Object)

        Public Sub AddWithValue(ByVal parameterName As String, ByVal value As Object)
            Valores.Add(If(value, DBNull.Value))
        End Sub
    End Class

    Friend NotInheritable Class OleDbCommand
        Implements IDisposable

        Private ReadOnly mComando As SqliteCommand
        Public ReadOnly Parameters As New OleDbParameterCollection

        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection)
            mComando = New SqliteCommand(SqlAccess.Traduz(cmdText, If(connection Is Nothing, Nothing, connection.Datas)))
            If connection IsNot Nothing Then mComando.Connection = connection.Sqlite
        End Sub

        Private Function Preparado() As SqliteCommand
            mComando.Parameters.Clear()
            For Each xValor As Object In Parameters.Valores
                mComando.Parameters.Add(New SqliteParameter() With {.Value = xValor})
            Next
            Return mComando
        End Function

        Public Function ExecuteNonQuery() As Integer
            Return Preparado().ExecuteNonQuery()
        End Function

        Public Function ExecuteReader() As OleDbDataReader
            Return New OleDbDataReader(Preparado().ExecuteReader())
        End Function

        Public Sub Cancel()
            mComando.Cancel()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            mComando.Dispose()
        End Sub
    End Class

    Friend NotInheritable Class OleDbDataReader
        Private ReadOnly mLeitor As SqliteDataReader

        Friend Sub New(ByVal pLeitor As SqliteDataReader)
            mLeitor = pLeitor
        End Sub

        Public Function Read() As Boolean
            Return mLeitor.Read()
        End Function

        Default Public ReadOnly Property Item(ByVal name As String) As Object
            Get
                Return mLeitor.GetValue(mLeitor.GetOrdinal(name))
            End Get
        End Property

        Public Sub Close()
            mLeitor.Close()
        End Sub
    End Class

    Friend NotInheritable Class OleDbDataAdapter
        Private ReadOnly mSql As String
        Private ReadOnly mConexao As OleDbConnection

        Public Sub New(ByVal selectCommandText As String, ByVal selectConnection As OleDbConnection)
            mSql = selectCommandText
            mConexao = selectConnection
        End Sub

        Public Function Fill(ByVal dataSet As DataSet, ByVal srcTable As String) As Integer
            Using xAdaptador As New SqliteDataAdapter(New SqliteCommand(SqlAccess.Traduz(mSql, mConexao.Datas), mConexao.Sqlite))
                Return xAdaptador.Fill(dataSet, srcTable)
            End Using
        End Function
    End Class

    ''' <summary>
    ''' Access SQL into SQLite SQL. Quoted text and [bracketed names] are left as they are.
    ''' </summary>
    Friend Module SqlAccess

        Private ReadOnly mTop As New Regex("^\s*SELECT\s+TOP\s+(\d+)\s+", RegexOptions.IgnoreCase)
        Private ReadOnly mData As New Regex("^(\d{1,2})/(\d{1,2})/(\d{4})$")
        Private ReadOnly mHora As New Regex("^(\d{1,2}):(\d{2})(?::(\d{2}))?$")
        Private ReadOnly mComparacao As New Regex("(?:\[([^\]]+)\]|(\w+))\s*(?:=|<>|<=|>=|<|>)\s*$")

        ''' <summary>
        ''' pDatas: the database's DATETIME columns (none when Nothing).
        ''' </summary>
        Public Function Traduz(ByVal pSql As String, ByVal pDatas As HashSet(Of String)) As String
            Dim xSaida As New StringBuilder()
            Dim i As Integer = 0
            Do While i < pSql.Length
                Dim c As Char = pSql.Chars(i)
                Dim xFim As Integer = -1
                If c = "'"c Then
                    ' Quoted text, with its doubled quotes, up to the closing quote.
                    xFim = i + 1
                    Do While xFim < pSql.Length - 1 AndAlso (pSql.Chars(xFim) <> "'"c OrElse pSql.Chars(xFim + 1) = "'"c)
                        xFim += If(pSql.Chars(xFim) = "'"c, 2, 1)
                    Loop
                    ' 'dd/mm/yyyy' compared with a date column, read as Jet reads it: a date.
                    Dim xData As Match = mData.Match(pSql.Substring(i + 1, Math.Max(xFim - i - 1, 0)))
                    Dim xColuna As Match = If(xData.Success AndAlso pDatas IsNot Nothing, mComparacao.Match(xSaida.ToString()), Match.Empty)
                    If xColuna.Success AndAlso pDatas.Contains(xColuna.Groups(1).Value & xColuna.Groups(2).Value) Then
                        xSaida.Append(Texto(New Date(CInt(xData.Groups(3).Value), CInt(xData.Groups(2).Value), CInt(xData.Groups(1).Value))))
                        i = xFim + 1
                        Continue Do
                    End If
                ElseIf c = "/"c Then
                    ' Jet's / always gives the fraction; SQLite's truncates between integers.
                    xSaida.Append(" * 1.0 /")
                    i += 1
                    Continue Do
                ElseIf c = "["c Then
                    xFim = pSql.IndexOf("]"c, i)
                ElseIf c = "#"c Then
                    Dim xFecha As Integer = pSql.IndexOf("#"c, i + 1)
                    If xFecha > 0 Then
                        Dim xLiteral As String = Literal(pSql.Substring(i + 1, xFecha - i - 1))
                        If xLiteral IsNot Nothing Then
                            xSaida.Append(xLiteral)
                            i = xFecha + 1
                            Continue Do
                        End If
                    End If
                End If
                If xFim < 0 Then xFim = i
                xFim = Math.Min(xFim, pSql.Length - 1)
                xSaida.Append(pSql, i, xFim - i + 1)
                i = xFim + 1
            Loop

            Dim xSql As String = xSaida.ToString()
            Dim xTop As Match = mTop.Match(xSql)
            If xTop.Success Then
                xSql = "SELECT " & xSql.Substring(xTop.Length) & " LIMIT " & xTop.Groups(1).Value
            End If
            Return xSql
        End Function

        ' #mm/dd/yyyy# as 'yyyy-mm-dd 00:00:00'; #hh:mm:ss# as a time of Access's day zero.
        Private Function Literal(ByVal pTexto As String) As String
            Dim xData As Match = mData.Match(pTexto.Trim())
            If xData.Success Then
                Return Texto(New Date(CInt(xData.Groups(3).Value), CInt(xData.Groups(1).Value), CInt(xData.Groups(2).Value)))
            End If
            Dim xHora As Match = mHora.Match(pTexto.Trim())
            If xHora.Success Then
                Dim xSegundos As Integer = If(xHora.Groups(3).Success, CInt(xHora.Groups(3).Value), 0)
                Return Texto(New Date(1899, 12, 30, CInt(xHora.Groups(1).Value), CInt(xHora.Groups(2).Value), xSegundos))
            End If
            Return Nothing
        End Function

        Private Function Texto(ByVal pValor As Date) As String
            Return "'" & pValor.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture) & "'"
        End Function

    End Module

End Namespace
