<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_indexador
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
        Me.info = New System.Windows.Forms.Label
        Me.t_doc = New System.Windows.Forms.RichTextBox
        Me.lista_dir = New System.Windows.Forms.ListBox
        Me.t_ind = New System.Windows.Forms.RichTextBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'info
        '
        Me.info.Location = New System.Drawing.Point(76, 493)
        Me.info.Name = "info"
        Me.info.Size = New System.Drawing.Size(284, 29)
        Me.info.TabIndex = 0
        Me.info.Text = "."
        '
        't_doc
        '
        Me.t_doc.Location = New System.Drawing.Point(327, 498)
        Me.t_doc.Name = "t_doc"
        Me.t_doc.Size = New System.Drawing.Size(24, 18)
        Me.t_doc.TabIndex = 4
        Me.t_doc.Text = ""
        Me.t_doc.Visible = False
        '
        'lista_dir
        '
        Me.lista_dir.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lista_dir.FormattingEnabled = True
        Me.lista_dir.ItemHeight = 15
        Me.lista_dir.Location = New System.Drawing.Point(3, 2)
        Me.lista_dir.Name = "lista_dir"
        Me.lista_dir.Size = New System.Drawing.Size(357, 484)
        Me.lista_dir.TabIndex = 5
        '
        't_ind
        '
        Me.t_ind.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_ind.Location = New System.Drawing.Point(366, 4)
        Me.t_ind.Name = "t_ind"
        Me.t_ind.Size = New System.Drawing.Size(561, 518)
        Me.t_ind.TabIndex = 6
        Me.t_ind.Text = ""
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(12, 493)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(58, 29)
        Me.Button1.TabIndex = 8
        Me.Button1.Text = "Indexar"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'frm_indexador
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(939, 533)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.t_ind)
        Me.Controls.Add(Me.lista_dir)
        Me.Controls.Add(Me.t_doc)
        Me.Controls.Add(Me.info)
        Me.IsMdiContainer = True
        Me.Name = "frm_indexador"
        Me.Text = "Gerenciador de Indexação"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents info As System.Windows.Forms.Label
    Friend WithEvents t_doc As System.Windows.Forms.RichTextBox
    Friend WithEvents lista_dir As System.Windows.Forms.ListBox
    Friend WithEvents t_ind As System.Windows.Forms.RichTextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button

End Class
