' Searches the Programa table by one column, one comparison and a typed value, shows the matches
' in a grid, and passes the chosen row back to the caller through the shared g_string. The
' constructor reads the column names from the schema of lISQL and fills the operator list.
' Inicializa then selects a saved search, or the defaults, and runs it through AtualizaGrid.
' AtualizaGrid formats the typed value for the column's data type and the database in use, builds
' lSQl, and MontaGrid binds the grid to that query. Pressing Enter or double-clicking in the grid
' calls MarcaCelulas and closes the form.
Option Strict Off
Option Explicit On

Imports CheqPostoRN
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Friend Class consulta_programa
	''' <summary>
	''' Set to 1 when the form is deactivated; the constructor loads the grid only while it is 0,
	''' and otherwise resets it to 0.
	''' </summary>
	Dim lFlagConsulta As Short
	Dim lSQl As String
	''' <summary>
	''' Query used only for the column names and data types of Programa, both when filling cbo_campo
	''' and when choosing how to format the condition.
	''' </summary>
	Dim lISQL As String

	'Objetos da Classe
    Dim Programa As New cPrograma

	Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		Call InitializeComponent()
		
		'Cursor normal
		Cursor.Current = System.Windows.Forms.Cursors.Arrow
		'Centralizando formulario
		Call CentraForm(Me)
		
		'Inicializando Variaveis Globais
		lISQL = "SELECT * FROM Programa WHERE Codigo = 0"
		
		'Preenchendo Combos
		Call PreencheCampos()
		Call PreencheOperador()
		
		'Zerando o g_string
		g_string = ""
		' lFlagConsulta has not been assigned yet at this point in a new instance, so it holds the
		' default 0.
		If lFlagConsulta = 0 Then
			Call FormaGrid()
			Call Inicializa()
			txt_condicao.Focus()
		Else
			lFlagConsulta = 0
		End If
		
		AddHandler MyBase.KeyDown, AddressOf consulta_programa_KeyDown
	End Sub

    Private Sub AtualizaGrid()
        On Error GoTo Trata_Erro

        Dim i As Short
        Dim dtDados As DataTable
        Dim lNome_Campo As String
        Dim lCondicao As String
        Dim lOperador As String

        lNome_Campo = cbo_campo.Text
        ' Removes the brackets that PreencheCampos adds so the name matches DataColumn.ColumnName,
        ' e.g. "[Nome para Menu]" (16 chars) becomes Mid(…, 2, 14) = "Nome para Menu".
        If Mid(lNome_Campo, 1, 1) = "[" Then
            lNome_Campo = Mid(lNome_Campo, 2, Len(lNome_Campo) - 2)
        End If
        lCondicao = txt_condicao.Text

        dtDados = Programa.MontaDS(lISQL).Tables(0)

        ' Finds the selected column and rewrites lCondicao as a SQL literal for its type; if no
        ' column matches, the typed text is used unchanged.
        For i = 0 To dtDados.Columns.Count - 1
            If dtDados.Columns(i).ColumnName = lNome_Campo Then
                If dtDados.Columns(i).DataType.ToString = "System.String" And cbo_operador.Text = "Semelhante" Then
                    ' Like searches wrap the value in % wildcards and double any quote, so O'Brien
                    ' becomes '%O''Brien%'.
                    lCondicao = "'%" & Replace(lCondicao, "'", "''") & "%" & "'"
                ElseIf dtDados.Columns(i).DataType.ToString = "System.String" And cbo_operador.Text <> "Semelhante" Then
                    lCondicao = "'" & Replace(lCondicao, "'", "''") & "'" ' Coloca Aspas
                ElseIf dtDados.Columns(i).DataType.ToString = "System.DateTime" Then
                    ' Dates are written month/day/year, in # delimiters for Access and in quotes
                    ' for SQL Server; text that CDate cannot read raises an error that jumps to
                    ' Trata_Erro.
                    If bdAccess Then
                        lCondicao = "#" & VB6.Format(CDate(lCondicao), "mm/dd/yyyy") & "#"
                    ElseIf bdSqlServer Then
                        lCondicao = "'" & VB6.Format(CDate(lCondicao), "mm/dd/yyyy") & "'"
                    End If
                ElseIf dtDados.Columns(i).DataType.ToString = "System.Boolean" Then
                    ' SQL Server receives 1/0 and other databases receive True/False; CBool raises
                    ' an error on text it cannot convert.
                    If bdSqlServer Then
                        lCondicao = IIf(CBool(lCondicao), "1", "0")
                    Else
                        lCondicao = IIf(CBool(lCondicao), "True", "False")
                    End If
                Else
                    ' Any other type is read as a decimal in the current culture and written with
                    ' the invariant culture, so under a comma-decimal culture "1,5" becomes 1.5 in
                    ' the SQL.
                    lCondicao = CDec(lCondicao).ToString(System.Globalization.CultureInfo.InvariantCulture)
                End If
            End If
        Next

        dtDados.Dispose()

        ' Maps each label from PreencheOperador to its SQL operator; "Semelhante" becomes Like,
        ' which pairs with the % wildcards added above.
        Select Case cbo_operador.Text
            Case "Diferente"
                lOperador = "<>"
            Case "Igual"
                lOperador = "="
            Case "Maior"
                lOperador = ">"
            Case "Maior Igual"
                lOperador = ">="
            Case "Menor"
                lOperador = "<"
            Case "Menor Igual"
                lOperador = "<="
            Case "Semelhante"
                lOperador = "Like"
        End Select

        ' The query is rebuilt and the grid refreshed only when validation passes; otherwise the
        ' grid keeps the previous results.
        If ValidaCampos <> 0 Then

            lSQl = ""

            lSQl = lSQl & "SELECT [Nome para Menu], Observacao, [Nome Interno], [Nome no Disco], Configuravel,"
            lSQl = lSQl & "       Codigo, Tipo"
            lSQl = lSQl & "  FROM Programa"

            If cbo_campo.SelectedIndex <> -1 Then
                ' Uses cbo_campo.Text, which keeps the brackets, so column names containing spaces
                ' remain valid in the SQL.
                lSQl = lSQl & " WHERE Programa." & cbo_campo.Text & " " & lOperador & " " & lCondicao
            End If

            lSQl = lSQl & " ORDER BY [Nome para Menu], [Nome Interno]"

            FormaGrid()
            MontaGrid()

        End If
        Exit Sub

