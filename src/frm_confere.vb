''' <summary>
''' Declares a form whose only code is an empty handler for GroupBox1's Enter event.
''' </summary>
Public Class frm_confere

    Private Sub GroupBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox1.Enter

    End Sub
End Class
