<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_desconsidera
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
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lista = New System.Windows.Forms.ListBox
        Me.SuspendLayout()
        '
        'lista
        '
        Me.lista.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lista.FormattingEnabled = True
        Me.lista.Location = New System.Drawing.Point(3, 2)
        Me.lista.Name = "lista"
        Me.lista.Size = New System.Drawing.Size(221, 455)
        Me.lista.TabIndex = 0
        '
        'frm_desconsidera
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(227, 467)
        Me.Controls.Add(Me.lista)
        Me.Name = "frm_desconsidera"
        Me.Text = "Desconsiderar"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lista As System.Windows.Forms.ListBox
End Class