Trata_Erro:
        ' Error 3075 gets a fixed "invalid condition" message and every other error shows its own
        ' text; conversion errors from the loop above also end up here.
        If Err.Number = 3075 Then
            MsgBox("Condição inválida.", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "Erro de Consulta")
        Else
            MsgBox(ErrorToString(), MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "Erro de Consulta")
        End If
    End Sub
	
	Private Sub Finaliza()
		
	End Sub
	
	Private Sub FormaGrid()
	End Sub
	
	Private Sub MarcaCelulas()
		
		g_string = ""
		' Column 3 is [Nome no Disco] in the SELECT order above. It is returned to the caller
		' through g_string, ended by "|@|"; nothing is returned when the search found no program.
		If dgDados.BindingContext(dgDados.DataSource, dgDados.DataMember).Count > 0 AndAlso dgDados.Item(dgDados.CurrentRowIndex, 3) <> "" Then
			g_string = dgDados.Item(dgDados.CurrentRowIndex, 3) & "|@|"
		End If
		
	End Sub
	
	Private Sub MontaGrid()

        ' The grid shows the table named Programa inside the DataSet returned by MontaDS.
        dgDados.DataSource = Programa.MontaDS(lSQl)
        dgDados.DataMember = "Programa"

	End Sub
	
	Private Sub PreencheCampos()
        Dim lColuna As String
        Dim iColuna As Integer
        Dim i As Integer
        Dim dtUsuario As DataTable

        ' Names that contain a space are wrapped in brackets before they are listed, e.g. Nome no
        ' Disco becomes [Nome no Disco], so the list text can be pasted straight into SQL.
        dtUsuario = Programa.MontaDS(lISQL).Tables(0)

        For i = 0 To dtUsuario.Columns.Count - 1
            lColuna = dtUsuario.Columns(i).ColumnName
            For iColuna = 1 To Len(lColuna)
                If Mid(lColuna, iColuna, 1) = " " Then
                    lColuna = "[" & lColuna & "]"
                    Exit For
                End If
            Next
            cbo_campo.Items.Add(lColuna)
        Next

        dtUsuario.Dispose()

    End Sub
	
	Private Sub PreencheOperador()
			
		' Inicializa and AtualizaGrid match these labels by their exact text.
		cbo_operador.Items.Clear()
		cbo_operador.Items.Add("Diferente")
		cbo_operador.Items.Add("Igual")
		cbo_operador.Items.Add("Maior")
		cbo_operador.Items.Add("Maior Igual")
		cbo_operador.Items.Add("Menor")
		cbo_operador.Items.Add("Menor Igual")
		cbo_operador.Items.Add("Semelhante")
		
	End Sub

    Private Sub cbo_campo_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cbo_campo.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        ' Enter moves focus on to the operator combo; setting KeyAscii to 0 marks the key as
        ' handled.
        If KeyAscii = 13 Then
            KeyAscii = 0
            cbo_operador.Focus()
        End If
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub cbo_operador_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cbo_operador.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        ' Enter moves focus on to the condition box, as in cbo_campo_KeyPress.
        If KeyAscii = 13 Then
            KeyAscii = 0
            txt_condicao.Focus()
        End If
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Returns -1 (True) when column, operator and condition are all filled in; otherwise it warns,
    ''' focuses the first missing control and returns 0.
    ''' </summary>
    Function ValidaCampos() As Short
        ValidaCampos = 0

        If cbo_campo.SelectedIndex = -1 Then
            MsgBox("Informe o campo a ser testado.", MsgBoxStyle.OkOnly + MsgBoxStyle.Information + MsgBoxStyle.ApplicationModal, "Atenção!")
            cbo_campo.Focus()
        ElseIf cbo_operador.SelectedIndex = -1 Then
            MsgBox("Informe o operando a ser testado.", MsgBoxStyle.OkOnly + MsgBoxStyle.Information + MsgBoxStyle.ApplicationModal, "Atenção!")
            cbo_operador.Focus()
        ElseIf txt_condicao.Text = "" Then
            MsgBox("Informe a condição testada.", MsgBoxStyle.OkOnly + MsgBoxStyle.Information + MsgBoxStyle.ApplicationModal, "Atenção!")
            txt_condicao.Focus()
        Else
            ValidaCampos = -1
        End If
    End Function

    Private Sub cmd_ok_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_ok.Click

        ' Saves the search under the form's name before it runs, so it is stored even when
        ' validation or conversion fails.
        Call GravaConfiguracaoConsulta(Me.Name, cbo_campo.Text, cbo_operador.Text, txt_condicao.Text)

        AtualizaGrid()
        dgDados.Focus()
    End Sub

	Private Sub cmd_sair_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_sair.Click
		Me.Close()
	End Sub
	
	Private Sub Inicializa()
		
		Dim i As Short
		Dim lCampoDefault As String
		Dim lOperadorDefault As String
		
        ' Without saved settings, the form lists programs whose menu name contains "A".
        lCampoDefault = "[Nome para Menu]"
		lOperadorDefault = "Semelhante"
		txt_condicao.Text = "A"
		
		' After reading the saved pieces, g_string is cleared because it also carries the form's
		' result back to the caller.
		If BuscaConfiguracaoConsulta(Me.Name) = True Then
			lCampoDefault = RetiraGString(1)
			lOperadorDefault = RetiraGString(2)
			txt_condicao.Text = RetiraGString(3)
			g_string = ""
		End If
		
		' Steps the selection through each item until the text matches; if nothing matches, the
		' last item stays selected.
		cbo_campo.SelectedIndex = -1
		For i = 0 To cbo_campo.Items.Count - 1
			cbo_campo.SelectedIndex = i
			If cbo_campo.Text = lCampoDefault Then
				Exit For
			End If
		Next 
		cbo_operador.SelectedIndex = -1
		For i = 0 To cbo_operador.Items.Count - 1
			cbo_operador.SelectedIndex = i
			If cbo_operador.Text = lOperadorDefault Then
				Exit For
			End If
		Next 
		
		AtualizaGrid()
		
	End Sub
	
	Private Sub consulta_programa_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Deactivate
		
		lFlagConsulta = 1
		
	End Sub
	
    Private Sub consulta_programa_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Closed
        Finaliza()
    End Sub

    Private Sub txt_condicao_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_condicao.Enter
        ' Selects all the text on entry so that typing replaces the previous condition.
        txt_condicao.SelectionStart = 0
        txt_condicao.SelectionLength = Len(txt_condicao.Text)
    End Sub

    Private Sub txt_condicao_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_condicao.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        If KeyAscii = 13 Then
            KeyAscii = 0
            ' Enter in the condition box runs the search exactly as the OK button does.
            cmd_ok_Click(cmd_ok, New System.EventArgs())
        End If
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub dgDados_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgDados.DoubleClick
        ' Stores the current row's disk name in g_string before the form closes.
        MarcaCelulas()
        cmd_sair_Click(cmd_sair, New System.EventArgs())
    End Sub

    Private Sub dgDados_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgDados.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)

        ' Enter in the grid picks the current row in the same way as a double-click.
        If KeyAscii = 13 Then
            KeyAscii = 0
            If KeyAscii = 0 Then
                e.Handled = True
            End If

            MarcaCelulas()
            cmd_sair_Click(cmd_sair, New System.EventArgs())
        End If
    End Sub

	Private Sub consulta_programa_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs)
		' Form KeyDown events, wired with AddHandler in the constructor, go to TeclaEscape with
		' cmd_sair_Click as the action.
		TeclaEscape(eventArgs, False, Nothing, AddressOf cmd_sair_Click)
	End Sub

End Class
