<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_processa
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
        Me.previsto = New System.Windows.Forms.Label
        Me.corrido = New System.Windows.Forms.Label
        Me.positi = New System.Windows.Forms.Label
        Me.tamanhototal = New System.Windows.Forms.Label
        Me.cmd_processa = New System.Windows.Forms.Button
        Me.sli = New System.Windows.Forms.HScrollBar
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.o_arquivo = New System.Windows.Forms.Label
        Me.o_diretorio = New System.Windows.Forms.Label
        Me.frase = New System.Windows.Forms.Label
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'previsto
        '
        Me.previsto.BackColor = System.Drawing.Color.Transparent
        Me.previsto.Cursor = System.Windows.Forms.Cursors.Default
        Me.previsto.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.previsto.ForeColor = System.Drawing.SystemColors.ControlText
        Me.previsto.Location = New System.Drawing.Point(91, 18)
        Me.previsto.Name = "previsto"
        Me.previsto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.previsto.Size = New System.Drawing.Size(107, 14)
        Me.previsto.TabIndex = 101
        Me.previsto.Text = "..."
        Me.previsto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'corrido
        '
        Me.corrido.BackColor = System.Drawing.Color.Transparent
        Me.corrido.Cursor = System.Windows.Forms.Cursors.Default
        Me.corrido.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.corrido.ForeColor = System.Drawing.SystemColors.ControlText
        Me.corrido.Location = New System.Drawing.Point(91, 3)
        Me.corrido.Name = "corrido"
        Me.corrido.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.corrido.Size = New System.Drawing.Size(107, 13)
        Me.corrido.TabIndex = 103
        Me.corrido.Text = "..."
        Me.corrido.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'positi
        '
        Me.positi.BackColor = System.Drawing.Color.Transparent
        Me.positi.Cursor = System.Windows.Forms.Cursors.Default
        Me.positi.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.positi.ForeColor = System.Drawing.SystemColors.ControlText
        Me.positi.Location = New System.Drawing.Point(55, 38)
        Me.positi.Name = "positi"
        Me.positi.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.positi.Size = New System.Drawing.Size(377, 19)
        Me.positi.TabIndex = 107
        Me.positi.Text = "0"
        Me.positi.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tamanhototal
        '
        Me.tamanhototal.BackColor = System.Drawing.Color.Transparent
        Me.tamanhototal.Cursor = System.Windows.Forms.Cursors.Default
        Me.tamanhototal.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tamanhototal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tamanhototal.Location = New System.Drawing.Point(350, 59)
        Me.tamanhototal.Name = "tamanhototal"
        Me.tamanhototal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tamanhototal.Size = New System.Drawing.Size(82, 21)
        Me.tamanhototal.TabIndex = 108
        Me.tamanhototal.Text = "0"
        Me.tamanhototal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmd_processa
        '
        Me.cmd_processa.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_processa.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_processa.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_processa.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_processa.Location = New System.Drawing.Point(276, 3)
        Me.cmd_processa.Name = "cmd_processa"
        Me.cmd_processa.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_processa.Size = New System.Drawing.Size(62, 34)
        Me.cmd_processa.TabIndex = 100
        Me.cmd_processa.Text = "Processar"
        Me.cmd_processa.UseVisualStyleBackColor = False
        '
        'sli
        '
        Me.sli.Cursor = System.Windows.Forms.Cursors.Default
        Me.sli.LargeChange = 1
        Me.sli.Location = New System.Drawing.Point(5, 80)
        Me.sli.Maximum = 32767
        Me.sli.Name = "sli"
        Me.sli.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sli.Size = New System.Drawing.Size(427, 11)
        Me.sli.TabIndex = 105
        Me.sli.TabStop = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(2, 22)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(88, 13)
        Me.Label9.TabIndex = 102
        Me.Label9.Text = "Tempo estimado:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(1, 5)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(90, 13)
        Me.Label8.TabIndex = 104
        Me.Label8.Text = "Tempo decorrido:"
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.SystemColors.Control
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button1.Location = New System.Drawing.Point(344, 2)
        Me.Button1.Name = "Button1"
        Me.Button1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button1.Size = New System.Drawing.Size(41, 34)
        Me.Button1.TabIndex = 110
        Me.Button1.Text = "Parar"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'o_arquivo
        '
        Me.o_arquivo.AutoSize = True
        Me.o_arquivo.BackColor = System.Drawing.Color.Transparent
        Me.o_arquivo.Cursor = System.Windows.Forms.Cursors.Default
        Me.o_arquivo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.o_arquivo.ForeColor = System.Drawing.Color.Blue
        Me.o_arquivo.Location = New System.Drawing.Point(5, 62)
        Me.o_arquivo.Name = "o_arquivo"
        Me.o_arquivo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.o_arquivo.Size = New System.Drawing.Size(10, 15)
        Me.o_arquivo.TabIndex = 112
        Me.o_arquivo.Text = "."
        '
        'o_diretorio
        '
        Me.o_diretorio.AutoSize = True
        Me.o_diretorio.BackColor = System.Drawing.Color.Transparent
        Me.o_diretorio.Cursor = System.Windows.Forms.Cursors.Default
        Me.o_diretorio.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.o_diretorio.ForeColor = System.Drawing.Color.Blue
        Me.o_diretorio.Location = New System.Drawing.Point(5, 45)
        Me.o_diretorio.Name = "o_diretorio"
        Me.o_diretorio.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.o_diretorio.Size = New System.Drawing.Size(10, 15)
        Me.o_diretorio.TabIndex = 113
        Me.o_diretorio.Text = "."
        '
        'frase
        '
        Me.frase.AutoSize = True
        Me.frase.BackColor = System.Drawing.Color.Transparent
        Me.frase.Cursor = System.Windows.Forms.Cursors.Default
        Me.frase.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frase.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.frase.Location = New System.Drawing.Point(3, 93)
        Me.frase.Name = "frase"
        Me.frase.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frase.Size = New System.Drawing.Size(12, 18)
        Me.frase.TabIndex = 114
        Me.frase.Text = "."
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.SystemColors.Control
        Me.Button3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button3.Location = New System.Drawing.Point(203, 3)
        Me.Button3.Name = "Button3"
        Me.Button3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button3.Size = New System.Drawing.Size(67, 34)
        Me.Button3.TabIndex = 115
        Me.Button3.Text = "Inserir Novo Doc"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.SystemColors.Control
        Me.Button2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button2.Location = New System.Drawing.Point(391, 2)
        Me.Button2.Name = "Button2"
        Me.Button2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button2.Size = New System.Drawing.Size(44, 34)
        Me.Button2.TabIndex = 116
        Me.Button2.Text = "Gerar Doc"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'frm_processa
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(438, 108)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.frase)
        Me.Controls.Add(Me.o_diretorio)
        Me.Controls.Add(Me.o_arquivo)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.previsto)
        Me.Controls.Add(Me.corrido)
        Me.Controls.Add(Me.cmd_processa)
        Me.Controls.Add(Me.sli)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.positi)
        Me.Controls.Add(Me.tamanhototal)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpButton = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_processa"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Processamento"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents previsto As System.Windows.Forms.Label
    Public WithEvents corrido As System.Windows.Forms.Label
    Public WithEvents positi As System.Windows.Forms.Label
    Public WithEvents tamanhototal As System.Windows.Forms.Label
    Public WithEvents cmd_processa As System.Windows.Forms.Button
    Public WithEvents sli As System.Windows.Forms.HScrollBar
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Button1 As System.Windows.Forms.Button
    Public WithEvents o_arquivo As System.Windows.Forms.Label
    Public WithEvents o_diretorio As System.Windows.Forms.Label
    Public WithEvents frase As System.Windows.Forms.Label
    Public WithEvents Button3 As System.Windows.Forms.Button
    Public WithEvents Button2 As System.Windows.Forms.Button
End Class
