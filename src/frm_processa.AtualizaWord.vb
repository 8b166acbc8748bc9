' Turns a finished analysis into a marked-up Word copy of the checked document. The source is
' copied under a language-suffixed name, opened through Word automation and stamped with a colored
' registration header. Matches come from shared parallel arrays: e_fra holds each matched phrase,
' e_lin its link, and e_encontrou the count. Each phrase is found in the text, underlined, bolded
' and reddened, then followed by a small blue list of {link} references taken from rows of the
' statistics grid on frm_estatisticas. A report of the enabled search engines and every grid row
' is then typed at the end and the copy is saved.
Partial Public Class frm_processa
    Inherits Form

    ''' <summary>
    ''' Reads e_fra, e_lin, e_encontrou and the es grid on frm_estatisticas, so these must already
    ''' hold the analysis results. Labels follow linguas, and each language test is separate, so an
    ''' unlisted value leaves a label unchanged.
    ''' </summary>
    Sub atualizaWORD()

        Dim linha As String = ""
        Dim cabecalho As Object
        Dim total As Integer
        Dim indice As Object
        Dim temp As String
        Dim jaincluido As Object
        Dim j As Integer
        Dim k As Object
        Dim antes As String
        Dim mi As Integer
        Dim campoanterior As Object
        Dim posicao As Object
        Dim file As String
        Dim soma As String
        Dim text As String
        Dim referencias As String

        linha = ""
        soma = ""
        cabecalho = ""
        file = ""
        If linguas = "English" Then frase.Text = " ---> Wait generation File CONSIDERED <---"
        If linguas = "Español" Then frase.Text = " ---> Espere Archivo generación CONSIDERADO <---"
        If linguas = "Português" Then frase.Text = " ---> Aguarde a geração do Arquivo ANALISADO <---"
        If linguas = "Deutsch" Then frase.Text = " ---> Warten Generation Datei berücksichtigt <---"
        If linguas = "Italiano" Then frase.Text = " ---> Attendere File generazione CONSIDERATO <---"
        If linguas = "Français" Then frase.Text = " ---> Attendez fichier de génération CONSIDERE <---"

        ' Refresh repaints the label at once, since the long work below runs without returning to
        ' the message loop.
        frase.Refresh()

        Dim fins As Object
        ' A backslash is inserted only when the folder text lacks a trailing one, so "C:\x" and
        ' "C:\x\" both give "C:\x\tese.docx".
        fins = o_diretorio.Text + "\" + o_arquivo.Text
        If (Microsoft.VisualBasic.Right(o_diretorio.Text, 1) = "\") Then
            fins = o_diretorio.Text + o_arquivo.Text
        End If
        ' The extension from the last dot is replaced with a language suffix, so "C:\x\tese.docx"
        ' becomes "C:\x\tese_ANALYZED.doc" in English; an unlisted language keeps the Portuguese suffix.
        file = Strings.Left(fins, InStrRev(fins, ".") - 1) & "_ANALISADO.doc"
        If linguas = "English" Then file = Strings.Left(fins, InStrRev(fins, ".") - 1) & "_ANALYZED.doc"
        If linguas = "Español" Then file = Strings.Left(fins, InStrRev(fins, ".") - 1) & "_ANALIZADO.doc"
        If linguas = "Português" Then file = Strings.Left(fins, InStrRev(fins, ".") - 1) & "_ANALISADO.doc"
        If linguas = "Deutsch" Then file = Strings.Left(fins, InStrRev(fins, ".") - 1) & "_analysiert.doc"
        If linguas = "Italiano" Then file = Strings.Left(fins, InStrRev(fins, ".") - 1) & "_analizzato.doc"
        If linguas = "Français" Then file = Strings.Left(fins, InStrRev(fins, ".") - 1) & "_analyse.doc"
        ' All marking happens on the copy; the chosen source document is only read. With no dot in
        ' the name, InStrRev returns 0 and Left is asked for -1 characters, which raises an error
        ' because error trapping only begins further down.
        FileCopy(fins, file)

        ' objword is late bound, so every Word member below is resolved at run time. Visible lets
        ' the user watch the marking as it happens.
        objword = CreateObject("Word.Application")
        objword.Documents.Open(file)
        objword.Application.Visible = True
        Dim w As Object

        If linguas = "English" Then cabecalho = "Plagiarism Combat - "
        If linguas = "Español" Then cabecalho = "Plagio Comba - "
        If linguas = "Português" Then cabecalho = "Farejador de Plágio - "
        If linguas = "Deutsch" Then cabecalho = "Plagiarism Combat - "
        If linguas = "Italiano" Then cabecalho = "Plagio Combat  - "
        If linguas = "Français" Then cabecalho = "Plagiat Combat  - "

        ' Registration is judged from the first four characters of the name on frm_registrar,
        ' compared in upper case, so "Not registered" counts as unregistered.
        If UCase(Strings.Left(frm_registrar.o_nome.Text, 4)) = "NOT " Then
            If linguas = "English" Then cabecalho = cabecalho + " NOT REGISTERED - Analyzing ONLY 50% of the document "
            If linguas = "Español" Then cabecalho = cabecalho + " NO REGISTRADO - Analizando sólo el 50% del documento "
            If linguas = "Português" Then cabecalho = cabecalho + " NÂO REGISTRADO - Analisando SOMENTE 50% do documento "
            If linguas = "Deutsch" Then cabecalho = cabecalho + " NICHT REGISTRIERT - Analyse nur 50% des Dokuments "
            If linguas = "Italiano" Then cabecalho = cabecalho + " NO REGISTRADO - Analizando sólo el 50% del documento "
            If linguas = "Français" Then cabecalho = cabecalho + " PAS DE COMPTE - Analyser SEULEMENT 50% du document  "
        Else
            If linguas = "English" Then cabecalho = cabecalho + " Registered to " + frm_registrar.o_nome.Text
            If linguas = "Español" Then cabecalho = cabecalho + " Registrado a nombre " + frm_registrar.o_nome.Text
            If linguas = "Português" Then cabecalho = cabecalho + " Registrado para " + frm_registrar.o_nome.Text
            If linguas = "Deutsch" Then cabecalho = cabecalho + " für eingetragene " + frm_registrar.o_nome.Text
            If linguas = "Italiano" Then cabecalho = cabecalho + " Registrado a nombre " + frm_registrar.o_nome.Text
            If linguas = "Français" Then cabecalho = cabecalho + " enregistré pour " + frm_registrar.o_nome.Text
        End If
        ' The header is reused in the closing report, so the same registration line appears at
        ' both the top and the bottom.
        cabecalho = cabecalho + Chr(13) + Chr(10)


        ' HomeKey puts the typing point at the start of the selection's line, which in a
        ' just-opened document is its beginning, so the 9-point blue header lands above the
        ' original text.
        w = objword.Selection
        w.HomeKey()
        w.Font.Size = "9"
        w.Font.Color = RGB(0, 0, 255)
        w.TypeText(cabecalho)
        w.TypeParagraph()
        w.collapse()
        w = Nothing

        ' From here on, any runtime error is ignored and execution continues with the next
        ' statement, so a failing Word call skips only its own step instead of ending the run.
        On Error Resume Next

        total = e_encontrou
        For indice = 1 To total Step 1
            ' A new phrase clears all 80 slots of foram and restarts mi, so duplicate links are
            ' only tracked within a run of consecutive entries for the same phrase.
            If linha <> e_fra(indice) Then
                linha = e_fra(indice)
                For j = 0 To 79 Step 1
                    foram(j) = ""
                Next
                mi = 0
            End If


            ' Progress is indice as a whole-number percentage of total; entry 1 of 4 shows 25%.
            If linguas = "English" Then positi.Text = "Hold up. Inserting link " & indice & " - " & Format((indice * 100) / total, "0") & "%"
            If linguas = "Español" Then positi.Text = "Sostener. Enlace de inserción " & indice & " - " & Format((indice * 100) / total, "0") & "%"
            If linguas = "Português" Then positi.Text = "Aguarde. Inserindo link " & indice & " - " & Format((indice * 100) / total, "0") & "%"
            If linguas = "Deutsch" Then positi.Text = "Aufhalten. Inserting link " & indice & " - " & Format((indice * 100) / total, "0") & "%"
            If linguas = "Italiano" Then positi.Text = "Sostenere. Link Inserimento " & indice & " - " & Format((indice * 100) / total, "0") & "%"
            If linguas = "Français" Then positi.Text = "Soutenir. lien Insertion " & indice & " - " & Format((indice * 100) / total, "0") & "%"
            positi.Refresh()


            jaincluido = False
            For j = 0 To 79 Step 1
                ' Links are compared only on their first 22 characters, so a link sharing that
                ' prefix with one already used for this phrase is skipped.
                If Strings.Left(e_lin(indice), 22) = Strings.Left(foram(j), 22) Then jaincluido = True
            Next

            ' Both positions restart at zero for each entry, and stay zero unless the document
            ' search below sets them.
            campoanterior = 0
            posicao = 0
            antes = ""
            If jaincluido = False Then
                referencias = ""
                ' Every grid row whose second column equals the link counts as a hit. Each hit is
                ' stored in foram and adds one reference, but only the first hit searches the
                ' document, because referencias is empty only then.
                For k = 0 To frm_estatisticas.es.Rows.Count - 1 Step 1
                    If e_lin(indice) = frm_estatisticas.es.Item(1, k).Value Then
                        foram(mi) = e_lin(indice)
                        mi = mi + 1

                        'indice - é o indice da linha que foi identificada a cópia
                        text = Microsoft.VisualBasic.Right(e_fra(indice), Len(e_fra(indice)) - 1)
                        text = Microsoft.VisualBasic.Left(text, Len(text) - 1)

                        ' antes is reset for every entry, so within one pass it only stops a
                        ' second search for the same text.
                        If (((referencias = "") And (text <> antes))) Then
                            w = objword.Selection

                            ' The search runs forward from the current selection. Underline, bold
                            ' and red go to whatever is selected after the first Execute, which is
                            ' the phrase when it is found.
                            w.Find.Text = text
                            w.Find.Forward = True
                            w.Find.Execute()
                            w.Font.Underline = True
                            w.Font.Bold = True

                            w.Font.Color = RGB(255, 0, 0)
                            w.Find.Execute()
                            w.Fields.Update()
                            ' posicao is the selection's start after the repeated search plus the
                            ' phrase length; a start of 120 and a 30-character phrase give 150,
                            ' and the references then go in at 151.
                            campoanterior = w.Start
                            posicao = campoanterior + (Len(text))

                            ' Collapsing leaves an insertion point, so the next search starts
                            ' there rather than inside the highlighted text.
                            objword.selection.collapse()
                            w = Nothing
                            antes = text
                        End If
                        ' Quotes, spaces, apostrophes, line feeds, returns and tabs are removed
                        ' before the link is wrapped in braces, so a link a b'c becomes " {abc} ".
                        temp = Replace(e_lin(indice), Chr(34), "")
                        temp = Replace(temp, " ", "")
                        temp = Replace(temp, "'", "")
                        temp = Replace(temp, Chr(10), "")
                        temp = Replace(temp, Chr(13), "")
                        temp = Replace(temp, Chr(9), "")
                        referencias = referencias + " {" + temp + "} "
                    End If
                Next
                ' The list is written only when the document search set both positions; otherwise
                ' the references built for this entry are dropped.
                If referencias <> "" And campoanterior > 0 And posicao > 0 Then

                    ' InsertAfter on an empty range just past posicao writes the list right after
                    ' the phrase. The list is then searched for, set to 8-point blue, and its
                    ' fields are refreshed.
                    objword.activedocument.Range((posicao + 1), (posicao + 1)).InsertAfter(referencias)
                    w = objword.Selection
                    w.Find.Text = referencias

                    w.Font.Color = RGB(0, 0, 255)
                    w.Find.Execute()
                    w.Find.Forward = True
                    w.Font.Size = "8"
                    w.Font.Color = RGB(0, 0, 255)

                    w.Find.Execute()
                    w.Fields.Update()
                    w = Nothing
                    objword.selection.collapse()

                End If
            End If
            ' Unregistered runs stop once indice passes half of total. With 10 matches, entries 1
            ' to 6 are processed, then indice becomes 20 and the For test ends the loop.
            If UCase(Strings.Left(frm_registrar.o_nome.Text, 4)) = "NOT " And indice > (total / 2) Then
                indice = total + 10
            End If
        Next
        If linguas = "English" Then positi.Text = "Files parsed generated !"
        If linguas = "Español" Then positi.Text = "Archivos analiza genera !"
        If linguas = "Português" Then positi.Text = "Arquivo analisado gerado !"
        If linguas = "Deutsch" Then positi.Text = "Dateien durchlaufen und erzeugt !"
        If linguas = "Italiano" Then positi.Text = "File analizzati generato !"
        If linguas = "Français" Then positi.Text = "Les fichiers d'analyse généré !"
        positi.Refresh()
        If linguas = "English" Then frase.Text = "Files parsed generated !"
        If linguas = "Español" Then frase.Text = "Archivos analiza genera !"
        If linguas = "Português" Then frase.Text = "Arquivo analisado gerado !"
        If linguas = "Deutsch" Then frase.Text = "Dateien durchlaufen und erzeugt !"
        If linguas = "Italiano" Then frase.Text = "File analizzati generato !"
        If linguas = "Français" Then frase.Text = "Les fichiers d'analyse généré !"
        frase.Refresh()

        ' The report opens with two blank lines to separate it from the document text, then
        ' repeats the header.
        soma = Chr(13) + Chr(10) + Chr(13) + Chr(10)
        soma = soma & cabecalho + Chr(13) + Chr(10) + Chr(13) + Chr(10)


        If linguas = "English" Then soma = soma & "Report File: " + o_arquivo.Text + " em "
        If linguas = "Español" Then soma = soma & "Informe del archivo: " + o_arquivo.Text + " em "
        If linguas = "Português" Then soma = soma & "Relatório do arquivo: " + o_arquivo.Text + " em "
        If linguas = "Deutsch" Then soma = soma & "Report-Datei: " + o_arquivo.Text + " em "
        If linguas = "Italiano" Then soma = soma & "Segnala un file: " + o_arquivo.Text + " em "
        If linguas = "Français" Then soma = soma & "Rapport de fichier: " + o_arquivo.Text + " em "
        ' The date is written in the short form of the user's culture.
        soma = soma + Today.ToShortDateString() + Chr(13) + Chr(10)
        soma = soma & Chr(13) + Chr(10) + "Use : "
        ' Each engine checked on frm_buscadores adds its info text and name on one line. An
        ' indeterminate box also counts, because only Unchecked is excluded.
        If frm_buscadores.cklycos.CheckState <> CheckState.Unchecked Then soma = soma & frm_buscadores.info1.Text & " Lycos " + Chr(13) + Chr(10)
        If frm_buscadores.ckyahoo.CheckState <> CheckState.Unchecked Then soma = soma & frm_buscadores.info2.Text & " Yahoo " + Chr(13) + Chr(10)
        If frm_buscadores.ckduck.CheckState <> CheckState.Unchecked Then soma = soma & frm_buscadores.info3.Text & " DuckDuckGo " + Chr(13) + Chr(10)
        If frm_buscadores.ckalhea.CheckState <> CheckState.Unchecked Then soma = soma & frm_buscadores.info4.Text & " Alhea" + Chr(13) + Chr(10)
        If frm_buscadores.ckbing.CheckState <> CheckState.Unchecked Then soma = soma & frm_buscadores.info5.Text & " Bing" + Chr(13) + Chr(10)
        If frm_buscadores.ckentire.CheckState <> CheckState.Unchecked Then soma = soma & frm_buscadores.info6.Text & " contenko" + Chr(13) + Chr(10)
        If frm_buscadores.ckgoogle.CheckState <> CheckState.Unchecked Then soma = soma & frm_buscadores.info7.Text & " Google" + Chr(13) + Chr(10)
        If frm_buscadores.ckgooglea.CheckState <> CheckState.Unchecked Then soma = soma & frm_buscadores.info8.Text & " Google Acad" + Chr(13) + Chr(10)
        If frm_buscadores.ckweb.CheckState <> CheckState.Unchecked Then soma = soma & frm_buscadores.info9.Text & " WebCrawler" + Chr(13) + Chr(10)
        If frm_buscadores.ckmyweb.CheckState <> CheckState.Unchecked Then soma = soma & frm_buscadores.info10.Text & " MyWebSearch" + Chr(13) + Chr(10)
        If frm_buscadores.ckaol.CheckState <> CheckState.Unchecked Then soma = soma & frm_buscadores.info11.Text & " Aol" + Chr(13) + Chr(10)
        If frm_buscadores.ckblekko.CheckState <> CheckState.Unchecked Then soma = soma & frm_buscadores.info12.Text & " Blekko" + Chr(13) + Chr(10)
        If frm_buscadores.ckwow.CheckState <> CheckState.Unchecked Then soma = soma & frm_buscadores.info13.Text & " Wow" + Chr(13) + Chr(10)
        If frm_buscadores.ckcontenko.CheckState <> CheckState.Unchecked Then soma = soma & frm_buscadores.info14.Text & " InfoSpace" + Chr(13) + Chr(10)
        If frm_buscadores.ckstart.CheckState <> CheckState.Unchecked Then soma = soma & frm_buscadores.info15.Text & " StartPage" + Chr(13) + Chr(10)
        If frm_buscadores.ckask.CheckState <> CheckState.Unchecked Then soma = soma & frm_buscadores.info16.Text & " Ask" + Chr(13) + Chr(10)
        If frm_buscadores.ckixquick.CheckState <> CheckState.Unchecked Then soma = soma & frm_buscadores.info17.Text & " Ixquick" + Chr(13) + Chr(10)
        If frm_buscadores.ckyahoomx.CheckState <> CheckState.Unchecked Then soma = soma & frm_buscadores.info18.Text & " YahooMéxico" + Chr(13) + Chr(10)


        soma = soma & Chr(13) + Chr(10)
        soma = soma & Chr(13) + Chr(10)
        If linguas = "English" Then soma = soma & "Main Sites - Analyze in detail"
        If linguas = "Español" Then soma = soma & "Sitios principales - Analizar en detalle"
        If linguas = "Português" Then soma = soma & "Principais Sites - Analisar detalhadamente"
        If linguas = "Deutsch" Then soma = soma & "Haupt Seiten - Analysieren Sie im Detail"
        If linguas = "Italiano" Then soma = soma & "Siti principali - analizzare in dettaglio"
        If linguas = "Français" Then soma = soma & "Sites principales - Analyser en détail"

        soma = soma & Chr(13) + Chr(10)
        soma = soma & Chr(13) + Chr(10)

        ' Each grid row becomes one line, with column 0 right-aligned in 7 characters, so 42 gives
        ' "     42 | " before column 1; a longer value keeps only its last 7 characters.
        For j = 0 To frm_estatisticas.es.Rows.Count - 1 Step 1
            soma = soma + Microsoft.VisualBasic.Right((Space(7) & frm_estatisticas.es.Item(0, j).Value), 7) & " | " & frm_estatisticas.es.Item(1, j).Value & Chr(13) & Chr(10)
        Next

        soma = soma & Chr(13) + Chr(10)
        w = objword.Selection
        ' EndKey with Word's 6 (whole story) and 0 (move, no extension) puts the insertion point
        ' at the end of the document, so the report follows all the text.
        w.EndKey(6, 0)
        w.Font.Size = "9"
        w.Font.Color = RGB(0, 0, 255)
        w.TypeText(soma)
        w.TypeParagraph()
        w.collapse()
        w = Nothing
        ' The marked copy is saved under the suffixed name built at the start.
        objword.activedocument.save()


        ' With more than one row in gg, Word is quit after this document. With exactly one row the
        ' copy stays open for the user, and with zero rows there is neither a quit nor a message.
        If frm_arquivos.gg.Rows.Count > 1 Then objword.Quit()
        w = Nothing
        objword = Nothing

        ' The hint about regenerating with a different sample count appears only for a single-file
        ' run, after which focus moves to cmb_rigor on frm_configuracoes.
        If frm_arquivos.gg.Rows.Count = 1 Then
            If linguas = "English" Then MsgBox("You can change the number of samples to generate results and send the document again. For this, and show how reset send redo the DOC. No need to look again, just redo the doc.", MsgBoxStyle.OkOnly)
            If linguas = "Español" Then MsgBox("Usted puede cambiar el número de muestras para generar resultados y enviar de nuevo el documento. Por esto, y mostrar cómo Borrar Enviar rehacer el DOC. No hay necesidad de mirar de nuevo, simplemente rehacer el doc.", MsgBoxStyle.OkOnly)
            If linguas = "Português" Then MsgBox("Você pode alterar a quantidade de resultados amostrados e mandar gerar novamente o documento. Para isto, redefina quantos mostrar e mande refazer o DOC. Não precisa analisar novamente, só refazer o doc.", MsgBoxStyle.OkOnly)
            If linguas = "Deutsch" Then MsgBox("Sie können die Anzahl der Proben verändern Ergebnisse generieren und senden Sie das Dokument erneut. Hierzu und zu zeigen, wie Löschen Senden wiederholen Sie den DOC. Keine Notwendigkeit, wieder anzusehen, nur wiederholen Sie die doc.", MsgBoxStyle.OkOnly)
            If linguas = "Italiano" Then MsgBox("È possibile modificare il numero di campioni per generare i risultati e inviare nuovamente il documento. Per questo, e mostrare come Reset Invia rifare il DOC. Non c'è bisogno di guardare di nuovo, basta rifare il doc.", MsgBoxStyle.OkOnly)
            If linguas = "Français" Then MsgBox("Vous pouvez modifier le nombre d'échantillons à générer des résultats et de renvoyer le document. Pour cela, et montrer comment Réinitialiser Envoyer refaire le DOC. Pas besoin de chercher de nouveau, juste refaire le doc.", MsgBoxStyle.OkOnly)
            frm_configuracoes.cmb_rigor.Focus()
        End If

    End Sub


End Class
