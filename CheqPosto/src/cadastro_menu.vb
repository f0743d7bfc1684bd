' Maintains, for one user at a time, which programs appear in that user's menu. Two trees share
' the same five category roots: TreeViewMenu lists the current user's Menu rows and
' TreeViewPrograma lists every Programa row, each grouped by a two-letter type code. Picking a
' leaf in the program tree, by double-click or Enter, adds that program to the user's menu through
' MMenu. Picking a leaf in the menu tree removes it, and either change rebuilds the menu tree. The
' current user lives in lUsuario, which starts from g_usuario, can be changed through the code box
' or the combo, and is read by every menu query and MMenu call.
Option Strict Off
Option Explicit On

Imports CheqPostoRN
Imports Microsoft.VisualBasic.Compatibility

Friend Class cadastro_menu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Code of the user whose menu is shown and edited.
    ''' </summary>
    Dim lUsuario As Short
    ''' <summary>
    ''' lTipo and lMenu hold the two-letter type code and the caption of the leaf last picked by
    ''' MarcaMenu or MarcaPrograma.
    ''' </summary>
    Dim lTipo As String
    Dim lMenu As String
    Dim lSQl As String
    Dim MMenu As New cMenu
    Dim Programa As New cPrograma
    Dim Usuario As New CheqPostoRN.cUsuario
    ''' <summary>
    ''' Connection, command and reader are shared by the two fill methods; each call replaces them
    ''' with new objects and closes them in its Finally block.
    ''' </summary>
    Dim conn As OleDb.OleDbConnection
    Dim drTabela As OleDb.OleDbDataReader
    Dim cmd As OleDb.OleDbCommand


    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        Cursor.Current = Cursors.Arrow

        Call CentraForm(Me)
        lUsuario = g_usuario

        ' The combo must be bound before PosicionaUsuario runs, because that method selects an
        ' entry by value.
        cboUsuario.DataSource = Usuario.MontaDS("SELECT Codigo, Nome FROM Usuario WHERE Situacao = 'A' ORDER BY Nome").Tables.Item("Usuario").DefaultView
        cboUsuario.DisplayMember = "Nome"
        cboUsuario.ValueMember = "Codigo"

        ' The trees are filled only after lUsuario is set, since the menu tree is loaded for that
        ' user.
        Call PosicionaUsuario()
        PreencheTreeViewMenu()
        PreencheTreeViewPrograma()
        TreeViewPrograma.Focus()
    End Sub

    Private Sub PreencheTreeViewMenu()

        ' Roots are added in a fixed order. Their index is what PreencheTreeViewMenu2 uses to
        ' place children, and their captions are what MarcaMenu maps back to CA, CO, GR, MO and
        ' RE, so all three must change together.
        TreeViewMenu.BeginUpdate()
        TreeViewMenu.Nodes.Clear()

        TreeViewMenu.Nodes.Add(New TreeNode("Cadastros"))
        TreeViewMenu.Nodes.Add(New TreeNode("Consultas"))
        TreeViewMenu.Nodes.Add(New TreeNode("Gráficos"))
        TreeViewMenu.Nodes.Add(New TreeNode("Movimentação"))
        TreeViewMenu.Nodes.Add(New TreeNode("Relatórios"))

        ' Each category runs its own query inside its own Try, so a failure in one category leaves
        ' the others filled.
        PreencheTreeViewMenu2(0, "CA")
        PreencheTreeViewMenu2(1, "CO")
        PreencheTreeViewMenu2(2, "GR")
        PreencheTreeViewMenu2(3, "MO")
        PreencheTreeViewMenu2(4, "RE")

        TreeViewMenu.EndUpdate()
        ' Only this tree is expanded; the program tree stays collapsed.
        TreeViewMenu.ExpandAll()

    End Sub

    ''' <summary>
    ''' Same layout as the menu tree but listing every program of each type, independent of the
    ''' user, so it is filled once, in the constructor.
    ''' </summary>
    Private Sub PreencheTreeViewPrograma()

        TreeViewPrograma.BeginUpdate()
        TreeViewPrograma.Nodes.Clear()

        TreeViewPrograma.Nodes.Add(New TreeNode("Cadastros"))
        TreeViewPrograma.Nodes.Add(New TreeNode("Consultas"))
        TreeViewPrograma.Nodes.Add(New TreeNode("Gráficos"))
        TreeViewPrograma.Nodes.Add(New TreeNode("Movimentação"))
        TreeViewPrograma.Nodes.Add(New TreeNode("Relatórios"))

        PreencheTreeViewPrograma2(0, "CA")
        PreencheTreeViewPrograma2(1, "CO")
        PreencheTreeViewPrograma2(2, "GR")
        PreencheTreeViewPrograma2(3, "MO")
        PreencheTreeViewPrograma2(4, "RE")

        TreeViewPrograma.EndUpdate()

    End Sub

    Private Sub PreencheTreeViewMenu2(ByVal pIndex As Integer, ByVal pTipoPrograma As String)

        ' OleDb ignores parameter names and binds by position, so the AddWithValue calls must stay
        ' in the order of the ? marks: user first, then type.
        lSQl = ""
        lSQl = lSQl & "   SELECT Menu"
        lSQl = lSQl & "     FROM Menu"
        lSQl = lSQl & "    WHERE Usuario = ?"
        lSQl = lSQl & "      AND Tipo = ?"
        lSQl = lSQl & " ORDER BY Menu"

        Try

            conn = New OleDb.OleDbConnection(gConnectionString)
            cmd = New OleDb.OleDbCommand(lSQl, conn)
            cmd.Parameters.AddWithValue("@Usuario", lUsuario)
            cmd.Parameters.AddWithValue("@Tipo", pTipoPrograma)
            conn.Open()

            drTabela = cmd.ExecuteReader

            Do While drTabela.Read

                ' The trimmed caption is what MarcaMenu later passes to ExcluiMenu as the menu
                ' name.
                TreeViewMenu.Nodes(pIndex).Nodes.Add(New TreeNode(Trim(CStr(drTabela("Menu")))))

            Loop

        Catch

            System.Windows.Forms.MessageBox.Show(Err.Description, "Erro: PreencheTreeViewMenu2", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Finally

            ' Runs on success and on failure, so each call releases its connection before the next
            ' category opens a new one.
            If drTabela IsNot Nothing Then drTabela.Close()
            conn.Close()
            cmd.Dispose()
            conn.Dispose()

        End Try

    End Sub

    Private Sub PreencheTreeViewPrograma2(ByVal pIndex As Integer, ByVal pTipoPrograma As String)

        ' Only the type filters programs; the result does not depend on lUsuario.
        lSQl = ""
        lSQl = lSQl & "   SELECT [Nome para Menu]"
        lSQl = lSQl & "     FROM Programa"
        lSQl = lSQl & "    WHERE Tipo = ?"
        lSQl = lSQl & " ORDER BY [Nome para Menu]"

        Try

            conn = New OleDb.OleDbConnection(gConnectionString)
            cmd = New OleDb.OleDbCommand(lSQl, conn)
            cmd.Parameters.AddWithValue("@Tipo", pTipoPrograma)
            conn.Open()

            drTabela = cmd.ExecuteReader

            Do While drTabela.Read

                ' The trimmed [Nome para Menu] text becomes the leaf caption that MarcaPrograma
                ' passes to IncluiMenu.
                TreeViewPrograma.Nodes(pIndex).Nodes.Add(New TreeNode(Trim(CStr(drTabela("Nome para Menu")))))

            Loop

        Catch

            System.Windows.Forms.MessageBox.Show(Err.Description, "Erro: PreencheTreeViewMenu2", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Finally

            If drTabela IsNot Nothing Then drTabela.Close()
            conn.Close()
            cmd.Dispose()
            conn.Dispose()

        End Try


    End Sub

    ''' <summary>
    ''' Checks that the Menu row exists for the current user, asks for confirmation with No as the
    ''' default button, deletes the row and rebuilds the menu tree. Any answer but Yes leaves the
    ''' menu unchanged.
    ''' </summary>
    Private Sub ExcluiMenu(ByRef x_nome_tipo As String, ByRef x_nome_menu As String)

        If MMenu.ExisteProgramaUsuario(lUsuario, x_nome_tipo, x_nome_menu) Then
            If MsgBox("A opção " & Chr(34) & x_nome_menu & Chr(34) & "," & Chr(10) & _
                      "será excluída do menu." & Chr(10) & Chr(10) & "Confirma?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Inclusão de Registro!") = MsgBoxResult.Yes Then
                ' The tree is rebuilt only after a successful delete; on failure it keeps showing
                ' the old entry.
                If MMenu.Excluir(lUsuario, x_nome_tipo, x_nome_menu) Then
                    PreencheTreeViewMenu()
                Else
                    MsgBox("Registro não foi excluído!", MsgBoxStyle.Information, "Erro de Integridade")
                End If
            End If
        Else
            MsgBox("Registro inexistente.", MsgBoxStyle.Information, "Erro de Integridade!")
            TreeViewPrograma.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Clears the global flag when the form closes; called from the Closed handler.
    ''' </summary>
    Private Sub Finaliza()

        gFormAberto = False

    End Sub

    ''' <summary>
    ''' The program must exist in Programa for that type and caption and must not already be in the
    ''' user's menu. After confirmation, its type, menu name, disk name and internal name are copied
    ''' into MMenu, which is then saved, and the menu tree is rebuilt.
    ''' </summary>
    Private Sub IncluiMenu(ByRef x_nome_tipo As String, ByRef x_nome_menu As String)

        If Programa.LocalizarTipoNome(x_nome_tipo, x_nome_menu) Then

            If MMenu.ExisteProgramaUsuario(lUsuario, x_nome_tipo, x_nome_menu) Then

                MsgBox("Programa já está relacionado no menu.", MsgBoxStyle.Information, "Registro já Existente!")
                TreeViewPrograma.Focus()

            Else

                If MsgBox("O programa " & Chr(34) & x_nome_menu & Chr(34) & "," & Chr(10) & _
                          "será incluído no menu." & Chr(10) & Chr(10) & "Confirma?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Inclusão de Registro!") = MsgBoxResult.Yes Then

                    ' These values come from the Programa object after LocalizarTipoNome matched,
                    ' not from the tree node.
                    MMenu.Usuario = lUsuario
                    MMenu.Tipo = Programa.Tipo
                    MMenu.Menu = Programa.NomeparaMenu
                    MMenu.Disco = Programa.NomenoDisco
                    MMenu.Interno = Programa.NomeInterno

                    If MMenu.Incluir() Then

                        PreencheTreeViewMenu()

                    Else

                        MsgBox("Não foi possível incluir este registro!", MsgBoxStyle.Information, "Erro de Integridade")

                    End If

                End If
            End If

        Else

            MsgBox("Programa não cadastrado.", MsgBoxStyle.Information, "Erro de Integridade!")
            TreeViewPrograma.Focus()

        End If

    End Sub

    ''' <summary>
    ''' Resets the selection to the logged-in user from g_usuario, filling the code box and, when
    ''' that user is found, the combo.
    ''' </summary>
    Private Sub PosicionaUsuario()

        lUsuario = g_usuario
        txt_codigo_usuario.Text = CStr(lUsuario)

        If Usuario.LocalizarCodigo(lUsuario) Then

            ' Mono's combo matches SelectedValue without converting it, so the code goes in as the
            ' Short that the Usuario table holds.
            cboUsuario.SelectedValue = lUsuario

        Else

            MsgBox("Usuário não cadastrado.", MsgBoxStyle.Information, "Atenção!")
            ' With an unknown code the combo shows no user, but lUsuario still holds that code.
            cboUsuario.SelectedIndex = -1

        End If

    End Sub

    Private Sub txt_codigo_usuario_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_codigo_usuario.Enter

        'Marca todo campo
        txt_codigo_usuario.SelectionStart = 0
        ' Selects the whole text on entry so that typing replaces the old code.
        txt_codigo_usuario.SelectionLength = Len(txt_codigo_usuario.Text)

    End Sub

    Private Sub txt_codigo_usuario_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_codigo_usuario.KeyPress

        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        ' Enter (13) moves focus to the program tree, which fires Leave and with it the user
        ' lookup; the key is zeroed so that it is swallowed below.
        If KeyAscii = Keys.Enter Then
            KeyAscii = 0
            TreeViewPrograma.Focus()
        End If
        ' Whenever the key code ends at 0, the keystroke is marked handled and is not typed.
        ValidaInteiro(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If

    End Sub

    Private Sub txt_codigo_usuario_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_codigo_usuario.Leave

        'Se código digitado, procurar registro
        If Val(txt_codigo_usuario.Text) > 0 Then

            If Usuario.LocalizarCodigo(CShort(Val(txt_codigo_usuario.Text))) Then

                ' An inactive user ('I') is rejected like an unknown one: both fall through to
                ' clear the combo and send focus back to the code box.
                If Usuario.Situacao = "I" Then

                    MsgBox("O usuário " & Usuario.Nome & ", está inativo.", MsgBoxStyle.Information, "Usuário não aceito!")

                Else

                    cboUsuario.SelectedValue = Usuario.Codigo
                    lUsuario = Usuario.Codigo
                    ' Calling the combo's Leave handler directly reuses its code formatting and
                    ' menu reload; Exit Sub skips the clearing below.
                    cboUsuario_Leave(cboUsuario, New System.EventArgs())
                    Exit Sub

                End If

            Else
                MsgBox("Usuário não cadastrado.", MsgBoxStyle.Information, "Atenção!")

            End If
            cboUsuario.SelectedIndex = -1
            txt_codigo_usuario.Focus()

        Else

            cboUsuario.Focus()

        End If


    End Sub

    Private Sub cadastro_menu_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        Finaliza()
    End Sub

    Private Sub cboUsuario_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboUsuario.KeyPress

        Dim KeyAscii As Short = Asc(e.KeyChar)

        ' Enter moves on to the menu tree; every other key is left to the combo.
        If KeyAscii = 13 Then
            KeyAscii = 0
            TreeViewMenu.Focus()
        End If

        If KeyAscii = 0 Then
            e.Handled = True
        End If

    End Sub

    Private Sub cboUsuario_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboUsuario.Leave

        If cboUsuario.SelectedIndex <> -1 Then
            ' Example: SelectedValue 7 gives Val 7, shown as "7" and stored in lUsuario as 7.
            txt_codigo_usuario.Text = VB6.Format(Val(cboUsuario.SelectedValue), "##")
            lUsuario = CShort(Val(cboUsuario.SelectedValue))
            TreeViewMenu.Focus()
        Else
            txt_codigo_usuario.Text = ""
        End If

        ' The menu tree is reloaded on every leave, even with nothing selected, in which case
        ' lUsuario keeps its previous value.
        PreencheTreeViewMenu()

    End Sub

    Private Sub TreeViewMenu_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TreeViewMenu.DoubleClick

        ' A root's FullPath equals its Text, while a leaf's path is prefixed with its parent, such
        ' as "Cadastros\Clientes" against "Clientes". Only leaves reach MarcaMenu, which needs a
        ' Parent.
        If TreeViewMenu.SelectedNode.FullPath <> TreeViewMenu.SelectedNode.Text Then
            MarcaMenu()
        End If

    End Sub

    Private Sub TreeViewMenu_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TreeViewMenu.KeyPress

        Dim KeyAscii As Short = Asc(e.KeyChar)
        ' Enter on a leaf removes it like a double-click; Handled is set only for Enter, so other
        ' keys keep the tree's default handling.
        If KeyAscii = Keys.Enter Then

            KeyAscii = 0

            If TreeViewMenu.SelectedNode.FullPath <> TreeViewMenu.SelectedNode.Text Then
                MarcaMenu()
            End If
            If KeyAscii = 0 Then
                e.Handled = True
            End If
        End If

    End Sub

    Private Sub TreeViewPrograma_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TreeViewPrograma.DoubleClick

        If TreeViewPrograma.SelectedNode.FullPath <> TreeViewPrograma.SelectedNode.Text Then
            MarcaPrograma()
        End If

    End Sub

    Private Sub TreeViewPrograma_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TreeViewPrograma.KeyPress

        Dim KeyAscii As Short = Asc(e.KeyChar)
        ' Enter on a leaf acts like a double-click and adds the program to the user's menu.
        If KeyAscii = Keys.Enter Then

            KeyAscii = 0

            If TreeViewPrograma.SelectedNode.FullPath <> TreeViewPrograma.SelectedNode.Text Then
                MarcaPrograma()
            End If
        End If
        If KeyAscii = 0 Then
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Turns the selected menu leaf into the pair ExcluiMenu needs: the leaf caption as the menu
    ''' name and the parent caption mapped to its two-letter code. For example, a leaf under
    ''' "Gráficos" gives "GR". Callers pass only leaves, so Parent is set here.
    ''' </summary>
    Private Sub MarcaMenu()

        lMenu = TreeViewMenu.SelectedNode.Text

        lTipo = TreeViewMenu.SelectedNode.Parent.Text

        If lTipo = "Cadastros" Then
            lTipo = "CA"
        ElseIf lTipo = "Consultas" Then
            lTipo = "CO"
        ElseIf lTipo = "Gráficos" Then
            lTipo = "GR"
        ElseIf lTipo = "Movimentação" Then
            lTipo = "MO"
        ElseIf lTipo = "Relatórios" Then
            lTipo = "RE"
        End If

        Call ExcluiMenu(lTipo, lMenu)

    End Sub

    ''' <summary>
    ''' Same mapping as MarcaMenu, applied to the program tree and ending in IncluiMenu; the
    ''' captions compared here must match those added in PreencheTreeViewPrograma.
    ''' </summary>
    Private Sub MarcaPrograma()

        lMenu = TreeViewPrograma.SelectedNode.Text

        lTipo = TreeViewPrograma.SelectedNode.Parent.Text

        If lTipo = "Cadastros" Then
            lTipo = "CA"
        ElseIf lTipo = "Consultas" Then
            lTipo = "CO"
        ElseIf lTipo = "Gráficos" Then
            lTipo = "GR"
        ElseIf lTipo = "Movimentação" Then
            lTipo = "MO"
        ElseIf lTipo = "Relatórios" Then
            lTipo = "RE"
        End If

        Call IncluiMenu(lTipo, lMenu)

    End Sub

End Class
