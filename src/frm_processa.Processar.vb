' Checks the first file queued in frm_arquivos.gg for copied text. Word copies the file's text
' into frm_texto.rtf, and the text length then sets how many words go into each phrase and how
' many words are skipped between phrases. The main loop walks posi through the text, highlights
' each phrase, and sends it as a quoted query to the browser of every checked engine on wb, and to
' busca_local when cklocal is checked. It then waits on the acaba flags and refreshes
' frm_estatisticas from vezes and matri. At the end it sorts the counts, calls povoa and
' atualizaWORD, removes the queue row and calls itself for the next row.
Imports Microsoft.Office
Imports Microsoft.Office.Interop
Partial Public Class frm_processa
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' This method is also called by itself at the end with the same arguments, so each call
    ''' handles only row 0 of the queue and the stack grows by one level per queued file.
    ''' </summary>
    Private Sub cmd_processa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_processa.Click

        ' This catches the case of no source checked at all. If linguas matches none of the six
        ' languages, the plain Exit Sub after the messages still stops the run.
        If frm_buscadores.cklycos.Checked = False And
          frm_buscadores.ckyahoo.Checked = False And
          frm_buscadores.ckduck.Checked = False And
          frm_buscadores.ckalhea.Checked = False And
           frm_buscadores.ckbing.Checked = False And
          frm_buscadores.ckentire.Checked = False And
          frm_buscadores.ckgoogle.Checked = False And
          frm_buscadores.ckgooglea.Checked = False And
          frm_buscadores.ckweb.Checked = False And
          frm_buscadores.ckmyweb.Checked = False And
          frm_buscadores.ckaol.Checked = False And
        frm_buscadores.ckblekko.Checked = False And
        frm_buscadores.ckwow.Checked = False And
        frm_buscadores.ckcontenko.Checked = False And
        frm_buscadores.ckstart.Checked = False And
          frm_buscadores.ckask.Checked = False And
        frm_buscadores.ckixquick.Checked = False And
        frm_buscadores.ckyahoomx.Checked = False And
        frm_buscadores.cklocal.Checked = False Then

            If linguas = "English" Then MsgBox("Must have at least 5 seekers! Select some mores ...") : Exit Sub
            If linguas = "Español" Then MsgBox("Debe tener al menos 5 buscadores! Seleccionar un poco más ...") : Exit Sub
            If linguas = "Português" Then MsgBox("Precisa ter no mínimo 5 buscadores ! Selecione mais alguns ...") : Exit Sub
            If linguas = "Deutsch" Then MsgBox("Muss mindestens 5 Suchende! Wählen Sie etwas mehr ...") : Exit Sub
            If linguas = "Italiano" Then MsgBox("Deve avere almeno 5 cercatori! Selezionare un po 'più ...") : Exit Sub
            If linguas = "Français" Then MsgBox("Doit avoir au moins 5 demandeurs! Sélectionnez un peu plus ...") : Exit Sub

            Exit Sub

        End If

        ' fazconta counts the checked sources, but not equally: each web engine adds 1 and cklocal
        ' adds 5. The local index alone therefore passes the minimum of 5, while without it five
        ' web engines are needed. For example, three engines plus cklocal give 8.
        fazconta = 0
        If frm_buscadores.cklycos.Checked = True Then fazconta = fazconta + 1
        If frm_buscadores.ckyahoo.Checked = True Then fazconta = fazconta + 1
        If frm_buscadores.ckduck.Checked = True Then fazconta = fazconta + 1
        If frm_buscadores.ckalhea.Checked = True Then fazconta = fazconta + 1
        If frm_buscadores.ckbing.Checked = True Then fazconta = fazconta + 1
        If frm_buscadores.ckentire.Checked = True Then fazconta = fazconta + 1
        If frm_buscadores.ckgoogle.Checked = True Then fazconta = fazconta + 1
        If frm_buscadores.ckgooglea.Checked = True Then fazconta = fazconta + 1
        If frm_buscadores.ckweb.Checked = True Then fazconta = fazconta + 1
        If frm_buscadores.ckmyweb.Checked = True Then fazconta = fazconta + 1
        If frm_buscadores.ckaol.Checked = True Then fazconta = fazconta + 1
        If frm_buscadores.ckblekko.Checked = True Then fazconta = fazconta + 1
        If frm_buscadores.ckwow.Checked = True Then fazconta = fazconta + 1
        If frm_buscadores.ckcontenko.Checked = True Then fazconta = fazconta + 1
        If frm_buscadores.ckstart.Checked = True Then fazconta = fazconta + 1
        If frm_buscadores.ckask.Checked = True Then fazconta = fazconta + 1
        If frm_buscadores.ckixquick.Checked = True Then fazconta = fazconta + 1
        If frm_buscadores.ckyahoomx.Checked = True Then fazconta = fazconta + 1
        If frm_buscadores.cklocal.Checked = True Then fazconta = fazconta + 5
        ' These checks exit only when linguas is one of the six listed languages, so the minimum
        ' of 5 is enforced only for those languages.
        If linguas = "English" And fazconta < 5 Then MsgBox("Must have at least 5 seekers! Select some mores ...") : Exit Sub
        If linguas = "Español" And fazconta < 5 Then MsgBox("Debe tener al menos 5 buscadores! Seleccionar un poco más ...") : Exit Sub
        If linguas = "Português" And fazconta < 5 Then MsgBox("Precisa ter no mínimo 5 buscadores ! Selecione mais alguns ...") : Exit Sub
        If linguas = "Deutsch" And fazconta < 5 Then MsgBox("Muss mindestens 5 Suchende! Wählen Sie etwas mehr ...") : Exit Sub
        If linguas = "Italiano" And fazconta < 5 Then MsgBox("Deve avere almeno 5 cercatori! Selezionare un po 'più ...") : Exit Sub
        If linguas = "Français" And fazconta < 5 Then MsgBox("Doit avoir au moins 5 demandeurs! Sélectionnez un peu plus ...") : Exit Sub

        ' ajustazoom runs before the queue check, so it is called even when the queue turns out to
        ' be empty.
        ajustazoom()

        ' The queue must hold at least one row, and only row 0 is read below.
        If linguas = "English" Then If frm_arquivos.gg.RowCount = 0 Then MsgBox("Enter a file !") : Exit Sub
        If linguas = "Español" Then If frm_arquivos.gg.RowCount = 0 Then MsgBox("Escriba un archivo") : Exit Sub
        If linguas = "Português" Then If frm_arquivos.gg.RowCount = 0 Then MsgBox("Insira um arquivo !") : Exit Sub
        If linguas = "Deutsch" Then If frm_arquivos.gg.RowCount = 0 Then MsgBox("Geben Sie einen Datei !") : Exit Sub
        If linguas = "Italiano" Then If frm_arquivos.gg.RowCount = 0 Then MsgBox("Invio di un file !") : Exit Sub
        If linguas = "Français" Then If frm_arquivos.gg.RowCount = 0 Then MsgBox("Entrez un fichier !") : Exit Sub

        Dim z, ac1ac2 As Integer
        Dim ac1 As String

        ' Column 2 holds the row's status. Only a row still showing one of the two waiting texts
        ' is opened. Any other status skips extraction and keeps whatever text rtf already holds.
        If frm_arquivos.gg.Item(2, 0).Value = "Esperando" Or frm_arquivos.gg.Item(2, 0).Value = "Waiting" Then
            ' Word is created late-bound, so every call on objword is resolved at run time.
            objword = CreateObject("Word.Application")

            ' The third argument opens the file read-only. Word quits as soon as the text is
            ' copied, or when the file cannot be opened.
            Try
                objword.Documents.Open(frm_arquivos.gg.Item(3, 0).Value, , True)

                ' Content.Text returns the plain text of the whole document without formatting.
                ' Every later position, size and highlight offset counts characters in this text.
                frm_texto.rtf.Text = objword.activedocument.Content.Text
            Finally
                objword.Quit()
            End Try
            objword = Nothing

            ' The character count is kept as text. Later steps read it back through Val or CDbl.
            tamanhototal.Text = Len(frm_texto.rtf.Text)

            o_diretorio.Text = frm_arquivos.gg.Item(3, 0).Value
            ' This grows a suffix of the full path one character at a time until the suffix starts
            ' with a backslash, so the path must contain one. For C:\a\doc.docx the loop stops at
            ' \doc.docx, which has 9 characters, with ac1ac2 = 10.
            ac1 = Microsoft.VisualBasic.Right(o_diretorio.Text, 1)
            ac1ac2 = 1
            Do While Microsoft.VisualBasic.Left(ac1, 1) <> "\"
                ac1 = Microsoft.VisualBasic.Right(o_diretorio.Text, ac1ac2)
                ac1ac2 = ac1ac2 + 1
            Loop
            ' Continuing that example, Right with 10 - 2 = 8 characters gives doc.docx, and Left
            ' with 13 - 8 = 5 characters gives C:\a\ with its trailing backslash.
            o_arquivo.Text = Microsoft.VisualBasic.Right(o_diretorio.Text, ac1ac2 - 2)
            o_diretorio.Text = Microsoft.VisualBasic.Left(o_diretorio.Text, Len(o_diretorio.Text) - ac1ac2 + 2)

            ' The new status is written in the interface language. It no longer matches either
            ' waiting text, so this row is not extracted again.
            If linguas = "English" Then frm_arquivos.gg.Item(2, 0).Value = "Analyzing"
            If linguas = "Español" Then frm_arquivos.gg.Item(2, 0).Value = "Analizar"
            If linguas = "Português" Then frm_arquivos.gg.Item(2, 0).Value = "Analisando"
            If linguas = "Deutsch" Then frm_arquivos.gg.Item(2, 0).Value = "Analyse"
            If linguas = "Italiano" Then frm_arquivos.gg.Item(2, 0).Value = "Analisi"
            If linguas = "Français" Then frm_arquivos.gg.Item(2, 0).Value = "Analyse"
        End If

        ' Text under 10 characters ends the run. This also stops a row that was not extracted when
        ' rtf holds no earlier text.
        If Len(frm_texto.rtf.Text) < 10 Then
            If linguas = "English" Then MsgBox("Choose a file !!!") : Exit Sub
            If linguas = "Español" Then MsgBox("Elegir un archivo !!!") : Exit Sub
            If linguas = "Português" Then MsgBox("Escolha um arquivo !!!") : Exit Sub
            If linguas = "Deutsch" Then MsgBox("Wählen Sie eine Datei !!!") : Exit Sub
            If linguas = "Italiano" Then MsgBox("Scegliere un file !!!") : Exit Sub
            If linguas = "Français" Then MsgBox("Choisir un fichier !!!") : Exit Sub
        End If

            ' The thresholds are checked in ascending order and each one overwrites the one
            ' before, so the last threshold passed wins. A 25000-character text passes 1000
            ' through 20000 and ends with quantasbuscar 8 and quantaspular 10. At 1000 characters
            ' or fewer, the current settings stay unchanged.
            If Val(tamanhototal.Text) > 1000 Then
            frm_configuracoes.quantasbuscar.Text = 6
            frm_configuracoes.quantaspular.Text = 5
        End If

        If Val(tamanhototal.Text) > 5000 Then
            frm_configuracoes.quantasbuscar.Text = 7
            frm_configuracoes.quantaspular.Text = 7
        End If

        If Val(tamanhototal.Text) > 10000 Then
            frm_configuracoes.quantasbuscar.Text = 7
            frm_configuracoes.quantaspular.Text = 9
        End If

        If Val(tamanhototal.Text) > 20000 Then
            frm_configuracoes.quantasbuscar.Text = 8
            frm_configuracoes.quantaspular.Text = 10
        End If

        If Val(tamanhototal.Text) > 30000 Then
            frm_configuracoes.quantasbuscar.Text = 8
            frm_configuracoes.quantaspular.Text = 12
        End If

        If Val(tamanhototal.Text) > 40000 Then
            frm_configuracoes.quantasbuscar.Text = 9
            frm_configuracoes.quantaspular.Text = 14
        End If

        If Val(tamanhototal.Text) > 50000 Then
            frm_configuracoes.quantasbuscar.Text = 9
            frm_configuracoes.quantaspular.Text = 16
        End If

        If Val(tamanhototal.Text) > 60000 Then
            frm_configuracoes.quantasbuscar.Text = 10
            frm_configuracoes.quantaspular.Text = 18
        End If

        If Val(tamanhototal.Text) > 70000 Then
            frm_configuracoes.quantasbuscar.Text = 10
            frm_configuracoes.quantaspular.Text = 20
        End If

        If Val(tamanhototal.Text) > 80000 Then
            frm_configuracoes.quantasbuscar.Text = 11
            frm_configuracoes.quantaspular.Text = 22
        End If

        If Val(tamanhototal.Text) > 90000 Then
            frm_configuracoes.quantasbuscar.Text = 12
            frm_configuracoes.quantaspular.Text = 25
        End If
        ' considerarresumo is the minimum hit count an entry needs to be listed in the statistics
        ' grid. It restarts at 6 on every file and rises inside the loop as the grid fills.
        frm_configuracoes.considerarresumo.Text = 6

        'determina e refugos :
        confere_falsos()

        'zera variaveis 
        frm_buscadores.inf1.Text = "0"
        frm_buscadores.inf2.Text = "0"
        frm_buscadores.inf3.Text = "0"
        frm_buscadores.inf4.Text = "0"
        frm_buscadores.inf5.Text = "0"
        frm_buscadores.inf6.Text = "0"
        frm_buscadores.inf7.Text = "0"
        frm_buscadores.inf8.Text = "0"
        frm_buscadores.inf9.Text = "0"
        frm_buscadores.inf10.Text = "0"
        frm_buscadores.inf11.Text = "0"
        frm_buscadores.inf12.Text = "0"
        frm_buscadores.inf13.Text = "0"
        frm_buscadores.inf14.Text = "0"
        frm_buscadores.inf15.Text = "0"
        frm_buscadores.inf16.Text = "0"
        frm_buscadores.inf17.Text = "0"
        frm_buscadores.inf18.Text = "0"

        ' The info labels are cleared once per file, while the inf labels are cleared again before
        ' every phrase.
        frm_buscadores.info1.Text = "0"
        frm_buscadores.info2.Text = "0"
        frm_buscadores.info3.Text = "0"
        frm_buscadores.info4.Text = "0"
        frm_buscadores.info5.Text = "0"
        frm_buscadores.info6.Text = "0"
        frm_buscadores.info7.Text = "0"
        frm_buscadores.info8.Text = "0"
        frm_buscadores.info9.Text = "0"
        frm_buscadores.info10.Text = "0"
        frm_buscadores.info11.Text = "0"
        frm_buscadores.info12.Text = "0"
        frm_buscadores.info13.Text = "0"
        frm_buscadores.info14.Text = "0"
        frm_buscadores.info15.Text = "0"
        frm_buscadores.info16.Text = "0"
        frm_buscadores.info17.Text = "0"
        frm_buscadores.info18.Text = "0"

        ' Every vezes slot from 0 to 98999 starts at 1, not 0, and every matri slot starts as
        ' empty text.
        For c65 = 0 To 98999
            vezes(c65) = 1
            matri(c65) = ""
        Next

        pmatri = 0
        ' A fourth column from an earlier run is removed, so the grid is back to the three columns
        ' filled below: count, text and index.
        If frm_estatisticas.es.Columns.Count = 4 Then
            frm_estatisticas.es.Columns.RemoveAt(3)
        End If
        posi = 1
        ' posi is a 1-based character position in the text. tcorrido marks the start time used for
        ' the elapsed and remaining times shown in corrido and previsto.
        sli.Value = 1 : tcorrido = DateAndTime.Timer

        tcorre = 0 : e_encontrou = 0 : parar = False

        If frm_buscadores.cklocal.CheckState <> System.Windows.Forms.CheckState.Unchecked Then
            ' The per-file index texts are read only once per session. If ind_ind(1) already holds
            ' 10 or more characters, the files are not read again. The two-digit name comes from
            ' padding: z = 3 gives "003", and Right keeps "03".
            If Len(ind_ind(1)) < 10 Then
                Dim stream1 As System.IO.StreamReader
                For z = 0 To ind_arquivos - 1
                    stream1 = New System.IO.StreamReader("C:\docs\indices\dados" & Microsoft.VisualBasic.Right("00" & Format(z, ""), 2) & ".dat")
                    ind_ind(z) = stream1.ReadToEnd()
                    stream1.Close()
                Next
            End If

        End If

        ' n_encontrados counts the distinct entries held in vezes and matri. positi mirrors posi
        ' on screen and feeds the speed estimate.
        n_encontrados = 0 : positi.Text = 0
        frm_configuracoes.cmd_povoa.Visible = False
        frm_estatisticas.es.Rows.Clear()
        ' tama holds the size as a number, which the main loop compares against posi.
        previsto.Text = " Calculando ..." : tama = Val(tamanhototal.Text)
        ' Maximum is in tens of characters: 20000 characters give 2000. The request built here
        ' reports the start of each analysis through w_banco. It carries the registered name and
        ' e-mail, the full file path (each escaped), the size and version 15.
        sli.Maximum = Val(tamanhototal.Text) / 10 : dd_web = "http://www.stats-server.example/chamadas.php?acao=inicio&"
        dd_web = dd_web + "ds_nome=" + Uri.EscapeDataString(frm_registrar.o_nome.Text) + "&"
        dd_web = dd_web + "ds_email=" + Uri.EscapeDataString(frm_registrar.o_email.Text) + "&"
        dd_web = dd_web + "ds_arquivo=" + Uri.EscapeDataString(o_diretorio.Text + o_arquivo.Text) + "&"
        dd_web = dd_web + "vl_tamanho=" + tamanhototal.Text + "&"
        dd_web = dd_web + "vl_versao=" + "15"

        ' The start report goes out through w_banco with the shared sHeaders before any phrase is
        ' searched.
        frm_menu.w_banco.Navigate(dd_web, Nothing, Nothing, sHeaders)

        If frm_buscadores.cklocal.CheckState <> System.Windows.Forms.CheckState.Unchecked Then

            Dim i1 As Integer

            i1 = 0
            ' Each value read by Input goes into linhas_indice. From the second value on,
            ' characters 2 to 10 go to dadoini, characters 12 to 20 go to dadofim, and the rest,
            ' without its final character, goes to dadodoc. The first value (i1 = 0) is stored but
            ' not split.
            FileOpen(1, "C:\docs\indices\indice.dat", OpenMode.Input)
            Do While EOF(1) = False

                Input(1, linhas_indice(i1))

                If i1 > 0 Then
                    dadoini(i1) = linhas_indice(i1).Substring(1, 9)
                    dadofim(i1) = linhas_indice(i1).Substring(11, 9)
                    dadodoc(i1) = linhas_indice(i1).Substring(21, linhas_indice(i1).Length - 22)
                End If

                i1 = i1 + 1
            Loop

            ' After the loop, i1 is one past the last parsed entry, so AA is placed right after
            ' it.
            dadoini(i1) = "AA"
            FileClose(1)

            ' The data files are loaded in numeric order starting at dados00. The first missing
            ' number sets i1 to 100, so the For ends after that pass. dalos keeps the last number
            ' found: with dados00 to dados04 present, dalos is 4.
            For i1 = 0 To 99

                Dim b1 As String
                b1 = ("C:\docs\indices\dados" & Format(i1, "00") & ".dat")
                frase.Text = "Load Index: " + b1 : frase.Refresh()
                If My.Computer.FileSystem.FileExists(b1) = True Then

                    ' Each data file gets its own Word instance, opened read-only and quit right
                    ' after its text is copied into textos_dados.
                    objword = CreateObject("Word.Application")
                    objword.Documents.Open("C:\docs\indices\dados" & Format(i1, "00") & ".dat", , True)
                    textos_dados(i1) = objword.activedocument.Content.Text
                    objword.Quit()
                    dalos = i1

                Else

                    i1 = 100

                End If

            Next

        End If

        Dim oracao As String
        Dim c66, contar As Integer

        ' posicao keeps the starting position. c66 counts phrases since the browser form was last
        ' recycled.
        posicao = posi : c66 = 0

        Dim contagra As Integer

        ' Each pass handles one phrase: it picks words from posi, queries every checked source,
        ' waits, advances posi and refreshes the statistics. The loop ends when posi reaches tama,
        ' when parar is set, within 30 characters of the end, or by the jump to fimxxxx when no
        ' space is left.
        Do While posi < tama

            ' The achou flags 0 to 18 are cleared before each phrase.
            For c65 = 0 To 18
                achou(c65) = False
            Next

            c66 = c66 + 1

            ' Every tenth phrase, wb is closed and disposed, frm_menu.carrega_wb is called with
            ' pauses around it, and wb is placed again to the right of frm_texto and below
            ' frm_estatisticas before FlushMemory runs.
            If c66 > 9 Then

                c66 = 0 : wb.Close() : wb.Dispose()
                esperar(4) : frm_menu.carrega_wb()
                esperar(3) : ajustazoom()
                wb.Left = frm_texto.Width + 5
                wb.Top = frm_estatisticas.Height + 47 : Me.Refresh() : FlushMemory()

            End If

            ' The working set and its peak are shown in whole megabytes: 157286400 bytes shows as
            ' 150.
            Dim Proc As Process = Process.GetCurrentProcess()
            frm_menu.dados_memoria.Text = FormatNumber(Proc.WorkingSet64 / 1024 ^ 2, 0) + "/" + FormatNumber(Proc.PeakWorkingSet64 / 1024 ^ 2, 0) + "Mb"
            frm_menu.Refresh()

            ' Every result panel on wb is moved to Top 1000 before the new round of queries.
            wb.r_lycos.Top = 1000
            wb.r_yahoo.Top = 1000
            wb.r_duck.Top = 1000
            wb.r_alhea.Top = 1000
            wb.r_bing.Top = 1000
            wb.r_entire.Top = 1000
            wb.r_google.Top = 1000
            wb.r_googlea.Top = 1000
            wb.r_web.Top = 1000
            wb.r_myweb.Top = 1000
            wb.r_aol.Top = 1000
            wb.r_blekko.Top = 1000
            wb.r_wow.Top = 1000
            wb.r_contenko.Top = 1000
            wb.r_start.Top = 1000
            wb.r_ask.Top = 1000
            wb.r_ixquick.Top = 1000
            wb.r_yahoomx.Top = 1000

            ' The inf labels are reset before each phrase, and a checked engine then sets its own
            ' label to Pesquisa.
            frm_buscadores.inf1.Text = "0"
            frm_buscadores.inf2.Text = "0"
            frm_buscadores.inf3.Text = "0"
            frm_buscadores.inf4.Text = "0"
            frm_buscadores.inf5.Text = "0"
            frm_buscadores.inf6.Text = "0"
            frm_buscadores.inf7.Text = "0"
            frm_buscadores.inf8.Text = "0"
            frm_buscadores.inf9.Text = "0"
            frm_buscadores.inf10.Text = "0"
            frm_buscadores.inf11.Text = "0"
            frm_buscadores.inf12.Text = "0"
            frm_buscadores.inf13.Text = "0"
            frm_buscadores.inf14.Text = "0"
            frm_buscadores.inf15.Text = "0"
            frm_buscadores.inf16.Text = "0"
            frm_buscadores.inf17.Text = "0"
            frm_buscadores.inf18.Text = "0"

            ' Values under 3 are reset to 6, including text that Val reads as 0, so each phrase
            ' always spans at least a few words.
            If Val(frm_configuracoes.quantaspular.Text) < 3 Then frm_configuracoes.quantaspular.Text = 6
            If Val(frm_configuracoes.quantasbuscar.Text) < 3 Then frm_configuracoes.quantasbuscar.Text = 6

            corrido.Text = ""
            ' Adding 0.1 keeps tcorre above zero. For example, 3725.4 s splits into 1 h, 2 m and 5
            ' s, and a zero part for hours or minutes is left out of the text.
            tcorre = DateAndTime.Timer - tcorrido + 0.1
            If tcorre = 0 Then tcorre = 1
            tcorreh = Int(tcorre / 3600)
            tcorrem = Int((tcorre - tcorreh * 3600) / 60)
            tcorres = Int(tcorre - tcorreh * 3600 - tcorrem * 60)
            If tcorreh > 0 Then corrido.Text = Format(tcorreh, "") + " h "
            If tcorrem > 0 Then corrido.Text = corrido.Text + Format(tcorrem, "") + " m "
            corrido.Text = corrido.Text + Format(tcorres, "") + " s."
            ' tmedio is characters per second. Only after 20 seconds is the remaining time
            ' estimated, as (size - position) / rate. For example, position 2000 after 100 s gives
            ' 20 per second, so 8000 characters left give 400 s, shown as 6 m 40 s.
            tmedio = CDbl(positi.Text) / tcorre
            If tcorre > 20 And tmedio > 0 Then
                torre = (CDbl(tamanhototal.Text) - CDbl(positi.Text)) / tmedio : torreh = Int(torre / 3600)
                torrem = Int((torre - torreh * 3600) / 60) : torres = Int(torre - torreh * 3600 - torrem * 60)
                previsto.Text = ""
                If torreh > 0 Then previsto.Text = Format(torreh, "") + " h "
                If torrem > 0 Then previsto.Text = previsto.Text + Format(torrem, "") + " m "
                previsto.Text = previsto.Text + Format(torres, "") + " s."
            End If
            ' The caption shows the percentage reached. Dividing by the length plus 1 keeps the
            ' divisor above zero.
            Me.Text = Format(100 * posi / (Len(frm_texto.rtf.Text) + 1), "0") + "% "
            positi.Text = posi
            posi = posi + 1

            ' This skips to the next space. If none is left, control jumps straight to fimxxxx and
            ' the final report.
            Do While Mid(frm_texto.rtf.Text, posi, 1) <> " "
                posi = posi + 1 : If posi > Len(frm_texto.rtf.Text) Then GoTo fimxxxx
            Loop

            Dim contabilizador As Integer
            ' frase is built one character at a time. Only character codes 32 to 122 and codes
            ' above 190 are kept, so control characters and codes 123 to 190 never reach the
            ' query.
            contabilizador = 0 : espaco = 0 : frase.Text = "" : Do

