' Keeps one address record for a Codigo and moves it to and from the Endereco table over the
' shared connection gConn. Lookups build a WHERE clause and pass it through PreparaSQL into the
' global gSQL. Localizar then runs that query limited to one row and copies the columns into the
' properties. A stored row is never written over: Alterar compares the properties with the stored
' Ordem and, when they differ, Incluir appends a row under the next Ordem. The command and reader
' fields are shared across methods, and whoever calls LeDataReader or AtualizaRecordset closes the
' reader and disposes the command afterwards, so gConn is free for the next command.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb

Public Class cEndereco

    Private mCodigo As Integer
    ''' <summary>
    ''' Position of this address in the customer's history. Incluir sets it to the next number below
    ''' 9999, and lookups use it together with Codigo to pick one row.
    ''' </summary>
    Private mOrdem As Short
    Private mLogradouro As String
    Private mBairro As String
    Private mCidade As String
    Private mUF As String
    Private mCEP As String
    Private mEmpresa As Short

    ''' <summary>
    ''' Data objects shared across methods. A command and reader left open by AtualizaRecordset or
    ''' LeDataReader are closed by the method that called them.
    ''' </summary>
    Private daTabela As OleDbDataAdapter
    Private drTabela As OleDbDataReader
    Private cmd As OleDbCommand

    Property Codigo() As Integer
        Get
            Codigo = mCodigo
        End Get
        Set(ByVal Value As Integer)
            mCodigo = Value
        End Set
    End Property

    Property Ordem() As Short
        Get
            Ordem = mOrdem
        End Get
        Set(ByVal Value As Short)
            mOrdem = Value
        End Set
    End Property

    Property Logradouro() As String
        Get
            Logradouro = mLogradouro
        End Get
        Set(ByVal Value As String)
            mLogradouro = Value
        End Set
    End Property

    Property Bairro() As String
        Get
            Bairro = mBairro
        End Get
        Set(ByVal Value As String)
            mBairro = Value
        End Set
    End Property

    Property Cidade() As String
        Get
            Cidade = mCidade
        End Get
        Set(ByVal Value As String)
            mCidade = Value
        End Set
    End Property

    Property UF() As String
        Get
            UF = mUF
        End Get
        Set(ByVal Value As String)
            mUF = Value
        End Set
    End Property

    Property CEP() As String
        Get
            CEP = mCEP
        End Get
        Set(ByVal Value As String)
            mCEP = Value
        End Set
    End Property

    Property Empresa() As Short
        Get
            Empresa = mEmpresa
        End Get
        Set(ByVal Value As Short)
            mEmpresa = Value
        End Set
    End Property

    ''' <summary>
    ''' Loads the row matching both Codigo and Ordem into the properties. Returns False and leaves
    ''' the properties unchanged when no row matches.
    ''' </summary>
    Public Function LocalizarCodigo(ByVal pCodigo As Integer, ByVal pOrdem As Short) As Boolean
        LocalizarCodigo = False
        Dim sqlCon As String

        sqlCon = " WHERE Codigo = " & pCodigo
        sqlCon = sqlCon & " AND Ordem = " & CStr(pOrdem)

        gSQL = PreparaSQL(sqlCon, "")

        If Localizar() Then
            LocalizarCodigo = True
        End If
    End Function

    ''' <summary>
    ''' Loads the customer's newest address: the descending order plus the TOP 1 added in
    ''' AtualizaRecordset picks the highest Ordem, skipping rows at 9999 or above. Example: with
    ''' Ordem 1, 2 and 9999 it loads Ordem 2.
    ''' </summary>
    Public Function LocalizarUltimo(ByVal pCodigo As Integer) As Boolean
        LocalizarUltimo = False
        Dim sqlCon As String

        sqlCon = " WHERE Codigo = " & pCodigo
        sqlCon = sqlCon & " AND Ordem < 9999"

        gSQL = PreparaSQL(sqlCon, "ORDER BY Ordem DESC")

        If Localizar() Then
            LocalizarUltimo = True
        End If
    End Function

    Public Function Incluir() As Boolean
        Incluir = False
        Try

            'Define Número de novo ENDEREÇO
            mOrdem = LeTotal(ComandoParametros("SELECT MAX(Ordem) AS Total FROM Endereco WHERE Codigo = ? AND Ordem < 9999", mCodigo), "Incluir") + 1

            ' Ordem follows the customer's highest below 9999 (the bound of LocalizarUltimo), so
            ' with rows at Ordem 1 and 3 the new one gets 4.
            gSQL = "INSERT INTO Endereco ( Codigo, Ordem, Logradouro, Bairro, Cidade, "
            ' OleDb placeholders are positional, so the parameters below must be added in exactly
            ' this column order; their names are not matched.
            gSQL = gSQL & "UF, CEP, Empresa ) VALUES ( ?, ?, ?, ?, ?, ?, ?, ? )"

            cmd = New OleDbCommand(gSQL, gConn)
            cmd.Parameters.AddWithValue("@Codigo", mCodigo)
            cmd.Parameters.AddWithValue("@Ordem", mOrdem)
            ' Properties never assigned are Nothing and are sent as empty strings.
            cmd.Parameters.AddWithValue("@Logradouro", If(mLogradouro, String.Empty))
            cmd.Parameters.AddWithValue("@Bairro", If(mBairro, String.Empty))
            cmd.Parameters.AddWithValue("@Cidade", If(mCidade, String.Empty))
            cmd.Parameters.AddWithValue("@UF", If(mUF, String.Empty))
            cmd.Parameters.AddWithValue("@CEP", If(mCEP, String.Empty))
            cmd.Parameters.AddWithValue("@Empresa", mEmpresa)
            If cmd.ExecuteNonQuery() > 0 Then
                Incluir = True
            End If

        Catch
            MessageBox.Show(Err.Description, "Erro: Incluir", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            cmd.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' When the stored row for pCodigo and pOrdem differs, the current properties are appended as a
    ''' new row with the next Ordem, so earlier versions stay in the table. Returns True with
    ''' nothing written when nothing differs or no such row exists.
    ''' </summary>
    Public Function Alterar(ByVal pCodigo As Integer, ByVal pOrdem As Short) As Boolean
        Alterar = False

        'Trabalha com a filosofia de arquivo Log.
        'Sempre inclui um novo endereço quando alterado.
        If EnderecoAlterado(pCodigo, pOrdem) Then
            If Incluir() Then
                Alterar = True
            Else
                MessageBox.Show(Err.Description, "Erro: Alterar", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Else
            'Nenhuma informação alterada.
            Alterar = True
        End If
    End Function

    ''' <summary>
    ''' Removes every address row of the customer, whatever its Ordem. Returns False when no row
    ''' existed, as well as on error.
    ''' </summary>
    Public Function Excluir(ByVal pCodigo As Integer) As Boolean
        Excluir = False
        Try
            gSQL = "DELETE FROM Endereco"
            gSQL = gSQL & " WHERE Codigo = " & pCodigo

            cmd = New OleDbCommand(gSQL, gConn)
            If cmd.ExecuteNonQuery() > 0 Then
                Excluir = True
            End If

        Catch
            MessageBox.Show(Err.Description, "Erro: Excluir", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            cmd.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Fills a DataSet table named Endereco from the caller's own SQL. On error the message is
    ''' shown and the result is Nothing.
    ''' </summary>
    Public Function MontaDS(ByVal pSQL As String) As System.Data.DataSet
        Dim pTabela As New System.Data.DataSet
        Try
            daTabela = New OleDbDataAdapter(pSQL, gConn)
            daTabela.Fill(pTabela, "Endereco")
            MontaDS = pTabela
        Catch
            MessageBox.Show(Err.Description, "Erro: MontaDS", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally

        End Try
    End Function

    ''' <summary>
    ''' Trim drops the trailing space left when no ORDER BY is given.
    ''' </summary>
    Private Function PreparaSQL(ByVal xCondicao As String, ByVal xTipoOrdem As String) As String
        PreparaSQL = Trim("SELECT Codigo, Ordem, Logradouro, Cidade, Bairro, UF, CEP, Empresa FROM Endereco " & xCondicao & " " & xTipoOrdem)
    End Function

    ''' <summary>
    ''' Runs gSQL and positions drTabela on the first row. When xQtdRegistro is positive it inserts
    ''' TOP after the leading six-character SELECT, so SELECT Codigo, ... with 1 becomes SELECT TOP
    ''' 1 Codigo, ...
    ''' </summary>
    Private Function AtualizaRecordset(ByVal xQtdRegistro As Short) As Boolean
        AtualizaRecordset = False
        Dim intTamanho As Short
        intTamanho = Len(gSQL)

        If xQtdRegistro > 0 Then
            gSQL = Mid(gSQL, 1, 6) & " TOP " & CStr(xQtdRegistro) & Mid(gSQL, 7, intTamanho - 6)
        End If

        Try
            cmd = New OleDbCommand(gSQL, gConn)
            drTabela = cmd.ExecuteReader()

            If drTabela.Read() Then
                AtualizaRecordset = True
            End If

        Catch
            MessageBox.Show(Err.Description, "Erro: AtualizaRecordset", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Function

    ''' <summary>
    ''' Reports True when any of Logradouro, Bairro, Cidade, UF or CEP differs from the stored row.
    ''' Empresa is not compared, and a missing row gives False.
    ''' </summary>
    Private Function EnderecoAlterado(ByVal pCodigo As Integer, ByVal pOrdem As Short) As Boolean
        EnderecoAlterado = False
        Dim sqlCon As String

        sqlCon = " WHERE Codigo = " & pCodigo
        sqlCon = sqlCon & " AND Ordem = " & CStr(pOrdem)

        gSQL = PreparaSQL(sqlCon, "")
        Try
            If LeDataReader() Then
                If mLogradouro <> drTabela("Logradouro") Then
                    EnderecoAlterado = True
                End If
                If mBairro <> drTabela("Bairro") Then
                    EnderecoAlterado = True
                End If
                If mCidade <> drTabela("Cidade") Then
                    EnderecoAlterado = True
                End If
                If mUF <> drTabela("UF") Then
                    EnderecoAlterado = True
                End If
                If mCEP <> drTabela("CEP") Then
                    EnderecoAlterado = True
                End If
            End If
        Finally
            ' Closing the reader here frees gConn for the insert that Alterar may run next.
            If drTabela IsNot Nothing Then drTabela.Close()
            cmd.Cancel()
            cmd.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' SUM(1) yields the row count, but it is NULL when the customer has no addresses, which is
    ''' mapped to 0. Example: three rows give 3.
    ''' </summary>
    Public Function QuantidadeEndereco(ByVal pCodigo As Integer) As Short
        QuantidadeEndereco = 0
        gSQL = "SELECT SUM(1) AS Total FROM Endereco"
        gSQL = gSQL & " WHERE Codigo = " & pCodigo

        If LeDataReader() Then
            If IsDBNull(drTabela("Total")) Then
                QuantidadeEndereco = 0
            Else
                QuantidadeEndereco = drTabela("Total")
            End If
        End If
        If drTabela IsNot Nothing Then drTabela.Close()
        cmd.Cancel()
        cmd.Dispose()
    End Function

    ''' <summary>
    ''' Works like AtualizaRecordset without the TOP rewrite. The caller must close drTabela and
    ''' dispose cmd.
    ''' </summary>
    Private Function LeDataReader() As Boolean
        LeDataReader = False
        Try
            cmd = New OleDbCommand(gSQL, gConn)
            drTabela = cmd.ExecuteReader()

            If drTabela.Read() Then
                LeDataReader = True
            End If

        Catch
            MessageBox.Show(Err.Description, "Erro: LeDataReader", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Function

    ''' <summary>
    ''' Copies the current reader row into the properties by column name, so the column order chosen
    ''' in PreparaSQL does not matter.
    ''' </summary>
    Private Sub AtribuiValor()
        'Se necessário converter os dados para uso com o GUI.
        Codigo = drTabela("Codigo")
        Ordem = drTabela("Ordem")
        Logradouro = drTabela("Logradouro")
        Bairro = drTabela("Bairro")
        Cidade = drTabela("Cidade")
        UF = drTabela("UF")
        CEP = drTabela("CEP")
        Empresa = drTabela("Empresa")

    End Sub

    ''' <summary>
    ''' gSQL must already hold the query. At most one row is read, and the reader is closed even
    ''' when AtribuiValor throws.
    ''' </summary>
    Private Function Localizar() As Boolean
        Localizar = False
        Try
            If AtualizaRecordset(1) Then
                Localizar = True
                Call AtribuiValor()
            End If

        Finally
            If drTabela IsNot Nothing Then drTabela.Close()
            cmd.Cancel()
            cmd.Dispose()
        End Try
    End Function

End Class
