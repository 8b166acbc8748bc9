''' <summary>
''' Shows a grid of statistics with its headers and caption set from the shared linguas setting,
''' lets the user delete a row by clicking a cell whose text is the delete label for that language,
''' and opens a web page in the help form from the help button. The labels checked in the click
''' handler must match the text placed in the grid cells, since removal compares cell values
''' exactly.
''' </summary>
Public Class frm_estatisticas

    Private Sub frm_estatisticas_HelpButtonClicked(ByVal sender As System.Object, _
       ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.HelpButtonClicked
        frm_ajuda.Show()
        ' The page is requested with sHeaders as the additional HTTP headers and with no target
        ' frame or post data.
        frm_ajuda.wba.Navigate("http://www.helpdesk.example/inf_estatisticas.php", _
      Nothing, Nothing, (sHeaders))
        ' Cancelling stops the form from switching into its default context-help cursor mode after
        ' the page is opened.
        e.Cancel = True
        Return

    End Sub

    Private Sub es_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles es.KeyUp

    End Sub


    Private Sub es_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles es.CellContentClick
        ' Errors, such as a missing current cell or a value that cannot be compared with text, are
        ' skipped, so a click that cannot be evaluated removes nothing.
        On Error Resume Next
        ' Only the current row is removed, and only when the clicked cell's value equals the label
        ' for the active language; Spanish and Portuguese share "Eliminar", and any other linguas
        ' value never removes a row.
        If linguas = "English" Then
            If es.CurrentCell.Value = "Write Off" Then es.Rows.Remove(es.CurrentRow)
        End If
        If linguas = "Español" Then
            If es.CurrentCell.Value = "Eliminar" Then es.Rows.Remove(es.CurrentRow)
        End If
        If linguas = "Português" Then
            If es.CurrentCell.Value = "Eliminar" Then es.Rows.Remove(es.CurrentRow)
        End If
        If linguas = "Deutsch" Then
            If es.CurrentCell.Value = "Abschreiben" Then es.Rows.Remove(es.CurrentRow)
        End If
        If linguas = "Italiano" Then
            If es.CurrentCell.Value = "Cancellare" Then es.Rows.Remove(es.CurrentRow)
        End If
        If linguas = "Français" Then
            If es.CurrentCell.Value = "Écrire" Then es.Rows.Remove(es.CurrentRow)
        End If
    End Sub

    Private Sub frm_estatisticas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Columns are addressed by position, so the designer order of Column2, Column3 and Column4
        ' must be kept; other languages keep the designer headers.
        If linguas = "English" Then
            Me.es.Columns(0).HeaderText = "Times"
            Me.es.Columns(1).HeaderText = "Address"
            Me.es.Columns(2).HeaderText = "Link"
            ' The window caption, like the headers, changes only for these six language values and
            ' otherwise keeps its designer text.
            Me.Text = "Statistics of income"
        End If
        If linguas = "Español" Then
            Me.es.Columns(0).HeaderText = "Veces"
            Me.es.Columns(1).HeaderText = "Link"
            Me.es.Columns(2).HeaderText = "Local"
            Me.Text = "Estadísticas de ingresos"
        End If
        If linguas = "Português" Then
            Me.es.Columns(0).HeaderText = "Vezes"
            Me.es.Columns(1).HeaderText = "Endereço"
            Me.es.Columns(2).HeaderText = "Local"
            Me.Text = "Estatísticas do resultado"
        End If
        If linguas = "Deutsch" Then
            Me.es.Columns(0).HeaderText = "Zeiten"
            Me.es.Columns(1).HeaderText = "Acdresse"
            Me.es.Columns(2).HeaderText = "Local"
            Me.Text = "Statistik des Einkommens"
        End If
        If linguas = "Italiano" Then
            Me.es.Columns(0).HeaderText = "Times"
            Me.es.Columns(1).HeaderText = "Indirizzo"
            Me.es.Columns(2).HeaderText = "Local"
            Me.Text = "Statistiche di reddito"
        End If
        If linguas = "Français" Then
            Me.es.Columns(0).HeaderText = "Times"
            Me.es.Columns(1).HeaderText = "Adresse"
            Me.es.Columns(2).HeaderText = "Local"
            Me.Text = "Statistiques sur le revenu"
        End If
    End Sub

End Class
