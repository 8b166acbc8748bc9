<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_registrar
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.la_key = New System.Windows.Forms.GroupBox
        Me.cmd_adquirir = New System.Windows.Forms.Button
        Me.o_validade = New System.Windows.Forms.Label
        Me.la_validade = New System.Windows.Forms.Label
        Me.o_pais = New System.Windows.Forms.Label
        Me.la_pais = New System.Windows.Forms.Label
        Me.o_cidade = New System.Windows.Forms.Label
        Me.la_cidade = New System.Windows.Forms.Label
        Me.o_nome = New System.Windows.Forms.Label
        Me.o_telefone = New System.Windows.Forms.Label
        Me.o_email = New System.Windows.Forms.Label
        Me.la_nome = New System.Windows.Forms.Label
        Me.la_telefone = New System.Windows.Forms.Label
        Me.la_email = New System.Windows.Forms.Label
        Me.la_chave = New System.Windows.Forms.GroupBox
        Me.cmd_trocar = New System.Windows.Forms.Button
        Me.txregistro = New System.Windows.Forms.TextBox
        Me.la_key.SuspendLayout()
        Me.la_chave.SuspendLayout()
        Me.SuspendLayout()
        '
        'la_key
        '
        Me.la_key.BackColor = System.Drawing.SystemColors.Control
        Me.la_key.Controls.Add(Me.cmd_adquirir)
        Me.la_key.Controls.Add(Me.o_validade)
        Me.la_key.Controls.Add(Me.la_validade)
        Me.la_key.Controls.Add(Me.o_pais)
        Me.la_key.Controls.Add(Me.la_pais)
        Me.la_key.Controls.Add(Me.o_cidade)
        Me.la_key.Controls.Add(Me.la_cidade)
        Me.la_key.Controls.Add(Me.o_nome)
        Me.la_key.Controls.Add(Me.o_telefone)
        Me.la_key.Controls.Add(Me.o_email)
        Me.la_key.Controls.Add(Me.la_nome)
        Me.la_key.Controls.Add(Me.la_telefone)
        Me.la_key.Controls.Add(Me.la_email)
        Me.la_key.ForeColor = System.Drawing.SystemColors.ControlText
        Me.la_key.Location = New System.Drawing.Point(3, -1)
        Me.la_key.Name = "la_key"
        Me.la_key.Padding = New System.Windows.Forms.Padding(0)
        Me.la_key.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.la_key.Size = New System.Drawing.Size(573, 134)
        Me.la_key.TabIndex = 13
        Me.la_key.TabStop = False
        '
        'cmd_adquirir
        '
        Me.cmd_adquirir.Location = New System.Drawing.Point(183, 103)
        Me.cmd_adquirir.Name = "cmd_adquirir"
        Me.cmd_adquirir.Size = New System.Drawing.Size(197, 23)
        Me.cmd_adquirir.TabIndex = 26
        Me.cmd_adquirir.Text = "Como adquirir um registro"
        Me.cmd_adquirir.UseVisualStyleBackColor = True
        '
        'o_validade
        '
        Me.o_validade.AutoSize = True
        Me.o_validade.BackColor = System.Drawing.Color.Transparent
        Me.o_validade.Cursor = System.Windows.Forms.Cursors.Default
        Me.o_validade.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.o_validade.ForeColor = System.Drawing.Color.Blue
        Me.o_validade.Location = New System.Drawing.Point(431, 69)
        Me.o_validade.Name = "o_validade"
        Me.o_validade.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.o_validade.Size = New System.Drawing.Size(107, 16)
        Me.o_validade.TabIndex = 25
        Me.o_validade.Text = "Não Registrado"
        '
        'la_validade
        '
        Me.la_validade.AutoSize = True
        Me.la_validade.BackColor = System.Drawing.Color.Transparent
        Me.la_validade.Cursor = System.Windows.Forms.Cursors.Default
        Me.la_validade.ForeColor = System.Drawing.SystemColors.ControlText
        Me.la_validade.Location = New System.Drawing.Point(421, 55)
        Me.la_validade.Name = "la_validade"
        Me.la_validade.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.la_validade.Size = New System.Drawing.Size(48, 13)
        Me.la_validade.TabIndex = 24
        Me.la_validade.Text = "Validade"
        '
        'o_pais
        '
        Me.o_pais.AutoSize = True
        Me.o_pais.BackColor = System.Drawing.Color.Transparent
        Me.o_pais.Cursor = System.Windows.Forms.Cursors.Default
        Me.o_pais.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.o_pais.ForeColor = System.Drawing.Color.Blue
        Me.o_pais.Location = New System.Drawing.Point(431, 109)
        Me.o_pais.Name = "o_pais"
        Me.o_pais.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.o_pais.Size = New System.Drawing.Size(107, 16)
        Me.o_pais.TabIndex = 23
        Me.o_pais.Text = "Não Registrado"
        '
        'la_pais
        '
        Me.la_pais.AutoSize = True
        Me.la_pais.BackColor = System.Drawing.Color.Transparent
        Me.la_pais.Cursor = System.Windows.Forms.Cursors.Default
        Me.la_pais.ForeColor = System.Drawing.SystemColors.ControlText
        Me.la_pais.Location = New System.Drawing.Point(421, 95)
        Me.la_pais.Name = "la_pais"
        Me.la_pais.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.la_pais.Size = New System.Drawing.Size(27, 13)
        Me.la_pais.TabIndex = 22
        Me.la_pais.Text = "Pais"
        '
        'o_cidade
        '
        Me.o_cidade.AutoSize = True
        Me.o_cidade.BackColor = System.Drawing.Color.Transparent
        Me.o_cidade.Cursor = System.Windows.Forms.Cursors.Default
        Me.o_cidade.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.o_cidade.ForeColor = System.Drawing.Color.Blue
        Me.o_cidade.Location = New System.Drawing.Point(28, 110)
        Me.o_cidade.Name = "o_cidade"
        Me.o_cidade.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.o_cidade.Size = New System.Drawing.Size(107, 16)
        Me.o_cidade.TabIndex = 21
        Me.o_cidade.Text = "Não Registrado"
        '
        'la_cidade
        '
        Me.la_cidade.AutoSize = True
        Me.la_cidade.BackColor = System.Drawing.Color.Transparent
        Me.la_cidade.Cursor = System.Windows.Forms.Cursors.Default
        Me.la_cidade.ForeColor = System.Drawing.SystemColors.ControlText
        Me.la_cidade.Location = New System.Drawing.Point(18, 95)
        Me.la_cidade.Name = "la_cidade"
        Me.la_cidade.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.la_cidade.Size = New System.Drawing.Size(40, 13)
        Me.la_cidade.TabIndex = 20
        Me.la_cidade.Text = "Cidade"
        '
        'o_nome
        '
        Me.o_nome.AutoSize = True
        Me.o_nome.BackColor = System.Drawing.Color.Transparent
        Me.o_nome.Cursor = System.Windows.Forms.Cursors.Default
        Me.o_nome.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.o_nome.ForeColor = System.Drawing.Color.Blue
        Me.o_nome.Location = New System.Drawing.Point(28, 27)
        Me.o_nome.Name = "o_nome"
        Me.o_nome.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.o_nome.Size = New System.Drawing.Size(135, 16)
        Me.o_nome.TabIndex = 19
        Me.o_nome.Text = " - Não Registrado - "
        '
        'o_telefone
        '
        Me.o_telefone.AutoSize = True
        Me.o_telefone.BackColor = System.Drawing.Color.Transparent
        Me.o_telefone.Cursor = System.Windows.Forms.Cursors.Default
        Me.o_telefone.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.o_telefone.ForeColor = System.Drawing.Color.Blue
        Me.o_telefone.Location = New System.Drawing.Point(431, 27)
        Me.o_telefone.Name = "o_telefone"
        Me.o_telefone.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.o_telefone.Size = New System.Drawing.Size(107, 16)
        Me.o_telefone.TabIndex = 17
        Me.o_telefone.Text = "Não Registrado"
        '
        'o_email
        '
        Me.o_email.AutoSize = True
        Me.o_email.BackColor = System.Drawing.Color.Transparent
        Me.o_email.Cursor = System.Windows.Forms.Cursors.Default
        Me.o_email.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.o_email.ForeColor = System.Drawing.Color.Blue
        Me.o_email.Location = New System.Drawing.Point(28, 69)
        Me.o_email.Name = "o_email"
        Me.o_email.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.o_email.Size = New System.Drawing.Size(107, 16)
        Me.o_email.TabIndex = 16
        Me.o_email.Text = "Não Registrado"
        '
        'la_nome
        '
        Me.la_nome.AutoSize = True
        Me.la_nome.BackColor = System.Drawing.Color.Transparent
        Me.la_nome.Cursor = System.Windows.Forms.Cursors.Default
        Me.la_nome.ForeColor = System.Drawing.SystemColors.ControlText
        Me.la_nome.Location = New System.Drawing.Point(16, 13)
        Me.la_nome.Name = "la_nome"
        Me.la_nome.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.la_nome.Size = New System.Drawing.Size(119, 13)
        Me.la_nome.TabIndex = 15
        Me.la_nome.Text = "Registrado em nome de"
        '
        'la_telefone
        '
        Me.la_telefone.AutoSize = True
        Me.la_telefone.BackColor = System.Drawing.Color.Transparent
        Me.la_telefone.Cursor = System.Windows.Forms.Cursors.Default
        Me.la_telefone.ForeColor = System.Drawing.SystemColors.ControlText
        Me.la_telefone.Location = New System.Drawing.Point(421, 13)
        Me.la_telefone.Name = "la_telefone"
        Me.la_telefone.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.la_telefone.Size = New System.Drawing.Size(49, 13)
        Me.la_telefone.TabIndex = 14
        Me.la_telefone.Text = "Telefone"
        '
        'la_email
        '
        Me.la_email.AutoSize = True
        Me.la_email.BackColor = System.Drawing.Color.Transparent
        Me.la_email.Cursor = System.Windows.Forms.Cursors.Default
        Me.la_email.ForeColor = System.Drawing.SystemColors.ControlText
        Me.la_email.Location = New System.Drawing.Point(18, 54)
        Me.la_email.Name = "la_email"
        Me.la_email.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.la_email.Size = New System.Drawing.Size(32, 13)
        Me.la_email.TabIndex = 13
        Me.la_email.Text = "Email"
        '
        'la_chave
        '
        Me.la_chave.BackColor = System.Drawing.SystemColors.Control
        Me.la_chave.Controls.Add(Me.cmd_trocar)
        Me.la_chave.Controls.Add(Me.txregistro)
        Me.la_chave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.la_chave.Location = New System.Drawing.Point(3, 139)
        Me.la_chave.Name = "la_chave"
        Me.la_chave.Padding = New System.Windows.Forms.Padding(0)
        Me.la_chave.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.la_chave.Size = New System.Drawing.Size(574, 93)
        Me.la_chave.TabIndex = 32
        Me.la_chave.TabStop = False
        Me.la_chave.Text = "Chave do Registro"
        '
        'cmd_trocar
        '
        Me.cmd_trocar.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_trocar.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_trocar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_trocar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_trocar.Location = New System.Drawing.Point(509, 16)
        Me.cmd_trocar.Name = "cmd_trocar"
        Me.cmd_trocar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_trocar.Size = New System.Drawing.Size(59, 67)
        Me.cmd_trocar.TabIndex = 56
        Me.cmd_trocar.Text = "Inserir e Salvar"
        Me.cmd_trocar.UseVisualStyleBackColor = False
        '
        'txregistro
        '
        Me.txregistro.AcceptsReturn = True
        Me.txregistro.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txregistro.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txregistro.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txregistro.Font = New System.Drawing.Font("Arial Narrow", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txregistro.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txregistro.Location = New System.Drawing.Point(6, 14)
        Me.txregistro.MaxLength = 0
        Me.txregistro.Multiline = True
        Me.txregistro.Name = "txregistro"
        Me.txregistro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txregistro.Size = New System.Drawing.Size(499, 74)
        Me.txregistro.TabIndex = 32
        '
        'frm_registrar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(581, 233)
        Me.Controls.Add(Me.la_chave)
        Me.Controls.Add(Me.la_key)
        Me.HelpButton = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_registrar"
        Me.ShowIcon = False
        Me.Text = "Registro do Programa"
        Me.TopMost = True
        Me.la_key.ResumeLayout(False)
        Me.la_key.PerformLayout()
        Me.la_chave.ResumeLayout(False)
        Me.la_chave.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents la_key As System.Windows.Forms.GroupBox
    Public WithEvents o_nome As System.Windows.Forms.Label
    Public WithEvents o_telefone As System.Windows.Forms.Label
    Public WithEvents o_email As System.Windows.Forms.Label
    Public WithEvents la_nome As System.Windows.Forms.Label
    Public WithEvents la_telefone As System.Windows.Forms.Label
    Public WithEvents la_email As System.Windows.Forms.Label
    Public WithEvents la_chave As System.Windows.Forms.GroupBox
    Public WithEvents cmd_trocar As System.Windows.Forms.Button
    Public WithEvents txregistro As System.Windows.Forms.TextBox
    Public WithEvents o_validade As System.Windows.Forms.Label
    Public WithEvents la_validade As System.Windows.Forms.Label
    Public WithEvents o_pais As System.Windows.Forms.Label
    Public WithEvents la_pais As System.Windows.Forms.Label
    Public WithEvents o_cidade As System.Windows.Forms.Label
    Public WithEvents la_cidade As System.Windows.Forms.Label
    Friend WithEvents cmd_adquirir As System.Windows.Forms.Button
End Class