laco:

                posi = posi + 1

                If posi > Len(frm_texto.rtf.Text) Then Exit Do


                If (Asc(Mid(frm_texto.rtf.Text, posi, 1)) > 31 And Asc(Mid(frm_texto.rtf.Text, posi, 1)) < 123) Or Asc(Mid(frm_texto.rtf.Text, posi, 1)) > 190 Then
                    frase.Text = frase.Text + Mid(frm_texto.rtf.Text, posi, 1)
                End If

                If Mid(frm_texto.rtf.Text, posi, 1) = " " Then
                    espaco = espaco + 1
                End If

                If posi > Len(frm_texto.rtf.Text) Then
                    Exit Do
                End If

laco0:
                ' Until quantasbuscar spaces have been seen, control jumps back to laco and skips
                ' the Loop While test. espaco is not reset inside the Do, so once the count is
                ' reached, each later pass adds one character and reaches the length test.
                If espaco < Val(frm_configuracoes.quantasbuscar.Text) Then GoTo laco
                enters = InStr(1, frase.Text, vbCr)
                Dim cr As Integer = 0
                Do While enters > 0
                    enters = InStr(1, frase.Text, vbCr)

                    If enters > 0 Then
                        frase.Text = Microsoft.VisualBasic.Left(frase.Text, enters - 1) + " " + Microsoft.VisualBasic.Right(frase.Text, Len(frase.Text) - enters - 1)
                    End If

                    cr = cr + 1 : If cr > 999 Then GoTo saiu
                Loop

                frase.Text = Trim(frase.Text)

                ' contabilizador caps the extra characters added after the space count at 300. The
                ' Do then repeats while frase is shorter than twice quantasbuscar plus 4 and posi
                ' is more than 30 before tama. With quantasbuscar 6, a phrase needs at least 16
                ' characters.
                contabilizador = contabilizador + 1 : If contabilizador > 300 Then Exit Do
