Option Explicit On
Imports System.Data.OleDb
Imports System.Windows.Forms

''' <summary>
''' One row of Dados keyed by Codigo, with Empresa, [Conta Bancaria] and [Empresa 2]. Lookups and
''' writes build their SQL in the shared gSQL and run it on gConn.
''' </summary>
Public Class cDados
    Private mCodigo As Int16
    Private mEmpresa As Int16
    Private mContaBancaria As String
    Private mEmpresa2 As Int16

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
    Public Property Empresa() As Int16
        Get
            Empresa = mEmpresa
        End Get
        Set(ByVal Value As Int16)
            mEmpresa = Value
        End Set
    End Property
    Public Property ContaBancaria() As String
        Get
            ContaBancaria = mContaBancaria
        End Get
        Set(ByVal Value As String)
            mContaBancaria = Value
        End Set
    End Property
    Public Property Empresa2() As Int16
        Get
            Empresa2 = mEmpresa2
        End Get
        Set(ByVal Value As Int16)
            mEmpresa2 = Value
        End Set
    End Property
    '------------------------------------------------------------------
    Public Function LocalizarCodigo(ByVal nCodigo As Int16) As Boolean
        Dim vSQL As String
        LocalizarCodigo = False

        ' nCodigo is numeric and is concatenated straight into the text: 5 gives " WHERE Codigo =
        ' 5".
        vSQL = " WHERE Codigo = " & nCodigo
        gSQL = PreparaSQL(vSQL, "")
        ' This method closes the reader and disposes the command itself, because Localizar and
        ' AtualizaRecordset leave both open.
        Try
            If Localizar(1) Then
                LocalizarCodigo = True
                ' The properties are copied after the flag is set. A failing conversion in
                ' AtribuiValor propagates, with the reader closed by the Finally.
                Call AtribuiValor()
            End If
        Finally
            If drTabela IsNot Nothing Then drTabela.Close()
            cmd.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Writes all four properties as a new row. Codigo must be set by the caller first, since
    ''' nothing here assigns it.
    ''' </summary>
    Public Function Incluir() As Boolean
        Incluir = False

        Try
            gSQL = "INSERT INTO Dados ( Codigo, Empresa, [Conta Bancaria], [Empresa 2] ) VALUES ( "

            ' CStr turns the Int16 values into text for sqlNumero. The order of these calls must
            ' follow the column list above, and the last call closes the VALUES parenthesis.
            Call sqlNumero(1, CStr(mCodigo), ", ")
            Call sqlNumero(1, CStr(mEmpresa), ", ")
            Call sqlTexto(1, mContaBancaria, ", ")
            Call sqlNumero(1, CStr(mEmpresa2), " )")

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
    ''' The row is chosen by nCodigo, while the new Codigo comes from mCodigo. Alterar(3) with
    ''' Codigo 7 therefore moves row 3 to code 7.
    ''' </summary>
    Public Function Alterar(ByVal nCodigo As Int16) As Boolean
        Alterar = False

        Try
            gSQL = "UPDATE Dados SET "
            Call sqlNumero(2, "Codigo = ", CStr(mCodigo))
            Call sqlNumero(2, ", Empresa = ", CStr(mEmpresa))
            Call sqlTexto(2, ", [Conta Bancaria] = ", mContaBancaria)
            Call sqlNumero(2, ", [Empresa 2] = ", CStr(mEmpresa2))
            gSQL = gSQL & " WHERE Codigo = " & nCodigo

            cmd = New OleDbCommand(gSQL, gConn)

            ' Returns True only when a row matched nCodigo. No match gives False without a
            ' message.
            If cmd.ExecuteNonQuery() > 0 Then
                Alterar = True
            End If

        Catch Ex As Exception
            MessageBox.Show(Err.Description, "Erro: Alterar", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            cmd.Dispose()
        End Try
    End Function

    Private Function PreparaSQL(ByVal xCondicao As String, ByVal xTipoOrdem As String) As String

        ' Retorna string com SQL preparada com condição desejada e tipo de ordem
        PreparaSQL = Trim("SELECT Codigo, Empresa, [Conta Bancaria], [Empresa 2] " & _
                "FROM Dados" & " " & xCondicao & " " & xTipoOrdem)

    End Function

    ''' <summary>
    ''' Puts TOP n after the leading "SELECT": with n = 1, "SELECT Codigo, ..." becomes "SELECT TOP
    ''' 1 Codigo, ...". A value of 0 or less leaves gSQL unchanged.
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

            ' The reader stays open on the first row so AtribuiValor can read it, and
            ' LocalizarCodigo closes it.
            If drTabela.Read() Then
                AtualizaRecordset = True
            End If

        Catch Ex As Exception
            MessageBox.Show(Err.Description, "Erro: AtualizaRecordset", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Function
    Private Sub AtribuiValor()

        Codigo = drTabela!Codigo
        Empresa = drTabela!Empresa
        ' Column names that contain spaces cannot use the ! form, so they are read through the
        ' string indexer.
        ContaBancaria = drTabela("Conta Bancaria")
        Empresa2 = drTabela("Empresa 2")

    End Sub

    ''' <summary>
    ''' Only forwards to AtualizaRecordset. It neither loads values nor closes the reader, and
    ''' LocalizarCodigo does both.
    ''' </summary>
    Private Function Localizar(ByVal xQtdRegistro As Int16) As Boolean
        Localizar = False

        If AtualizaRecordset(xQtdRegistro) Then
            Localizar = True
        End If
    End Function

End Class
