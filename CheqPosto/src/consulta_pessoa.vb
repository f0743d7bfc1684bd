Option Strict Off
Option Explicit On

''' <summary>
''' Customer search: the customers whose name holds the text typed, in a grid. A double-click or
''' Enter on a row returns its code in g_string as "Codigo|@|"; leaving without a choice leaves
''' g_string empty.
''' </summary>
Friend Class consulta_pessoa
	Inherits System.Windows.Forms.Form

	Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		Call InitializeComponent()

		Cursor.Current = System.Windows.Forms.Cursors.Arrow
		Call CentraForm(Me)

		'Zerando o g_string
		g_string = ""
	End Sub

	Private Sub AtualizaGrid()
		Dim conn As New OleDb.OleDbConnection(gConnectionString)
		Dim cmd As New OleDb.OleDbCommand("SELECT Codigo, Nome FROM Pessoa WHERE Nome Like ? ORDER BY Nome", conn)
		Dim drTabela As OleDb.OleDbDataReader
		Dim dtDados As New DataTable("Pessoa")

		dtDados.Columns.Add("Codigo", GetType(Integer))
		dtDados.Columns.Add("Nome", GetType(String))

		Try
			cmd.Parameters.AddWithValue("@Nome", "%" & txt_nome.Text & "%")
			conn.Open()

			drTabela = cmd.ExecuteReader
			Do While drTabela.Read
				dtDados.Rows.Add(drTabela("Codigo"), drTabela("Nome"))
			Loop
			drTabela.Close()

		Catch
			MessageBox.Show(Err.Description, "Erro: AtualizaGrid", MessageBoxButtons.OK, MessageBoxIcon.Error)
		Finally
			cmd.Dispose()
			conn.Close()
			conn.Dispose()
		End Try

		dgDados.DataSource = dtDados
	End Sub

	Private Sub MarcaCelulas()
		' Column 0 is Codigo; nothing is returned when the search found no one.
		If dgDados.BindingContext(dgDados.DataSource).Count > 0 Then
			g_string = dgDados.Item(dgDados.CurrentRowIndex, 0) & "|@|"
		End If
		Me.Close()
	End Sub

	Private Sub cmd_ok_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_ok.Click
		AtualizaGrid()
		dgDados.Focus()
	End Sub

	Private Sub cmd_sair_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_sair.Click
		Me.Close()
	End Sub

	Private Sub txt_nome_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_nome.KeyPress
		' Enter searches.
		If Asc(eventArgs.KeyChar) = 13 Then
			eventArgs.Handled = True
			cmd_ok_Click(cmd_ok, New System.EventArgs())
		End If
	End Sub

	Private Sub dgDados_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgDados.DoubleClick
		MarcaCelulas()
	End Sub

	Private Sub dgDados_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgDados.KeyPress
		If Asc(e.KeyChar) = 13 Then
			e.Handled = True
			MarcaCelulas()
		End If
	End Sub

End Class
