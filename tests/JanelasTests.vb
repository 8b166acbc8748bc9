''' <summary>
''' Clicks the main menu's items and checks which child windows each one shows inside the menu
''' window, the window size each layout item sets, the About box, and that Sair ends the program.
''' Each form is hidden before a click, so a visible form proves that the click showed it. The
''' second test starts Xvfb, runs the built program on that display and clicks Sair at the spot
''' measured in this process. Both tests call Iniciar first.
''' </summary>
Public Class JanelasTests

    <Fact>
    Public Sub Itens_de_Janelas_mostram_suas_telas_e_Sobre_mostra_a_caixa()
        Iniciar()
        Dim m = Forms.frm_menu
        Dim p = Forms.frm_processa, b = Forms.frm_buscadores, c = Forms.frm_configuracoes, a = Forms.frm_arquivos,
            t = Forms.frm_texto, es = Forms.frm_estatisticas, w = Forms.wb
        ' Kept in the same order as itens below: the item at index i must show the form at index
        ' i.
        Dim todas As Form() = {p, b, c, a, t, es, w}
        Try
            Dim itens = {m.ControleToolStripMenuItem, m.BuscadoresToolStripMenuItem, m.ConfiguracaesToolStripMenuItem, m.ArquivosAnalisarToolStripMenuItem,
                         m.TextoToolStripMenuItem, m.LinksResultadosToolStripMenuItem, m.PesquisadoresToolStripMenuItem}
            For i = 0 To itens.Length - 1
                todas(i).Hide()
                itens(i).PerformClick()
                Assert.True(todas(i).Visible AndAlso todas(i).MdiParent Is m, itens(i).Text)
            Next
            ' Each tuple holds a layout item, the menu window height it sets (the width is always
            ' 480) and the forms it must show. For example, ToolStripMenuItem6 gives 480x540 with
            ' processa, buscadores and configuracoes visible.
            Dim conjuntos = {(m.ToolStripMenuItem7, 210, {p}), (m.ToolStripMenuItem6, 540, {p, b, c}), (m.ToolStripMenuItem5, 668, {p, b, c, a, t})}
            For Each conjunto In conjuntos
                Array.ForEach(todas, Sub(f) f.Hide())
                conjunto.Item1.PerformClick()
                Assert.Equal(New Drawing.Size(480, conjunto.Item2), m.Size)
                Assert.All(conjunto.Item3, Sub(f) Assert.True(f.Visible, conjunto.Item1.Text & ": " & f.Name))
            Next
            Array.ForEach(todas, Sub(f) f.Hide())
            ' ToolStripMenuItem4 must show all seven forms, each with the menu window as its MDI
            ' parent.
            m.ToolStripMenuItem4.PerformClick()
            Assert.All(todas, Sub(f) Assert.True(f.Visible AndAlso f.MdiParent Is m, "Todas: " & f.Name))

            m.AboutToolStripMenuItem.PerformClick()
            Dim sobre = Forms.frm_sobre
            Assert.True(sobre.Visible)
            Assert.NotNull(sobre.LogoPictureBox.Image)
            sobre.OKButton.PerformClick()
            Assert.True(sobre.IsDisposed)
        Finally
            ' back to the start-up layout
            m.Close()
            Iniciar()
        End Try
    End Sub

    <Fact>
    Public Sub Sair_encerra_o_programa()
        ' Sair runs End, so the built program runs as a child on a screen of its own; its menu is laid
        ' out as the one in this process (both main windows keep their design size on a screen with no
        ' window manager), which gives where Sair lies.
        Iniciar()
        ' Bounds are relative to the menu strip, which is why the click below moves relative to
        ' the MenuStrip window.
        Dim sair = Forms.frm_menu.SairToolStripMenuItem.Bounds
        ' With -displayfd 1, Xvfb writes the display number it picked on standard output, so no
        ' fixed display has to be free.
        Dim xvfb = Process.Start(New ProcessStartInfo("Xvfb", "-displayfd 1 -screen 0 1280x1024x24 -nolisten tcp") With {
            .UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True})
        Dim programa As Process = Nothing
        Try
            Dim numero = xvfb.StandardOutput.ReadLineAsync()
            Assert.True(numero.Wait(20000), "Xvfb started")
            Dim tela = ":" & numero.Result.Trim()
            Dim psi As New ProcessStartInfo("mono", "Plagiarism15.exe") With {.UseShellExecute = False,
                .WorkingDirectory = Path.GetDirectoryName(GetType(JanelasTests).Assembly.Location), .RedirectStandardOutput = True, .RedirectStandardError = True}
            psi.EnvironmentVariables("DISPLAY") = tela
            programa = Process.Start(psi)
            ' Draining both redirected streams keeps the child from blocking on a full pipe.
            programa.BeginOutputReadLine()
            programa.BeginErrorReadLine()
            Dim menu As String = Nothing
            Esperar(Function()
                        ' The wait also ends if the program exits, so a crash does not cost the
                        ' full 60 seconds.
                        menu = Xdotool(tela, "search --onlyvisible --name ^MenuStrip$")
                        Return menu IsNot Nothing OrElse programa.HasExited
                    End Function, "the program's main window", 60)
            Assert.False(programa.HasExited, "the program ended before Sair")
            ' Clicks the middle of Sair: an item at X 40 and width 30 gives x 55.
            Xdotool(tela, String.Format("mousemove --window {0} {1} {2} click 1", menu, sair.X + sair.Width \ 2, sair.Y + sair.Height \ 2))
            Assert.True(programa.WaitForExit(20000), "the program ended after Sair")
        Finally
            If programa IsNot Nothing AndAlso Not programa.HasExited Then programa.Kill()
            xvfb.Kill()
        End Try
    End Sub

End Class
