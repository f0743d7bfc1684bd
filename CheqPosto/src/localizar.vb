''' <summary>
''' Asks for a search text and a case option and passes them back through the shared g_string. On
''' load, g_string fills the box and is then cleared. Pressing Enter writes the text, "|@|", then
''' "True" or "False" for the checkbox and "|@|", and closes the form. Cancel closes it and leaves
''' g_string empty.
''' </summary>
Friend Class localizar
	Inherits System.Windows.Forms.Form
	
	Private Sub cmd_cancelar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_cancelar.Click
		Me.Close()
	End Sub
	
	Private Sub localizar_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		txt_localizar.Text = g_string
		g_string = ""
		
	End Sub
	
	Private Sub txt_localizar_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_localizar.Enter
        txt_localizar.SelectionStart = 0
		txt_localizar.SelectionLength = Len(txt_localizar.Text)
	End Sub
	
	Private Sub txt_localizar_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_localizar.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		If KeyAscii = 13 Then
			' Setting the key to zero marks the event handled below, so the Enter character never
			' reaches the text box.
			KeyAscii = 0
			
			g_string = txt_localizar.Text & "|@|"
			If chk_diferenciar.CheckState = CheckState.Checked Then
				g_string = g_string & "True|@|"
			Else
				g_string = g_string & "False|@|"
			End If
			
			Me.Close()
		End If
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
End Class
