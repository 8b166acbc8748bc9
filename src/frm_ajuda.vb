''' <summary>
''' Shows an online help page in the embedded browser wba, chosen by the form's caption. The caller
''' must set Text before the form loads, because Load compares the caption against twelve fixed
''' titles and navigates to the matching page, sending the sHeaders value as extra headers. A
''' caption matching none of them leaves the browser blank.
''' </summary>
Public Class frm_ajuda

    ''' <summary>
    ''' Left empty, so a finished page load triggers no further work.
    ''' </summary>
    Private Sub wba_DocumentCompleted(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles wba.DocumentCompleted
    End Sub

    Private Sub frm_ajuda_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Each caption test stands alone rather than being chained, but the titles all differ, so
        ' at most one Navigate call runs.
        If Me.Text = "Suporte" Then
            ' Passing Nothing for target frame and post data makes this a plain GET shown inside
            ' wba itself.
            wba.Navigate("http://www.helpdesk.example/inf_suporte.php", Nothing, Nothing, sHeaders)
        End If

        If Me.Text = "Perguntas e Respostas" Then
            wba.Navigate("http://www.helpdesk.example/inf_perguntas.php", Nothing, Nothing, sHeaders)
        End If

        If Me.Text = "Informes on-line" Then
            wba.Navigate("http://www.helpdesk.example/inf_informes.php", Nothing, Nothing, sHeaders)
        End If

        If Me.Text = "Proposta de Análise" Then
            wba.Navigate("http://www.helpdesk.example/inf_proposta.php", Nothing, Nothing, sHeaders)
        End If

        If Me.Text = "Buscadores" Then
            wba.Navigate("http://www.helpdesk.example/inf_buscadores.php", Nothing, Nothing, sHeaders)
        End If

        If Me.Text = "Estatísticas" Then
            wba.Navigate("http://www.helpdesk.example/inf_estatisticas.php", Nothing, Nothing, sHeaders)
        End If

        If Me.Text = "Encontrados" Then
            wba.Navigate("http://www.helpdesk.example/inf_encontrados.php", Nothing, Nothing, sHeaders)
        End If

        If Me.Text = "Processamento" Then
            wba.Navigate("http://www.helpdesk.example/inf_processamento.php", Nothing, Nothing, sHeaders)
        End If

        If Me.Text = "Configurações" Then
            wba.Navigate("http://www.helpdesk.example/inf_configuracoes.php", Nothing, Nothing, sHeaders)
        End If

        If Me.Text = "Registro" Then
            wba.Navigate("http://www.helpdesk.example/inf_registro.php", Nothing, Nothing, sHeaders)
        End If

        If Me.Text = "Versões" Then
            wba.Navigate("http://www.helpdesk.example/inf_versoes.php", Nothing, Nothing, sHeaders)
        End If

        ' For example, a caption of "Índice de Ajuda" loads inf_index.php, but only if the
        ' accented title matches exactly.
        If Me.Text = "Índice de Ajuda" Then
            wba.Navigate("http://www.helpdesk.example/inf_index.php", Nothing, Nothing, sHeaders)
        End If

    End Sub
End Class
