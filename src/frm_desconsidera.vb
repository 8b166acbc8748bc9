''' <summary>
''' Titles the window for the active language and lists the entries held in the shared ofalso array.
''' </summary>
Public Class frm_desconsidera
 
    Private Sub frm_desconsidera_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If linguas = "English" Then
            Me.Text = "Leave"
        End If
        If linguas = "Español" Then
            Me.Text = "Indiferencia"
        End If
        If linguas = "Português" Then
            Me.Text = "Desconsiderar"
        End If
        If linguas = "Deutsch" Then
            Me.Text = "Missachtung"
        End If
        If linguas = "Italiano" Then
            Me.Text = "Disprezzo"
        End If
        If linguas = "Français" Then
            Me.Text = "Mépris"
        End If
        ' The array is read from index 1 through contafalsos, so a count of zero leaves the list
        ' empty; entries are added after any items already in the list.
        For n As Integer = 1 To contafalsos
            lista.Items.Add(ofalso(n))
        Next
    End Sub

End Class
