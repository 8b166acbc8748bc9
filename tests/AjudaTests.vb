''' <summary>
''' Drives every help entry point and checks that each one lands the help window's browser on its
''' own page. The entry points are the six Ajuda menu items, the ? buttons of seven open forms, the
''' Registro window's ? button and a help window reopened under a topic title. Each case pairs an
''' action with a host and path, and the cases run in list order on shared forms. For each case the
''' loop waits for the exact http URL ending in .php, then compares the page body with the h1
''' heading of the matching .html file in the ajuda folder under SERVIDOR_DADOS.
''' </summary>
Public Class AjudaTests

    ''' <summary>Raises the form's HelpButtonClicked as its title bar's ? button does.</summary>
    Private Shared Sub Interrogacao(ByVal f As Form)
        ' OnHelpButtonClicked is protected, so it is looked up with the Instance and NonPublic
        ' flags and invoked with a fresh CancelEventArgs, which raises HelpButtonClicked without a
        ' click on the title bar.
        GetType(Form).GetMethod("OnHelpButtonClicked", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(f, {New ComponentModel.CancelEventArgs()})
    End Sub

    <Fact>
    Public Sub Cada_item_de_Ajuda_e_cada_botao_de_ajuda_abrem_sua_pagina()
        Iniciar()
        Dim m = Forms.frm_menu
        Dim casos As New List(Of (Action, String)) From {
            (Sub() m.ToolStripMenuItem2.PerformClick(), "www.detector.example/inf_index"),
            (Sub() m.SuporteToolStripMenuItem.PerformClick(), "www.detector.example/inf_suporte"),
            (Sub() m.PerguntasFrequentesToolStripMenuItem.PerformClick(), "www.detector.example/inf_perguntas"),
            (Sub() m.InformesOnLineToolStripMenuItem.PerformClick(), "www.detector.example/inf_informes"),
            (Sub() m.ToolStripMenuItem3.PerformClick(), "www.detector.example/inf_versoes"),
            (Sub() m.PropostaDeAnaliseDosDadToolStripMenuItem.PerformClick(), "www.detector.example/inf_proposta"),
            (Sub() Interrogacao(Forms.frm_arquivos), "www.helpdesk.example/inf_arquivos"),
            (Sub() Interrogacao(Forms.frm_buscadores), "www.detector.example/inf_buscadores"),
            (Sub() Interrogacao(Forms.frm_configuracoes), "www.helpsite.example/inf_configuracoes"),
            (Sub() Interrogacao(Forms.frm_estatisticas), "www.helpdesk.example/inf_estatisticas"),
            (Sub() Interrogacao(Forms.frm_processa), "www.docs-portal.example/inf_processamento"),
            (Sub() Interrogacao(Forms.frm_texto), "www.help.example/inf_texto"),
            (Sub() Interrogacao(Forms.wb), "www.support.example/inf_web"),
            (Sub()
                 ' ToolStripMenuItem1 is clicked before the ? event is raised on frm_registrar,
                 ' and that form is closed afterwards so later cases do not find it open.
                 m.ToolStripMenuItem1.PerformClick()
                 Interrogacao(Forms.frm_registrar)
                 Forms.frm_registrar.Close()
             End Sub, "www.product-site.example/inf_registro"),
            (Sub()
                 ' A window whose title names a topic opens that topic's page as it loads.
                 Forms.frm_ajuda.Close()
                 ' The window is closed first and retitled before Show, so its load sees the topic
                 ' title. Its expected host differs from the menu case for inf_informes, so the
                 ' URL wait tells the two cases apart.
                 Forms.frm_ajuda.Text = "Informes on-line"
                 Forms.frm_ajuda.Show()
             End Sub, "www.helpdesk.example/inf_informes")}
        Try
            For Each caso In casos
                caso.Item1()
                Dim ajuda = Forms.frm_ajuda, url = "http://" & caso.Item2 & ".php"
                ' Both the exact URL and a Complete ready state are required, so a page still
                ' loading from the previous case cannot satisfy the wait.
                Esperar(Function() ajuda.wba.Url IsNot Nothing AndAlso ajuda.wba.Url.ToString() = url AndAlso
                            ajuda.wba.ReadyState = WebBrowserReadyState.Complete, url)
                Assert.True(ajuda.Visible, url)
                Dim pagina = File.ReadAllText(Path.Combine(Environment.GetEnvironmentVariable("SERVIDOR_DADOS"), "ajuda", Path.GetFileName(caso.Item2) & ".html"))
                ' The non-greedy match takes the first h1's content; if there is no h1,
                ' Groups(1).Value is empty.
                Dim titulo = Text.RegularExpressions.Regex.Match(pagina, "<h1>(.*?)</h1>").Groups(1).Value
                ' The rendered body, once trimmed, must begin with that heading text.
                Assert.StartsWith(titulo, ajuda.wba.Document.Body.InnerText.Trim())
            Next
        Finally
            ' Runs even when a case fails, so the help window never stays open for later tests.
            Forms.frm_ajuda.Close()
            ' A new Registro window no longer holds what the start decoded: start again.
            Reiniciar()
        End Try
    End Sub

End Class