laco2:
            Loop While Len(frase.Text) < Int(frm_configuracoes.quantasbuscar.Text) * 2 + 4 And posi < tama - 30

saiu:
            frase.Refresh()
            ' A phrase shorter than 2 characters becomes two spaces, so the highlight below always
            ' has a length of at least 2.
            If Len(frase.Text) < 2 Then frase.Text = "  "
            ' The highlight starts at positi + 3, a fixed offset from the saved start position,
            ' covers the phrase's length, and the box scrolls to it.
            frm_texto.rtf.SelectionStart = CDbl(positi.Text) + 3
            frm_texto.rtf.SelectionLength = Len(frase.Text)
            frm_texto.rtf.SelectionBackColor = Color.LightYellow : frm_texto.rtf.SelectionColor = Color.Blue
            frm_texto.rtf.ScrollToCaret() : frm_texto.rtf.Show() : frm_texto.rtf.Refresh()
            ' The phrase is wrapped in double quotes, and converte, converte2 and convertept all
            ' receive this quoted text.
            frase.Text = Chr(34) + frase.Text + Chr(34)
            tempox = DateAndTime.Timer
            converte((frase.Text)) : converte2((frase.Text)) : convertept((frase.Text))

            ' All flags from 0 to 18 are set to True first, and each checked source then sets its
            ' own flag to False. The wait loop below reads only flags 1 to 18.
            For c65 = 0 To 18 : acaba(c65) = True : Next

            ' oracao is oracao2 with three characters cut from each end. For example, 20
            ' characters become 17 after Left and 14 after Right.
            oracao = oracao2 : oracao = Microsoft.VisualBasic.Left(oracao, Len(oracao) - 3)
            oracao = Microsoft.VisualBasic.Right(oracao, Len(oracao) - 3)

            If frm_buscadores.cklycos.CheckState <> System.Windows.Forms.CheckState.Unchecked Then
                frm_buscadores.inf1.Text = "Pesquisa" : frm_buscadores.inf1.Refresh()
                acaba(1) = False
                ' This engine gets frase itself, quotes included, with spaces replaced by plus
                ' signs. The other engines take oracao or oracao2 instead.
                wb.w_lycos.Navigate(New Uri("http://search.lycos.com/web/?q=" & Replace(frase.Text, " ", "+", 1, -1, vbBinaryCompare) + "&keyvol=00fa6a7557150f210257"), Nothing, Nothing, sHeaders)
            End If

            If frm_buscadores.ckyahoo.CheckState <> System.Windows.Forms.CheckState.Unchecked Then
                frm_buscadores.inf2.Text = "Pesquisa" : frm_buscadores.inf2.Refresh()
                acaba(2) = False
                wb.w_yahoo.Navigate(New Uri("https://br.search.yahoo.com/search?p=" + oracao2 & "&toggle=1&cop=mss&ei=UTF-8&fr=yfp-t-707"), Nothing, Nothing, sHeaders)
            End If

            If frm_buscadores.ckduck.CheckState <> System.Windows.Forms.CheckState.Unchecked Then
                frm_buscadores.inf3.Text = "Pesquisa"
                acaba(3) = False
                wb.w_duck.Navigate(New Uri("https://duckduckgo.com/?q=" & (oracao)), Nothing, Nothing, sHeaders)
            End If

            If frm_buscadores.ckalhea.CheckState <> System.Windows.Forms.CheckState.Unchecked Then
                frm_buscadores.inf4.Text = "Pesquisa"
                acaba(4) = False
                wb.w_alhea.Navigate(New Uri("http://www.alhea.com/search/web?qsi=11&q=" + oracao & "&p=2&fcoid=4&fpid=2"), Nothing, Nothing, sHeaders)
            End If

            If frm_buscadores.ckbing.CheckState <> System.Windows.Forms.CheckState.Unchecked Then
                frm_buscadores.inf5.Text = "Pesquisa"
                acaba(5) = False
                ' espa4 ends at the fourth plus sign of oracao2. oracaob keeps everything up to
                ' and including it and adds a closing quote, so this query carries only the start
                ' of the phrase. For example, a+b+c+d+e+f gives a+b+c+d+ followed by a quote.
                espa4 = InStr(1, oracao2, "+", vbBinaryCompare) : espa4 = InStr(espa4 + 1, oracao2, "+", vbBinaryCompare)
                espa4 = InStr(espa4 + 1, oracao2, "+", vbBinaryCompare) : espa4 = InStr(espa4 + 1, oracao2, "+", vbBinaryCompare)
                oracaob = Mid(oracao2, 1, espa4) & Chr(34)
                wb.w_bing.Navigate(New Uri("http://www.bing.com/search?q=" & oracaob & "&go=&form=QBLH&filt=all"), Nothing, Nothing, sHeaders)
            End If

            If frm_buscadores.ckentire.CheckState <> System.Windows.Forms.CheckState.Unchecked Then
                frm_buscadores.inf6.Text = "Pesquisa"
                acaba(6) = False
                wb.w_entire.Navigate(New Uri("http://www.entireweb.com/#q=" + oracao & "&of=0&md=web&ts=1400439739039"), Nothing, Nothing, sHeaders)
            End If

            If frm_buscadores.ckgoogle.CheckState <> System.Windows.Forms.CheckState.Unchecked Then

                ' qualgoogle always ends as a random value from 1 to 11, because Rnd returns
                ' values from 0 up to but not including 1. For example, Rnd 0.55 gives Int(7.05) =
                ' 7, which selects de.
                qualgoogle = qualgoogle + 1 : If qualgoogle > 11 Then qualgoogle = 1
                Randomize()
                qualgoogle = Int((Rnd(1) * 11) + 1)
                dominio_google = "com.br"

                If qualgoogle = 1 Then dominio_google = "com.br" : pais_google = "Brasil"
                If qualgoogle = 2 Then dominio_google = "co.il" : pais_google = "Israel"
                If qualgoogle = 3 Then dominio_google = "co.ve" : pais_google = "Venezuela"
                If qualgoogle = 4 Then dominio_google = "co.za" : pais_google = "Africa do sul"
                If qualgoogle = 5 Then dominio_google = "co.kr" : pais_google = "Korea do sul"
                If qualgoogle = 6 Then dominio_google = "ca" : pais_google = "Canada"
                If qualgoogle = 7 Then dominio_google = "de" : pais_google = "Alemanha"
                If qualgoogle = 8 Then dominio_google = "nl" : pais_google = "Holanda"
                If qualgoogle = 9 Then dominio_google = "it.ao" : pais_google = "Angola"
                If qualgoogle = 10 Then dominio_google = "com.au" : pais_google = "Australia"
                If qualgoogle = 11 Then dominio_google = "co.nz" : pais_google = "Nova zelandia"

                ' The checkbox caption shows which country domain served this phrase.
                frm_buscadores.ckgoogle.Text = "Gg " & pais_google
                frm_buscadores.ckgoogle.ForeColor = Color.Blue
                frm_buscadores.ckgoogle.Refresh()
                frm_buscadores.inf7.Text = "Pesquisa"
                acaba(7) = False
                oracao2sa = Microsoft.VisualBasic.Left(oracao2, Len(oracao2) - 4)
                oracao2sa = Microsoft.VisualBasic.Right(oracao2sa, Len(oracao2sa) - 3)
                wb.w_google.Navigate(New Uri("http://www.google." + dominio_google & "/search?hl=pt-BR&source=hp&q=" + oracao2 & "&meta=&aq=f&aqi=g10&aql=&oq=&gs_rfai="), Nothing, Nothing, sHeaders)

            End If

            If frm_buscadores.ckgooglea.CheckState <> System.Windows.Forms.CheckState.Unchecked Then
                frm_buscadores.inf8.Text = "Pesquisa"
                acaba(8) = False
                ' This builds the same shortened, quote-closed start of oracao2 as the bing
                ' branch.
                espa4 = InStr(1, oracao2, "+", vbBinaryCompare) : espa4 = InStr(espa4 + 1, oracao2, "+", vbBinaryCompare)
                espa4 = InStr(espa4 + 1, oracao2, "+", vbBinaryCompare) : espa4 = InStr(espa4 + 1, oracao2, "+", vbBinaryCompare)
                oracaob = Mid(oracao2, 1, espa4) & Chr(34)
                wb.w_googlea.Navigate(New Uri("http://scholar.google.com.br/scholar?q=" & oracaob & "&hl=pt-BR&btnG=Pesquisar&lr="), Nothing, Nothing, sHeaders)
            End If

            If frm_buscadores.ckweb.CheckState <> System.Windows.Forms.CheckState.Unchecked Then
                frm_buscadores.inf9.Text = "Pesquisa"
                acaba(9) = False
                wb.w_web.Navigate(New Uri("http://www.webcrawler.com/search/web?fcoid=417&fcop=topnav&fpid=27&aid=2a99f99e-8ec0-471e-b6d6-bb6428fcbb8c&ridx=1&q=" & (oracao) & "&ql=&ss=t"), Nothing, Nothing, sHeaders)
            End If

            If frm_buscadores.ckmyweb.CheckState <> System.Windows.Forms.CheckState.Unchecked Then
                frm_buscadores.inf10.Text = "Pesquisa"
                acaba(10) = False
                wb.w_myweb.Navigate(New Uri("http://search.mywebsearch.com/mywebsearch/GGmain.jhtml?searchfor=" & (oracao)), Nothing, Nothing, sHeaders)
            End If

            If frm_buscadores.ckaol.CheckState <> System.Windows.Forms.CheckState.Unchecked Then
                frm_buscadores.inf11.Text = "Pesquisa"
                acaba(11) = False
                wb.w_aol.Navigate(New Uri("http://search.aol.com/aol/search?enabled_terms=&s_it=comsearch&q=" & (oracao)), Nothing, Nothing, sHeaders)
            End If

            If frm_buscadores.ckblekko.CheckState <> System.Windows.Forms.CheckState.Unchecked Then
                frm_buscadores.inf12.Text = "Pesquisa"
                acaba(12) = False
                wb.w_blekko.Navigate(New Uri("http://blekko.com/#?q=" + oracao2), Nothing, Nothing, sHeaders)
            End If

            If frm_buscadores.ckwow.CheckState <> System.Windows.Forms.CheckState.Unchecked Then
                frm_buscadores.inf13.Text = "Pesquisa"
                acaba(13) = False
                wb.w_wow.Navigate(New Uri("http://www.wow.com/search?s_it=searchbox.webhome&v_t=na&q=" + oracao2), Nothing, Nothing, sHeaders)
            End If

            If frm_buscadores.ckcontenko.CheckState <> System.Windows.Forms.CheckState.Unchecked Then
                frm_buscadores.inf14.Text = "Pesquisa"
                acaba(14) = False
                ' This engine also gets frase directly, with spaces encoded as %20.
                wb.w_contenko.Navigate(New Uri("http://www.contenko.com/#/?q=" & Replace(frase.Text, " ", "%20", 1, -1, vbBinaryCompare) + "&page=1"), Nothing, Nothing, sHeaders)
            End If

            If frm_buscadores.ckstart.CheckState <> System.Windows.Forms.CheckState.Unchecked Then
                frm_buscadores.inf15.Text = "Pesquisa"
                acaba(15) = False
                wb.w_start.Navigate(New Uri("https://startpage.com/do/search?lui=portugues&language=portugues&cat=web&query=" & (oracao)), Nothing, Nothing, sHeaders)
            End If

            If frm_buscadores.ckask.CheckState <> System.Windows.Forms.CheckState.Unchecked Then
                frm_buscadores.inf16.Text = "Pesquisa"
                acaba(16) = False
                wb.w_ask.Navigate(New Uri("http://www.ask.com/web?q=" & (oracao) & "&qsrc=0&o=0&l=dir&qo=homepageSearchBox"), Nothing, Nothing, sHeaders)
            End If

            If frm_buscadores.ckixquick.CheckState <> System.Windows.Forms.CheckState.Unchecked Then
                frm_buscadores.inf17.Text = "Pesquisa"
                acaba(17) = False
                wb.w_ixquick.Navigate(New Uri("https://ixquick.com/do/metasearch.pl?cat=web&cmd=process_search&language=portugues&engine0=v1all&query=" & (oracao) & "&abp=-1&src=&x=19&y=15"), Nothing, Nothing, sHeaders)
            End If

            If frm_buscadores.ckyahoomx.CheckState <> System.Windows.Forms.CheckState.Unchecked Then
                frm_buscadores.inf18.Text = "Pesquisa"
                acaba(18) = False
                wb.w_yahoomx.Navigate(New Uri("https://mx.search.yahoo.com/search?fr=yfp-t-203-s&toggle=1&cop=mss&ei=UTF-8&p=" & (oracao)), Nothing, Nothing, sHeaders)
            End If

            ' The local source has no browser on wb. busca_local is called directly with the
            ' quoted frase and uses flag 19, which the wait loop does not count.
            If frm_buscadores.cklocal.CheckState <> System.Windows.Forms.CheckState.Unchecked Then
                frm_buscadores.inf19.Text = "Pesquisa"
                acaba(19) = False
                busca_local(frase.Text)
            End If

            ' kk2 marks the moment all queries were sent, and the response timeout is measured
            ' from it.
            kk2 = DateAndTime.Timer

            esperar(5)

            System.Windows.Forms.Application.DoEvents()

            Dim conta1, conta2 As Integer

            conta1 = 0 : conta2 = 0

            ' A True Boolean adds as -1 in VB, so the sum of flags 1 to 18 is -18 only when all of
            ' them are True again. The loop also ends after temporesposta seconds, when Timer
            ' reads below kk2 (as after its reset at midnight), or after 120 rounds.
            Do While conta1 <> -18

                esperar(2)

                System.Windows.Forms.Application.DoEvents()

                conta1 = 0 : For c65 = 1 To 18 : conta1 = conta1 + acaba(c65) : Next

                If DateAndTime.Timer > kk2 + Val(frm_configuracoes.temporesposta.Text) Or DateAndTime.Timer < kk2 Then Exit Do

                conta2 = conta2 + 1 : If conta2 > 120 Then Exit Do

            Loop

            posi = posi + 1

            ' posi moves forward past quantaspular spaces, so each next phrase starts that many
            ' words further on.
            For contagra = 1 To Val(frm_configuracoes.quantaspular.Text)

