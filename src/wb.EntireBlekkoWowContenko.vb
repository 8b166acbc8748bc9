' Pulls outbound web addresses out of search-result pages shown in several embedded WebBrowser
' controls. Each DocumentCompleted handler runs once per search, guarded by its slot in acaba. It
' waits briefly for the page, copies part of its HTML into a text box and, if the text is long
' enough, calls the matching separa_ routine. Each separa_ routine cuts addresses from that text
' and drops links to the source's own site. It then passes each address through analisaenderecox
' via the shared enderecox, records it with insere and in the shared matri/vezes/n_encontrados
' tally, and raises two counters on frm_buscadores.
Partial Public Class wb
    Inherits System.Windows.Forms.Form

#Region "entire"
    Public Sub separa_entire()
        On Error GoTo ll
        Dim texto, posini, posfim, trecho, anterior As String
        Dim i As Integer
        anterior = "."
        texto = r_entire.Text
        ' The text is consumed from the front. Each pass moves 30 characters past a found marker,
        ' or drops the first 499 characters when none is left. The loop stops once 50 or fewer
        ' characters remain.
        While Len(texto) > 50
            enderecox = ""
            ' UCase keeps the length, so the position found in the upper-cased copy is also valid
            ' in texto.
            posini = InStr(1, UCase(texto), " HREF=")
            If posini > 0 Then
                ' The offset 7 skips " HREF=" (6 characters) and the opening quote. If posini is 10,
                ' the address begins at character 17.
                trecho = Mid(texto, posini + 7, 300)
                posfim = InStr(8, trecho, " ")
                prox3 = InStr(8, trecho, Chr(34))
                ' posfim and prox3 are compared through Val. Whichever of space and quote comes
                ' first ends the address, and a zero quote position never replaces a found space.
                If Val(prox3) > 0 And Val(prox3) < Val(posfim) Then posfim = prox3
                If posfim > 5 Then enderecox = Strings.Left(trecho, posfim - 1)
                ' posfim stays 0 only when no space was found, and then the quote position alone
                ' ends the address.
                If posfim = 0 And prox3 > 5 Then enderecox = Strings.Left(trecho, prox3 - 1)
                texto = Mid(texto, posini + 30, 99999)
            Else
                texto = Mid(texto, 500, 99999)
            End If

            ' Links back to the source's own domain are cleared so they are not counted.
            If InStr(UCase(enderecox), ".ENTIRE") > 0 Then enderecox = ""
            If Len(enderecox) > 15 Then
                ' analisaenderecox works on the shared enderecox, so the checks below see whatever
                ' it leaves there.
                analisaenderecox()
                ' The first "." must fall within the first 25 characters. Comparing with anterior
                ' stops the same address found twice in a row from being inserted twice.
                If InStr(1, enderecox, ".") > 0 And InStr(1, enderecox, ".") < 26 And anterior <> enderecox Then
                    anterior = enderecox
                    achou(6) = True
                    ' CDbl raises an error if positi is not numeric; the jump to ll then ends the
                    ' scan, and addresses already inserted stay recorded.
                    insere(Str(CDbl(frm_processa.positi.Text)), Str(Val(frm_processa.positi.Text) + Len(frm_processa.frase.Text)), "EntireWeb", frm_processa.frase.Text, enderecox)
                    ' This is a linear search of matri(0..n_encontrados), where vezes counts
                    ' repeats. If no match exits the loop, i ends at n_encontrados + 1, so the
                    ' next line appends the address there.
                    For i = 0 To n_encontrados
                        If matri(i) = enderecox Then
                            vezes(i) = vezes(i) + 1
                            Exit For
                        End If
                    Next
                    If i = n_encontrados + 1 Then matri(i) = enderecox : n_encontrados = i
                    ' inf6 and info6 are each raised by one per accepted address; Val turns their
                    ' text back into a number.
                    frm_buscadores.inf6.Text = Val(frm_buscadores.inf6.Text) + 1
                    frm_buscadores.info6.Text = Val(frm_buscadores.info6.Text) + 1
                End If
            End If
        End While

