Option Explicit On
Imports System.Data.OleDb
Imports System.Windows.Forms

''' <summary>
''' One row of Empresas. The lookups load a row into the properties, and Incluir, Alterar and
''' Excluir write them back. Each statement is built as text in the shared gSQL and run on gConn,
''' and the first, previous, next and last lookups move relative to the Codigo loaded last.
''' </summary>
Public Class cEmpresa
    Private mCodigo As Int16
    Private mNome As String
    Private mEndereco As String
    Private mBairro As String
    Private mCidade As String
    Private mEstado As String
    Private mCEP As String
    Private mCGC As String
    Private mInscricaoEstadual As String
    Private mDistribuidora As String
    ''' <summary>
    ''' Written through sqlBoolean as CStr(mInativo), which is "True" or "False".
    ''' </summary>
    Private mInativo As Boolean

    Private daTabela As OleDbDataAdapter
    Private drTabela As OleDbDataReader
    Private cmd As OleDbCommand

    '------------------------------------------------------------------
    Public Property Codigo() As Int16
        Get
            Codigo = mCodigo
        End Get
        Set(ByVal Value As Int16)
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
    Public Property Endereco() As String
        Get
            Endereco = mEndereco
        End Get
        Set(ByVal Value As String)
            mEndereco = Value
        End Set
    End Property
    Public Property Bairro() As String
        Get
            Bairro = mBairro
        End Get
        Set(ByVal Value As String)
            mBairro = Value
        End Set
    End Property
    Public Property Cidade() As String
        Get
            Cidade = mCidade
        End Get
        Set(ByVal Value As String)
            mCidade = Value
        End Set
    End Property
    Public Property Estado() As String
        Get
            Estado = mEstado
        End Get
        Set(ByVal Value As String)
            mEstado = Value
        End Set
    End Property
    Public Property CEP() As String
        Get
            CEP = mCEP
        End Get
        Set(ByVal Value As String)
            mCEP = Value
        End Set
    End Property
    Public Property CGC() As String
        Get
            CGC = mCGC
        End Get
        Set(ByVal Value As String)
            mCGC = Value
        End Set
    End Property
    Public Property InscricaoEstadual() As String
        Get
            InscricaoEstadual = mInscricaoEstadual
        End Get
        Set(ByVal Value As String)
            mInscricaoEstadual = Value
        End Set
    End Property
    Public Property Distribuidora() As String
        Get
            Distribuidora = mDistribuidora
        End Get
        Set(ByVal Value As String)
            mDistribuidora = Value
        End Set
    End Property
    Public Property Inativo() As Boolean
        Get
            Inativo = mInativo
        End Get
        Set(ByVal Value As Boolean)
            mInativo = Value
        End Set
    End Property
    '------------------------------------------------------------------
    Public Function LocalizarCodigo(ByVal nCodigo As Int16) As Boolean
        Dim vSQL As String
        LocalizarCodigo = False

        vSQL = " WHERE Codigo = " & nCodigo
        gSQL = PreparaSQL(vSQL, "")
        ' Localizar runs whatever gSQL holds at this point. When no row matches, the properties
        ' keep their previous values and False is returned.
        LocalizarCodigo = Localizar()
    End Function
    ''' <summary>
    ''' Loads the highest code below the current one. With codes 2, 5 and 9 and 5 loaded, it loads
    ''' 2. At the lowest code nothing matches and False is returned.
    ''' </summary>
    Public Function LocalizarAnterior() As Boolean
        Dim vSQL As String
        LocalizarAnterior = False

        vSQL = " WHERE Codigo < " & mCodigo
        gSQL = PreparaSQL(vSQL, "ORDER BY Codigo DESC")
        LocalizarAnterior = Localizar()
    End Function
    Public Function LocalizarNome(ByVal nNome As String) As Boolean
        Dim vSQL As String
        LocalizarNome = False

        ' An exact match on Nome with TOP 1 and no ORDER BY, so when names are duplicated the
        ' query does not decide which row is loaded.
        vSQL = " WHERE Nome = " & preparaTexto(nNome)
        gSQL = PreparaSQL(vSQL, "")
        LocalizarNome = Localizar()
    End Function
    Public Function LocalizarPrimeiro() As Boolean
        Dim vSQL As String
        LocalizarPrimeiro = False

        ' Only codes above 0 are considered, so a row with code 0 or below is never loaded as the
        ' first.
        vSQL = " WHERE Codigo > 0"
        gSQL = PreparaSQL(vSQL, "ORDER BY Codigo ASC")
        LocalizarPrimeiro = Localizar()
    End Function
    Public Function LocalizarProximo() As Boolean
        Dim vSQL As String
        LocalizarProximo = False

        ' Continues from the loaded code. At the highest code no row matches, and the properties
        ' stay as they were.
        vSQL = " WHERE Codigo > " & mCodigo
        gSQL = PreparaSQL(vSQL, "ORDER BY Codigo ASC")
        LocalizarProximo = Localizar()
    End Function
    Public Function LocalizarUltimo() As Boolean
        Dim vSQL As String
        LocalizarUltimo = False

        ' Codes of 9999 and above are skipped: with codes 12 and 9999, "last" loads 12.
        vSQL = " WHERE Codigo < " & 9999
        gSQL = PreparaSQL(vSQL, "ORDER BY Codigo DESC")
        LocalizarUltimo = Localizar()
    End Function

    ''' <summary>
    ''' Inserts a new row from all eleven properties, using whatever Codigo the caller set.
    ''' </summary>
    Public Function Incluir() As Boolean
        Incluir = False

        Try
            gSQL = "INSERT INTO Empresas ( Codigo, Nome, Endereco, Bairro, Cidade, "
            gSQL = gSQL & "Estado, CEP, Cgc, [Inscricao Estadual], Distribuidora, "
            gSQL = gSQL & "Inativo ) VALUES ( "

            ' The order of these calls must follow the column list above, and the final call
            ' closes the VALUES parenthesis.
            Call sqlNumero(1, CStr(mCodigo), ", ")
            Call sqlTexto(1, mNome, ", ")
            Call sqlTexto(1, mEndereco, ", ")
            Call sqlTexto(1, mBairro, ", ")
            Call sqlTexto(1, mCidade, ", ")
            Call sqlTexto(1, mEstado, ", ")
            Call sqlTexto(1, mCEP, ", ")
            Call sqlTexto(1, mCGC, ", ")
            Call sqlTexto(1, mInscricaoEstadual, ", ")
            Call sqlTexto(1, mDistribuidora, ", ")
            ' CStr of a Boolean yields "True" or "False", and that text is what sqlBoolean
            ' receives.
            Call sqlBoolean(1, CStr(mInativo), " )")

            cmd = New OleDbCommand(gSQL, gConn)
            If cmd.ExecuteNonQuery() > 0 Then
                Incluir = True
            End If

        Catch Ex As Exception
            MessageBox.Show(Err.Description, "Erro: Incluir", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            cmd.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' The row is picked by nCodigo, while Codigo is rewritten from mCodigo. Alterar(3) with Codigo
    ''' 7 renumbers row 3 to 7.
    ''' </summary>
    Public Function Alterar(ByVal nCodigo As Int16) As Boolean
        Alterar = False

        Try
            gSQL = "UPDATE Empresas SET "
            Call sqlNumero(2, "Codigo = ", CStr(mCodigo))
            Call sqlTexto(2, ", Nome = ", mNome)
            Call sqlTexto(2, ", Endereco = ", mEndereco)
            Call sqlTexto(2, ", Bairro = ", mBairro)
            Call sqlTexto(2, ", Cidade = ", mCidade)
            Call sqlTexto(2, ", Estado = ", mEstado)
            Call sqlTexto(2, ", CEP = ", mCEP)
            Call sqlTexto(2, ", Cgc = ", mCGC)
            Call sqlTexto(2, ", [Inscricao Estadual] = ", mInscricaoEstadual)
            Call sqlTexto(2, ", Distribuidora = ", mDistribuidora)
            Call sqlBoolean(2, ", Inativo = ", CStr(mInativo))
            gSQL = gSQL & " WHERE Codigo = " & nCodigo

            cmd = New OleDbCommand(gSQL, gConn)

            ' No row with code nCodigo gives False without a message.
            If cmd.ExecuteNonQuery() > 0 Then
                Alterar = True
            End If

        Catch Ex As Exception
            MessageBox.Show(Err.Description, "Erro: Alterar", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            cmd.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Deletes by nCodigo only. The loaded properties are left as they were, so navigation after a
    ''' delete still starts from the deleted code.
    ''' </summary>
    Public Function Excluir(ByVal nCodigo As Int16) As Boolean
        Excluir = False

        Try
            gSQL = "DELETE FROM Empresas"
            gSQL = gSQL & " WHERE Codigo = " & nCodigo

            cmd = New OleDbCommand(gSQL, gConn)

            If cmd.ExecuteNonQuery() > 0 Then
                Excluir = True
            End If

        Catch Ex As Exception
            MessageBox.Show(Err.Description, "Erro: Excluir", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            cmd.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Runs pSQL as given and names the DataTable Empresas whatever the query reads. After an error
    ''' it returns Nothing.
    ''' </summary>
    Public Function MontaDS(ByVal pSQL As String) As DataSet
        Dim ds As New DataSet

        Try
            daTabela = New OleDbDataAdapter(pSQL, gConn)
            daTabela.Fill(ds, "Empresas")
            MontaDS = ds
        Catch Ex As Exception
            MessageBox.Show(Err.Description, "Erro: MontaDS", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
        End Try
    End Function

    ''' <summary>
    ''' Builds "SELECT Codigo, ... FROM Empresas" plus the condition and order. AtualizaRecordset
    ''' depends on this text starting with SELECT when it inserts TOP.
    ''' </summary>
    Private Function PreparaSQL(ByVal xCondicao As String, ByVal xTipoOrdem As String) As String

        ' Retorna string com SQL preparada com condição desejada e tipo de ordem
        PreparaSQL = Trim("SELECT Codigo, " & _
            " Nome, " & _
            " Endereco, " & _
            " Bairro, " & _
            " Cidade, " & _
            " Estado, " & _
            " CEP, " & _
            " Cgc, " & _
            " [Inscricao Estadual], " & _
            " Distribuidora, " & _
            " Inativo FROM Empresas" & " " & xCondicao & " " & xTipoOrdem)

    End Function
    ''' <summary>
    ''' Places TOP n after the leading "SELECT": with n = 1, "SELECT Codigo, ..." becomes "SELECT
    ''' TOP 1 Codigo, ...". The open reader is left on the first row for AtribuiValor.
    ''' </summary>
    Private Function AtualizaRecordset(ByVal xQtdRegistro As Int16) As Boolean
        Dim iLenSQL As Int16
        AtualizaRecordset = False

        'Atualiza variável com Total de caracteres da Instrução SQL
        iLenSQL = Len(gSQL)

        'Insere cláusula "TOP" se limitada a quantidade de registros
        If xQtdRegistro > 0 Then gSQL = Mid$(gSQL, 1, 6) & " TOP " & xQtdRegistro & Mid$(gSQL, 7, iLenSQL - 6)

        Try
            'Criamos um Command associando a ele o SQL e Conexão
            cmd = New OleDbCommand(gSQL, gConn)
            'Criamos um DataReader preenchendo-o com o comando SQL
            drTabela = cmd.ExecuteReader()

            If drTabela.Read() Then
                AtualizaRecordset = True
            End If

        Catch Ex As Exception
            ' After an error it returns False, and drTabela may still refer to an earlier reader.
            MessageBox.Show(Err.Description, "Erro: AtualizaRecordset", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Function
    Private Sub AtribuiValor()

        ' A DBNull in a String column fails its conversion, and the exception reaches the caller
        ' after Localizar's Finally closes the reader.
        Codigo = drTabela!Codigo
        Nome = drTabela!Nome
        Endereco = drTabela!Endereco
        Bairro = drTabela!Bairro
        Cidade = drTabela!Cidade
        Estado = drTabela!Estado
        CEP = drTabela!CEP
        CGC = drTabela!Cgc
        ' This column name contains spaces, so it is read through the string indexer instead of
        ' the ! form.
        InscricaoEstadual = drTabela("Inscricao Estadual")
        Distribuidora = drTabela!Distribuidora
        ' The stored value is converted to Boolean on assignment.
        Inativo = drTabela!Inativo

    End Sub
    ''' <summary>
    ''' The result is set to True before AtribuiValor runs, and the Finally closes the reader and
    ''' then cancels and disposes the command, whether or not a row was found.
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