laco3:

laco4:

                posi = posi + 1

                If posi > Len(frm_texto.rtf.Text) Then Exit For

                ' Non-space characters loop back to laco4. On a space, posi steps once more onto
                ' the start of the next word. Reaching the end of the text exits the For, and the
                ' outer loop's own checks follow.
                If Mid(frm_texto.rtf.Text, posi, 1) <> " " Then
                    GoTo laco4
                Else
                    posi = posi + 1
                End If

            Next

            ' The grid is rebuilt only while it has 30 rows or fewer. Entries 1 to n_encontrados +
            ' 1 are listed when their vezes reaches considerarresumo, and setting c5 to 99999 ends
            ' the scan once 27 rows are in.
            If frm_estatisticas.es.Rows.Count <= 30 Then

                frm_estatisticas.es.Rows.Clear()

                For c5 = 1 To n_encontrados + 1
                    If vezes(c5) >= Val(frm_configuracoes.considerarresumo.Text) Then

                        frm_estatisticas.es.Rows.Add()
                        frm_estatisticas.es.Item(0, frm_estatisticas.es.RowCount - 1).Value = vezes(c5)
                        frm_estatisticas.es.Item(1, frm_estatisticas.es.RowCount - 1).Value = matri(c5)
                        frm_estatisticas.es.Item(2, frm_estatisticas.es.RowCount - 1).Value = c5

                        If frm_estatisticas.es.Rows.Count > 26 Then
                            c5 = 99999
                        End If

                    End If
                Next

                frm_estatisticas.Refresh()

            End If

            ' With 28 or more rows, the threshold rises by one, so the next rebuild lists fewer
            ' entries.
            If frm_estatisticas.es.Rows.Count >= 28 Then frm_configuracoes.considerarresumo.Text = Val(frm_configuracoes.considerarresumo.Text) + 1

            ' Text in cmb_parada containing 10, 20 or 30 sets a row limit. Beyond that limit, sli
            ' jumps to its Maximum, and the sync step below then moves posi to about the end of
            ' the text.
            If InStr(frm_configuracoes.cmb_parada.Text, "10") > 0 And frm_estatisticas.es.Rows.Count > 10 Then sli.Value = sli.Maximum
            If InStr(frm_configuracoes.cmb_parada.Text, "20") > 0 And frm_estatisticas.es.Rows.Count > 20 Then sli.Value = sli.Maximum
            If InStr(frm_configuracoes.cmb_parada.Text, "30") > 0 And frm_estatisticas.es.Rows.Count > 30 Then sli.Value = sli.Maximum

            contar = 0
            If IsNumeric(frm_estatisticas.es.Rows.Count) Then contar = frm_estatisticas.es.Rows.Count

            ' Str puts a leading space before a non-negative number. Format with an empty pattern
            ' gives the plain count.
            If linguas = "English" Then frm_estatisticas.Text = "Grand total of detected sites: " + Str(e_encontrou) + ".          " + "Possible sources of plagiarism: " + Format(contar, "")
            If linguas = "Español" Then frm_estatisticas.Text = "Total general de los sitios detectados: " + Str(e_encontrou) + ".          " + "Las posibles fuentes de plagio: " + Format(contar, "")
            If linguas = "Português" Then frm_estatisticas.Text = "Total geral de sites detectados: " + Str(e_encontrou) + ".          " + "Possíveis fontes de plágio: " + Format(contar, "")
            If linguas = "Deutsch" Then frm_estatisticas.Text = "Gesamtsumme der festgestellten Websites: " + Str(e_encontrou) + ".          " + "Mögliche Quellen für Plagiate: " + Format(contar, "")
            If linguas = "Italiano" Then frm_estatisticas.Text = "Gran totale dei siti rilevati: " + Str(e_encontrou) + ".          " + "Possibili fonti di plagio: " + Format(contar, "")
            If linguas = "Français" Then frm_estatisticas.Text = "Total des sites détectés: " + Str(e_encontrou) + ".          " + "Sources possibles de plagiat: " + Format(contar, "")

            frm_estatisticas.Refresh()
            ' Above 99900 detected sites, parar is set. The loop then ends after DoEvents, before
            ' the position sync.
            If e_encontrou > 99900 Then
                If linguas = "English" Then MsgBox("More than 100,000 results found. The analysis will stop. Change the parameters or use fewer seekers. The documents with the current data will be generated.")
                If linguas = "Español" Then MsgBox("Foram encontrados mais de 100.000 resultados. A análise será interrompida. Altere os parametros ou use menos buscadores. Será gerado o documentos com os dados atuais.")
                If linguas = "Português" Then MsgBox("Foram encontrados mais de 100.000 resultados. A análise será interrompida. Altere os parametros ou use menos buscadores. Será gerado o documentos com os dados atuais.")
                If linguas = "Deutsch" Then MsgBox("Mehr als 100.000 Ergebnisse. Die Analyse wird gestoppt. Ändern Sie die Parameter oder geben Sie weniger Suchenden. Die Dokumente mit den aktuellen Daten erzeugt.")
                If linguas = "Italiano" Then MsgBox("Più di 100.000 risultati. L'analisi si fermerà. Modificare i parametri o utilizzare un minor numero di persone in cerca di. Verranno generati i documenti con i dati attuali.")
                If linguas = "Français" Then MsgBox("Plus de 100.000 résultats trouvés. L'analyse arrêter. Modifiez les paramètres ou utiliser moins de demandeurs. Les documents avec les données actuelles seront générés.")
                parar = True
            End If

            System.Windows.Forms.Application.DoEvents()

            If parar = True Then Exit Do
            If posi > Val(tamanhototal.Text) - 30 Then Exit Do
            ' sli counts tens of characters. While posi / 10 is at most Maximum - LargeChange + 1,
            ' the slider follows posi forward. If the user has dragged it ahead, posi jumps to
            ' sli.Value * 10: for example, posi 5000 with sli.Value 800 becomes 8000.
            If sli.Maximum - sli.LargeChange + 1 >= posi / 10 Then
                If sli.Value < posi / 10 Then
                    sli.Value = posi / 10
                Else
                    posi = sli.Value * 10
                End If
            End If

            esperar(2)

        Loop

