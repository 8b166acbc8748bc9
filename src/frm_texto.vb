Imports Microsoft.Office.Interop
''' <summary>
''' Shows a Word document's plain text in the rtf box. carrega_texto reads the document path from
''' the form's own Text, so it must run before Load replaces Text with a language caption. It opens
''' the file read-only through Word interop, copies the content text, then closes the document.
''' </summary>
Public Class frm_texto
    Dim newWord As Word.Application
    Dim newDoc As Word.Document

    Private Sub frm_texto_HelpButtonClicked(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.HelpButtonClicked
        frm_ajuda.Show()
        frm_ajuda.wba.Navigate("http://www.help.example/inf_texto.php", Nothing, Nothing, sHeaders)
        ' Setting Cancel stops the form from entering its default help mode.
        e.Cancel = True
    End Sub

    Private Sub frm_texto_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If linguas = "English" Then Me.Text = "Text analysis"
        If linguas = "Español" Then Me.Text = "Análisis de textos"
        If linguas = "Português" Then Me.Text = "Texto em analise"
    End Sub
    Sub carrega_texto()
        Dim arq As String
        arq = Me.Text
        newWord = New Word.ApplicationClass
        newDoc = newWord.Documents.Open(arq, ReadOnly:=True)
        rtf.Text = newDoc.Content.Text

        newDoc.Close()
        newWord = Nothing
    End Sub
    Private Sub rtf_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtf.TextChanged

    End Sub

End Class
