<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class consultaCheq
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtCpfCnpj As System.Windows.Forms.TextBox
    Friend WithEvents btnConsultaCpfCnpj As System.Windows.Forms.Button
    Friend WithEvents btnPesquisaNome As System.Windows.Forms.Button
    Friend WithEvents btnDetalhes As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblNome As System.Windows.Forms.Label
    Friend WithEvents lblLimiteCredito As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblChequeVencer As System.Windows.Forms.Label
    Friend WithEvents lblCreditoRestante As System.Windows.Forms.Label
    Friend WithEvents lblMensagem As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(consultaCheq))
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtCpfCnpj = New System.Windows.Forms.TextBox
        Me.btnConsultaCpfCnpj = New System.Windows.Forms.Button
        Me.btnPesquisaNome = New System.Windows.Forms.Button
        Me.btnDetalhes = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblNome = New System.Windows.Forms.Label
        Me.lblLimiteCredito = New System.Windows.Forms.Label
        Me.lblChequeVencer = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.lblCreditoRestante = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.lblMensagem = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(4, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(96, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "&CPF / CNPJ"
        '
        'txtCpfCnpj
        '
        Me.txtCpfCnpj.Location = New System.Drawing.Point(100, 8)
        Me.txtCpfCnpj.MaxLength = 14
        Me.txtCpfCnpj.Name = "txtCpfCnpj"
        Me.txtCpfCnpj.Size = New System.Drawing.Size(160, 20)
        Me.txtCpfCnpj.TabIndex = 1
        Me.txtCpfCnpj.Text = ""
        '
        'btnConsultaCpfCnpj
        '
        Me.btnConsultaCpfCnpj.Location = New System.Drawing.Point(268, 8)
        Me.btnConsultaCpfCnpj.Name = "btnConsultaCpfCnpj"
        Me.btnConsultaCpfCnpj.Size = New System.Drawing.Size(188, 24)
        Me.btnConsultaCpfCnpj.TabIndex = 2
        Me.btnConsultaCpfCnpj.Text = "C&onsulta por CPF/CNPJ"
        '
        'btnPesquisaNome
        '
        Me.btnPesquisaNome.Location = New System.Drawing.Point(268, 40)
        Me.btnPesquisaNome.Name = "btnPesquisaNome"
        Me.btnPesquisaNome.Size = New System.Drawing.Size(188, 24)
        Me.btnPesquisaNome.TabIndex = 3
        Me.btnPesquisaNome.Text = "&Pesquisa por Nome"
        '
        'btnDetalhes
        '
        Me.btnDetalhes.Location = New System.Drawing.Point(268, 72)
        Me.btnDetalhes.Name = "btnDetalhes"
        Me.btnDetalhes.Size = New System.Drawing.Size(188, 24)
        Me.btnDetalhes.TabIndex = 4
        Me.btnDetalhes.Text = "&Mostra Cadastro Completo"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(4, 123)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(152, 20)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Nome"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(4, 148)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(152, 20)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Limite de Crédito"
        '
        'lblNome
        '
        Me.lblNome.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblNome.Location = New System.Drawing.Point(160, 124)
        Me.lblNome.Name = "lblNome"
        Me.lblNome.Size = New System.Drawing.Size(348, 20)
        Me.lblNome.TabIndex = 6
        Me.lblNome.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblLimiteCredito
        '
        Me.lblLimiteCredito.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblLimiteCredito.Location = New System.Drawing.Point(160, 148)
        Me.lblLimiteCredito.Name = "lblLimiteCredito"
        Me.lblLimiteCredito.Size = New System.Drawing.Size(72, 20)
        Me.lblLimiteCredito.TabIndex = 8
        Me.lblLimiteCredito.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblChequeVencer
        '
        Me.lblChequeVencer.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblChequeVencer.Location = New System.Drawing.Point(160, 172)
        Me.lblChequeVencer.Name = "lblChequeVencer"
        Me.lblChequeVencer.Size = New System.Drawing.Size(72, 20)
        Me.lblChequeVencer.TabIndex = 10
        Me.lblChequeVencer.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(4, 172)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(152, 20)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Total de Cheques à vencer"
        '
        'lblCreditoRestante
        '
        Me.lblCreditoRestante.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCreditoRestante.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCreditoRestante.ForeColor = System.Drawing.Color.Blue
        Me.lblCreditoRestante.Location = New System.Drawing.Point(160, 196)
        Me.lblCreditoRestante.Name = "lblCreditoRestante"
        Me.lblCreditoRestante.Size = New System.Drawing.Size(72, 20)
        Me.lblCreditoRestante.TabIndex = 12
        Me.lblCreditoRestante.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(4, 196)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(152, 20)
        Me.Label7.TabIndex = 11
        Me.Label7.Text = "Crédito Restante"
        '
        'lblMensagem
        '
        Me.lblMensagem.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMensagem.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMensagem.Location = New System.Drawing.Point(4, 220)
        Me.lblMensagem.Name = "lblMensagem"
        Me.lblMensagem.Size = New System.Drawing.Size(584, 20)
        Me.lblMensagem.TabIndex = 13
        Me.lblMensagem.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'consultaCheq
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(596, 246)
        Me.Controls.Add(Me.lblMensagem)
        Me.Controls.Add(Me.lblCreditoRestante)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.lblChequeVencer)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lblLimiteCredito)
        Me.Controls.Add(Me.lblNome)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnDetalhes)
        Me.Controls.Add(Me.btnPesquisaNome)
        Me.Controls.Add(Me.btnConsultaCpfCnpj)
        Me.Controls.Add(Me.txtCpfCnpj)
        Me.Controls.Add(Me.Label1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "consultaCheq"
        Me.Text = "Consulta CheqPosto"
        Me.ResumeLayout(False)

    End Sub

End Class