' Both the end-of-text jump and every exit from the main loop arrive here.
fimxxxx:

        previsto.Text = "" : corrido.Text = ""

        ' This exchange sort puts entries 0 to n_encontrados in descending order of vezes and
        ' carries matri along with them. Slot n_encontrados + 1 serves as scratch space and keeps
        ' the last swapped values.
        For u = 0 To n_encontrados - 1
            For u2 = u + 1 To n_encontrados
                If vezes(u2) > vezes(u) Then
                    vezes(n_encontrados + 1) = vezes(u2) : vezes(u2) = vezes(u) : vezes(u) = vezes(n_encontrados + 1)
                    matri(n_encontrados + 1) = matri(u2) : matri(u2) = matri(u) : matri(u) = matri(n_encontrados + 1)
                End If
            Next
        Next

        ' povoa runs after the sort, so it sees vezes and matri already in descending order.
        povoa()

        frm_configuracoes.cmd_povoa.Visible = True

        ' After a stop, the user decides whether to build the partial report. The percentage is
        ' posi over the size: posi 4500 in 18000 characters shows 25 %. Answering No leaves the
        ' queue row in place and skips both the recursion and the shutdown check.
        If parar = True Then
            If linguas = "English" Then
                If MsgBox("Mount the partial report with the results of " + Format(posi * 100 / Val(tamanhototal.Text), "0") + " % of file ? ?", vbYesNo) = vbNo Then Exit Sub
            End If
            If linguas = "Español" Then
                If MsgBox("Montar el informe parcial con los resultados de " + Format(posi * 100 / Val(tamanhototal.Text), "0") + " % del archivo ?", vbYesNo) = vbNo Then Exit Sub
            End If
            If linguas = "Português" Then
                If MsgBox("Montar o relatório parcial com os resultados de " + Format(posi * 100 / Val(tamanhototal.Text), "0") + " % do arquivo ?", vbYesNo) = vbNo Then Exit Sub
            End If
            If linguas = "Deutsch" Then
                If MsgBox("Montieren Sie den Teilbericht mit den Ergebnissen der  " + Format(posi * 100 / Val(tamanhototal.Text), "0") + " % of file ? ?", vbYesNo) = vbNo Then Exit Sub
            End If
            If linguas = "Italiano" Then
                If MsgBox("Montare il rapporto parziale con i risultati di " + Format(posi * 100 / Val(tamanhototal.Text), "0") + " % if file ?", vbYesNo) = vbNo Then Exit Sub
            End If
            If linguas = "Français" Then
                If MsgBox("Montez le rapport partiel avec les résultats de " + Format(posi * 100 / Val(tamanhototal.Text), "0") + " % de fichier ?", vbYesNo) = vbNo Then Exit Sub

            End If
        End If

        ' The pause and atualizaWORD come after povoa, so the report step sees the sorted,
        ' populated results.
        esperar(15) : atualizaWORD()

        posi = 1
        ' Row 0 is removed only after the report is built. The next row moves up to row 0, and the
        ' recursive call handles it with posi and sli reset.
        frm_arquivos.gg.Rows.RemoveAt(0)
        If frm_arquivos.gg.Rows.Count > 0 Then
            sli.Value = 1
            cmd_processa_Click(Me, e)
        End If

        ' This check runs after the recursive call returns, so with several queued files it is
        ' reached once per file, innermost call first. If checked, it starts the Windows shutdown
        ' command.
        If frm_configuracoes.ck_desligar.Checked = True Then
            Process.Start("ShutDown", "/s")
        End If

    End Sub

End Class
