' Scrapes result pages from the Lycos, Bing, Yahoo and results-id pages loaded in this form's
' browser controls and records the addresses found for the sentence being processed. For each
' engine, a DocumentCompleted handler waits for the page, copies its HTML into a matching rich
' text box and, when the text is long enough, calls that engine's separa_ routine. Each routine
' walks the text from one result marker to the next, cuts out a candidate address, cleans and
' filters it through analisaenderecox, and passes it to insere with the sentence and its position.
' The routines share enderecox, prox3, the acaba and achou flags, and the matri, vezes and
' n_encontrados tally, and they update counter labels on frm_buscadores.
Partial Public Class wb
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each box receives one page's HTML from its handler, and the matching separa_ routine reads
    ''' the text back from here, so the box is the hand-off between handler and parser.
    ''' </summary>
    Public WithEvents r_yahoo As System.Windows.Forms.RichTextBox
    Public WithEvents r_lycos As System.Windows.Forms.RichTextBox
    Public WithEvents r_bing As System.Windows.Forms.RichTextBox
    Public WithEvents r_entire As System.Windows.Forms.RichTextBox

    ''' <summary>
    ''' Waits for the browser, copies the body HTML into r_lycos and parses it only if it exceeds 50
    ''' characters; inf1 is set to the text Extraindo first, so its later Val reads 0.
    ''' </summary>
    Private Sub w_lycos_DocumentCompleted(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles w_lycos.DocumentCompleted
        ' If Document or the element is missing, the failing statement is skipped and the box
        ' keeps its previous text.
        On Error Resume Next
        ' DocumentCompleted can fire several times for one page. acaba(1) lets only the first pass
        ' parse it: it is set before the wait below, whose DoEvents may raise the event again.
        If acaba(1) = True Then
            Exit Sub
        End If
        acaba(1) = True
        Dim a As Integer
        ' Waits at most 15 rounds, each pumping the message queue and calling espera(1), so a page
        ' that never completes is read in whatever state it has reached.
        Do Until w_lycos.ReadyState = WebBrowserReadyState.Complete Or a >= 15
            Application.DoEvents()
            espera(1)
            a = a + 1
        Loop
        r_lycos.Text = w_lycos.Document.Body.InnerHtml
        If Len(r_lycos.Text) > 50 Then
            frm_buscadores.inf1.Text = "Extraindo"
            frm_buscadores.inf1.Refresh()
            separa_lycos()
            frm_buscadores.inf1.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Scans r_lycos for each RESULT-URL marker and records the address following it; any runtime
    ''' error jumps to fim and ends the scan, keeping what was already recorded.
    ''' </summary>
    Sub separa_lycos()
        On Error GoTo fim
        Dim antes, txtdepois, posini As String
        ' Starts as a single dot, which no accepted address can equal, so the first address is
        ' never skipped; afterwards it blocks only an address equal to the one just recorded, not
        ' earlier repeats.
        Dim jaachado As String = "."
        Dim limpatxt As String
        Dim cont As Integer
        limpatxt = r_lycos.Text
        ' Each pass shortens the text, past the marker or by 499 characters when none is left, so
        ' the loop ends once 150 or fewer characters remain.
        Do While Len(limpatxt) > 150
            enderecox = ""
            posini = InStr(1, UCase(limpatxt), "RESULT-URL")
            If posini > 0 Then
                ' Skips the 10-character marker plus one character and takes the next 150; a
                ' marker at 100 gives characters 111 to 260, and the searches below start at
                ' position 8 of this slice.
                txtdepois = Mid(limpatxt, posini + 11, 150)
                antes = InStr(8, txtdepois, """")
                prox3 = InStr(8, UCase(txtdepois), "/SPAN")
                ' The address ends at the first quote or, if earlier, at /SPAN; a quote at 40 and
                ' /SPAN at 35 give antes 35 and a 34-character address.
                If Val(prox3) > 0 And Val(prox3) < Val(antes) Then
                    antes = prox3
                End If

                If antes > 5 Then
                    enderecox = Microsoft.VisualBasic.Left(txtdepois, antes - 1)
                End If
                ' With no quote in the slice, the cut stops two characters before /SPAN so the
                ' preceding character is dropped too.
                If antes = 0 And Val(prox3) > 5 Then
                    enderecox = Microsoft.VisualBasic.Left(txtdepois, prox3 - 2)
                End If
                If InStr(UCase(enderecox), "LYCOS") > 0 Then
                    enderecox = ""
                End If
                ' Moving 30 characters past the marker start keeps the same marker from being
                ' found again; Mid with length 99999 also drops anything beyond that many
                ' characters.
                limpatxt = Mid(limpatxt, posini + 30, 99999)
            Else
                limpatxt = Mid(limpatxt, 500, 99999)
            End If
            If InStr(UCase(enderecox), ".LYCOS") > 0 Then
                enderecox = ""
            End If
            ' Only candidates longer than 15 characters are cleaned, and after cleaning the first
            ' dot must sit within the first 25 characters for the address to be kept.
            If Len(enderecox) > 15 Then
                analisaenderecox()
                If InStr(1, enderecox, ".") > 0 And InStr(1, enderecox, ".") < 26 Then
                    If jaachado <> enderecox Then
                        jaachado = enderecox
                        achou(1) = True
                        ' The start position comes from positi and the end is start plus the
                        ' sentence length; Str adds a leading space, so 120 with a 35-character
                        ' sentence gives " 120" and " 155".
                        insere(Str(CDbl(frm_processa.positi.Text)), Str(Val(frm_processa.positi.Text) + Len(frm_processa.frase.Text)), "Lycos", frm_processa.frase.Text, enderecox)
                        ' A match in matri raises its count in vezes and leaves the loop early;
                        ' without one, cont ends at n_encontrados + 1, e.g. 3 when n_encontrados
                        ' is 2, and the address is appended there with its vezes entry unchanged.
                        For cont = 0 To n_encontrados
                            If matri(cont) = enderecox Then
                                vezes(cont) = vezes(cont) + 1
                                Exit For
                            End If
                        Next
                        If cont = n_encontrados + 1 Then
                            matri(cont) = enderecox
                            n_encontrados = cont
                        End If
                        ' Both labels act as counters; Val of the text Extraindo is 0, so inf1
                        ' starts again at 1 for each page, while info1 is not reset here.
                        frm_buscadores.inf1.Text = Val(frm_buscadores.inf1.Text) + 1
                        frm_buscadores.info1.Text = Val(frm_buscadores.info1.Text) + 1
                    End If
                End If
            End If
        Loop
fim:
    End Sub


    ''' <summary>
    ''' Same flow as the Lycos handler with flag acaba(5), but the body is read through DomDocument
    ''' and only pages over 3500 characters are parsed.
    ''' </summary>
    Private Sub w_bing_DocumentCompleted(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles w_bing.DocumentCompleted
        On Error Resume Next
        If acaba(5) = True Then
            Exit Sub
        End If
        acaba(5) = True
        Dim a As Integer
        Do Until w_bing.ReadyState = WebBrowserReadyState.Complete Or a >= 15
            Application.DoEvents()
            espera(1)
            a = a + 1
        Loop
        r_bing.Text = w_bing.Document.DomDocument.Body.InnerHTML
        If Len(r_bing.Text) > 3500 Then
            ' Parsing starts at character 1500, so markers in the first 1499 characters are never
            ' seen.
            r_bing.Text = Mid(r_bing.Text, 1500, 99999)
            frm_buscadores.inf5.Text = "Extraindo"
            frm_buscadores.inf5.Refresh()
            separa_bing()
            frm_buscadores.inf5.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Same scan as separa_lycos, using each &lt;CITE&gt; tag as the marker and stopping once 50 or
    ''' fewer characters remain.
    ''' </summary>
    Sub separa_bing()
        On Error GoTo fim
        Dim antes, txtdepois, posini As String
        Dim limpatxt As String
        Dim jaachado As String = "."
        Dim cont As Integer
        limpatxt = r_bing.Text
        Do While Len(limpatxt) > 50
            enderecox = ""
            posini = InStr(1, UCase(limpatxt), "<CITE>")
            If posini > 0 Then
                ' The slice starts right after the 6-character tag; the address ends at </CITE> or
                ' at an earlier space found from position 8 on.
                txtdepois = Mid(limpatxt, posini + 6, 150)
                antes = InStr(8, UCase(txtdepois), "</CITE>")
                prox3 = InStr(8, txtdepois, " ")
                If Val(prox3) > 0 And Val(prox3) < Val(antes) Then
                    antes = prox3
                End If
                If antes > 5 Then
                    enderecox = Microsoft.VisualBasic.Left(txtdepois, antes - 1)
                End If

                ' With no closing tag in the slice the address runs up to the space, and if
                ' neither is found nothing is taken from this marker.
                If antes = 0 And Val(prox3) > 5 Then
                    enderecox = Microsoft.VisualBasic.Left(txtdepois, prox3 - 1)
                End If
                limpatxt = Mid(limpatxt, posini + 30, 99999)
            Else
                limpatxt = Mid(limpatxt, 500, 99999)
            End If
            If InStr(UCase(enderecox), ".BING") > 0 Then
                enderecox = ""
            End If
            If Len(enderecox) > 15 Then
                analisaenderecox()
                If InStr(1, enderecox, ".") > 0 And InStr(1, enderecox, ".") < 26 Then
                    If jaachado <> enderecox Then
                        jaachado = enderecox
                        achou(5) = True
                        Call insere(Str(CDbl(frm_processa.positi.Text)), Str(Val(frm_processa.positi.Text) + Len(frm_processa.frase.Text)), "Bing", frm_processa.frase.Text, enderecox)
                        For cont = 0 To n_encontrados
                            If matri(cont) = enderecox Then
                                vezes(cont) = vezes(cont) + 1
                                Exit For
                            End If
                        Next
                        If cont = n_encontrados + 1 Then
                            matri(cont) = enderecox
                            n_encontrados = cont
                        End If
                        frm_buscadores.inf5.Text = Val(frm_buscadores.inf5.Text) + 1
                        frm_buscadores.info5.Text = Val(frm_buscadores.info5.Text) + 1
                    End If
                End If
            End If
        Loop
fim:
    End Sub


    ''' <summary>
    ''' Cleans enderecox in place: clears it when too short or holding a rejected word or image
    ''' extension, strips one trailing slash and simple inline tags, then clears it if it ends in
    ''' .JS or contains any ofalso entry. Callers see a rejection only as an empty result.
    ''' </summary>
    Sub analisaenderecox()
        If enderecox.Length < 15 Then
            enderecox = ""
            Exit Sub
        End If
        ' The slash is trimmed before tags are stripped, so a slash followed by a closing tag
        ' stays in the address.
        If Microsoft.VisualBasic.Right(enderecox, 1) = "/" Then
            enderecox = Microsoft.VisualBasic.Left(enderecox, Len(enderecox) - 1)
        End If
        If InStr(UCase(enderecox), "SOUNDCLOUD") > 0 Then
            enderecox = ""
            Exit Sub
        End If
        If InStr(UCase(enderecox), "JAVASCRIPT") > 0 Then
            enderecox = ""
            Exit Sub
        End If
        If InStr(UCase(enderecox), "SEARCH") > 0 Then
            enderecox = ""
            Exit Sub
        End If
        If InStr(UCase(enderecox), "<H1 ") > 0 Then
            enderecox = ""
            Exit Sub
        End If
        If InStr(UCase(enderecox), "<H2 ") > 0 Then
            enderecox = ""
            Exit Sub
        End If
        If InStr(UCase(enderecox), "<H3 ") > 0 Then
            enderecox = ""
            Exit Sub
        End If
        If InStr(UCase(enderecox), ".GIF") > 0 Then
            enderecox = ""
            Exit Sub
        End If
        If InStr(UCase(enderecox), ".JPG") > 0 Then
            enderecox = ""
            Exit Sub
        End If
        If InStr(UCase(enderecox), ".PNG") > 0 Then
            enderecox = ""
            Exit Sub
        End If
        ' Tags are removed ignoring case; this can bring the length below 15 because the length
        ' test already ran, leaving only the callers' dot test.
        If InStr(UCase(enderecox), "<A>") > 0 Then
            enderecox = Replace(enderecox, "<A>", "", Compare:=CompareMethod.Text)
        End If

        If InStr(UCase(enderecox), "</A>") > 0 Then
            enderecox = Replace(enderecox, "</A>", "", Compare:=CompareMethod.Text)
        End If

        If InStr(UCase(enderecox), "<B>") > 0 Then
            enderecox = Replace(enderecox, "<B>", "", Compare:=CompareMethod.Text)
        End If

        If InStr(UCase(enderecox), "</B>") > 0 Then
            enderecox = Replace(enderecox, "</B>", "", Compare:=CompareMethod.Text)
        End If

        If InStr(UCase(enderecox), "<STRONG>") > 0 Then
            enderecox = Replace(enderecox, "<STRONG>", "", Compare:=CompareMethod.Text)
        End If

        If InStr(UCase(enderecox), "</STRONG>") > 0 Then
            enderecox = Replace(enderecox, "</STRONG>", "", Compare:=CompareMethod.Text)
        End If

        If InStr(UCase(enderecox), "<SPAN>") > 0 Then
            enderecox = Replace(enderecox, "<SPAN>", "", Compare:=CompareMethod.Text)
        End If

        If InStr(UCase(enderecox), "</SPAN>") > 0 Then
            enderecox = Replace(enderecox, "</SPAN>", "", Compare:=CompareMethod.Text)
        End If
        If Microsoft.VisualBasic.Right(UCase(enderecox), 3) = ".JS" Then
            enderecox = ""
            Exit Sub
        End If
        ' Compares against ofalso(1) to ofalso(contafalsos) ignoring case; setting f to 50 ends
        ' the loop after a match when contafalsos is at most 50.
        For f As Integer = 1 To contafalsos
            If InStr(1, UCase(enderecox), UCase(ofalso(f))) <> 0 Then
                enderecox = ""
                f = 50
            End If
        Next
    End Sub

    ''' <summary>
    ''' Same flow with flag acaba(2), but only the element with id web is read, and it is parsed
    ''' when longer than 1000 characters.
    ''' </summary>
    Private Sub w_yahoo_DocumentCompleted(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles w_yahoo.DocumentCompleted
        On Error Resume Next
        If acaba(2) = True Then
            Exit Sub
        End If
        acaba(2) = True
        Dim a As Integer
        Do Until w_yahoo.ReadyState = WebBrowserReadyState.Complete Or a >= 15
            Application.DoEvents()
            espera(1)
            a = a + 1
        Loop
        r_yahoo.Text = w_yahoo.Document.GetElementById("web").InnerHtml
        If Len(r_yahoo.Text) > 1000 Then
            frm_buscadores.inf2.Text = "Extraindo"
            frm_buscadores.inf2.Refresh()
            separa_yahoo()
            frm_buscadores.inf2.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Same scan using the WR-BW marker; the slice starts 7 characters after the marker start,
    ''' skipping its 5 characters and two more, and the address ends at &lt;/SPAN&gt; or an earlier
    ''' space.
    ''' </summary>
    Sub separa_yahoo()
        On Error GoTo fim
        Dim antes, txtdepois, posini As String
        Dim limpatxt As String
        Dim jaachado As String = "."
        Dim cont As Integer
        limpatxt = r_yahoo.Text
        Do While Len(limpatxt) > 150
            enderecox = ""
            posini = InStr(1, UCase(limpatxt), "WR-BW")
            If posini > 0 Then
                txtdepois = Mid(limpatxt, posini + 7, 150)
                antes = InStr(8, UCase(txtdepois), "</SPAN>")
                prox3 = InStr(8, txtdepois, " ")
                If Val(prox3) > 0 And Val(prox3) < Val(antes) Then
                    antes = prox3
                End If
                If antes > 5 Then
                    enderecox = Microsoft.VisualBasic.Left(txtdepois, antes - 1)
                End If

                If antes = 0 And Val(prox3) > 5 Then
                    enderecox = Microsoft.VisualBasic.Left(txtdepois, prox3 - 1)
                End If

                limpatxt = Mid(limpatxt, posini + 30, 99999)
            Else
                limpatxt = Mid(limpatxt, 500, 99999)
            End If
            ' The remaining text is written back on every pass, so r_yahoo shrinks as the scan
            ' goes and ends holding only the unparsed tail.
            r_yahoo.Text = limpatxt
            If InStr(UCase(enderecox), ".YAHOO") > 0 Then
                enderecox = ""
            End If
            If Len(enderecox) > 15 Then
                analisaenderecox()
                If InStr(1, enderecox, ".") > 0 And InStr(1, enderecox, ".") < 26 Then
                    If jaachado <> enderecox Then
                        jaachado = enderecox
                        achou(2) = True
                        insere(Str(CDbl(frm_processa.positi.Text)), Str(Val(frm_processa.positi.Text) + Len(frm_processa.frase.Text)), "Yahoo", frm_processa.frase.Text, enderecox)
                        For cont = 0 To n_encontrados
                            If matri(cont) = enderecox Then
                                vezes(cont) = vezes(cont) + 1
                                Exit For
                            End If
                        Next
                        If cont = n_encontrados + 1 Then
                            matri(cont) = enderecox
                            n_encontrados = cont
                        End If
                        frm_buscadores.inf2.Text = Val(frm_buscadores.inf2.Text) + 1
                        frm_buscadores.info2.Text = Val(frm_buscadores.info2.Text) + 1
                    End If
                End If
            End If
        Loop
fim:
    End Sub
    ''' <summary>
    ''' Same flow with flag acaba(6), reading the element with id results and handing it to
    ''' separa_entire when r_entire holds more than 200 characters.
    ''' </summary>
    Private Sub w_entire_DocumentCompleted(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles w_entire.DocumentCompleted
        On Error Resume Next
        If acaba(6) = True Then
            Exit Sub
        End If
        acaba(6) = True
        Dim a As Integer
        Do Until w_entire.ReadyState = WebBrowserReadyState.Complete Or a >= 15
            Application.DoEvents()
            espera(1)
            a = a + 1
        Loop
        r_entire.Text = w_entire.Document.GetElementById("results").InnerHtml
        If r_entire.TextLength > 200 Then
            frm_buscadores.inf6.Text = "Extraindo"
            frm_buscadores.inf6.Refresh()
            separa_entire()
            frm_buscadores.inf6.Refresh()
        End If
    End Sub

End Class
