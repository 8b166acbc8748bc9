<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_texto
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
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

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Ele pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        rtf = New System.Windows.Forms.RichTextBox
        Me.SuspendLayout()
        '
        'rtf
        '
        rtf.Location = New System.Drawing.Point(2, 2)
        rtf.Name = "rtf"
        rtf.Size = New System.Drawing.Size(334, 180)
        rtf.TabIndex = 0
        rtf.Text = ""
        '
        'frm_texto
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(336, 182)
        Me.Controls.Add(rtf)
        Me.HelpButton = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_texto"
        Me.ShowIcon = False
        Me.Text = "Texto"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents rtf As System.Windows.Forms.RichTextBox
End Class
