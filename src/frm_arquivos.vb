''' <summary>
''' Form listing files to analyse in a four-column grid (date, size, situation, file name). On load
''' it translates the column headers and title according to the shared linguas setting. The
''' title-bar help button opens the help form on this form's help page. Pressing Delete drops the
''' selected row from the grid.
''' </summary>
Public Class frm_arquivos

    Private Sub gg_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gg.CellContentClick

    End Sub

    Private Sub frm_arquivos_HelpButtonClicked(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.HelpButtonClicked
        frm_ajuda.Show()
        ' Passes no target frame or post data, only sHeaders as extra request headers.
        frm_ajuda.wba.Navigate("http://www.helpdesk.example/inf_arquivos.php", Nothing, Nothing, sHeaders)
        ' Cancelling stops the form from entering its default help-cursor mode, so only the help
        ' form is shown.
        e.Cancel = True
    End Sub

    Private Sub frm_arquivos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The checks are independent; a linguas value matching none of them leaves the headers and
        ' title set in the designer. Indexes 0 to 3 assume the designer's column order.
        If linguas = "English" Then
            gg.Columns(0).HeaderText = "Date"
            gg.Columns(1).HeaderText = "Size"
            gg.Columns(2).HeaderText = "Situation"
            gg.Columns(3).HeaderText = "File Name"
            Me.Text = "Files to analise"
        End If
        If linguas = "Español" Then
            gg.Columns(0).HeaderText = "Dia"
            gg.Columns(1).HeaderText = "Tamaño"
            gg.Columns(2).HeaderText = "Situación"
            gg.Columns(3).HeaderText = "Nombre de archivo"
            Me.Text = "Archivos a analizar"
        End If
        If linguas = "Português" Then
            gg.Columns(0).HeaderText = "Data"
            gg.Columns(1).HeaderText = "Tamanho"
            gg.Columns(2).HeaderText = "Situação"
            gg.Columns(3).HeaderText = "Arquivo a analisar"
            Me.Text = "Arquivos a analisar"
        End If
        If linguas = "Deutsch" Then
            gg.Columns(0).HeaderText = "Datum"
            gg.Columns(1).HeaderText = "Größe"
            gg.Columns(2).HeaderText = "Situation"
            gg.Columns(3).HeaderText = "Dateiname"
            Me.Text = "Dateien zu analysieren"
        End If
        If linguas = "Italiano" Then
            gg.Columns(0).HeaderText = "Data"
            gg.Columns(1).HeaderText = "Dimensione"
            gg.Columns(2).HeaderText = "Situation"
            gg.Columns(3).HeaderText = "Nome file"
            Me.Text = "File da analizzare"
        End If
        If linguas = "Français" Then
            gg.Columns(0).HeaderText = "Date"
            gg.Columns(1).HeaderText = "Taille"
            gg.Columns(2).HeaderText = "Situation"
            gg.Columns(3).HeaderText = "Nom de fichier"
            Me.Text = "Fichiers à analyser"
        End If

    End Sub

    Private Sub gg_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles gg.KeyPress

    End Sub

    Private Sub gg_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles gg.KeyUp
        ' Reacts on key release; the CurrentRow check avoids removing from an empty grid with no
        ' selected row.
        If e.KeyCode = Keys.Delete AndAlso gg.CurrentRow IsNot Nothing Then
            gg.Rows.Remove(gg.CurrentRow)
        End If
    End Sub
End Class
