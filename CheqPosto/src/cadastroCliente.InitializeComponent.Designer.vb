Partial Class cadastroCliente
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents grpDados1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtUF As System.Windows.Forms.TextBox
    Friend WithEvents grpDados2 As System.Windows.Forms.GroupBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(cadastroCliente))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.BtnNovo = New System.Windows.Forms.Button
        Me.btnAlterar = New System.Windows.Forms.Button
        Me.btnExcluir = New System.Windows.Forms.Button
        Me.btnPesquisa = New System.Windows.Forms.Button
        Me.btnSair = New System.Windows.Forms.Button
        Me.btnProximo = New System.Windows.Forms.Button
        Me.btnAnterior = New System.Windows.Forms.Button
        Me.btnUltimo = New System.Windows.Forms.Button
        Me.btnPrimeiro = New System.Windows.Forms.Button
        Me.btnCancelar = New System.Windows.Forms.Button
        Me.btnOk = New System.Windows.Forms.Button
        Me.tabDados = New System.Windows.Forms.TabControl
        Me.TabPage0 = New System.Windows.Forms.TabPage
        Me.grpDados1 = New System.Windows.Forms.GroupBox
        Me.cboAprovado = New System.Windows.Forms.ComboBox
        Me.txtLimiteCredito = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.txtPrazo = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.txtCondicao = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtDataCadastro = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtDataUltimaAlteracao = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.cboTipoCliente = New System.Windows.Forms.ComboBox
        Me.chkbInativo = New System.Windows.Forms.CheckBox
        Me.txtEmail = New System.Windows.Forms.TextBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.txtCEP = New System.Windows.Forms.TextBox
        Me.txtUF = New System.Windows.Forms.TextBox
        Me.txtCidade = New System.Windows.Forms.TextBox
        Me.txtCodigo = New System.Windows.Forms.TextBox
        Me.txtNome = New System.Windows.Forms.TextBox
        Me.txtLogradouro = New System.Windows.Forms.TextBox
        Me.txtBairro = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me._Label3_0 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me._Label30_1 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.grpbPessoaFisica = New System.Windows.Forms.GroupBox
        Me.txtTipoResidencia = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtProfissao = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtTrabalho = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.cboSexo = New System.Windows.Forms.ComboBox
        Me.cboEstadoCivil = New System.Windows.Forms.ComboBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.txtRendaMensal = New System.Windows.Forms.TextBox
        Me._Label3_1 = New System.Windows.Forms.Label
        Me.txtOrgaoEmissor = New System.Windows.Forms.TextBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.txtRG = New System.Windows.Forms.TextBox
        Me.Label37 = New System.Windows.Forms.Label
        Me._Label30_6 = New System.Windows.Forms.Label
        Me.txtDataNascimento = New System.Windows.Forms.TextBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.txtCPF = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.grpbPessoaJuridica = New System.Windows.Forms.GroupBox
        Me.txtProprietario = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtQtdFuncionario = New System.Windows.Forms.TextBox
        Me.Label42 = New System.Windows.Forms.Label
        Me.txtFaturamentoAnual = New System.Windows.Forms.TextBox
        Me.Label41 = New System.Windows.Forms.Label
        Me.txtRamoAtividade = New System.Windows.Forms.TextBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.txtInscricaoEstadual = New System.Windows.Forms.TextBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.txtCNPJ = New System.Windows.Forms.TextBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.grpDados2 = New System.Windows.Forms.GroupBox
        Me.dtgTelefone = New System.Windows.Forms.DataGrid
        Me.txtObservacao = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.grpbReferencia = New System.Windows.Forms.GroupBox
        Me.dtgReferencia = New System.Windows.Forms.DataGrid
        Me.DataGridTableStyle1 = New System.Windows.Forms.DataGridTableStyle
        Me.DataGridTextBoxColumn5 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.DataGridTextBoxColumn6 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.DataGridTextBoxColumn7 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.frm_move = New System.Windows.Forms.GroupBox
        Me.Label3 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Label30 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Button1 = New System.Windows.Forms.Button
        Me.tabDados.SuspendLayout()
        Me.TabPage0.SuspendLayout()
        Me.grpDados1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.grpbPessoaFisica.SuspendLayout()
        Me.grpbPessoaJuridica.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.grpDados2.SuspendLayout()
        CType(Me.dtgTelefone, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.grpbReferencia.SuspendLayout()
        CType(Me.dtgReferencia, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frm_move.SuspendLayout()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label30, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BtnNovo
        '
        Me.BtnNovo.Anchor = (System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left)
        Me.BtnNovo.BackColor = System.Drawing.SystemColors.Control
        Me.BtnNovo.Cursor = System.Windows.Forms.Cursors.Default
        Me.BtnNovo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnNovo.Image = CType(resources.GetObject("BtnNovo.Image"), System.Drawing.Image)
        Me.BtnNovo.Location = New System.Drawing.Point(4, 460)
        Me.BtnNovo.Name = "BtnNovo"
        Me.BtnNovo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BtnNovo.Size = New System.Drawing.Size(53, 57)
        Me.BtnNovo.TabIndex = 108
        Me.BtnNovo.Text = "&Novo"
        Me.BtnNovo.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.BtnNovo, "Cria um novo registro.")
        '
        'btnAlterar
        '
        Me.btnAlterar.Anchor = (System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left)
        Me.btnAlterar.BackColor = System.Drawing.SystemColors.Control
        Me.btnAlterar.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnAlterar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnAlterar.Image = CType(resources.GetObject("btnAlterar.Image"), System.Drawing.Image)
        Me.btnAlterar.Location = New System.Drawing.Point(64, 460)
        Me.btnAlterar.Name = "btnAlterar"
        Me.btnAlterar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnAlterar.Size = New System.Drawing.Size(53, 57)
        Me.btnAlterar.TabIndex = 109
        Me.btnAlterar.Text = "&Alterar"
        Me.btnAlterar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.btnAlterar, "Altera o registro atual.")
        '
        'btnExcluir
        '
        Me.btnExcluir.Anchor = (System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left)
        Me.btnExcluir.BackColor = System.Drawing.SystemColors.Control
        Me.btnExcluir.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnExcluir.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnExcluir.Image = CType(resources.GetObject("btnExcluir.Image"), System.Drawing.Image)
        Me.btnExcluir.Location = New System.Drawing.Point(124, 460)
        Me.btnExcluir.Name = "btnExcluir"
        Me.btnExcluir.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnExcluir.Size = New System.Drawing.Size(53, 57)
        Me.btnExcluir.TabIndex = 110
        Me.btnExcluir.Text = "&Excluir"
        Me.btnExcluir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.btnExcluir, "Exclui o registro atual.")
        '
        'btnPesquisa
        '
        Me.btnPesquisa.Anchor = (System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left)
        Me.btnPesquisa.BackColor = System.Drawing.SystemColors.Control
        Me.btnPesquisa.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnPesquisa.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnPesquisa.Image = CType(resources.GetObject("btnPesquisa.Image"), System.Drawing.Image)
        Me.btnPesquisa.Location = New System.Drawing.Point(184, 460)
        Me.btnPesquisa.Name = "btnPesquisa"
        Me.btnPesquisa.Size = New System.Drawing.Size(53, 57)
        Me.btnPesquisa.TabIndex = 111
        Me.btnPesquisa.Text = "&Pesq."
        Me.btnPesquisa.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.btnPesquisa, "Pesquisa um registro específico.")
        '
        'btnSair
        '
        Me.btnSair.Anchor = (System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left)
        Me.btnSair.BackColor = System.Drawing.SystemColors.Control
        Me.btnSair.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnSair.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnSair.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSair.Image = CType(resources.GetObject("btnSair.Image"), System.Drawing.Image)
        Me.btnSair.Location = New System.Drawing.Point(244, 460)
        Me.btnSair.Name = "btnSair"
        Me.btnSair.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnSair.Size = New System.Drawing.Size(53, 57)
        Me.btnSair.TabIndex = 112
        Me.btnSair.Text = "&Sair"
        Me.btnSair.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.btnSair, "Sai e fecha esta janela.")
        '
        'btnProximo
        '
        Me.btnProximo.BackColor = System.Drawing.SystemColors.Control
        Me.btnProximo.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnProximo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnProximo.Image = CType(resources.GetObject("btnProximo.Image"), System.Drawing.Image)
        Me.btnProximo.Location = New System.Drawing.Point(80, 16)
        Me.btnProximo.Name = "btnProximo"
        Me.btnProximo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnProximo.Size = New System.Drawing.Size(25, 41)
        Me.btnProximo.TabIndex = 116
        Me.btnProximo.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.btnProximo, "Vai para o próximo registro.")
        '
        'btnAnterior
        '
        Me.btnAnterior.BackColor = System.Drawing.SystemColors.Control
        Me.btnAnterior.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnAnterior.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnAnterior.Image = CType(resources.GetObject("btnAnterior.Image"), System.Drawing.Image)
        Me.btnAnterior.Location = New System.Drawing.Point(40, 16)
        Me.btnAnterior.Name = "btnAnterior"
        Me.btnAnterior.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnAnterior.Size = New System.Drawing.Size(25, 41)
        Me.btnAnterior.TabIndex = 115
        Me.btnAnterior.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.btnAnterior, "Vai para o registro anterior.")
        '
        'btnUltimo
        '
        Me.btnUltimo.BackColor = System.Drawing.SystemColors.Control
        Me.btnUltimo.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnUltimo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnUltimo.Image = CType(resources.GetObject("btnUltimo.Image"), System.Drawing.Image)
        Me.btnUltimo.Location = New System.Drawing.Point(112, 16)
        Me.btnUltimo.Name = "btnUltimo"
        Me.btnUltimo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnUltimo.Size = New System.Drawing.Size(25, 41)
        Me.btnUltimo.TabIndex = 117
        Me.btnUltimo.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.btnUltimo, "Vai para o último registro.")
        '
        'btnPrimeiro
        '
        Me.btnPrimeiro.BackColor = System.Drawing.SystemColors.Control
        Me.btnPrimeiro.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnPrimeiro.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnPrimeiro.Image = CType(resources.GetObject("btnPrimeiro.Image"), System.Drawing.Image)
        Me.btnPrimeiro.Location = New System.Drawing.Point(8, 16)
        Me.btnPrimeiro.Name = "btnPrimeiro"
        Me.btnPrimeiro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnPrimeiro.Size = New System.Drawing.Size(25, 41)
        Me.btnPrimeiro.TabIndex = 114
        Me.btnPrimeiro.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.btnPrimeiro, "Vai para o primeiro registro.")
        '
        'btnCancelar
        '
        Me.btnCancelar.Anchor = (System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right)
        Me.btnCancelar.BackColor = System.Drawing.SystemColors.Control
        Me.btnCancelar.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnCancelar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCancelar.Image = CType(resources.GetObject("btnCancelar.Image"), System.Drawing.Image)
        Me.btnCancelar.Location = New System.Drawing.Point(624, 460)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.btnCancelar.Size = New System.Drawing.Size(53, 57)
        Me.btnCancelar.TabIndex = 107
        Me.btnCancelar.Text = "&Cancelar"
        Me.btnCancelar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.btnCancelar, "Cancela o registro atual.")
        '
        'btnOk
        '
        Me.btnOk.Anchor = (System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right)
        Me.btnOk.BackColor = System.Drawing.SystemColors.Control
        Me.btnOk.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnOk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnOk.Image = CType(resources.GetObject("btnOk.Image"), System.Drawing.Image)
        Me.btnOk.Location = New System.Drawing.Point(564, 460)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnOk.Size = New System.Drawing.Size(53, 57)
        Me.btnOk.TabIndex = 106
        Me.btnOk.Text = "&Ok"
        Me.btnOk.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.btnOk, "Confirma o registro atual.")
        '
        'tabDados
        '
        Me.tabDados.Anchor = (((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right)
        Me.tabDados.Controls.Add(Me.TabPage0)
        Me.tabDados.Controls.Add(Me.TabPage3)
        Me.tabDados.Controls.Add(Me.TabPage1)
        Me.tabDados.Controls.Add(Me.TabPage2)
        Me.tabDados.ItemSize = New System.Drawing.Size(42, 18)
        Me.tabDados.Location = New System.Drawing.Point(4, 0)
        Me.tabDados.Name = "tabDados"
        Me.tabDados.SelectedIndex = 0
        Me.tabDados.Size = New System.Drawing.Size(673, 448)
        Me.tabDados.TabIndex = 0
        '
        'TabPage0
        '
        Me.TabPage0.Controls.Add(Me.grpDados1)
        Me.TabPage0.Controls.Add(Me.Label12)
        Me.TabPage0.Location = New System.Drawing.Point(4, 22)
        Me.TabPage0.Name = "TabPage0"
        Me.TabPage0.Size = New System.Drawing.Size(665, 422)
        Me.TabPage0.TabIndex = 0
        Me.TabPage0.Text = "Dados Pessoais"
        '
        'grpDados1
        '
        Me.grpDados1.Controls.Add(Me.cboAprovado)
        Me.grpDados1.Controls.Add(Me.txtLimiteCredito)
        Me.grpDados1.Controls.Add(Me.Label20)
        Me.grpDados1.Controls.Add(Me.txtPrazo)
        Me.grpDados1.Controls.Add(Me.Label19)
        Me.grpDados1.Controls.Add(Me.Label18)
        Me.grpDados1.Controls.Add(Me.txtCondicao)
        Me.grpDados1.Controls.Add(Me.Label16)
        Me.grpDados1.Controls.Add(Me.txtDataCadastro)
        Me.grpDados1.Controls.Add(Me.Label11)
        Me.grpDados1.Controls.Add(Me.txtDataUltimaAlteracao)
        Me.grpDados1.Controls.Add(Me.Label13)
        Me.grpDados1.Controls.Add(Me.cboTipoCliente)
        Me.grpDados1.Controls.Add(Me.chkbInativo)
        Me.grpDados1.Controls.Add(Me.txtEmail)
        Me.grpDados1.Controls.Add(Me.Label34)
        Me.grpDados1.Controls.Add(Me.txtCEP)
        Me.grpDados1.Controls.Add(Me.txtUF)
        Me.grpDados1.Controls.Add(Me.txtCidade)
        Me.grpDados1.Controls.Add(Me.txtCodigo)
        Me.grpDados1.Controls.Add(Me.txtNome)
        Me.grpDados1.Controls.Add(Me.txtLogradouro)
        Me.grpDados1.Controls.Add(Me.txtBairro)
        Me.grpDados1.Controls.Add(Me.Label9)
        Me.grpDados1.Controls.Add(Me.Label8)
        Me.grpDados1.Controls.Add(Me.Label7)
        Me.grpDados1.Controls.Add(Me.Label1)
        Me.grpDados1.Controls.Add(Me.Label2)
        Me.grpDados1.Controls.Add(Me._Label3_0)
        Me.grpDados1.Controls.Add(Me.Label4)
        Me.grpDados1.Controls.Add(Me.Label31)
        Me.grpDados1.Controls.Add(Me._Label30_1)
        Me.grpDados1.Location = New System.Drawing.Point(4, 4)
        Me.grpDados1.Name = "grpDados1"
        Me.grpDados1.Size = New System.Drawing.Size(660, 396)
        Me.grpDados1.TabIndex = 1
        Me.grpDados1.TabStop = False
        '
        'cboAprovado
        '
        Me.cboAprovado.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAprovado.Location = New System.Drawing.Point(520, 208)
        Me.cboAprovado.Name = "cboAprovado"
        Me.cboAprovado.Size = New System.Drawing.Size(64, 21)
        Me.cboAprovado.TabIndex = 25
        '
        'txtLimiteCredito
        '
        Me.txtLimiteCredito.AcceptsReturn = True
        Me.txtLimiteCredito.AutoSize = False
        Me.txtLimiteCredito.BackColor = System.Drawing.SystemColors.Window
        Me.txtLimiteCredito.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtLimiteCredito.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLimiteCredito.Location = New System.Drawing.Point(520, 232)
        Me.txtLimiteCredito.MaxLength = 10
        Me.txtLimiteCredito.Name = "txtLimiteCredito"
        Me.txtLimiteCredito.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLimiteCredito.Size = New System.Drawing.Size(73, 19)
        Me.txtLimiteCredito.TabIndex = 29
        Me.txtLimiteCredito.Text = ""
        Me.txtLimiteCredito.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.SystemColors.Control
        Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(376, 232)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label20.Size = New System.Drawing.Size(140, 17)
        Me.Label20.TabIndex = 28
        Me.Label20.Text = "Limite de Crédito"
        '
        'txtPrazo
        '
        Me.txtPrazo.AcceptsReturn = True
        Me.txtPrazo.AutoSize = False
        Me.txtPrazo.BackColor = System.Drawing.SystemColors.Window
        Me.txtPrazo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPrazo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPrazo.Location = New System.Drawing.Point(152, 232)
        Me.txtPrazo.MaxLength = 2
        Me.txtPrazo.Name = "txtPrazo"
        Me.txtPrazo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPrazo.Size = New System.Drawing.Size(24, 19)
        Me.txtPrazo.TabIndex = 27
        Me.txtPrazo.Text = ""
        Me.txtPrazo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.SystemColors.Control
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(8, 232)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(140, 17)
        Me.Label19.TabIndex = 26
        Me.Label19.Text = "Prazo"
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.SystemColors.Control
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(376, 208)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label18.Size = New System.Drawing.Size(140, 17)
        Me.Label18.TabIndex = 24
        Me.Label18.Text = "Crédito Aprovado"
        '
        'txtCondicao
        '
        Me.txtCondicao.AcceptsReturn = True
        Me.txtCondicao.AutoSize = False
        Me.txtCondicao.BackColor = System.Drawing.SystemColors.Window
        Me.txtCondicao.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCondicao.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCondicao.Location = New System.Drawing.Point(152, 208)
        Me.txtCondicao.MaxLength = 1
        Me.txtCondicao.Name = "txtCondicao"
        Me.txtCondicao.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCondicao.Size = New System.Drawing.Size(16, 19)
        Me.txtCondicao.TabIndex = 23
        Me.txtCondicao.Text = ""
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.SystemColors.Control
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(8, 208)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(140, 17)
        Me.Label16.TabIndex = 22
        Me.Label16.Text = "Condição"
        '
        'txtDataCadastro
        '
        Me.txtDataCadastro.Location = New System.Drawing.Point(152, 256)
        Me.txtDataCadastro.Name = "txtDataCadastro"
        Me.txtDataCadastro.Size = New System.Drawing.Size(80, 20)
        Me.txtDataCadastro.TabIndex = 31
        Me.txtDataCadastro.Text = ""
        Me.txtDataCadastro.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(8, 256)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(140, 17)
        Me.Label11.TabIndex = 30
        Me.Label11.Text = "Data do cadastro"
        '
        'txtDataUltimaAlteracao
        '
        Me.txtDataUltimaAlteracao.Location = New System.Drawing.Point(520, 256)
        Me.txtDataUltimaAlteracao.Name = "txtDataUltimaAlteracao"
        Me.txtDataUltimaAlteracao.Size = New System.Drawing.Size(80, 20)
        Me.txtDataUltimaAlteracao.TabIndex = 33
        Me.txtDataUltimaAlteracao.Text = ""
        Me.txtDataUltimaAlteracao.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(376, 256)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(140, 17)
        Me.Label13.TabIndex = 32
        Me.Label13.Text = "Data da última alteração"
        '
        'cboTipoCliente
        '
        Me.cboTipoCliente.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTipoCliente.Location = New System.Drawing.Point(152, 180)
        Me.cboTipoCliente.Name = "cboTipoCliente"
        Me.cboTipoCliente.Size = New System.Drawing.Size(172, 21)
        Me.cboTipoCliente.TabIndex = 21
        '
        'chkbInativo
        '
        Me.chkbInativo.Location = New System.Drawing.Point(524, 12)
        Me.chkbInativo.Name = "chkbInativo"
        Me.chkbInativo.Size = New System.Drawing.Size(32, 20)
        Me.chkbInativo.TabIndex = 5
        '
        'txtEmail
        '
        Me.txtEmail.AutoSize = False
        Me.txtEmail.BackColor = System.Drawing.SystemColors.Window
        Me.txtEmail.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtEmail.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtEmail.Location = New System.Drawing.Point(152, 156)
        Me.txtEmail.MaxLength = 40
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtEmail.Size = New System.Drawing.Size(321, 19)
        Me.txtEmail.TabIndex = 19
        Me.txtEmail.Text = ""
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.SystemColors.Control
        Me.Label34.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label34.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label34.Location = New System.Drawing.Point(8, 156)
        Me.Label34.Name = "Label34"
        Me.Label34.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label34.Size = New System.Drawing.Size(140, 17)
        Me.Label34.TabIndex = 18
        Me.Label34.Text = "Email"
        '
        'txtCEP
        '
        Me.txtCEP.AutoSize = False
        Me.txtCEP.BackColor = System.Drawing.SystemColors.Window
        Me.txtCEP.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCEP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCEP.Location = New System.Drawing.Point(152, 132)
        Me.txtCEP.MaxLength = 8
        Me.txtCEP.Name = "txtCEP"
        Me.txtCEP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCEP.Size = New System.Drawing.Size(81, 19)
        Me.txtCEP.TabIndex = 17
        Me.txtCEP.Text = ""
        '
        'txtUF
        '
        Me.txtUF.BackColor = System.Drawing.SystemColors.Window
        Me.txtUF.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtUF.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtUF.Location = New System.Drawing.Point(520, 108)
        Me.txtUF.MaxLength = 2
        Me.txtUF.Name = "txtUF"
        Me.txtUF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtUF.Size = New System.Drawing.Size(25, 20)
        Me.txtUF.TabIndex = 15
        Me.txtUF.Text = ""
        '
        'txtCidade
        '
        Me.txtCidade.AutoSize = False
        Me.txtCidade.BackColor = System.Drawing.SystemColors.Window
        Me.txtCidade.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCidade.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCidade.Location = New System.Drawing.Point(152, 108)
        Me.txtCidade.MaxLength = 20
        Me.txtCidade.Name = "txtCidade"
        Me.txtCidade.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCidade.Size = New System.Drawing.Size(169, 19)
        Me.txtCidade.TabIndex = 13
        Me.txtCidade.Text = ""
        '
        'txtCodigo
        '
        Me.txtCodigo.AutoSize = False
        Me.txtCodigo.BackColor = System.Drawing.SystemColors.Window
        Me.txtCodigo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCodigo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCodigo.Location = New System.Drawing.Point(152, 12)
        Me.txtCodigo.MaxLength = 9
        Me.txtCodigo.Name = "txtCodigo"
        Me.txtCodigo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCodigo.Size = New System.Drawing.Size(64, 19)
        Me.txtCodigo.TabIndex = 3
        Me.txtCodigo.TabStop = False
        Me.txtCodigo.Text = ""
        '
        'txtNome
        '
        Me.txtNome.AutoSize = False
        Me.txtNome.BackColor = System.Drawing.SystemColors.Window
        Me.txtNome.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNome.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNome.Location = New System.Drawing.Point(152, 36)
        Me.txtNome.MaxLength = 40
        Me.txtNome.Name = "txtNome"
        Me.txtNome.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNome.Size = New System.Drawing.Size(321, 19)
        Me.txtNome.TabIndex = 7
        Me.txtNome.Text = ""
        '
        'txtLogradouro
        '
        Me.txtLogradouro.AutoSize = False
        Me.txtLogradouro.BackColor = System.Drawing.SystemColors.Window
        Me.txtLogradouro.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtLogradouro.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLogradouro.Location = New System.Drawing.Point(152, 60)
        Me.txtLogradouro.MaxLength = 40
        Me.txtLogradouro.Name = "txtLogradouro"
        Me.txtLogradouro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLogradouro.Size = New System.Drawing.Size(321, 19)
        Me.txtLogradouro.TabIndex = 9
        Me.txtLogradouro.Text = ""
        '
        'txtBairro
        '
        Me.txtBairro.AutoSize = False
        Me.txtBairro.BackColor = System.Drawing.SystemColors.Window
        Me.txtBairro.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBairro.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBairro.Location = New System.Drawing.Point(152, 84)
        Me.txtBairro.MaxLength = 30
        Me.txtBairro.Name = "txtBairro"
        Me.txtBairro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBairro.Size = New System.Drawing.Size(249, 19)
        Me.txtBairro.TabIndex = 11
        Me.txtBairro.Text = ""
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(8, 132)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(140, 17)
        Me.Label9.TabIndex = 16
        Me.Label9.Text = "C.E.P."
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(388, 108)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(128, 17)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "Unidade de Federação"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(8, 108)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(140, 17)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "Cidade"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(8, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(140, 17)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Código"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(8, 36)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(140, 17)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Nome"
        '
        '_Label3_0
        '
        Me._Label3_0.BackColor = System.Drawing.SystemColors.Control
        Me._Label3_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label3_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label3_0.Location = New System.Drawing.Point(8, 60)
        Me._Label3_0.Name = "_Label3_0"
        Me._Label3_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label3_0.Size = New System.Drawing.Size(140, 17)
        Me._Label3_0.TabIndex = 8
        Me._Label3_0.Text = "Endereço"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(8, 84)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(140, 17)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Bairro"
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.SystemColors.Control
        Me.Label31.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label31.Location = New System.Drawing.Point(420, 12)
        Me.Label31.Name = "Label31"
        Me.Label31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label31.Size = New System.Drawing.Size(97, 17)
        Me.Label31.TabIndex = 4
        Me.Label31.Text = "Cliente Inativo"
        '
        '_Label30_1
        '
        Me._Label30_1.BackColor = System.Drawing.SystemColors.Control
        Me._Label30_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label30_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label30_1.Location = New System.Drawing.Point(8, 180)
        Me._Label30_1.Name = "_Label30_1"
        Me._Label30_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label30_1.Size = New System.Drawing.Size(140, 17)
        Me._Label30_1.TabIndex = 20
        Me._Label30_1.Text = "Tipo de Cliente"
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(0, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(1, 1)
        Me.Label12.TabIndex = 118
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.grpbPessoaFisica)
        Me.TabPage3.Controls.Add(Me.grpbPessoaJuridica)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(665, 422)
        Me.TabPage3.TabIndex = 3
        Me.TabPage3.Text = "Dados Pessoais II"
        '
        'grpbPessoaFisica
        '
        Me.grpbPessoaFisica.Controls.Add(Me.txtTipoResidencia)
        Me.grpbPessoaFisica.Controls.Add(Me.Label17)
        Me.grpbPessoaFisica.Controls.Add(Me.txtProfissao)
        Me.grpbPessoaFisica.Controls.Add(Me.Label15)
        Me.grpbPessoaFisica.Controls.Add(Me.txtTrabalho)
        Me.grpbPessoaFisica.Controls.Add(Me.Label14)
        Me.grpbPessoaFisica.Controls.Add(Me.cboSexo)
        Me.grpbPessoaFisica.Controls.Add(Me.cboEstadoCivil)
        Me.grpbPessoaFisica.Controls.Add(Me.Label38)
        Me.grpbPessoaFisica.Controls.Add(Me.txtRendaMensal)
        Me.grpbPessoaFisica.Controls.Add(Me._Label3_1)
        Me.grpbPessoaFisica.Controls.Add(Me.txtOrgaoEmissor)
        Me.grpbPessoaFisica.Controls.Add(Me.Label32)
        Me.grpbPessoaFisica.Controls.Add(Me.txtRG)
        Me.grpbPessoaFisica.Controls.Add(Me.Label37)
        Me.grpbPessoaFisica.Controls.Add(Me._Label30_6)
        Me.grpbPessoaFisica.Controls.Add(Me.txtDataNascimento)
        Me.grpbPessoaFisica.Controls.Add(Me.Label36)
        Me.grpbPessoaFisica.Controls.Add(Me.txtCPF)
        Me.grpbPessoaFisica.Controls.Add(Me.Label5)
        Me.grpbPessoaFisica.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpbPessoaFisica.Location = New System.Drawing.Point(8, 132)
        Me.grpbPessoaFisica.Name = "grpbPessoaFisica"
        Me.grpbPessoaFisica.Size = New System.Drawing.Size(652, 620)
        Me.grpbPessoaFisica.TabIndex = 39
        Me.grpbPessoaFisica.TabStop = False
        Me.grpbPessoaFisica.Visible = False
        '
        'txtTipoResidencia
        '
        Me.txtTipoResidencia.AcceptsReturn = True
        Me.txtTipoResidencia.AutoSize = False
        Me.txtTipoResidencia.BackColor = System.Drawing.SystemColors.Window
        Me.txtTipoResidencia.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTipoResidencia.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTipoResidencia.Location = New System.Drawing.Point(148, 204)
        Me.txtTipoResidencia.MaxLength = 10
        Me.txtTipoResidencia.Name = "txtTipoResidencia"
        Me.txtTipoResidencia.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTipoResidencia.Size = New System.Drawing.Size(132, 19)
        Me.txtTipoResidencia.TabIndex = 44
        Me.txtTipoResidencia.Text = ""
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.SystemColors.Control
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(4, 204)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(140, 17)
        Me.Label17.TabIndex = 43
        Me.Label17.Text = "Residencia"
        '
        'txtProfissao
        '
        Me.txtProfissao.AutoSize = False
        Me.txtProfissao.BackColor = System.Drawing.SystemColors.Window
        Me.txtProfissao.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtProfissao.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtProfissao.Location = New System.Drawing.Point(148, 180)
        Me.txtProfissao.MaxLength = 30
        Me.txtProfissao.Name = "txtProfissao"
        Me.txtProfissao.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtProfissao.Size = New System.Drawing.Size(296, 19)
        Me.txtProfissao.TabIndex = 40
        Me.txtProfissao.Text = ""
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.SystemColors.Control
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(4, 180)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(140, 17)
        Me.Label15.TabIndex = 39
        Me.Label15.Text = "Profissão"
        '
        'txtTrabalho
        '
        Me.txtTrabalho.AutoSize = False
        Me.txtTrabalho.BackColor = System.Drawing.SystemColors.Window
        Me.txtTrabalho.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTrabalho.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTrabalho.Location = New System.Drawing.Point(148, 157)
        Me.txtTrabalho.MaxLength = 40
        Me.txtTrabalho.Name = "txtTrabalho"
        Me.txtTrabalho.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTrabalho.Size = New System.Drawing.Size(396, 19)
        Me.txtTrabalho.TabIndex = 38
        Me.txtTrabalho.Text = ""
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.SystemColors.Control
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(4, 156)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(140, 17)
        Me.Label14.TabIndex = 37
        Me.Label14.Text = "Trabalho"
        '
        'cboSexo
        '
        Me.cboSexo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSexo.Location = New System.Drawing.Point(148, 60)
        Me.cboSexo.Name = "cboSexo"
        Me.cboSexo.Size = New System.Drawing.Size(132, 21)
        Me.cboSexo.TabIndex = 28
        '
        'cboEstadoCivil
        '
        Me.cboEstadoCivil.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEstadoCivil.Location = New System.Drawing.Point(148, 132)
        Me.cboEstadoCivil.Name = "cboEstadoCivil"
        Me.cboEstadoCivil.Size = New System.Drawing.Size(172, 21)
        Me.cboEstadoCivil.TabIndex = 36
        '
        'Label38
        '
        Me.Label38.BackColor = System.Drawing.SystemColors.Control
        Me.Label38.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label38.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label38.Location = New System.Drawing.Point(4, 132)
        Me.Label38.Name = "Label38"
        Me.Label38.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label38.Size = New System.Drawing.Size(140, 17)
        Me.Label38.TabIndex = 35
        Me.Label38.Text = "Estado civil"
        '
        'txtRendaMensal
        '
        Me.txtRendaMensal.AcceptsReturn = True
        Me.txtRendaMensal.AutoSize = False
        Me.txtRendaMensal.BackColor = System.Drawing.SystemColors.Window
        Me.txtRendaMensal.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRendaMensal.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRendaMensal.Location = New System.Drawing.Point(148, 108)
        Me.txtRendaMensal.MaxLength = 10
        Me.txtRendaMensal.Name = "txtRendaMensal"
        Me.txtRendaMensal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRendaMensal.Size = New System.Drawing.Size(73, 19)
        Me.txtRendaMensal.TabIndex = 34
        Me.txtRendaMensal.Text = ""
        Me.txtRendaMensal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_Label3_1
        '
        Me._Label3_1.BackColor = System.Drawing.SystemColors.Control
        Me._Label3_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label3_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label3_1.Location = New System.Drawing.Point(4, 108)
        Me._Label3_1.Name = "_Label3_1"
        Me._Label3_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label3_1.Size = New System.Drawing.Size(140, 17)
        Me._Label3_1.TabIndex = 33
        Me._Label3_1.Text = "Renda Mensal"
        '
        'txtOrgaoEmissor
        '
        Me.txtOrgaoEmissor.AcceptsReturn = True
        Me.txtOrgaoEmissor.AutoSize = False
        Me.txtOrgaoEmissor.BackColor = System.Drawing.SystemColors.Window
        Me.txtOrgaoEmissor.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtOrgaoEmissor.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtOrgaoEmissor.Location = New System.Drawing.Point(448, 84)
        Me.txtOrgaoEmissor.MaxLength = 10
        Me.txtOrgaoEmissor.Name = "txtOrgaoEmissor"
        Me.txtOrgaoEmissor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtOrgaoEmissor.Size = New System.Drawing.Size(73, 19)
        Me.txtOrgaoEmissor.TabIndex = 32
        Me.txtOrgaoEmissor.Text = ""
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.SystemColors.Control
        Me.Label32.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label32.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label32.Location = New System.Drawing.Point(344, 84)
        Me.Label32.Name = "Label32"
        Me.Label32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label32.Size = New System.Drawing.Size(97, 17)
        Me.Label32.TabIndex = 31
        Me.Label32.Text = "Órgão Emissor"
        '
        'txtRG
        '
        Me.txtRG.AutoSize = False
        Me.txtRG.BackColor = System.Drawing.SystemColors.Window
        Me.txtRG.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRG.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRG.Location = New System.Drawing.Point(148, 84)
        Me.txtRG.MaxLength = 14
        Me.txtRG.Name = "txtRG"
        Me.txtRG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRG.Size = New System.Drawing.Size(132, 19)
        Me.txtRG.TabIndex = 30
        Me.txtRG.Text = ""
        '
        'Label37
        '
        Me.Label37.BackColor = System.Drawing.SystemColors.Control
        Me.Label37.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label37.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label37.Location = New System.Drawing.Point(4, 84)
        Me.Label37.Name = "Label37"
        Me.Label37.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label37.Size = New System.Drawing.Size(140, 17)
        Me.Label37.TabIndex = 29
        Me.Label37.Text = "Identidade"
        '
        '_Label30_6
        '
        Me._Label30_6.BackColor = System.Drawing.SystemColors.Control
        Me._Label30_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label30_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label30_6.Location = New System.Drawing.Point(4, 60)
        Me._Label30_6.Name = "_Label30_6"
        Me._Label30_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label30_6.Size = New System.Drawing.Size(140, 17)
        Me._Label30_6.TabIndex = 27
        Me._Label30_6.Text = "Sexo"
        '
        'txtDataNascimento
        '
        Me.txtDataNascimento.Location = New System.Drawing.Point(148, 36)
        Me.txtDataNascimento.Name = "txtDataNascimento"
        Me.txtDataNascimento.Size = New System.Drawing.Size(80, 20)
        Me.txtDataNascimento.TabIndex = 26
        Me.txtDataNascimento.Text = ""
        Me.txtDataNascimento.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.SystemColors.Control
        Me.Label36.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label36.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label36.Location = New System.Drawing.Point(4, 36)
        Me.Label36.Name = "Label36"
        Me.Label36.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label36.Size = New System.Drawing.Size(140, 17)
        Me.Label36.TabIndex = 25
        Me.Label36.Text = "&Data do nascimento"
        '
        'txtCPF
        '
        Me.txtCPF.AcceptsReturn = True
        Me.txtCPF.AutoSize = False
        Me.txtCPF.BackColor = System.Drawing.SystemColors.Window
        Me.txtCPF.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCPF.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCPF.Location = New System.Drawing.Point(148, 12)
        Me.txtCPF.MaxLength = 20
        Me.txtCPF.Name = "txtCPF"
        Me.txtCPF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCPF.Size = New System.Drawing.Size(169, 19)
        Me.txtCPF.TabIndex = 24
        Me.txtCPF.Text = ""
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(4, 12)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(140, 17)
        Me.Label5.TabIndex = 23
        Me.Label5.Text = "C.P.F."
        '
        'grpbPessoaJuridica
        '
        Me.grpbPessoaJuridica.Controls.Add(Me.txtProprietario)
        Me.grpbPessoaJuridica.Controls.Add(Me.Label6)
        Me.grpbPessoaJuridica.Controls.Add(Me.txtQtdFuncionario)
        Me.grpbPessoaJuridica.Controls.Add(Me.Label42)
        Me.grpbPessoaJuridica.Controls.Add(Me.txtFaturamentoAnual)
        Me.grpbPessoaJuridica.Controls.Add(Me.Label41)
        Me.grpbPessoaJuridica.Controls.Add(Me.txtRamoAtividade)
        Me.grpbPessoaJuridica.Controls.Add(Me.Label40)
        Me.grpbPessoaJuridica.Controls.Add(Me.txtInscricaoEstadual)
        Me.grpbPessoaJuridica.Controls.Add(Me.Label39)
        Me.grpbPessoaJuridica.Controls.Add(Me.txtCNPJ)
        Me.grpbPessoaJuridica.Controls.Add(Me.Label35)
        Me.grpbPessoaJuridica.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.grpbPessoaJuridica.Location = New System.Drawing.Point(4, 8)
        Me.grpbPessoaJuridica.Name = "grpbPessoaJuridica"
        Me.grpbPessoaJuridica.Size = New System.Drawing.Size(656, 260)
        Me.grpbPessoaJuridica.TabIndex = 38
        Me.grpbPessoaJuridica.TabStop = False
        Me.grpbPessoaJuridica.Visible = False
        '
        'txtProprietario
        '
        Me.txtProprietario.AutoSize = False
        Me.txtProprietario.BackColor = System.Drawing.SystemColors.Window
        Me.txtProprietario.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtProprietario.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtProprietario.Location = New System.Drawing.Point(148, 132)
        Me.txtProprietario.MaxLength = 40
        Me.txtProprietario.Name = "txtProprietario"
        Me.txtProprietario.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtProprietario.Size = New System.Drawing.Size(321, 19)
        Me.txtProprietario.TabIndex = 49
        Me.txtProprietario.Text = ""
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(4, 132)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(136, 17)
        Me.Label6.TabIndex = 48
        Me.Label6.Text = "Proprietário"
        '
        'txtQtdFuncionario
        '
        Me.txtQtdFuncionario.AcceptsReturn = True
        Me.txtQtdFuncionario.AutoSize = False
        Me.txtQtdFuncionario.BackColor = System.Drawing.SystemColors.Window
        Me.txtQtdFuncionario.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtQtdFuncionario.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtQtdFuncionario.Location = New System.Drawing.Point(148, 108)
        Me.txtQtdFuncionario.MaxLength = 10
        Me.txtQtdFuncionario.Name = "txtQtdFuncionario"
        Me.txtQtdFuncionario.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtQtdFuncionario.Size = New System.Drawing.Size(36, 19)
        Me.txtQtdFuncionario.TabIndex = 47
        Me.txtQtdFuncionario.Text = ""
        Me.txtQtdFuncionario.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label42
        '
        Me.Label42.BackColor = System.Drawing.SystemColors.Control
        Me.Label42.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label42.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label42.Location = New System.Drawing.Point(4, 108)
        Me.Label42.Name = "Label42"
        Me.Label42.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label42.Size = New System.Drawing.Size(140, 17)
        Me.Label42.TabIndex = 46
        Me.Label42.Text = "Quant. de Funcionarios"
        '
        'txtFaturamentoAnual
        '
        Me.txtFaturamentoAnual.AcceptsReturn = True
        Me.txtFaturamentoAnual.AutoSize = False
        Me.txtFaturamentoAnual.BackColor = System.Drawing.SystemColors.Window
        Me.txtFaturamentoAnual.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFaturamentoAnual.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFaturamentoAnual.Location = New System.Drawing.Point(148, 84)
        Me.txtFaturamentoAnual.MaxLength = 15
        Me.txtFaturamentoAnual.Name = "txtFaturamentoAnual"
        Me.txtFaturamentoAnual.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFaturamentoAnual.Size = New System.Drawing.Size(96, 19)
        Me.txtFaturamentoAnual.TabIndex = 45
        Me.txtFaturamentoAnual.Text = ""
        Me.txtFaturamentoAnual.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label41
        '
        Me.Label41.BackColor = System.Drawing.SystemColors.Control
        Me.Label41.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label41.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label41.Location = New System.Drawing.Point(4, 84)
        Me.Label41.Name = "Label41"
        Me.Label41.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label41.Size = New System.Drawing.Size(140, 17)
        Me.Label41.TabIndex = 44
        Me.Label41.Text = "Faturamento Anual"
        '
        'txtRamoAtividade
        '
        Me.txtRamoAtividade.AutoSize = False
        Me.txtRamoAtividade.BackColor = System.Drawing.SystemColors.Window
        Me.txtRamoAtividade.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRamoAtividade.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRamoAtividade.Location = New System.Drawing.Point(148, 60)
        Me.txtRamoAtividade.MaxLength = 40
        Me.txtRamoAtividade.Name = "txtRamoAtividade"
        Me.txtRamoAtividade.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRamoAtividade.Size = New System.Drawing.Size(321, 19)
        Me.txtRamoAtividade.TabIndex = 43
        Me.txtRamoAtividade.Text = ""
        '
        'Label40
        '
        Me.Label40.BackColor = System.Drawing.SystemColors.Control
        Me.Label40.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label40.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label40.Location = New System.Drawing.Point(4, 60)
        Me.Label40.Name = "Label40"
        Me.Label40.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label40.Size = New System.Drawing.Size(140, 17)
        Me.Label40.TabIndex = 42
        Me.Label40.Text = "Ramo de Atividade"
        '
        'txtInscricaoEstadual
        '
        Me.txtInscricaoEstadual.AcceptsReturn = True
        Me.txtInscricaoEstadual.AutoSize = False
        Me.txtInscricaoEstadual.BackColor = System.Drawing.SystemColors.Window
        Me.txtInscricaoEstadual.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInscricaoEstadual.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInscricaoEstadual.Location = New System.Drawing.Point(148, 36)
        Me.txtInscricaoEstadual.MaxLength = 15
        Me.txtInscricaoEstadual.Name = "txtInscricaoEstadual"
        Me.txtInscricaoEstadual.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInscricaoEstadual.Size = New System.Drawing.Size(96, 19)
        Me.txtInscricaoEstadual.TabIndex = 41
        Me.txtInscricaoEstadual.Text = ""
        '
        'Label39
        '
        Me.Label39.BackColor = System.Drawing.SystemColors.Control
        Me.Label39.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label39.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label39.Location = New System.Drawing.Point(4, 36)
        Me.Label39.Name = "Label39"
        Me.Label39.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label39.Size = New System.Drawing.Size(140, 17)
        Me.Label39.TabIndex = 40
        Me.Label39.Text = "Inscrição Estadual"
        '
        'txtCNPJ
        '
        Me.txtCNPJ.AcceptsReturn = True
        Me.txtCNPJ.AutoSize = False
        Me.txtCNPJ.BackColor = System.Drawing.SystemColors.Window
        Me.txtCNPJ.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCNPJ.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCNPJ.Location = New System.Drawing.Point(148, 12)
        Me.txtCNPJ.MaxLength = 20
        Me.txtCNPJ.Name = "txtCNPJ"
        Me.txtCNPJ.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCNPJ.Size = New System.Drawing.Size(169, 19)
        Me.txtCNPJ.TabIndex = 39
        Me.txtCNPJ.Text = ""
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.SystemColors.Control
        Me.Label35.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label35.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label35.Location = New System.Drawing.Point(4, 12)
        Me.Label35.Name = "Label35"
        Me.Label35.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label35.Size = New System.Drawing.Size(140, 17)
        Me.Label35.TabIndex = 38
        Me.Label35.Text = "C.N.P.J."
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.grpDados2)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(665, 422)
        Me.TabPage1.TabIndex = 1
        Me.TabPage1.Text = "Dados Complementar"
        '
        'grpDados2
        '
        Me.grpDados2.Controls.Add(Me.dtgTelefone)
        Me.grpDados2.Controls.Add(Me.txtObservacao)
        Me.grpDados2.Controls.Add(Me.Label10)
        Me.grpDados2.Location = New System.Drawing.Point(4, 4)
        Me.grpDados2.Name = "grpDados2"
        Me.grpDados2.Size = New System.Drawing.Size(660, 412)
        Me.grpDados2.TabIndex = 0
        Me.grpDados2.TabStop = False
        '
        'dtgTelefone
        '
        Me.dtgTelefone.AllowSorting = False
        Me.dtgTelefone.CaptionText = "Telefones"
        Me.dtgTelefone.DataMember = ""
        Me.dtgTelefone.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dtgTelefone.Location = New System.Drawing.Point(8, 12)
        Me.dtgTelefone.Name = "dtgTelefone"
        Me.dtgTelefone.Size = New System.Drawing.Size(480, 192)
        Me.dtgTelefone.TabIndex = 1
        '
        'txtObservacao
        '
        Me.txtObservacao.AutoSize = False
        Me.txtObservacao.BackColor = System.Drawing.SystemColors.Window
        Me.txtObservacao.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtObservacao.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtObservacao.Location = New System.Drawing.Point(12, 228)
        Me.txtObservacao.MaxLength = 0
        Me.txtObservacao.Multiline = True
        Me.txtObservacao.Name = "txtObservacao"
        Me.txtObservacao.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtObservacao.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtObservacao.Size = New System.Drawing.Size(640, 172)
        Me.txtObservacao.TabIndex = 3
        Me.txtObservacao.Text = ""
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(12, 208)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(140, 17)
        Me.Label10.TabIndex = 2
        Me.Label10.Text = "Observações"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.grpbReferencia)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(665, 422)
        Me.TabPage2.TabIndex = 2
        Me.TabPage2.Text = "Referências"
        '
        'grpbReferencia
        '
        Me.grpbReferencia.Controls.Add(Me.dtgReferencia)
        Me.grpbReferencia.Location = New System.Drawing.Point(4, 4)
        Me.grpbReferencia.Name = "grpbReferencia"
        Me.grpbReferencia.Size = New System.Drawing.Size(660, 412)
        Me.grpbReferencia.TabIndex = 0
        Me.grpbReferencia.TabStop = False
        '
        'dtgReferencia
        '
        Me.dtgReferencia.AllowSorting = False
        Me.dtgReferencia.CaptionText = "Referências"
        Me.dtgReferencia.DataMember = ""
        Me.dtgReferencia.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dtgReferencia.Location = New System.Drawing.Point(8, 12)
        Me.dtgReferencia.Name = "dtgReferencia"
        Me.dtgReferencia.Size = New System.Drawing.Size(648, 196)
        Me.dtgReferencia.TabIndex = 1
        Me.dtgReferencia.TableStyles.AddRange(New System.Windows.Forms.DataGridTableStyle() {Me.DataGridTableStyle1})
        '
        'DataGridTableStyle1
        '
        Me.DataGridTableStyle1.DataGrid = Me.dtgReferencia
        Me.DataGridTableStyle1.GridColumnStyles.AddRange(New System.Windows.Forms.DataGridColumnStyle() {Me.DataGridTextBoxColumn5, Me.DataGridTextBoxColumn6, Me.DataGridTextBoxColumn7})
        Me.DataGridTableStyle1.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridTableStyle1.MappingName = "Referencia"
        '
        'DataGridTextBoxColumn5
        '
        Me.DataGridTextBoxColumn5.Format = ""
        Me.DataGridTextBoxColumn5.FormatInfo = Nothing
        Me.DataGridTextBoxColumn5.HeaderText = "Nome"
        Me.DataGridTextBoxColumn5.MappingName = "Nome"
        Me.DataGridTextBoxColumn5.NullText = ""
        Me.DataGridTextBoxColumn5.Width = 150
        '
        'DataGridTextBoxColumn6
        '
        Me.DataGridTextBoxColumn6.Format = ""
        Me.DataGridTextBoxColumn6.FormatInfo = Nothing
        Me.DataGridTextBoxColumn6.HeaderText = "Telefone"
        Me.DataGridTextBoxColumn6.MappingName = "Telefone"
        Me.DataGridTextBoxColumn6.NullText = ""
        Me.DataGridTextBoxColumn6.Width = 120
        '
        'DataGridTextBoxColumn7
        '
        Me.DataGridTextBoxColumn7.Format = ""
        Me.DataGridTextBoxColumn7.FormatInfo = Nothing
        Me.DataGridTextBoxColumn7.HeaderText = "Grau de Relacionamento"
        Me.DataGridTextBoxColumn7.MappingName = "Grau de Relacionamento"
        Me.DataGridTextBoxColumn7.NullText = ""
        Me.DataGridTextBoxColumn7.Width = 130
        '
        'frm_move
        '
        Me.frm_move.Anchor = (System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right)
        Me.frm_move.BackColor = System.Drawing.SystemColors.Control
        Me.frm_move.Controls.Add(Me.btnProximo)
        Me.frm_move.Controls.Add(Me.btnAnterior)
        Me.frm_move.Controls.Add(Me.btnUltimo)
        Me.frm_move.Controls.Add(Me.btnPrimeiro)
        Me.frm_move.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frm_move.Location = New System.Drawing.Point(532, 452)
        Me.frm_move.Name = "frm_move"
        Me.frm_move.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frm_move.Size = New System.Drawing.Size(145, 65)
        Me.frm_move.TabIndex = 113
        Me.frm_move.TabStop = False
        '
        'Button1
        '
        Me.Button1.Enabled = False
        Me.Button1.Location = New System.Drawing.Point(352, 468)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(152, 20)
        Me.Button1.TabIndex = 114
        Me.Button1.Text = "Button1"
        Me.Button1.Visible = False
        '
        'cadastroCliente
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnSair
        Me.ClientSize = New System.Drawing.Size(682, 525)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.BtnNovo)
        Me.Controls.Add(Me.btnAlterar)
        Me.Controls.Add(Me.btnExcluir)
        Me.Controls.Add(Me.btnPesquisa)
        Me.Controls.Add(Me.btnSair)
        Me.Controls.Add(Me.tabDados)
        Me.Controls.Add(Me.frm_move)
        Me.Controls.Add(Me.btnCancelar)
        Me.Controls.Add(Me.btnOk)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(115, 77)
        Me.Name = "cadastroCliente"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Cadastro de Cliente"
        Me.tabDados.ResumeLayout(False)
        Me.TabPage0.ResumeLayout(False)
        Me.grpDados1.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.grpbPessoaFisica.ResumeLayout(False)
        Me.grpbPessoaJuridica.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.grpDados2.ResumeLayout(False)
        CType(Me.dtgTelefone, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.grpbReferencia.ResumeLayout(False)
        CType(Me.dtgReferencia, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frm_move.ResumeLayout(False)
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label30, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