ll:
    End Sub
#End Region

#Region "blekko"
    ''' <summary>
    ''' DocumentCompleted can fire more than once per search. acaba(12) lets the page be parsed only
    ''' once: it is set before the wait, whose DoEvents may raise the event again.
    ''' </summary>
    Private Sub w_blekko_DocumentCompleted(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles w_blekko.DocumentCompleted
        On Error Resume Next
        If acaba(12) = True Then Exit Sub
        acaba(12) = True
        Dim n As Integer
        ' The wait lasts at most 15 rounds of DoEvents plus espera(1). After that the body is read
        ' whether or not the page reports Complete.
        While w_blekko.ReadyState <> WebBrowserReadyState.Complete And n < 15
            Application.DoEvents()
            espera(1)
            n = n + 1
        End While
        r_blekko.Text = w_blekko.Document.DomDocument.Body.InnerHTML
        ' Pages of 1000 characters or fewer are not parsed.
        If r_blekko.TextLength > 1000 Then
            frm_buscadores.inf12.Text = "Extraindo"
            frm_buscadores.inf12.Refresh()
            separa_blekko()
            frm_buscadores.inf12.Refresh()
        End If
    End Sub
    Public Sub separa_blekko()
        On Error GoTo ll
        Dim texto, posini, posfim, trecho As String
        Dim anterior As String
        Dim i As Integer
        anterior = "."
        texto = r_blekko.Text
        While Len(texto) > 50
            enderecox = ""
            posini = InStr(1, UCase(texto), " HREF=")
            If posini > 0 Then
                trecho = Mid(texto, posini + 7, 300)
                ' Here the address ends at the first quote after character 8, not at a space.
                posfim = InStr(8, trecho, Chr(34))
                If Val(prox3) > 0 Then prox3 = InStr(8, trecho, Chr(34) & ">")
                If Val(prox3) > 0 And Val(prox3) < Val(posfim) Then posfim = prox3
                If posfim > 5 Then enderecox = Strings.Left(trecho, posfim - 1)
                If posfim = 0 And prox3 > 5 Then enderecox = Strings.Left(trecho, prox3 - 1)
                texto = Mid(texto, posini + 30, 99999)
            Else
                texto = Mid(texto, 500, 99999)
            End If

            ' Any address containing the source's own name is discarded.
            If InStr(UCase(enderecox), "BLEKKO") > 0 Then enderecox = ""
            If Len(enderecox) > 15 Then
                analisaenderecox()
                If InStr(1, enderecox, ".") > 0 And InStr(1, enderecox, ".") < 26 And anterior <> enderecox Then
                    anterior = enderecox
                    achou(12) = True
                    ' The same five values as the other routines are passed, with this source's
                    ' label.
                    insere(Str(CDbl(frm_processa.positi.Text)), Str(Val(frm_processa.positi.Text) + Len(frm_processa.frase.Text)), "Blekko", frm_processa.frase.Text, enderecox)
                    For i = 0 To n_encontrados
                        If matri(i) = enderecox Then
                            vezes(i) = vezes(i) + 1
                            Exit For
                        End If
                    Next
                    If i = n_encontrados + 1 Then matri(i) = enderecox : n_encontrados = i
                    frm_buscadores.inf12.Text = Val(frm_buscadores.inf12.Text) + 1
                    frm_buscadores.info12.Text = Val(frm_buscadores.info12.Text) + 1
                End If
            End If
        End While
ll:
    End Sub
#End Region

#Region "wow"
    Private Sub w_wow_DocumentCompleted(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles w_wow.DocumentCompleted
        On Error Resume Next
        If acaba(13) = True Then Exit Sub
        acaba(13) = True
        Dim n As Integer
        ' The same bounded wait as the other handlers is used: at most 15 rounds.
        While w_wow.ReadyState <> WebBrowserReadyState.Complete And n < 15
            Application.DoEvents()
            espera(1)
            n = n + 1
        End While
        ' Only the element with id "c" is read. If it is missing, the error is skipped; acaba(13)
        ' is already set.
        r_wow.Text = w_wow.Document.GetElementById("c").InnerHtml
        ' The extract must exceed 200 characters before it is parsed.
        If r_wow.TextLength > 200 Then
            frm_buscadores.inf13.Text = "Extraindo"
            frm_buscadores.inf13.Refresh()
            separa_wow()
            frm_buscadores.inf13.Refresh()
        End If
    End Sub
    Public Sub separa_wow()
        On Error GoTo ll
        Dim texto, posini, posfim, trecho As String
        Dim anterior As String
        Dim i As Integer
        anterior = "."
        texto = r_wow.Text
        While Len(texto) > 50
            enderecox = ""
            ' F:DURL= is tried only when ADURL= appears nowhere in the remaining text. The offset
            ' 6 skips "ADURL=" exactly, but leaves the final "=" of the longer marker at the start
            ' of trecho.
            posini = InStr(1, UCase(texto), "ADURL=")
            If posini = 0 Then posini = InStr(1, UCase(texto), "F:DURL=")
            If posini > 0 Then
                trecho = Mid(texto, posini + 6, 300)
                ' The "/SPAN" search is case-insensitive because trecho is upper-cased. A space
                ' before it ends the address sooner.
                posfim = InStr(8, UCase(trecho), "/SPAN")
                prox3 = InStr(8, trecho, " ")
                If Val(prox3) > 0 AndAlso Val(prox3) < Val(posfim) Then posfim = prox3
                ' The address ends at "/SPAN". Taking posfim - 2 also drops the "<" before it, so
                ' "site.com</span" gives "site.com".
                If posfim > 5 Then enderecox = Strings.Left(trecho, posfim - 2)
                ' When no "/SPAN" exists, a space ends the address with the usual - 1.
                If posfim = 0 And prox3 > 5 Then enderecox = Strings.Left(trecho, prox3 - 1)
                texto = Mid(texto, posini + 30, 99999)
            Else
                texto = Mid(texto, 500, 99999)
            End If

            If InStr(UCase(enderecox), ".WOW") > 0 Then enderecox = ""
            If Len(enderecox) > 15 Then
                analisaenderecox()
                If InStr(1, enderecox, ".") > 0 And InStr(1, enderecox, ".") < 26 And anterior <> enderecox Then
                    anterior = enderecox
                    ' achou(13) marks that this source produced at least one address.
                    achou(13) = True
                    insere(Str(CDbl(frm_processa.positi.Text)), Str(Val(frm_processa.positi.Text) + Len(frm_processa.frase.Text)), "Wow", frm_processa.frase.Text, enderecox)
                    For i = 0 To n_encontrados
                        If matri(i) = enderecox Then
                            vezes(i) = vezes(i) + 1
                            Exit For
                        End If
                    Next
                    If i = n_encontrados + 1 Then matri(i) = enderecox : n_encontrados = i
                    frm_buscadores.inf13.Text = Val(frm_buscadores.inf13.Text) + 1
                    frm_buscadores.info13.Text = Val(frm_buscadores.info13.Text) + 1
                End If
            End If
        End While
ll:
    End Sub
#End Region

#Region "contenko"
    Private Sub w_contenko_DocumentCompleted(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles w_contenko.DocumentCompleted
        On Error Resume Next
        If acaba(14) = True Then Exit Sub
        acaba(14) = True
        Dim n As Integer
        While w_contenko.ReadyState <> WebBrowserReadyState.Complete And n < 15
            Application.DoEvents()
            espera(1)
            n = n + 1
        End While
        ' The whole body is read here, so the marker search below must skip page chrome itself.
        r_contenko.Text = w_contenko.Document.Body.InnerHtml
        ' The threshold here is 100 characters.
        If r_contenko.TextLength > 100 Then
            frm_buscadores.inf14.Text = "Extraindo"
            frm_buscadores.inf14.Refresh()
            separa_contenko()
            frm_buscadores.inf14.Refresh()
        End If
    End Sub
    Public Sub separa_contenko()
        On Error GoTo ll
        Dim texto, posini, posfim, trecho As String
        Dim anterior As String
        Dim i As Integer
        anterior = "."
        texto = r_contenko.Text
        While Len(texto) > 50
            enderecox = ""
            posini = InStr(1, UCase(texto), "HTTP%3A%2F%2F")
            If posini = 0 Then posini = InStr(1, UCase(texto), "HTTP://")
            If posini > 0 Then
                trecho = Mid(texto, posini + 7, 150)
                ' trecho is only 150 characters. The address ends at the first ";" or "</a>" after
                ' character 8, whichever comes first.
                posfim = InStr(8, UCase(trecho), ";")
                prox3 = InStr(8, trecho, "</a>")
                If Val(prox3) > 0 AndAlso Val(prox3) < Val(posfim) Then posfim = prox3
                If posfim > 5 Then enderecox = Strings.Left(trecho, posfim - 1)
                If posfim = 0 And prox3 > 5 Then enderecox = Strings.Left(trecho, prox3 - 1)
                ' This routine advances 100 characters past the marker, more than the 30 used
                ' elsewhere.
                texto = Mid(texto, posini + 100, 99999)
            Else
                texto = Mid(texto, 500, 99999)
            End If
            ' For example, "%2F%2Fsite.com%2Fp" becomes "\\site.com\p" here, before the length and
            ' dot checks.
            enderecox = Replace(enderecox, "%2F", "\")

            If InStr(UCase(enderecox), ".CONTENKO") > 0 Then enderecox = ""
            If Len(enderecox) > 15 Then
                analisaenderecox()
                If InStr(1, enderecox, ".") > 0 And InStr(1, enderecox, ".") < 26 And anterior <> enderecox Then
                    anterior = enderecox
                    achou(14) = True
                    ' The source label passed to insere is lower-case here.
                    insere(Str(CDbl(frm_processa.positi.Text)), Str(Val(frm_processa.positi.Text) + Len(frm_processa.frase.Text)), "contenko", frm_processa.frase.Text, enderecox)
                    For i = 0 To n_encontrados
                        If matri(i) = enderecox Then
                            vezes(i) = vezes(i) + 1
                            Exit For
                        End If
                    Next
                    If i = n_encontrados + 1 Then matri(i) = enderecox : n_encontrados = i
                    frm_buscadores.inf14.Text = Val(frm_buscadores.inf14.Text) + 1
                    frm_buscadores.info14.Text = Val(frm_buscadores.info14.Text) + 1
                End If
            End If
        End While
ll:
    End Sub
#End Region

#Region "start"
    Private Sub w_start_DocumentCompleted(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles w_start.DocumentCompleted
        On Error Resume Next
        If acaba(15) = True Then Exit Sub
        ' The flag is set before the wait, so a second DocumentCompleted raised during DoEvents
        ' exits at once.
        acaba(15) = True
        Dim n As Integer
        While w_start.ReadyState <> WebBrowserReadyState.Complete And n < 15
            Application.DoEvents()
            espera(1)
            n = n + 1
        End While
        ' Only the element with id "sponsored" is read. If it is missing, the error is skipped and
        ' r_start keeps its previous text.
        r_start.Text = w_start.Document.GetElementById("sponsored").InnerHtml
        ' The extract must exceed 200 characters, and only then is separa_start called.
        If r_start.TextLength > 200 Then
            frm_buscadores.inf15.Text = "Extraindo"
            frm_buscadores.inf15.Refresh()
            separa_start()
            frm_buscadores.inf15.Refresh()
        End If
    End Sub

#End Region

#Region "Initialize Component"
#End Region

End Class
