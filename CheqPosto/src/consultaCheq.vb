'#############################################################################
'############ CONSULTA CHEQUE PELO CPF OU PELO NOME
Imports CheqPostoRN
Imports CadastroDLL

''' <summary>
''' Lookup form that finds a customer by CPF, CNPJ or a name search, then shows the credit limit,
''' the open cheque total, the remaining credit and a warning for returned cheques. Every path ends
''' in ConsultaCpfCnpj, which sets lCodigo and calls MostraDadosPessoa.
''' </summary>
Public Class consultaCheq
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Code of the located person; it is 0 while no lookup has succeeded, or when the last one
    ''' found no one, and btnDetalhes then opens nothing.
    ''' </summary>
    Dim lCodigo As Integer

    'Criação dos objetos da camada negócios
    Dim Pessoa As New CheqPostoRN.cPessoa
    ''' <summary>
    ''' These business objects live as long as the form. After a successful Localizar call, their
    ''' properties (Codigo, CPF, CNPJ, Nome) hold the record that was found, and the form reads the
    ''' values from there.
    ''' </summary>
    Dim PessoaFisica As New CheqPostoRN.cPessoaFisica
    Dim PessoaJuridica As New CheqPostoRN.cPessoaJuridica
    'PARA VER SE TEM CHEQUES DEVOLVIDOS
    Dim MovimentoCheque As New CadastroDLL.cMovimentoCheque
    ''' <summary>
    ''' Used only after a person is found, to count and total that person's returned cheques by
    ''' CPF/CNPJ.
    ''' </summary>
    Dim MovimentoChequeDevolvido As New CadastroDLL.cMovimentoChequeDevolvido
#Region " Windows Form Designer generated code "

