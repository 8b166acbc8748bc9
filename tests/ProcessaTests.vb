''' <summary>
''' The main job, Processar, on documents in a folder literally named C:\docs in the working
''' directory (a path needs the backslash at which cmd_processa_Click splits folder and name).
''' </summary>
Public Class ProcessaTests

    Private Shared ReadOnly Pasta As String = Path.Combine(Directory.GetCurrentDirectory(), "C:\docs")
    Private Shared ReadOnly Servidor As String = Environment.GetEnvironmentVariable("SERVIDOR_DADOS")

    ''' <summary>The profile's engines: all but Bing, Blekko and Google Acadêmico, which read the page
    ''' through DomDocument (Mono has none) and find nothing.</summary>
    Private Shared Function CaixasDoPerfil() As CheckBox()
        Dim b = Forms.frm_buscadores
        Return {b.cklycos, b.ckyahoo, b.ckduck, b.ckalhea, b.ckentire, b.ckgoogle, b.ckweb, b.ckmyweb, b.ckaol,
                b.ckwow, b.ckcontenko, b.ckstart, b.ckask, b.ckixquick, b.ckyahoomx}
    End Function

    Private Shared Function Todas() As CheckBox()
        Dim b = Forms.frm_buscadores
        Return CaixasDoPerfil().Concat({b.ckbing, b.ckblekko, b.ckgooglea, b.cklocal}).ToArray()
    End Function

    ''' <summary>Each checked engine's total of results, in the order of CaixasDoPerfil.</summary>
    Private Shared Function Contadores() As String()
        Dim b = Forms.frm_buscadores
        Return {b.info1, b.info2, b.info3, b.info4, b.info6, b.info7, b.info9, b.info10, b.info11,
                b.info13, b.info14, b.info15, b.info16, b.info17, b.info18}.Select(Function(l) l.Text).ToArray()
    End Function

    Private Shared Function Pagina(ByVal nome As String) As String
        Dim t = File.ReadAllText(Path.Combine(Servidor, "paginas", nome))
        Return t.Substring(t.IndexOf(vbLf) + 1).Trim()
    End Function

    Private Shared Function Documento(ByVal nome As String, ByVal conteudo As String) As String
        Directory.CreateDirectory(Pasta)
        Dim arquivo = Path.Combine(Pasta, nome)
        File.WriteAllText(arquivo, conteudo)
        Return arquivo
    End Function

    ''' <summary>Inserts the file as the user does, through Insere Arquivo and its file dialog.</summary>
    Private Shared Sub Enfileirar(ByVal arquivo As String)
        Respostas.Enqueue(arquivo)
        Forms.frm_menu.FileMenu.PerformClick()
    End Sub

    Private Shared Sub Tecla(ByVal controle As Control, ByVal tecla As Keys)
        GetType(Control).GetMethod("OnKeyUp", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(controle, {New KeyEventArgs(tecla)})
    End Sub

    ''' <summary>A click on the row, then the key, as the user gives them: on the screen, through
    ''' xdotool, with the main window as large as the screen so that the row shows.</summary>
    Private Shared Sub Tecla(ByVal grade As DataGridView, ByVal linha As Integer, ByVal tecla As String)
        Dim m = Forms.frm_menu, antes = m.Bounds
        m.SetBounds(0, 0, 1280, 1000)
        Try
            Application.DoEvents()
            Dim ponto = grade.PointToScreen(grade.GetCellDisplayRectangle(3, linha, False).Location + New Drawing.Size(5, 5))
            Xdotool(Environment.GetEnvironmentVariable("DISPLAY"), String.Format("mousemove {0} {1} click 1 key {2}", ponto.X, ponto.Y, tecla))
            Dim limite = Date.Now.AddSeconds(2)
            Do While Date.Now < limite : Application.DoEvents() : Threading.Thread.Sleep(20) : Loop
        Finally
            m.Bounds = antes
        End Try
    End Sub

    Private Shared Sub Processar()
        Forms.frm_processa.cmd_processa.PerformClick()
    End Sub

    ''' <summary>Processar, with Parar pressed while the first phrase of each file is searched;
    ''' returns what the window showed then: the phrase and the words to search and to skip.</summary>
    Private Shared Function ProcessarEParar() As List(Of String())
        Dim vistos As New List(Of String()), arquivo = ""
        Using parar As New Timer With {.Interval = 50}
            AddHandler parar.Tick, Sub()
                                       Dim p = Forms.frm_processa, c = Forms.frm_configuracoes
                                       If p.o_arquivo.Text = arquivo Then Return
                                       arquivo = p.o_arquivo.Text
                                       vistos.Add({p.frase.Text, c.quantasbuscar.Text, c.quantaspular.Text})
                                       p.Button1.PerformClick()
                                   End Sub
            parar.Start()
            Processar()
        End Using
        Return vistos
    End Function

    Private Shared Function Coluna(ByVal grade As DataGridView, ByVal n As Integer) As String()
        Return grade.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells(n).Value)).ToArray()
    End Function

    ''' <summary>The document read back through Word: its text (paragraphs end in vbLf), and the
    ''' format (color, bold, underline, size) of the first match of each given text.</summary>
    Private Shared Function LerWord(ByVal arquivo As String, ParamArray textos As String()) As (Texto As String, Formatos As String())
        Dim word = CreateObject("Word.Application")
        Try
            word.Documents.Open(arquivo, , True)
            Dim formatos As New List(Of String)
            For Each t In textos
                word.Selection.HomeKey(6)
                word.Selection.Find.Text = t
                Dim f = word.Selection.Font
                formatos.Add(If(word.Selection.Find.Execute(), Hex(f.Color) & If(f.Bold, " negrito", "") & If(f.Underline <> 0, " sublinhado", "") & " " & f.Size, "ausente"))
            Next
            Return (CStr(word.ActiveDocument.Content.Text).Replace(vbCr, vbLf), formatos.ToArray())
        Finally
            word.Quit()
        End Try
    End Function

    Private Shared Function Conta(ByVal texto As String, ByVal trecho As String) As Integer
        Return (texto.Length - texto.Replace(trecho, "").Length) \ trecho.Length
    End Function

    ''' <summary>The sites listed under "Principais Sites" in the report.</summary>
    Private Shared Function Principais(ByVal texto As String) As String()
        Return texto.Substring(texto.LastIndexOf("Principais Sites")).Split(vbLf).Where(Function(l) l.Contains(" | ")).ToArray()
    End Function

    ''' <summary>Runs the test with the profile's engines, an empty queue and no messages; then puts
    ''' back the engines, the settings, the queue and the server's profile, and removes C:\docs.</summary>
    Private Shared Sub Preparado(ByVal teste As Action)
        Iniciar()
        Dim c = Forms.frm_configuracoes
        Dim marcadas = Todas().Select(Function(k) k.Checked).ToArray()
        Dim textos = {c.quantasbuscar.Text, c.quantaspular.Text, c.considerarresumo.Text, c.cmb_rigor.Text, c.cmb_parada.Text}
        Dim desligar = c.ck_desligar.Checked
        For Each k In Todas() : k.Checked = CaixasDoPerfil().Contains(k) : Next
        Forms.frm_arquivos.gg.Rows.Clear()
        Mensagens.Clear()
        Try
            teste()
        Finally
            For i = 0 To marcadas.Length - 1 : Todas()(i).Checked = marcadas(i) : Next
            c.quantasbuscar.Text = textos(0) : c.quantaspular.Text = textos(1) : c.considerarresumo.Text = textos(2)
            c.cmb_rigor.Text = textos(3) : c.cmb_parada.Text = textos(4) : c.ck_desligar.Checked = desligar
            Forms.frm_arquivos.gg.Rows.Clear()
            If Directory.Exists(Pasta) Then Directory.Delete(Pasta, True)
        End Try
    End Sub

    <Fact>
    Public Sub Processar_analisa_a_fila_e_gera_os_documentos_ANALISADOS()
        Preparado(
            Sub()
                Dim registro = Path.GetTempFileName()
                Environment.SetEnvironmentVariable("WINDOWS_LOG", registro)
                Try
                    Enfileirar(Documento("cerrado & campo.txt", File.ReadAllText(Path.Combine(Dados, "cerrado.txt"))))
                    Enfileirar(Documento("trabalho.txt", Pagina("agua.txt") & vbLf & vbLf & "Minha opinião: a escola deveria ensinar isso desde cedo." &
                                         vbLf & vbLf & Pagina("plagio.txt")))
                    Dim c = Forms.frm_configuracoes
                    c.quantasbuscar.Text = "8" : c.quantaspular.Text = "5"
                    c.cmb_rigor.Text = "100% mais relevante"
                    c.ck_desligar.Checked = True
                    Processar()

                    ' Both files ran, the last one is shown, and the PC is shut down at the end.
                    Assert.Equal(0, Forms.frm_arquivos.gg.RowCount)
                    Assert.Equal({"Você pode alterar"}, Mensagens.Select(Function(m) m.Substring(0, 17)))
                    Esperar(Function() File.ReadAllText(registro).Contains("ShutDown /s"), "ShutDown /s logged")

                    ' Texto marks each phrase searched: the first one begins after the first word.
                    Dim rtf = Forms.frm_texto.rtf
                    rtf.Select(rtf.Text.IndexOf("movimento"), 1)
                    Assert.Equal(Drawing.Color.Blue.ToArgb(), rtf.SelectionColor.ToArgb())
                    rtf.Select(0, 1)
                    Assert.NotEqual(Drawing.Color.Blue.ToArgb(), rtf.SelectionColor.ToArgb())

                    ' Six phrases are copied (three of each page) and every engine found each once.
                    Assert.All(Contadores(), Sub(n) Assert.Equal("6", n))
                    ' Alhea shows the address without http://: 3 results each, under the 6 that a
                    ' suspect site needs.
                    Dim es = Forms.frm_estatisticas.es
                    Assert.Equal({"42", "42"}, Coluna(es, 0))
                    Assert.Equal({"http://www.ciencia.example/ciclo-da-agua.html", "http://www.artigos.example/plagio-academico.html"}, Coluna(es, 1))
                    Assert.StartsWith("Total geral de sites detectados:  90.", Forms.frm_estatisticas.Text)

                    ' The run log: start (file, size, version) and end (suspects, main sites).
                    Dim execucoes = File.ReadAllLines(Path.Combine(Servidor, "execucoes.txt")).Reverse().Take(2).Reverse().
                        Select(Function(l) l.Split(ControlChars.Tab).Skip(4)).ToArray()
                    Assert.Equal({Path.Combine(Pasta, "cerrado & campo.txt"), "289", "15", "0", "0 sites mais suspeitos:"}, execucoes(0))
                    Assert.Equal({Path.Combine(Pasta, "trabalho.txt"), "653", "15", "2", "2 sites mais suspeitos:42 - http://www.ciencia.example/ciclo-da-agua.html<br>" &
                                  "42 - http://www.artigos.example/plagio-academico.html<br>"}, execucoes(1))

                    ' The copy beside the document: header, copied phrases marked with their address
                    ' after them, the report. Unregistered, it marks the first half of the results
                    ' only: the three phrases of the first page and at most one of the second.
                    Dim cabecalho = "Farejador de Plágio -  NÂO REGISTRADO - Analisando SOMENTE 50% do documento " & vbLf
                    Dim ciencia = " {http://www.ciencia.example/ciclo-da-agua.html} "
                    Dim doc = LerWord(Path.Combine(Pasta, "trabalho_ANALISADO.doc"), "ciclo da água é o movimento contínuo da", ciencia, "O ciclo")
                    Assert.StartsWith(cabecalho & vbLf & "O ciclo da água é o movimento contínuo da " & ciencia & "água entre", doc.Texto)
                    Assert.Equal({"FF negrito sublinhado 12", "FF0000 8", "FF000000 12"}, doc.Formatos)
                    Assert.Equal(3, Conta(doc.Texto, ciencia))
                    ' The second page gets one mark at most: the half ends at the first result of its first
                    ' phrase, which is not marked when Alhea's (without http://, not a suspect site) came first.
                    Assert.InRange(Conta(doc.Texto, " {http://www.artigos.example/plagio-academico.html} "), 0, 1)
                    Assert.EndsWith("literais." & vbLf & vbLf & cabecalho & vbLf & vbLf & "Relatório do arquivo: docs/trabalho.txt em " & Today.ToShortDateString() & vbLf & vbLf &
                        "Use : " & String.Concat({"Lycos ", "Yahoo ", "DuckDuckGo ", "Alhea", "contenko", "Google", "WebCrawler", "MyWebSearch", "Aol", "Wow", "InfoSpace",
                                                  "StartPage", "Ask", "Ixquick", "YahooMéxico"}.Select(Function(n) "6 " & n & vbLf)) & vbLf & vbLf &
                        "Principais Sites - Analisar detalhadamente" & vbLf & vbLf & "     42 | http://www.ciencia.example/ciclo-da-agua.html" & vbLf &
                        "     42 | http://www.artigos.example/plagio-academico.html" & vbLf & vbLf & vbLf & vbLf, doc.Texto)
                    Dim cerrado = LerWord(Path.Combine(Pasta, "cerrado & campo_ANALISADO.doc")).Texto
                    Assert.StartsWith(cabecalho & vbLf & "O cerrado brasileiro", cerrado)
                    Assert.Empty(Principais(cerrado))
                Finally
                    Environment.SetEnvironmentVariable("WINDOWS_LOG", Nothing)
                    File.Delete(registro)
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub Frases_seguem_o_tamanho_do_texto_e_Parar_pergunta_pelo_relatorio_parcial()
        Preparado(
            Sub()
                ' Distinct words of 7 characters with their blank: 150 of them make 1050 characters.
                Dim texto = Function(n As Integer) String.Join(" ", Enumerable.Range(1, n).Select(Function(i) "p" & i.ToString("00000"))) & " "
                Dim medio = Documento("medio.txt", texto(150)), grande = Documento("grande.txt", texto(3200))
                Enfileirar(medio)
                Forms.frm_configuracoes.quantasbuscar.Text = "3" : Forms.frm_configuracoes.quantaspular.Text = "3"

                ' Over 1000 characters: phrases of 6 words, 5 skipped. Parar, and no partial report:
                ' the file stays first in the queue.
                Respostas.Enqueue("No")
                Assert.Equal({"""p00002 p00003 p00004 p00005 p00006 p00007""", "6", "5"}, ProcessarEParar().Single())
                Assert.Matches("^Montar o relatório parcial com os resultados de \d+ % do arquivo \?$", Mensagens.Single())
                Assert.Equal("Analisando", Forms.frm_arquivos.gg.Item(2, 0).Value)
                Assert.False(File.Exists(Path.Combine(Pasta, "medio_ANALISADO.doc")))

                ' Again, with the partial report: it is written and the next file runs. Over 20000
                ' characters the later thresholds win: phrases of 8 words, 10 skipped.
                Enfileirar(grande)
                Respostas.Enqueue("Yes") : Respostas.Enqueue("No")
                Dim vistos = ProcessarEParar()
                Assert.Equal({"6", "5"}, vistos(0).Skip(1))
                Assert.Equal({"""p00002 p00003 p00004 p00005 p00006 p00007 p00008 p00009""", "8", "10"}, vistos(1))
                Assert.Contains("Relatório do arquivo: docs/medio.txt", LerWord(Path.Combine(Pasta, "medio_ANALISADO.doc")).Texto)
                Assert.Equal({grande}, Coluna(Forms.frm_arquivos.gg, 3))
            End Sub)
    End Sub

    <Fact>
    Public Sub Parada_rigor_Eliminar_e_Gerar_Doc_decidem_os_sites_do_relatorio()
        Dim frase = "A fotossíntese transforma a energia da luz do sol em energia química, produz glicose e libera oxigênio para o ar que respiramos."
        Dim paginas = Enumerable.Range(1, 14).Select(Function(i) Path.Combine(Servidor, "paginas", "copia" & i.ToString("00") & ".txt")).ToArray()
        Preparado(
            Sub()
                Try
                    For i = 0 To 13
                        File.WriteAllText(paginas(i), "http://www.site" & (i + 1).ToString("00") & ".example/fotossintese.html" & vbLf & frase & vbLf)
                    Next
                    Dim analisado = Path.Combine(Pasta, "copia_ANALISADO.doc")
                    Enfileirar(Documento("copia.txt", frase & " " & frase & " " & frase))
                    Dim c = Forms.frm_configuracoes
                    c.cmb_parada.Text = "Ao encontrar 10 sites"
                    c.cmb_rigor.Text = "100% mais relevante"
                    Processar()

                    ' The first phrase finds the 14 sites, more than 10: the search stops there.
                    Assert.All(Contadores(), Sub(n) Assert.Equal("14", n))
                    Dim es = Forms.frm_estatisticas.es
                    Assert.Equal(14, es.RowCount)
                    Assert.Equal(14, Principais(LerWord(analisado).Texto).Length)

                    ' Repovoar e Refazer o DOC lists as many as the rigor allows, in Estatísticas and in
                    ' the report.
                    For Each rigor In {("50% mais relevante", 7), ("20% mais relevante", 3), ("3 sites mas encontrados", 3),
                                       ("8 sites mais encontrados", 8), ("12 sites mais encontrados", 12), ("100% mais relevante", 14)}
                        c.cmb_rigor.Text = rigor.Item1
                        c.cmd_povoa.PerformClick()
                        Assert.Equal(rigor.Item2, es.RowCount)
                        Assert.Equal(rigor.Item2, Principais(LerWord(analisado).Texto).Length)
                    Next

                    ' Eliminar takes a site off the list; Gerar Doc writes the report without it.
                    Dim fora = CStr(es.Item(1, 0).Value)
                    es.CurrentCell = es.Item(3, 0)
                    Assert.Equal("Eliminar", es.CurrentCell.Value)
                    GetType(DataGridView).GetMethod("OnCellContentClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).
                        Invoke(es, {New DataGridViewCellEventArgs(3, 0)})
                    Assert.Equal(13, es.RowCount)
                    Assert.DoesNotContain(fora, Coluna(es, 1))
                    Forms.frm_processa.Button2.PerformClick()
                    Dim texto = LerWord(analisado).Texto
                    Assert.Equal(13, Principais(texto).Length)
                    Assert.DoesNotContain(fora, texto)
                Finally
                    For Each p In paginas : File.Delete(p) : Next
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub Rigor_50_e_20_por_cento_mantem_o_unico_site_encontrado()
        Preparado(
            Sub()
                Dim site = "http://www.ciencia.example/ciclo-da-agua.html"
                Enfileirar(Documento("agua.txt", Pagina("agua.txt")))
                Dim c = Forms.frm_configuracoes
                c.quantasbuscar.Text = "8" : c.quantaspular.Text = "5"
                c.cmb_rigor.Text = "50% mais relevante"
                Processar()

                ' Half of one site, rounded up, is that site: listed, in the report and marked.
                Dim es = Forms.frm_estatisticas.es
                Assert.Equal({site}, Coluna(es, 1))
                Dim texto = LerWord(Path.Combine(Pasta, "agua_ANALISADO.doc")).Texto
                Assert.Single(Principais(texto))
                Assert.Contains(" {" & site & "} ", texto)

                ' So is a fifth of it.
                c.cmb_rigor.Text = "20% mais relevante"
                c.cmd_povoa.PerformClick()
                Assert.Equal({site}, Coluna(es, 1))
            End Sub)
    End Sub

    <Fact>
    Public Sub Endereco_longo_sem_espaco_na_janela_do_Yahoo_termina_no_span()
        Dim endereco = "http://www.revista.example/educacao/2014/03/a-importancia-da-leitura-na-formacao-dos-estudantes-do-ensino-medio-e-superior-artigo-completo.html"
        Dim texto = "A leitura desenvolve o vocabulário e a capacidade de argumentação dos estudantes. Quem lê com frequência escreve melhor, " &
            "compreende textos complexos com mais facilidade e forma opiniões próprias sobre o mundo."
        Dim pagina = Path.Combine(Servidor, "paginas", "leitura.txt")
        Preparado(
            Sub()
                Try
                    File.WriteAllText(pagina, endereco & vbLf & texto & vbLf)
                    Enfileirar(Documento("leitura.txt", texto))
                    Dim c = Forms.frm_configuracoes
                    c.quantasbuscar.Text = "8" : c.quantaspular.Text = "5"
                    c.cmb_rigor.Text = "100% mais relevante"
                    Processar()

                    ' Yahoo and Yahoo México read 150 characters after their marker: this address of 143
                    ' and its </span> fill them, with no blank. They count the site as DuckDuckGo does.
                    Dim b = Forms.frm_buscadores
                    Assert.NotEqual("0", b.info3.Text)
                    Assert.Equal({b.info3.Text, b.info3.Text}, {b.info2.Text, b.info18.Text})
                    Assert.Equal({endereco}, Coluna(Forms.frm_estatisticas.es, 1))
                Finally
                    File.Delete(pagina)
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub Processar_avisa_sem_5_buscadores_sem_arquivo_e_com_arquivo_curto_e_Delete_tira_da_fila()
        Preparado(
            Sub()
                Dim curto = Documento("curto.txt", "abc"), outro = Documento("outro.txt", "O texto deste arquivo passa de dez letras.")
                Enfileirar(curto)
                Enfileirar(outro)
                ' The engines are checked anew for each try.
                Dim avisos As New List(Of String)
                Dim avisa = Sub(marcadas As CheckBox())
                                For Each k In Todas() : k.Checked = marcadas.Contains(k) : Next
                                Mensagens.Clear()
                                Processar()
                                avisos.Add(Mensagens.Single())
                            End Sub

                ' No engine, then four (the local index, unchecked, would count as five).
                avisa({})
                avisa(CaixasDoPerfil().Take(4).ToArray())

                ' Delete removes the clicked file; the first one, under 10 characters, is refused.
                Dim fila = Forms.frm_arquivos.gg
                Tecla(fila, 1, "Delete")
                Assert.Equal({curto}, Coluna(fila, 3))
                avisa(CaixasDoPerfil().Take(5).ToArray())

                ' With the queue empty. The key is raised here: on a screen with no window manager, the
                ' message box closed by the test leaves no window with the keyboard's focus.
                fila.CurrentCell = fila.Item(0, 0)
                Tecla(fila, Keys.Delete)
                Assert.Equal(0, fila.RowCount)
                avisa(CaixasDoPerfil())

                Assert.Equal({"Precisa ter no mínimo 5 buscadores ! Selecione mais alguns ...", "Precisa ter no mínimo 5 buscadores ! Selecione mais alguns ...",
                              "Escolha um arquivo !!!", "Insira um arquivo !"}, avisos)
                Assert.False(File.Exists(Path.Combine(Pasta, "curto_ANALISADO.doc")))
            End Sub)
    End Sub

End Class
