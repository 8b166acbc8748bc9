<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_ajuda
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
        Me.wba = New System.Windows.Forms.WebBrowser
        Me.SuspendLayout()
        '
        'wba
        '
        Me.wba.Location = New System.Drawing.Point(1, 1)
        Me.wba.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.wba.MinimumSize = New System.Drawing.Size(16, 17)
        Me.wba.Name = "wba"
        Me.wba.ScriptErrorsSuppressed = True
        Me.wba.ScrollBarsEnabled = False
        Me.wba.Size = New System.Drawing.Size(650, 522)
        Me.wba.TabIndex = 40
        '
        'frm_ajuda
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(652, 521)
        Me.Controls.Add(Me.wba)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpButton = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_ajuda"
        Me.ShowIcon = False
        Me.Text = "."
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents wba As System.Windows.Forms.WebBrowser
End Class
