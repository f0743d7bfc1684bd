Imports Microsoft.VisualBasic.Compatibility

Friend Class bradeza_calendario
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Holds "i" or "f" and decides whether a day click fills the start or the end date.
	''' </summary>
	Dim l_tipo_data As New VB6.FixedLengthString(1) 'variavel que avalia se está se marcando a data inicial ou final
	Dim l_transporta_data As Boolean 'variavel que avalia se deve transportar ou não as datas para a tela chamadora
	Dim l_data_i, l_data_f As Date 'variaveis para guardar a data inicial e final, a serem passadas
	Dim l_qtd_click As Short 'avalia a quantidade de clicks sobre o mês. A primeira carga de mes/ano nao deve tranferir datas.
	''' <summary>
	''' Items are matched by item data, not text; if no item matches, the selection stays as it was.
	''' Years only run from 1900 to 2030.
	''' </summary>
	Private Sub AtualizaMesAno(ByRef x_mes As Short, ByRef x_ano As Short)
		Dim i As Short
		
		For i = 0 To cbo_mes.Items.Count - 1
			If VB6.GetItemData(cbo_mes, i) = x_mes Then
				cbo_mes.SelectedIndex = i
				Exit For
			End If
		Next 
		For i = 0 To cbo_ano.Items.Count - 1
			If VB6.GetItemData(cbo_ano, i) = x_ano Then
				cbo_ano.SelectedIndex = i
				Exit For
			End If
		Next 
	End Sub
	Private Sub CalculaDiferenca()
		' End minus start in whole days, negative when the end is before the start. Example: 01/03
		' to 15/03 gives 14.
		txt_diferenca.Text = CStr(DateDiff(DateInterval.Day, CDate(cmd_data_inicial.Text), CDate(cmd_data_final.Text)))
		'data_final - data_inicial = diferenca_dias
	End Sub
	Private Sub Finaliza()
		' Clears the open-form flag when the dialog closes.
		gFormAberto = False
	End Sub
	Private Sub LimpaDias()
		Dim l As Short
		' 42 cells give six weeks of seven days.
		For l = 1 To 42
			cmd_dia(l).Text = ""
			cmd_dia(l).Visible = True
		Next 
	End Sub
	Private Sub MontaCalendario()
		Dim lCelula As Short
		Dim lData As Date
		Dim lPrimeiroDia As Date
		' Only the month and year of lData are read afterwards; the loop below walks day by day
		' while the month stays the same. Day 1 exists in every month.
		lData = CDate("01/" & VB6.Format(VB6.GetItemData(cbo_mes, cbo_mes.SelectedIndex), "00") & "/" & VB6.Format(VB6.GetItemData(cbo_ano, cbo_ano.SelectedIndex), "0000")) 'data
		lPrimeiroDia = CDate("01/" & CStr(Month(lData)) & "/" & CStr(Year(lData))) 'data formatada em 01 do mes em questao
		'UPGRADE_WARNING: Command property cmd_dia has a new behavior. Click for more: 'ms-help://MS.VSCC.2003/commoner/redir/redirect.htm?keyword="487AAEF7-389B-47DF-9951-4AB4CE36203A"'
		For lCelula = 1 To 42
			cmd_dia(lCelula).Text = ""
			cmd_dia(lCelula).Visible = True
			' Images are cleared first so markers from the month shown before do not remain; each
			' is released, as it is read from disk again.
			If cmd_dia(lCelula).Image IsNot Nothing Then cmd_dia(lCelula).Image.Dispose()
			cmd_dia(lCelula).Image = Nothing 'apaga todas as imagens
			' Cells 1, 8, ... 36 are the first column (Sunday); 7, 14, ... 42 are the last
			' (Saturday).
			If lCelula = 1 Or lCelula = 8 Or lCelula = 15 Or lCelula = 22 Or lCelula = 29 Or lCelula = 36 Then
				cmd_dia(lCelula).Image = System.Drawing.Image.FromFile("\vb5\sgp\icons\dia_vermelho.bmp")
			End If
			If lCelula = 7 Or lCelula = 14 Or lCelula = 21 Or lCelula = 28 Or lCelula = 35 Or lCelula = 42 Then
				cmd_dia(lCelula).Image = System.Drawing.Image.FromFile("\vb5\sgp\icons\dia_azul.bmp")
			End If
		Next lCelula
		
		' Format "w" gives the weekday with Sunday as 1, so subtracting 1 gives the blank cells
		' before day 1. Example: a month starting on Wednesday gives 4 - 1 = 3, so day 1 lands in
		' cell 4.
		lCelula = CShort(CDbl(VB6.Format(lPrimeiroDia, "w")) - 1)
        'lCelula é a quantidade de cel em vazio que tenho pela frente. tb seria equivalente a: WeekDay(MFCPrimeiroDia) - 1
		Do While Month(lPrimeiroDia) = Month(lData)
			lCelula = lCelula + 1
			cmd_dia(lCelula).Text = CStr(DateAndTime.Day(lPrimeiroDia))
			cmd_dia(lCelula).Enabled = True
			' Adds one day through the OLE Automation date value.
			lPrimeiroDia = System.DateTime.FromOADate(lPrimeiroDia.ToOADate() + 1)
		Loop 
		For lCelula = 1 To 42
			If cmd_dia(lCelula).Text = "" Then
				cmd_dia(lCelula).Visible = False
			End If
			'marca as datas inicial e final
			If Val(VB6.Format(cmd_data_inicial.Text, "mm")) = VB6.GetItemData(cbo_mes, cbo_mes.SelectedIndex) And Val(VB6.Format(cmd_data_inicial.Text, "yyyy")) = VB6.GetItemData(cbo_ano, cbo_ano.SelectedIndex) Then
				If Val(cmd_dia(lCelula).Text) = Val(VB6.Format(cmd_data_inicial.Text, "dd")) Then 'se estou no mesmo mes/ano da data inicial
                    cmd_dia(lCelula).Image = System.Drawing.Image.FromFile("\vb5\sgp\icons\dia_inicial.bmp")
				End If
			End If
            If Val(VB6.Format(cmd_data_final.Text, "mm")) = VB6.GetItemData(cbo_mes, cbo_mes.SelectedIndex) And Val(VB6.Format(cmd_data_final.Text, "yyyy")) = VB6.GetItemData(cbo_ano, cbo_ano.SelectedIndex) Then
				If Val(cmd_dia(lCelula).Text) = Val(VB6.Format(cmd_data_final.Text, "dd")) Then 'se estou no mesmo mes/ano da data final
                    cmd_dia(lCelula).Image = System.Drawing.Image.FromFile("\vb5\sgp\icons\dia_final.bmp")
				End If
			End If
        Next lCelula
    End Sub
	''' <summary>
	''' Any value other than "i" or "f" leaves l_tipo_data unchanged and sets empty tooltips.
	''' </summary>
	Private Sub MudaMensagem(ByRef x_tipo_data As String)
        'cmd_data_inicial_Click ao lado chama essa sub com i, que avisa pra marcar a data inicial
        'cmd_data_final_click ao lado chama essa sub com f, que avisa pra marcar a data final
		Dim l As Short
		Dim lMens As String = Nothing
		If x_tipo_data = "f" Then
			l_tipo_data.Value = "f" 'muda o "botao de comando de data" que está marcado para a dta final
			lMens = "Marca a data final."
        ElseIf x_tipo_data = "i" Then
			l_tipo_data.Value = "i"
			lMens = "Marca a data inicial."
		End If
		For l = 1 To 42
			ToolTip1.SetToolTip(cmd_dia(l), lMens)
		Next 
	End Sub
	Private Sub PreencheCboAno()
        'preenche o combo box com a lista de anos possiveis. 1900 ate 2030
		Dim lAno As Short
		
		cbo_ano.Items.Clear()
		
		For lAno = 1900 To 2030
            cbo_ano.Items.Add(New VB6.ListBoxItem(CStr(lAno), lAno))
		Next lAno
		
	End Sub
	Private Sub PreencheCboMes()
        'preenche o combo box com a lista de meses possiveis. jan a dez
		Dim lMes As Short
		Dim lData As Date
		
		cbo_mes.Items.Clear()
		lData = CDate("01/01/2000")
		
		For lMes = 1 To 12
			' Keeps "01/" and "/2000" from CStr, so this expects CStr to give dd/mm/yyyy. Only the
			' month name is shown; the item data holds the month number.
			lData = CDate(Mid(CStr(lData), 1, 3) & VB6.Format(lMes, "00") & Mid(CStr(lData), 6, 5))
			cbo_mes.Items.Add(New VB6.ListBoxItem(VB6.Format(lData, "mmmm"), lMes))
		Next 
	End Sub
	Private Sub TransportaData()
        'transporta o valor das datas contantes nas variaveis do form para o form chamador. soh se o form chamador tem algum valor
        'qualquer)nos textos das datas. g_string ´por onde eu passo a data
		l_qtd_click = l_qtd_click + 1
        ' g_string is rebuilt on every call, as "start|@|" or, from the second call on and only
        ' when the dates differ, "start|@|end|@|".
        If l_transporta_data = True Then
            g_string = CStr(l_data_i) & "|@|" 'data inicial
            If l_qtd_click > 1 Then
                If l_data_i <> l_data_f Then
                    g_string = g_string & CStr(l_data_f) & "|@|" 'data final
                End If
            End If
        End If
    End Sub
	Private Sub cbo_ano_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cbo_ano.KeyPress
		
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		' The grid is rebuilt on every key, not only on Enter.
		Call MontaCalendario()
		If KeyAscii = 13 Then
			KeyAscii = 0
			cbo_ano.SelectedIndex = cbo_ano.SelectedIndex
			cbo_mes.Focus()
		End If
		' A zeroed key is marked handled so the control does not process the Enter.
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub cbo_ano_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs)
		' A key may have changed the year chosen, so the month shown is rebuilt.
		Call MontaCalendario()
	End Sub
	
	Private Sub cbo_ano_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbo_ano.Leave
	End Sub
	
	
	Private Sub cbo_mes_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cbo_mes.KeyPress
		
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		If KeyAscii = 13 Then
			KeyAscii = 0
			cbo_ano.SelectedIndex = cbo_ano.SelectedIndex
			cbo_ano.Focus()
		End If
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub cbo_mes_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs)
		' A key may have changed the month chosen, so the month shown is rebuilt.
		Call MontaCalendario()
	End Sub
	
	Private Sub cbo_mes_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbo_mes.Leave
	End Sub
	
	Private Sub cmd_data_final_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_data_final.Click
		Call MudaMensagem("f")
	End Sub
	
	Private Sub cmd_data_inicial_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_data_inicial.Click
		Call MudaMensagem("i")
	End Sub
	
	Private Sub cmd_dia_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_dia.Click
		Dim Index As Short = cmd_dia.GetIndex(eventSender)
		If l_tipo_data.Value = "i" Then
			cmd_data_inicial.Text = CStr(CDate(VB6.Format(cmd_dia(Index).Text, "00") & "/" & VB6.Format(VB6.GetItemData(cbo_mes, cbo_mes.SelectedIndex), "00") & "/" & VB6.Format(VB6.GetItemData(cbo_ano, cbo_ano.SelectedIndex), "0000")))
			l_data_i = CDate(cmd_data_inicial.Text)
			' Switches to the end date, so two clicks mark a start and then an end.
			Call MudaMensagem("f")
			cmd_data_final.Focus()
		Else
			cmd_data_final.Text = CStr(CDate(VB6.Format(cmd_dia(Index).Text, "00") & "/" & VB6.Format(VB6.GetItemData(cbo_mes, cbo_mes.SelectedIndex), "00") & "/" & VB6.Format(VB6.GetItemData(cbo_ano, cbo_ano.SelectedIndex), "0000")))
			l_data_f = CDate(cmd_data_final.Text)
			Call MudaMensagem("i")
			cmd_data_inicial.Focus()
		End If
		Call TransportaData()
		MontaCalendario()
		CalculaDiferenca()
	End Sub
	
	Private Sub cmd_data_hoje_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_data_hoje.Click
		cmd_data_hoje.Text = VB6.Format(Today, "dddd, d") & " de " & VB6.Format(Today, "mmmm") & " de " & VB6.Format(Today, "yyyy")
		Call AtualizaMesAno(CShort(VB6.Format(Today, "MM")), CShort(VB6.Format(Today, "yyyy")))
		MontaCalendario()
	End Sub
	
	Private Sub cmd_sair_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_sair.Click
		Me.Close()
	End Sub
	
	''' <summary>
	''' Runs on every activation, so the grid goes back to the current month whenever the form
	''' regains focus.
	''' </summary>
	Private Sub bradeza_calendario_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Arrow
        Call LimpaDias()
        Call AtualizaMesAno(CShort(VB6.Format(Today, "MM")), CShort(VB6.Format(Today, "yyyy")))
		MontaCalendario()
	End Sub
	
	''' <summary>
	''' Load runs before Activated, so the combos and date buttons are filled before MontaCalendario
	''' reads them.
	''' </summary>
	Private Sub bradeza_calendario_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		CentraForm(Me)
		Call PreencheCboMes()
		Call PreencheCboAno()
		cmd_data_inicial.Text = VB6.Format(Today, "dd/mm/yyyy")
		cmd_data_final.Text = VB6.Format(Today, "dd/mm/yyyy")
		cmd_data_hoje.Text = VB6.Format(Today, "dddd, d") & " de " & VB6.Format(Today, "mmmm") & " de " & VB6.Format(Today, "yyyy")
		Call MudaMensagem("i")
		l_data_i = CDate(cmd_data_inicial.Text)
		l_data_f = CDate(cmd_data_final.Text)
		l_transporta_data = False
		g_string = g_string & "|@|"

        l_transporta_data = True
        l_qtd_click = 0
    End Sub
	
	Private Sub bradeza_calendario_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Closed
		Call Finaliza()
	End Sub
	
	Private Sub txt_diferenca_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_diferenca.Enter
		txt_diferenca.SelectionStart = 0
		txt_diferenca.SelectionLength = Len(txt_diferenca.Text)
	End Sub
	
	Private Sub txt_diferenca_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_diferenca.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		If KeyAscii = 13 Then
			KeyAscii = 0
			cmd_data_final.Focus()
			Call MudaMensagem("f")
		End If
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub txt_diferenca_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_diferenca.Leave
		' End = start + typed days. Val gives 0 for text that is not a number, so the end becomes
		' the start. Example: 10/01 + 30 gives 09/02.
		cmd_data_final.Text = CStr(System.DateTime.FromOADate(CDate(cmd_data_inicial.Text).ToOADate() + Val(txt_diferenca.Text)))
		'data_inicial + diferencça = final
		l_data_f = CDate(cmd_data_final.Text)
        Call TransportaData()
        MontaCalendario()
	End Sub
	
	
	Private Sub _cmd_dia_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _cmd_dia_3.Click
		
	End Sub
End Class
