Option Strict Off
Option Explicit On

Imports System.Text
Imports System.Security
Imports System.Data.OleDb
Imports System
Imports System.Windows.Forms
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

''' <summary>
''' gSQL and sbSQL accumulate across calls and nothing here clears them, so two statement builds
''' must not interleave. One of bdAccess or bdSqlServer must be set, or every helper emits nothing.
''' </summary>
Module FuncoesDiversas

    Public gSQL As String
    Public bdAccess As Boolean
    Public bdMySql As Boolean
    Public bdSqlServer As Boolean
    Public bdOracle As Boolean
    ''' <summary>
    ''' The SB helpers append here, and this module never clears it.
    ''' </summary>
    Public sbSQL As New StringBuilder()


    Public gArquivoTMP As Scripting.TextStream


    Public gDrive As String
    Public gIP As String
    Public gDiretorioData As String
    Public gNomeBancoDados As String
    Public gStringConexao As String

    ''' <summary>
    ''' This is created when the module is first used, so the Scripting Runtime COM class must be
    ''' registered by then.
    ''' </summary>
    Public gArqTxt As Scripting.FileSystemObject = New Scripting.FileSystemObjectClass

    Public gConn As OleDbConnection

    'INSIRA FUNCOES DIVERSAS A APLICACAO:

    Public Function OpenGConn() As Boolean
        'esta funcao abre a conexao e seta o provider correto 
        'de acordo com a existencia de conexao access ou sql server
        'retornando true caso a conexao seja bem sucedida
        Dim lRetorno As Boolean = False

        Try

            ' Each call replaces gConn, so a connection opened earlier stays open unless
            ' CloseGConn ran first. gStringConexao must already hold the provider and path.
            gConn = New OleDbConnection(gStringConexao)

            Call gConn.Open()

            lRetorno = True

        Catch

            ' On failure the error is only shown and False is returned. gConn still holds the
            ' unopened object.
            MessageBox.Show(Err.Description, "Erro: OpenGConn", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Return lRetorno

    End Function


    Public Function CloseGConn() As Boolean


        Dim lRetorno As Boolean = False

        Try

            ' If gConn is Nothing, the exception lands in the Catch, shows a message and returns
            ' False. After Dispose, gConn still refers to the disposed object until OpenGConn
            ' assigns a new one.
            Call gConn.Close()

            Call gConn.Dispose()

            lRetorno = True

        Catch

            MessageBox.Show(Err.Description, "Erro: CloseGConn", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Return lRetorno


    End Function

    ''' <summary>
    ''' A command on gConn with pValores bound to its ? marks, in their order.
    ''' </summary>
    Public Function ComandoParametros(ByVal pSQL As String, ByVal ParamArray pValores() As Object) As OleDbCommand
        ComandoParametros = New OleDbCommand(pSQL, gConn)
        For Each xValor As Object In pValores
            ComandoParametros.Parameters.AddWithValue("?", xValor)
        Next
    End Function

    ''' <summary>
    ''' Runs pComando and disposes it; True when a row was affected. On failure the error is
    ''' shown under pRotina and False is returned.
    ''' </summary>
    Public Function ExecutaComando(ByVal pComando As OleDbCommand, ByVal pRotina As String) As Boolean
        Dim lRetorno As Boolean = False

        Try
            lRetorno = pComando.ExecuteNonQuery() > 0
        Catch
            MessageBox.Show(Err.Description, "Erro: " & pRotina, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            pComando.Dispose()
        End Try

        Return lRetorno
    End Function

    ''' <summary>
    ''' The Total column of the one row that pComando reads (a COUNT or a SUM); 0 when it is Null.
    ''' pComando is disposed. On failure the error is shown under pRotina and 0 is returned.
    ''' </summary>
    Public Function LeTotal(ByVal pComando As OleDbCommand, ByVal pRotina As String) As Decimal
        Dim lTotal As Decimal = 0
        Dim drTotal As OleDbDataReader

        Try
            drTotal = pComando.ExecuteReader()
            If drTotal.Read() AndAlso Not IsDBNull(drTotal("Total")) Then
                lTotal = drTotal("Total")
            End If
            drTotal.Close()
        Catch
            MessageBox.Show(Err.Description, "Erro: " & pRotina, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            pComando.Dispose()
        End Try

        Return lTotal
    End Function

    Public Declare Function WritePrivateProfileString Lib "kernel32" Alias "WritePrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Integer
    Public Declare Function GetPrivateProfileString Lib "kernel32" Alias "GetPrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As String, ByVal nSize As Integer, ByVal lpFileName As String) As Integer

    Public Function ChamaDrive() As String
        Try

            ' All four keys come from the fixed file c:\CheqPosto.ini. An error at any step skips
            ' the remaining ones, including the directory change.
            gDrive = ReadINI("LOCAL", "Drive", "c:\CheqPosto.ini")
            gIP = ReadINI("LOCAL", "IP do BD", "c:\CheqPosto.ini")
            gDiretorioData = ReadINI("LOCAL", "Diretorio BD", "c:\CheqPosto.ini")
            gNomeBancoDados = ReadINI("LOCAL", "Nome do Banco de Dados", "c:\CheqPosto.ini")

            ' Changing the current drive and folder makes later relative paths resolve against
            ' gDiretorioData. No return value is ever set, so the function returns Nothing.
            ChDrive(gDrive)
            ChDir(gDiretorioData)

        Catch

            MessageBox.Show(Err.Description, "Erro: ChamaDrive", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
    End Function

    Public Function preparaData(ByVal xData As DateTime) As String
        'esta funcao auxilia na preparacao de datas na sql, modificando 
        'a estrutura da mesma,dependendo do banco de dados utilizado nesta
        'estacao de trabalho
        Dim xRetorno As String = ""

        ' When neither bdAccess nor bdSqlServer is set, for example with only bdMySql or bdOracle,
        ' the result is an empty string.
        If bdAccess Then
            xRetorno = "#" & VB6.Format(xData, "mm/dd/yyyy") & "#"
        ElseIf bdSqlServer Then
            xRetorno = "'" & VB6.Format(xData, "dd/MM/yyyy") & "'"
        End If

        Return xRetorno

    End Function

    Public Function preparaHora(ByVal xHora As DateTime) As String
        'esta funcao auxilia na preparacao de datas na sql, modificando 
        'a estrutura da mesma,dependendo do banco de dados utilizado nesta
        'estacao de trabalho
        Dim xRetorno As String = ""

        If bdAccess Then
            xRetorno = "#" & VB6.Format(xHora, "hh:mm:ss") & "#"
        ElseIf bdSqlServer Then
            xRetorno = "'" & VB6.Format(xHora, "HH:mm:ss") & "'"
        End If

        Return xRetorno

    End Function

    Public Function preparaTexto(ByVal xTexto As String) As String
        'esta funcao auxilia na preparacao de textos na sql, modificando 
        'a estrutura da mesma,dependendo do banco de dados utilizado nesta
        'estacao de trabalho
        Dim xRetorno As String = ""

        ' Both branches quote the same way; with neither flag set the result is "".
        If bdAccess Then
            xRetorno = "'" & verificaCaracterEspecial(xTexto) & "'"
        ElseIf bdSqlServer Then
            xRetorno = "'" & verificaCaracterEspecial(xTexto) & "'"
        End If

        Return xRetorno

    End Function

    Public Sub sqlBoolean(ByVal xDelimitador As Short, ByVal xString1 As String, ByVal xString2 As String)
        'este procedimento auxilia a preparacao da linha de comando valores
        'booleanos sql, modificando a estrutura da mesma,dependendo do
        'banco de dados utilizado nesta estacao de trabalho.
        'xDelimitador = 0 - nenhum delimitador
        'xDelimitador = 1 - xString1 recebera o delimitador
        'xDelimitador = 2 - xString2 recebera o delimitador

        If bdAccess Then

            ' Access accepts True/False as given, so both strings are appended unchanged.
            If xDelimitador = 1 Then

                gSQL = gSQL & xString1 & xString2

            ElseIf xDelimitador = 2 Then

                gSQL = gSQL & xString1 & xString2

            End If

        ElseIf bdSqlServer Then

            If xDelimitador = 1 Then

                If xString1 = "True" Then

                    gSQL = gSQL & "1" & xString2

                Else

                    gSQL = gSQL & "0" & xString2

                End If

            ElseIf xDelimitador = 2 Then

                ' SQL Server bit values are written as 1 or 0. The exact text "True" becomes 1,
                ' and anything else, including "False" or an empty string, becomes 0.
                If xString2 = "True" Then

                    gSQL = gSQL & xString1 & "1"

                Else

                    gSQL = gSQL & xString1 & "0"

                End If

            End If

        End If


    End Sub

    Public Sub sqlData(ByVal xDelimitador As Short, ByVal xString1 As String, ByVal xString2 As String)
        'este procedimento auxilia a preparacao da linha de comando valores
        'data  sql, modificando a estrutura da mesma,dependendo do
        'banco de dados utilizado nesta estacao de trabalho.
        'xDelimitador = 0 - nenhum delimitador
        'xDelimitador = 1 - xString1 recebera o delimitador
        'xDelimitador = 2 - xString2 recebera o delimitador
        If bdAccess Then

            If xDelimitador = 1 Then

                ' The exact text "00:00:00" marks an empty date and is written as SQL Null. Any
                ' other text goes through VB6.Format as a date.
                If xString1 = "00:00:00" Then

                    gSQL = gSQL & "Null" & xString2

                Else

                    ' Access reads # literals month first, hence mm/dd/yyyy.
                    gSQL = gSQL & "#" & VB6.Format(xString1, "mm/dd/yyyy") & "#" & xString2

                End If

            ElseIf xDelimitador = 2 Then

                If xString2 = "00:00:00" Then

                    gSQL = gSQL & xString1 & "Null"

                Else

                    gSQL = gSQL & xString1 & "#" & VB6.Format(xString2, "mm/dd/yyyy") & "#"

                End If

            End If

        ElseIf bdSqlServer Then

            If xDelimitador = 1 Then

                If xString1 = "00:00:00" Then

                    gSQL = gSQL & "Null" & xString2

                Else

                    ' SQL Server receives a quoted day-first string. How it is read depends on the
                    ' server's date setting, not on this code.
                    gSQL = gSQL & "'" & VB6.Format(xString1, "dd/MM/yyyy") & "'" & xString2

                End If

            ElseIf xDelimitador = 2 Then

                If xString2 = "00:00:00" Then

                    gSQL = gSQL & xString1 & "Null"

                Else

                    gSQL = gSQL & xString1 & "'" & VB6.Format(xString2, "dd/MM/yyyy") & "'"

                End If

            End If

        End If


    End Sub

    Public Sub sqlHora(ByVal xDelimitador As Short, ByVal xString1 As String, ByVal xString2 As String)
        'este procedimento auxilia a preparacao da linha de comando valores
        'hora  sql, modificando a estrutura da mesma,dependendo do
        'banco de dados utilizado nesta estacao de trabalho.
        'xDelimitador = 0 - nenhum delimitador
        'xDelimitador = 1 - xString1 recebera o delimitador
        'xDelimitador = 2 - xString2 recebera o delimitador
        If bdAccess Then

            If xDelimitador = 1 Then

                ' A real midnight passed as "00:00:00" matches the same marker and is stored as
                ' Null, not as a time.
                If xString1 = "00:00:00" Then

                    gSQL = gSQL & "Null" & xString2

                Else

                    gSQL = gSQL & "#" & VB6.Format(xString1, "hh:mm:ss") & "#" & xString2

                End If

            ElseIf xDelimitador = 2 Then

                If xString2 = "00:00:00" Then

                    gSQL = gSQL & xString1 & "Null"

                Else

                    gSQL = gSQL & xString1 & "#" & VB6.Format(xString2, "hh:mm:ss") & "#"

                End If

            End If

        ElseIf bdSqlServer Then

            If xDelimitador = 1 Then

                If xString1 = "00:00:00" Then

                    gSQL = gSQL & "Null" & xString2

                Else

                    gSQL = gSQL & "'" & VB6.Format(xString1, "HH:mm:ss") & "'" & xString2

                End If

            ElseIf xDelimitador = 2 Then

                If xString2 = "00:00:00" Then

                    gSQL = gSQL & xString1 & "Null"

                Else

                    gSQL = gSQL & xString1 & "'" & VB6.Format(xString2, "HH:mm:ss") & "'"

                End If

            End If

        End If

    End Sub

    Public Sub sqlNumero(ByVal xDelimitador As Short, ByVal xString1 As String, ByVal xString2 As String)
        'este procedimento auxilia a preparacao da linha de comando valores
        'numericos sql, modificando a estrutura da mesma,dependendo do
        'banco de dados utilizado nesta estacao de trabalho.
        'xDelimitador = 0 - nenhum delimitador
        'xDelimitador = 1 - xString1 recebera o delimitador
        'xDelimitador = 2 - xString2 recebera o delimitador

        If bdAccess Then

            If xDelimitador = 1 Then

                ' CInt parses with the current culture and rounds halves to even, so 2.5 gives 2
                ' and 3.5 gives 4. It throws on empty, non-numeric or out-of-Integer-range text,
                ' and nothing here catches that.
                gSQL = gSQL & CStr(CInt(xString1)) & xString2

            ElseIf xDelimitador = 2 Then

                gSQL = gSQL & xString1 & CStr(CInt(xString2))

            End If

        ElseIf bdSqlServer Then

            If xDelimitador = 1 Then

                gSQL = gSQL & CStr(CInt(xString1)) & xString2

            ElseIf xDelimitador = 2 Then

                gSQL = gSQL & xString1 & CStr(CInt(xString2))

            End If

        End If

    End Sub
    Public Sub sqlNumeroSB(ByVal xDelimitador As Short, ByVal xString1 As String, ByVal xString2 As String)
        'este procedimento auxilia a preparacao da linha de comando valores
        'hora  sql, modificando a estrutura da mesma,dependendo do
        'banco de dados utilizado nesta estacao de trabalho.
        'xDelimitador = 0 - nenhum delimitador
        'xDelimitador = 1 - xString1 recebera o delimitador
        'xDelimitador = 2 - xString2 recebera o delimitador

        If bdAccess Then

            If xDelimitador = 1 Then

                ' This has the same rounding and exceptions as sqlNumero, but the result goes to
                ' the shared sbSQL, not gSQL.
                sbSQL.Append(CInt(xString1))
                sbSQL.Append(xString2)

            ElseIf xDelimitador = 2 Then

                sbSQL.Append(xString1)
                sbSQL.Append(CInt(xString2))

            End If

        ElseIf bdSqlServer Then

            If xDelimitador = 1 Then

                sbSQL.Append(CInt(xString1))
                sbSQL.Append(xString2)

            ElseIf xDelimitador = 2 Then

                sbSQL.Append(xString1)
                sbSQL.Append(CInt(xString2))

            End If

        End If

    End Sub

    Public Sub sqlTexto(ByVal xDelimitador As Short, ByVal xString1 As String, ByVal xString2 As String)
        'este procedimento auxilia a preparacao da linha de comando valores
        'texto sql, modificando a estrutura da mesma,dependendo do
        'banco de dados utilizado nesta estacao de trabalho.
        'xDelimitador = 0 - nenhum delimitador
        'xDelimitador = 1 - xString1 recebera o delimitador
        'xDelimitador = 2 - xString2 recebera o delimitador

        If bdAccess Then

            If xDelimitador = 1 Then

                ' The value string is quoted and has its quotes doubled. The other string is
                ' appended raw and must already be valid SQL text.
                gSQL = gSQL & "'" & verificaCaracterEspecial(xString1) & "'" & xString2

            ElseIf xDelimitador = 2 Then

                gSQL = gSQL & xString1 & "'" & verificaCaracterEspecial(xString2) & "'"

            End If

        ElseIf bdSqlServer Then

            If xDelimitador = 1 Then

                gSQL = gSQL & "'" & verificaCaracterEspecial(xString1) & "'" & xString2

            ElseIf xDelimitador = 2 Then

                gSQL = gSQL & xString1 & "'" & verificaCaracterEspecial(xString2) & "'"

            End If

        End If

    End Sub

    Public Sub sqlTextoSB(ByVal xDelimitador As Short, ByVal xString1 As String, ByVal xString2 As String)
        'este procedimento auxilia a preparacao da linha de comando valores
        'texto sql, modificando a estrutura da mesma,dependendo do
        'banco de dados utilizado nesta estacao de trabalho.
        'xDelimitador = 0 - nenhum delimitador
        'xDelimitador = 1 - xString1 recebera o delimitador
        'xDelimitador = 2 - xString2 recebera o delimitador

        If bdAccess Then

            If xDelimitador = 1 Then

                ' The same quoting as sqlTexto, appended to sbSQL.
                sbSQL.Append("'"c)
                sbSQL.Append(verificaCaracterEspecial(xString1))
                sbSQL.Append("'"c)
                sbSQL.Append(xString2)

            ElseIf xDelimitador = 2 Then

                sbSQL.Append(xString1)
                sbSQL.Append("'"c)
                sbSQL.Append(verificaCaracterEspecial(xString2))
                sbSQL.Append("'"c)

            End If

        ElseIf bdSqlServer Then

            If xDelimitador = 1 Then

                sbSQL.Append("'"c)
                sbSQL.Append(verificaCaracterEspecial(xString1))
                sbSQL.Append("'"c)
                sbSQL.Append(xString2)

            ElseIf xDelimitador = 2 Then

                sbSQL.Append(xString1)
                sbSQL.Append("'"c)
                sbSQL.Append(verificaCaracterEspecial(xString2))
                sbSQL.Append("'"c)

            End If

        End If

    End Sub

    Public Sub sqlValor(ByVal xDelimitador As Short, ByVal xString1 As String, ByVal xString2 As String)
        'este procedimento auxilia a preparacao da linha de comando valores
        'numericos sql, modificando a estrutura da mesma,dependendo do
        'banco de dados utilizado nesta estacao de trabalho.
        'xDelimitador = 0 - nenhum delimitador
        'xDelimitador = 1 - xString1 recebera o delimitador
        'xDelimitador = 2 - xString2 recebera o delimitador

        If bdAccess Then

            If xDelimitador = 1 Then

                ' VB6.Format writes the current locale's decimal separator. For positive values
                ' the pattern gives 10 integer digits, so the separator sits at position 11, and
                ' Mid replaces it with the dot SQL expects. For example, 12.5 becomes
                ' "0000000012.5000". The negative section keeps the same width, so -3.25 becomes
                ' "-000000003.2500". Position 11 is the separator only for values with at most 10
                ' integer digits, or 9 when negative.
                xString1 = VB6.Format(CDec(xString1), "0000000000.0000;-000000000.0000")
                Mid(xString1, 11, 1) = "."

            ElseIf xDelimitador = 2 Then

                xString2 = VB6.Format(CDec(xString2), "0000000000.0000;-000000000.0000")
                Mid(xString2, 11, 1) = "."

            End If

            ' This runs for any xDelimitador. With 0 or any other value, both strings are appended
            ' unchanged, while most other helpers append nothing in that case.
            gSQL = gSQL & xString1 & xString2

        ElseIf bdSqlServer Then

            If xDelimitador = 1 Then

                xString1 = VB6.Format(CDec(xString1), "0000000000.0000;-000000000.0000")
                Mid(xString1, 11, 1) = "."

            ElseIf xDelimitador = 2 Then

                xString2 = VB6.Format(CDec(xString2), "0000000000.0000;-000000000.0000")
                Mid(xString2, 11, 1) = "."

            End If

            gSQL = gSQL & xString1 & xString2

        End If

    End Sub

    Public Sub sqlValorSB(ByVal xDelimitador As Short, ByVal xString1 As String, ByVal xString2 As String)
        'este procedimento auxilia a preparacao da linha de comando valores
        'numericos sql, modificando a estrutura da mesma,dependendo do
        'banco de dados utilizado nesta estacao de trabalho.
        'xDelimitador = 0 - nenhum delimitador
        'xDelimitador = 1 - xString1 recebera o delimitador
        'xDelimitador = 2 - xString2 recebera o delimitador

        Dim sbAux As New StringBuilder

        If bdAccess Then

            If xDelimitador = 1 Then

                ' Replace turns the locale comma into a dot wherever it falls, so this does not
                ' depend on the separator's position. For example, "0000000012,5000" becomes
                ' "0000000012.5000". The pattern has no grouping, so the only comma is the decimal
                ' one.
                sbAux.Append(VB6.Format(CDec(xString1), "0000000000.0000;-000000000.0000"))
                sbAux.Replace(",", ".")
                sbSQL.Append(sbAux.ToString)
                sbSQL.Append(xString2)

            ElseIf xDelimitador = 2 Then

                sbAux.Append(VB6.Format(CDec(xString2), "0000000000.0000;-000000000.0000"))
                sbAux.Replace(",", ".")
                sbSQL.Append(xString1)
                sbSQL.Append(sbAux.ToString)

            End If


        ElseIf bdSqlServer Then

            If xDelimitador = 1 Then

                sbAux.Append(VB6.Format(CDec(xString1), "0000000000.0000;-000000000.0000"))
                sbAux.Replace(",", ".")
                sbSQL.Append(sbAux.ToString)
                sbSQL.Append(xString2)

            ElseIf xDelimitador = 2 Then

                sbAux.Append(VB6.Format(CDec(xString2), "0000000000.0000;-000000000.0000"))
                sbAux.Replace(",", ".")
                sbSQL.Append(xString1)
                sbSQL.Append(sbAux.ToString)

            End If

        End If

    End Sub

    Public Sub sqlValor4(ByVal xDelimitador As Short, ByVal xString1 As String, ByVal xString2 As String)
        'este procedimento auxilia a preparacao da linha de comando valores
        'numericos sql, modificando a estrutura da mesma,dependendo do
        'banco de dados utilizado nesta estacao de trabalho.
        'xDelimitador = 0 - nenhum delimitador
        'xDelimitador = 1 - xString1 recebera o delimitador
        'xDelimitador = 2 - xString2 recebera o delimitador

        If bdAccess Then

            If xDelimitador = 1 Then

                ' This pattern puts 8 integer digits before the separator at position 9, so 7.125
                ' becomes "00000007.1250". The pattern has no negative section, so only
                ' non-negative values with at most 8 integer digits keep the separator there.
                xString1 = VB6.Format(CDec(xString1), "00000000.0000")
                Mid(xString1, 9, 1) = "."

            ElseIf xDelimitador = 2 Then

                xString2 = VB6.Format(CDec(xString2), "00000000.0000")
                Mid(xString2, 9, 1) = "."

            End If

            gSQL = gSQL & xString1 & xString2

        ElseIf bdSqlServer Then

            If xDelimitador = 1 Then

                xString1 = VB6.Format(CDec(xString1), "00000000.0000")
                Mid(xString1, 9, 1) = "."

            ElseIf xDelimitador = 2 Then

                xString2 = VB6.Format(CDec(xString2), "00000000.0000")
                Mid(xString2, 9, 1) = "."

            End If

            gSQL = gSQL & xString1 & xString2

        End If

    End Sub


    Public Function ReadINI(ByRef Section As String, ByRef Key As String, ByRef FileName As String) As String
        Dim Text As String, lLen As Integer

        Text = New String(Microsoft.VisualBasic.vbNullChar, 255)
        ' The API returns the number of characters copied, without the closing null, and Left
        ' trims the padding. A missing key or file yields the empty default, so the result is "".
        ' The 255-character buffer holds at most 254 characters of value.
        lLen = GetPrivateProfileString(Section, Key, "", Text, Len(Text), FileName)
        Text = Microsoft.VisualBasic.Left(Text, lLen)
        ReadINI = Text

    End Function

    Public Sub WriteINI(ByRef Section As String, ByRef Key As String, ByRef Text As String, ByRef FileName As String)
        ' The API result is dropped, so a failed write goes unnoticed.
        Call WritePrivateProfileString(Section, Key, Text, FileName)
    End Sub

    Private Function verificaCaracterEspecial(ByVal xString As String) As String
        'esta funcao verifica a existencia de compos com
        'caracteres especiais, dobrando o numero dos mesmos
        'para que possa ser inserido no banco de dados
        Dim xString2 As String = ""
        ' With a Short counter, text longer than 32767 characters overflows the loop and throws.
        Dim contCarac As Short

        ' Len of Nothing is 0, so Nothing or "" returns "", and callers then emit ''. Doubling
        ' each quote keeps it inside the literal, so O'Neil becomes O''Neil.
        For contCarac = 1 To Len(xString)
            xString2 = xString2 & Mid(xString, contCarac, 1)

            If Mid(xString, contCarac, 1) = "'" Then
                xString2 = xString2 & "'"
            End If

        Next

        Return xString2

    End Function

End Module