#End Region

    Private Sub consultaCheq_Closed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        Finaliza()
    End Sub

    ''' <summary>
    ''' Always clears gFormAberto. When lChamadaAutomatica is set, closing the form also closes the
    ''' three connections, and then End stops the whole program, so no code after this runs.
    ''' </summary>
    Private Sub Finaliza()
        'Inicializar variavel de controle do form
        gFormAberto = False
        If lChamadaAutomatica = True Then
            Conectar.FechaConexao()
            ConectarSGP.FechaConexao()
            connSGP.Close()
            connSGP.Dispose()
            End
        End If
    End Sub

    ''' <summary>
    ''' The text of lblMensagem is cleared but its color is kept; MostraDadosPessoa sets it back to
    ''' blue before writing.
    ''' </summary>
    Private Sub LimpaTela()
        lblNome.Text = ""
        lblLimiteCredito.Text = ""
        lblChequeVencer.Text = ""
        lblCreditoRestante.Text = ""
        lblMensagem.Text = ""
    End Sub


    Private Sub MostraDadosPessoa(ByVal pCpfCnpj As String)

        Dim dDataValor As Date
        Dim lTotalQtd As Short = 0
        Dim dTotalValor As Decimal = 0
        Dim dTotalCheques As Decimal

        ' Reloads the general person record by lCodigo, which the caller must first set from the
        ' physical or legal person found; if this fails, the labels stay cleared.
        If Pessoa.LocalizarCodigo(lCodigo) = True Then

            ' The cutoff is today minus five days, so a lookup on the 10th passes the 5th as the
            ' date argument of TotalAbertoCpf.
            dDataValor = Now.Date
            dDataValor = dDataValor.AddDays(-5)
            dTotalCheques = MovimentoCheque.TotalAbertoCpf(pCpfCnpj, dDataValor)
            ' For example, a limit of 1000,00 with 1200,00 in cheques gives -200,00, which takes
            ' the red over-limit branch below; exactly 0 takes the used-up branch.
            Dim dTotCredRestante As Decimal = Pessoa.LimiteCredito - dTotalCheques

            ' Colors are set back to blue first because a previous lookup may have left them red.
            lblMensagem.ForeColor = System.Drawing.Color.Blue
            lblCreditoRestante.ForeColor = System.Drawing.Color.Blue

            lblNome.Text = Pessoa.Nome
            lblLimiteCredito.Text = Format(Pessoa.LimiteCredito, "###,###,##0.00")

            'Mostrar o total de Cheques do cliente.
            lblChequeVencer.Text = Format(dTotalCheques, "###,###,##0.00")

            '3 - Mostrar total do crédito restante = limite de crédito - total de cheques
            lblCreditoRestante.Text = Format(dTotCredRestante, "###,###,##0.00")
            If dTotCredRestante < 0 Then
                lblMensagem.ForeColor = System.Drawing.Color.Red
                lblCreditoRestante.ForeColor = System.Drawing.Color.Red
                lblMensagem.Text = "O cliente ultrapassou o limite de crédito em R$ " & Format(dTotCredRestante, "###,###,##0.00")

            ElseIf dTotCredRestante = 0 Then
                lblCreditoRestante.ForeColor = System.Drawing.Color.Red
                lblMensagem.Text = "O cliente já utilizou todo o limite de crédito!"

                '3. Mostrar se sobrou( Limite de crédito - soma cheques pendentes )
            ElseIf dTotCredRestante > 0 Then
                lblMensagem.Text = "O cliente tem de saldo de crédito à ser utilizado de R$ " & Format(dTotCredRestante, "###,###,##0.00")
            End If

            'Mostrar o aprovado sim e não
            If Pessoa.Aprovado = "N" Then
                ' This runs after the credit branches, so the not-approved text replaces whatever
                ' balance message was written above.
                lblMensagem.ForeColor = System.Drawing.Color.Red
                lblMensagem.Text = "O cliente não tem crédito aprovado!"
            End If


            'Localizar cheques devolvidos
            lTotalQtd = MovimentoChequeDevolvido.TotalQtdCpfCnpj(pCpfCnpj)

            ' This is checked last, so returned cheques override both the balance and approval
            ' messages, and the remaining credit shows 0,00 whatever was computed.
            If lTotalQtd > 0 Then
                dTotalValor = MovimentoChequeDevolvido.TotalValorCpfCnpj(pCpfCnpj)
                MessageBox.Show("Este cliente tem " & lTotalQtd & " cheque(s) devolvido(s)" & Chr(10) & "Totalizando R$ " & Format(dTotalValor, "###,###,##0.00"), "Atenção!", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                lblMensagem.ForeColor = System.Drawing.Color.Red
                lblMensagem.Text = "Este cliente tem " & lTotalQtd & " cheque(s) devolvido(s)" & Chr(10) & "Totalizando R$ " & Format(dTotalValor, "###,###,##0.00")
                lblCreditoRestante.ForeColor = System.Drawing.Color.Red
                lblCreditoRestante.Text = "0,00"
            End If

        Else
            MessageBox.Show("Não foi possível localizar Pessoa!", "Erro de Integridade!", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If

    End Sub

    ''' <summary>
    ''' Accepts only bare digits: 11 means CPF and 14 means CNPJ. Any other length just leaves the
    ''' screen cleared and lCodigo at 0. A failed check digit returns focus to the box without doing
    ''' a lookup.
    ''' </summary>
    Private Sub ConsultaCpfCnpj(ByVal pCpfCnpj As String)
        ' Nothing of the person found before stays, on screen or for btnDetalhes.
        lCodigo = 0
        LimpaTela()
        'PRIMEIRO LOCALIZA SE É FÍSICA OU JURÍDICA
        'INICIALMENTE VERIFICA O TIPO
        If pCpfCnpj.Length = 11 Then

            'Primeiro procura Cliente com esse CPF
            If CalculaDigitoCPF(pCpfCnpj) = False Then
                txtCpfCnpj.Focus()
                Exit Sub
            End If

            If PessoaFisica.LocalizarCPF(pCpfCnpj) = True Then
                ' lCodigo must be set before MostraDadosPessoa, because that method reloads the
                ' person by this code.
                lCodigo = PessoaFisica.Codigo
                MostraDadosPessoa(pCpfCnpj)
            Else
                'Pessoa não localizada
                MessageBox.Show("Não existe cliente cadastrado com este CPF.", "Cliente não Cadastrado!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtCpfCnpj.Focus()
            End If

        ElseIf pCpfCnpj.Length = 14 Then

            If CalculaDigitoCNPJ(pCpfCnpj) = False Then
                txtCpfCnpj.Focus()
                Exit Sub
            End If

            'Primeiro procura Cliente com esse CNPJ
            If PessoaJuridica.LocalizarCNPJ(pCpfCnpj) = True Then
                ' Same order as the CPF path: the code of the legal person found is stored before
                ' the shared display runs.
                lCodigo = PessoaJuridica.Codigo
                MostraDadosPessoa(pCpfCnpj)
            Else
                'Pessoa não localizada
                MessageBox.Show("Não existe cliente cadastrado com este CNPJ.", "Cliente não Cadastrado!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtCpfCnpj.Focus()
            End If


        End If


    End Sub

#Region " Rotinas do txtCpfCnpj "
    ''' <summary>
    ''' On entry, a masked CPF (14 characters with dots and dash) or a masked CNPJ (18 characters)
    ''' is turned back into digits and fully selected so it can be retyped.
    ''' </summary>
    Private Sub txtCpfCnpj_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCpfCnpj.Enter
        If txtCpfCnpj.Text.Length = 14 Then
            txtCpfCnpj.Text = fDesmascaraCPF(txtCpfCnpj.Text)
        ElseIf txtCpfCnpj.Text.Length = 18 Then
            txtCpfCnpj.Text = fDesmascaraCNPJ(txtCpfCnpj.Text)
        End If
        txtCpfCnpj.SelectionStart = 0
        txtCpfCnpj.SelectionLength = txtCpfCnpj.Text.Length
    End Sub

    Private Sub txtCpfCnpj_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCpfCnpj.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))

        ' Enter moves focus to the consult button, which fires Leave and so runs the lookup.
        ' KeyAscii is zeroed so the Enter key never reaches the box.
        If KeyAscii = 13 Then
            KeyAscii = 0
            btnConsultaCpfCnpj.Focus()
        End If
        ValidaInteiro(KeyAscii)

        ' Any key left at 0 after ValidaInteiro is marked handled and is not typed.
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtCpfCnpj_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCpfCnpj.Leave
        If txtCpfCnpj.Text.Length > 0 Then
            ' The raw digits are saved before the box is masked, since the lookup needs the
            ' unmasked value while the box shows the masked one.
            Dim lCpfCnpj As String = Me.txtCpfCnpj.Text

            If txtCpfCnpj.Text.Length = 11 Then
                txtCpfCnpj.Text = fMascaraCPF(txtCpfCnpj.Text)
                ConsultaCpfCnpj(lCpfCnpj)

            ElseIf txtCpfCnpj.Text.Length = 14 Then
                txtCpfCnpj.Text = fMascaraCNPJ(txtCpfCnpj.Text)
                ConsultaCpfCnpj(lCpfCnpj)

            Else
                MessageBox.Show("O número digitado não um CPF ou CNPJ válido.", "CPF/CNPJ Inválido!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtCpfCnpj.Focus()
            End If
        End If


    End Sub
#End Region

    Private Sub btnConsultaCpfCnpj_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConsultaCpfCnpj.Click
        LimpaTela()

        ' The box is expected to hold the masked value left by txtCpfCnpj_Leave, 14 characters for
        ' a CPF and 18 for a CNPJ. The digits are unmasked before the lookup.
        If txtCpfCnpj.Text.Length = 14 Then
            ConsultaCpfCnpj(fDesmascaraCPF(txtCpfCnpj.Text))
        ElseIf txtCpfCnpj.Text.Length = 18 Then
            ConsultaCpfCnpj(fDesmascaraCNPJ(txtCpfCnpj.Text))
        Else
            MessageBox.Show("O número digitado não um CPF ou CNPJ válido.", "CPF/CNPJ Inválido!", MessageBoxButtons.OK, MessageBoxIcon.Information)
            txtCpfCnpj.Focus()
        End If

    End Sub

    Private Sub btnPesquisaNome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPesquisaNome.Click
        Dim Pesquisa As New consulta_pessoa

        LimpaTela()

        'Passa para tela de pesquisa
        Pesquisa.ShowDialog()
        Pesquisa.Dispose()

        'O retorno será um integer com o codigo da Pessoa
        If Len(g_string) > 0 Then
            lCodigo = CInt(RetiraGString(1))
            If Pessoa.LocalizarCodigo(lCodigo) = True Then
                'Verifica se é CPF ou CNPJ para localizar a PessoaFisica ou Juridica
                If Pessoa.Tipo = 1 Then
                    If PessoaFisica.LocalizarCodigo(lCodigo) = True Then
                        ' The box is filled with the masked value so the consult button can read
                        ' it later. The lookup then runs again from the document number, so the
                        ' screen follows the same path as a typed number.
                        txtCpfCnpj.Text = fMascaraCPF(PessoaFisica.CPF)
                        ConsultaCpfCnpj(PessoaFisica.CPF)
                    End If
                Else
                    If PessoaJuridica.LocalizarCodigo(lCodigo) = True Then
                        txtCpfCnpj.Text = fMascaraCNPJ(PessoaJuridica.CNPJ)
                        ConsultaCpfCnpj(PessoaJuridica.CNPJ)
                    End If
                End If
            End If
        End If

    End Sub

    Private Sub btnDetalhes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDetalhes.Click
        If lCodigo = 0 Then Exit Sub
        Dim cadastroCliente As New cadastroCliente

        ' The detail form reads its request from g_string: the word CONSULTA and the code,
        ' separated by |@|. For code 42 this gives "CONSULTA|@|42|@|".
        g_string = "CONSULTA|@|" & lCodigo & "|@|"
        cadastroCliente.ShowDialog()

    End Sub
End Class
