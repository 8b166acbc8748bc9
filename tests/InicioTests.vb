''' <summary>
''' Checks what the program does at start from files in the SERVIDOR_DADOS folder: the window
''' layout, the Registro window, the disregarded-sites list, the engine boxes and settings, the
''' language and a newer version's download link. ComDado swaps one server file, restarts, runs its
''' check, then puts the file back and restarts again. Each test therefore sees a start from its own
''' data and leaves the original files behind.
''' </summary>
Public Class InicioTests

    Private Shared ReadOnly Servidor As String = Environment.GetEnvironmentVariable("SERVIDOR_DADOS")

    ''' <summary>Starts the program anew with a server data file changed; restores it and restarts.</summary>
    Private Shared Sub ComDado(ByVal arquivo As String, ByVal conteudo As String, ByVal teste As Action)
        ' The original content is read before the write, so Finally can put it back even when the
        ' check fails.
        Dim caminho = Path.Combine(Servidor, arquivo), antes = File.ReadAllText(caminho)
        Try
            File.WriteAllText(caminho, conteudo)
            Reiniciar()
            teste()
        Finally
            File.WriteAllText(caminho, antes)
            ' Restarting after the restore leaves the program in the state the unchanged files
            ' give.
            Reiniciar()
        End Try
    End Sub

    <Fact>
    Public Sub Inicio_dispoe_as_janelas_mostra_o_registro_e_carrega_desconsiderados_e_buscadores()
        Iniciar()
        Dim registro = Forms.frm_registrar, mostrado = False
        ' The handler is attached before ComDado restarts, so a Shown raised during that start on
        ' this form object is counted. The same object is then expected to be disposed.
        AddHandler registro.Shown, Sub() mostrado = True
        ' MyWebSearch (9) is disabled ("2"); automatic parameters on; 06 words, skip 10, 08 repeats, 15 s
        Dim flags = "010110100210011001" & "100" & "111111" & "06100815"
        ComDado("buscadores.txt", flags,
            Sub()
                Dim m = Forms.frm_menu
                Assert.True(mostrado)
                Assert.True(registro.IsDisposed)
                Dim p = Forms.frm_processa, b = Forms.frm_buscadores, c = Forms.frm_configuracoes, a = Forms.frm_arquivos,
                    t = Forms.frm_texto, es = Forms.frm_estatisticas, w = Forms.wb
                ' All seven forms must be visible as MDI children of the menu form.
                Assert.All({p, b, c, a, t, es, w}, Sub(f) Assert.True(f.Visible AndAlso f.MdiParent Is m, f.Name))
                ' Each position is built from the form before it: processa at (2,2), buscadores 2
                ' below it, configuracoes right of buscadores, estatisticas right of processa,
                ' arquivos below buscadores and texto below arquivos. The last form sits at
                ' texto's width across and estatisticas' height down.
                Assert.Equal(New Drawing.Point(2, 2), p.Location)
                Assert.Equal(New Drawing.Point(2, p.Bottom + 2), b.Location)
                Assert.Equal(New Drawing.Point(b.Width + 4, b.Top), c.Location)
                Assert.Equal(New Drawing.Point(p.Right + 3, 2), es.Location)
                Assert.Equal(New Drawing.Point(3, b.Bottom + 2), a.Location)
                Assert.Equal(New Drawing.Point(2, a.Bottom + 3), t.Location)
                Assert.Equal(New Drawing.Point(t.Width + 3, es.Height + 3), w.Location)
                ' carrega_wb: the 18 engine browsers in three rows of six, each on the empty page
                Dim linhas = {{w.w_lycos, w.w_yahoo, w.w_duck, w.w_alhea, w.w_bing, w.w_ask},
                              {w.w_entire, w.w_google, w.w_googlea, w.w_web, w.w_myweb, w.w_ixquick},
                              {w.w_aol, w.w_blekko, w.w_wow, w.w_contenko, w.w_start, w.w_yahoomx}}
                For i = 0 To 2
                    For j = 0 To 5
                        Dim n = linhas(i, j)
                        ' A 1-pixel tolerance lets the columns and rows line up despite rounding.
                        Assert.True(Math.Abs(n.Left - linhas(0, j).Left) <= 1 AndAlso Math.Abs(n.Top - linhas(i, 0).Top) <= 1, n.Name)
                        ' Each browser must start to the right of the previous one, with at most 1
                        ' pixel of overlap.
                        If j > 0 Then Assert.True(n.Left > linhas(i, j - 1).Right - 2, n.Name)
                        Esperar(Function() n.Url IsNot Nothing AndAlso n.Url.ToString() = "http://www.detector.example/vazio.html", n.Name & " on vazio.html")
                    Next
                    If i > 0 Then Assert.True(linhas(i, 0).Top > linhas(i - 1, 0).Top, "row " & i)
                Next
                ' Desconsiderar lists the server's falsos.txt
                m.IgnorarToolStripMenuItem.PerformClick()
                ' The expected list takes each line trimmed and upper-cased, drops blank lines and
                ' keeps the file's order.
                Dim falsos = File.ReadAllLines(Path.Combine(Servidor, "falsos.txt")).Select(Function(l) l.Trim().ToUpper()).Where(Function(l) l <> "")
                Assert.Equal(falsos, Forms.frm_desconsidera.lista.Items.Cast(Of String)())
                Forms.frm_desconsidera.Close()
                ' the engine boxes and the configuration from <buscadores>
                Dim caixas = Program.Caixas()
                ' In the checked pattern a 2 reads as 0, so a disabled box is also unchecked.
                Assert.Equal(flags.Substring(0, 18).Replace("2", "0"), String.Concat(caixas.Select(Function(k) If(k.Checked, "1", "0"))))
                ' In the enabled pattern a 1 reads as 0, so the 2 at index 9 must be the only
                ' disabled box.
                Assert.Equal(flags.Substring(0, 18).Replace("1", "0"), String.Concat(caixas.Select(Function(k) If(k.Enabled, "0", "2"))))
                Assert.True(c.ck_automatico.Checked)
                Assert.False(c.ck_desligar.Checked)
                Assert.Equal({"06", "10", "08", "15"}, {c.quantasbuscar.Text, c.quantaspular.Text, c.considerarresumo.Text, c.temporesposta.Text})
            End Sub)
    End Sub

    <Fact>
    Public Sub Sem_desconsiderados_no_servidor_o_inicio_termina_com_a_lista_propria()
        ComDado("falsos.txt", "",
            Sub()
                Forms.frm_menu.IgnorarToolStripMenuItem.PerformClick()
                Dim lista = Forms.frm_desconsidera.lista.Items.Cast(Of String)().ToList()
                Forms.frm_desconsidera.Close()
                ' With an empty falsos.txt, the list is the program's own 38 entries, from GOOGLE
                ' to THUMBSHOTS.ORG.
                Assert.Equal(38, lista.Count)
                Assert.Equal({"GOOGLE", "THUMBSHOTS.ORG"}, {lista.First(), lista.Last()})
            End Sub)
    End Sub

    <Fact>
    Public Sub A_lingua_que_o_servidor_indica_e_escolhida_ao_iniciar()
        ComDado("lingua.txt", "en",
            Sub()
                Dim m = Forms.frm_menu
                Assert.Equal("English", m.lingua.Text)
                Assert.Equal("Add File", m.FileMenu.Text)
                Assert.Equal("Windows", m.EditMenu.Text)
                Assert.Equal("Help", m.HelpMenu.Text)
                Assert.Equal("Process", Forms.frm_processa.cmd_processa.Text)
                Assert.Equal("Files to analise", Forms.frm_arquivos.Text)
            End Sub)
        ' ComDado has already restored lingua.txt and restarted, so the Portuguese texts must be
        ' back.
        Assert.Equal("Português", Forms.frm_menu.lingua.Text)
        Assert.Equal("Insere Arquivo", Forms.frm_menu.FileMenu.Text)
    End Sub

    <Fact>
    Public Sub Versao_nova_no_servidor_aparece_no_menu_e_o_clique_abre_o_download()
        ' Same rule as the explorer.exe logger: WINDOWS_LOG when it is set, since VB treats
        ' Nothing as equal to "", otherwise log.txt next to the test assembly.
        Dim registro = Path.Combine(Path.GetDirectoryName(GetType(InicioTests).Assembly.Location), "log.txt")
        If Environment.GetEnvironmentVariable("WINDOWS_LOG") <> "" Then registro = Environment.GetEnvironmentVariable("WINDOWS_LOG")
        ComDado("versao.txt", "16.0.0.0",
            Sub()
                Dim m = Forms.frm_menu
                Assert.Equal("Download Nova Versão 16.0.0.0", m.oo_atual.Text)
                ' The lines are counted before the click, so the wait below needs a new line and
                ' not an old one.
                Dim antes = If(File.Exists(registro), File.ReadAllLines(registro).Length, 0)
                m.oo_atual.PerformClick()
                Assert.Equal("Download www.detector.example/Plagiarism16.0.0.0.zip", Mensagens.Last())
                Esperar(Function() File.Exists(registro) AndAlso File.ReadAllLines(registro).Length > antes, "explorer.exe started")
                ' The logger writes its own file name and then the arguments, so the line shows
                ' explorer.exe followed by the http URL built from the version.
                Assert.Equal("explorer.exe http://www.detector.example/Plagiarism16.0.0.0.zip", File.ReadAllLines(registro).Last())
            End Sub)
    End Sub

End Class
