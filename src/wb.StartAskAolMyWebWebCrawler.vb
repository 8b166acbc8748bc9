' Scrapes result addresses out of search-engine pages shown in WebBrowser controls on this form
' and records each one. Each DocumentCompleted handler runs once per flag in acaba, waits for the
' page, copies one element's HTML (or the whole body) into a text box, and, when that text exceeds
' 200 characters, calls its separa_ routine. Each separa_ routine cuts addresses between a start
' marker and an end marker, drops those naming the engine itself, runs analisaenderecox, and then
' records survivors. Recording goes through insere with the position and phrase from frm_processa,
' into the shared matri/vezes tally sized by n_encontrados, and into two counters on
' frm_buscadores.
Partial Public Class wb
    Inherits System.Windows.Forms.Form

    Public Sub separa_start()
        ' Any runtime error, such as CDbl failing on positi's text, jumps to fim and ends the
        ' scan, keeping what was already recorded.
        On Error GoTo fim

        ' begin_url and fim_url hold InStr positions in String variables; comparisons and
        ' additions below convert them back to numbers implicitly.
        Dim begin_url As String, box As String, fim_url As String, anterior As String, temp As String
        anterior = "."
        temp = r_start.Text
        ' temp is consumed from the front; once 50 or fewer characters remain, that tail is never
        ' searched.
        While (Len(temp) > 50)
            enderecox = ""
            begin_url = InStr(1, temp, "adurl", CompareMethod.Binary)
            If (begin_url > 0) Then
                ' The offset of 6 skips the five letters of "adurl" plus one following character;
                ' at most 300 characters are examined per address.
                box = Mid(temp, begin_url + 6, 300)
                ' The search starts at 8, so an end marker within the first seven characters is
                ' ignored.
                fim_url = InStr(8, box, "')", CompareMethod.Binary)
                prox3 = InStr(8, box, "%3F", CompareMethod.Binary)
                ' An encoded question mark ("%3F") before the "')" cuts the query string off the
                ' address.
                If (Val(prox3) > 0) AndAlso (Val(prox3) < Val(fim_url)) Then fim_url = prox3
                If fim_url > 5 Then enderecox = Strings.Left(box, fim_url - 1)
                ' With no "')" in the window, fim_url stays 0 and the "%3F" position alone ends
                ' the address.
                If (fim_url = 0) And prox3 > 5 Then enderecox = Strings.Left(box, prox3 - 1)
                ' Advances only 30 characters past the marker's start, so the next search can
                ' begin inside the address just read.
                temp = Mid(temp, begin_url + 30, 99999)
            Else
                ' No marker left: drop 499 characters per pass until the loop ends, recording
                ' nothing more.
                temp = Mid(temp, 500, 99999)
            End If
            ' UCase makes this check case-insensitive, so the engine's own links are discarded in
            ' any casing.
            If InStr(UCase(enderecox), ".START", CompareMethod.Binary) > 0 Then enderecox = ""
            If Len(enderecox) > 15 Then
                analisaenderecox()
                ' Only the previous accepted address is compared, so repeats in a row are skipped
                ' while the same address further down is recorded again. anterior starts as ".",
                ' which no address longer than 15 characters can equal.
                If InStr(1, enderecox, ".", CompareMethod.Binary) > 0 And InStr(1, enderecox, ".", CompareMethod.Binary) < 26 And enderecox <> anterior Then
                    ' Set only when the address is accepted, so a rejected address between two
                    ' equal ones does not reset the comparison.
                    anterior = enderecox
                    ' achou is indexed per engine: 15 here, 16 for Ask, 11 for Aol, 10 for
                    ' MyWebSearch, 9 for WebCrawler.
                    achou(15) = True
                    ' Example: positi "120" and an 8-character phrase pass " 120" and " 128",
                    ' since Str prefixes a space for non-negative numbers.
                    insere(Str(CDbl(frm_processa.positi.Text)), Str(Val(frm_processa.positi.Text) + Len(frm_processa.frase.Text)), "StartPage", frm_processa.frase.Text, enderecox)
                    Dim i As Integer
                    ' Linear search of matri(0..n_encontrados); a hit bumps that address's repeat
                    ' count in vezes.
                    For i = 0 To n_encontrados
                        If matri(i) = enderecox Then
                            vezes(i) = vezes(i) + 1
                            Exit For
                        End If
                    Next
                    ' When no Exit For happened, i ends at n_encontrados + 1 and the address takes
                    ' that new slot; vezes for it is not touched here.
                    If i = n_encontrados + 1 Then
                        matri(i) = enderecox
                        n_encontrados = i
                    End If
                    ' Val reads non-numeric text as 0, so the counters restart from any text that
                    ' is not a number.
                    frm_buscadores.inf15.Text = Val(frm_buscadores.inf15.Text) + 1
                    frm_buscadores.info15.Text = Val(frm_buscadores.info15.Text) + 1
                End If
            End If
        End While
' Reached both after the loop ends normally and after any error.
fim:
    End Sub

    Private Sub w_ask_DocumentCompleted(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles w_ask.DocumentCompleted
        ' If the element is missing, the failing InnerHtml assignment is skipped and r_ask keeps
        ' its earlier text.
        On Error Resume Next

        ' DocumentCompleted can fire more than once per navigation. acaba(16) lets only the first
        ' call parse: it is set before the wait, whose DoEvents may raise the event again, so it is
        ' set even when the page yields nothing.
        If Not (acaba(16)) Then
            acaba(16) = True
            Dim indo As Integer
            ' Waits at most 15 rounds of DoEvents plus espera(1), leaving as soon as ReadyState
            ' reaches Complete.
            Do While w_ask.ReadyState <> WebBrowserReadyState.Complete And indo < 15
                Application.DoEvents()
                espera(1)
                indo = indo + 1
            Loop
            ' Only the inner HTML of the element with id "lindm" is scanned.
            r_ask.Text = w_ask.Document.GetElementById("lindm").InnerHtml
            ' 200 characters or fewer counts as no results, and the status box is left unchanged.
            If r_ask.TextLength > 200 Then
                frm_buscadores.inf16.Text = "Extraindo"
                ' The scan runs on the UI thread without yielding, so Refresh forces "Extraindo"
                ' to paint before it starts.
                frm_buscadores.inf16.Refresh()
                separa_ask()
                frm_buscadores.inf16.Refresh()
            End If
        End If
    End Sub


    Public Sub separa_ask()
        On Error GoTo fim

        Dim begin_url As String, box As String, fim_url As String, anterior As String, temp As String
        anterior = "."
        temp = r_ask.Text
        While (Len(temp) > 50)
            enderecox = ""
            ' The marker is found in an uppercased copy, but the position is then used on the
            ' original text.
            begin_url = InStr(1, UCase(temp), " HREF=", CompareMethod.Binary)
            If (begin_url > 0) Then
                ' The offset of 7 skips the six characters of " HREF=" and the opening quote.
                box = Mid(temp, begin_url + 7, 300)
                ' The address ends at the closing quote that precedes " target".
                fim_url = InStr(8, box, """ target", CompareMethod.Binary)
                prox3 = InStr(8, box, "%3F", CompareMethod.Binary)
                If (Val(prox3) > 0) AndAlso (Val(prox3) < Val(fim_url)) Then fim_url = prox3
                If fim_url > 5 Then enderecox = Strings.Left(box, fim_url - 1)
                If (fim_url = 0) And prox3 > 5 Then enderecox = Strings.Left(box, prox3 - 1)
                temp = Mid(temp, begin_url + 30, 99999)
            Else
                temp = Mid(temp, 500, 99999)
            End If
            If InStr(UCase(enderecox), ".ASK", CompareMethod.Binary) > 0 Then enderecox = ""
            If Len(enderecox) > 15 Then
                analisaenderecox()
                If InStr(1, enderecox, ".", CompareMethod.Binary) > 0 And InStr(1, enderecox, ".", CompareMethod.Binary) < 26 And enderecox <> anterior Then
                    anterior = enderecox
                    achou(16) = True
                    insere(Str(CDbl(frm_processa.positi.Text)), Str(Val(frm_processa.positi.Text) + Len(frm_processa.frase.Text)), "Ask", frm_processa.frase.Text, enderecox)
                    Dim i As Integer
                    For i = 0 To n_encontrados
                        If matri(i) = enderecox Then
                            vezes(i) = vezes(i) + 1
                            Exit For
                        End If
                    Next
                    If i = n_encontrados + 1 Then
                        matri(i) = enderecox
                        n_encontrados = i
                    End If
                    ' The handler set inf16 to "Extraindo"; Val reads that as 0, so the first
                    ' accepted address makes it 1.
                    frm_buscadores.inf16.Text = Val(frm_buscadores.inf16.Text) + 1
                    frm_buscadores.info16.Text = Val(frm_buscadores.info16.Text) + 1
                End If
            End If
        End While
fim:
    End Sub

    Private Sub w_aol_DocumentCompleted(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles w_aol.DocumentCompleted
        On Error Resume Next

        If Not (acaba(11)) Then
            acaba(11) = True
            Dim indo As Integer
            Do While w_aol.ReadyState <> WebBrowserReadyState.Complete And indo < 15
                Application.DoEvents()
                espera(1)
                indo = indo + 1
            Loop
            ' Only the inner HTML of the element with id "w" is scanned.
            r_aol.Text = w_aol.Document.GetElementById("w").InnerHtml
            If r_aol.TextLength > 200 Then
                frm_buscadores.inf11.Text = "Extraindo"
                frm_buscadores.inf11.Refresh()
                separa_aol()
                frm_buscadores.inf11.Refresh()
            End If
        End If
    End Sub

    Public Sub separa_aol()
        On Error GoTo fim

        Dim begin_url As String, box As String, fim_url As String, anterior As String, temp As String
        anterior = "."
        temp = r_aol.Text
        While (Len(temp) > 50)
            enderecox = ""
            ' The marker is eight characters long, so the offset of 8 lands on the first character
            ' after it.
            begin_url = InStr(1, temp, "f:durl"">", CompareMethod.Binary)
            If (begin_url > 0) Then
                box = Mid(temp, begin_url + 8, 300)
                ' Here "</SPAN>" is matched case-sensitively on the original text; the first
                ' space, if earlier, ends the address instead.
                fim_url = InStr(8, box, "</SPAN>", CompareMethod.Binary)
                prox3 = InStr(8, box, " ", CompareMethod.Binary)
                If (Val(prox3) > 0) AndAlso (Val(prox3) < Val(fim_url)) Then fim_url = prox3
                If fim_url > 5 Then enderecox = Strings.Left(box, fim_url - 1)
                If (fim_url = 0) And prox3 > 5 Then enderecox = Strings.Left(box, prox3 - 1)
                temp = Mid(temp, begin_url + 30, 99999)
            Else
                temp = Mid(temp, 500, 99999)
            End If
            If InStr(UCase(enderecox), ".AOL", CompareMethod.Binary) > 0 Then enderecox = ""
            If Len(enderecox) > 15 Then
                analisaenderecox()
                If InStr(1, enderecox, ".", CompareMethod.Binary) > 0 And InStr(1, enderecox, ".", CompareMethod.Binary) < 26 And enderecox <> anterior Then
                    anterior = enderecox
                    achou(11) = True
                    insere(Str(CDbl(frm_processa.positi.Text)), Str(Val(frm_processa.positi.Text) + Len(frm_processa.frase.Text)), "Aol", frm_processa.frase.Text, enderecox)
                    Dim i As Integer
                    For i = 0 To n_encontrados
                        If matri(i) = enderecox Then
                            vezes(i) = vezes(i) + 1
                            Exit For
                        End If
                    Next
                    If i = n_encontrados + 1 Then
                        matri(i) = enderecox
                        n_encontrados = i
                    End If
                    frm_buscadores.inf11.Text = Val(frm_buscadores.inf11.Text) + 1
                    frm_buscadores.info11.Text = Val(frm_buscadores.info11.Text) + 1
                End If
            End If
        End While
fim:
    End Sub

    Private Sub w_myweb_DocumentCompleted(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles w_myweb.DocumentCompleted
        On Error Resume Next

        If Not (acaba(10)) Then
            acaba(10) = True
            Dim indo As Integer
            ' Allows up to 70 wait rounds, and the whole body's outer HTML is taken rather than
            ' one element.
            Do While w_myweb.ReadyState <> WebBrowserReadyState.Complete And indo < 70
                Application.DoEvents()
                espera(1)
                indo = indo + 1
            Loop
            r_myweb.Text = w_myweb.Document.Body.OuterHtml
            If r_myweb.TextLength > 200 Then
                frm_buscadores.inf10.Text = "Extraindo"
                frm_buscadores.inf10.Refresh()
                separa_myweb()
                frm_buscadores.inf10.Refresh()
            End If
        End If
    End Sub


    Public Sub separa_myweb()
        On Error GoTo fim

        Dim begin_url As String, box As String, fim_url As String, anterior As String, temp As String
        anterior = "."
        temp = r_myweb.Text
        While (Len(temp) > 50)
            enderecox = ""
            begin_url = InStr(1, UCase(temp), "ALGOURI", CompareMethod.Binary)
            If (begin_url > 0) Then
                ' The offset of 15 skips the seven letters of "ALGOURI" and eight more characters.
                box = Mid(temp, begin_url + 15, 300)
                ' Uppercasing box lets "</span>" in any casing end the address.
                fim_url = InStr(8, UCase(box), "</SPAN>", CompareMethod.Binary)
                prox3 = InStr(8, box, " ", CompareMethod.Binary)
                If (Val(prox3) > 0) AndAlso (Val(prox3) < Val(fim_url)) Then fim_url = prox3
                If fim_url > 5 Then enderecox = Strings.Left(box, fim_url - 1)
                If (fim_url = 0) And prox3 > 5 Then enderecox = Strings.Left(box, prox3 - 1)
                temp = Mid(temp, begin_url + 30, 99999)
            Else
                temp = Mid(temp, 500, 99999)
            End If
            If InStr(UCase(enderecox), ".MYWEB", CompareMethod.Binary) > 0 Then enderecox = ""
            If Len(enderecox) > 15 Then
                analisaenderecox()
                If InStr(1, enderecox, ".", CompareMethod.Binary) > 0 And InStr(1, enderecox, ".", CompareMethod.Binary) < 26 And enderecox <> anterior Then
                    anterior = enderecox
                    achou(10) = True
                    insere(Str(CDbl(frm_processa.positi.Text)), Str(Val(frm_processa.positi.Text) + Len(frm_processa.frase.Text)), "MyWebSearch", frm_processa.frase.Text, enderecox)
                    Dim i As Integer
                    For i = 0 To n_encontrados
                        If matri(i) = enderecox Then
                            vezes(i) = vezes(i) + 1
                            Exit For
                        End If
                    Next
                    If i = n_encontrados + 1 Then
                        matri(i) = enderecox
                        n_encontrados = i
                    End If
                    frm_buscadores.inf10.Text = Val(frm_buscadores.inf10.Text) + 1
                    frm_buscadores.info10.Text = Val(frm_buscadores.info10.Text) + 1
                End If
            End If
        End While
fim:
    End Sub

    Private Sub w_web_DocumentCompleted(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles w_web.DocumentCompleted
        On Error Resume Next

        If Not (acaba(9)) Then
            acaba(9) = True
            Dim indo As Integer
            Do While w_web.ReadyState <> WebBrowserReadyState.Complete And indo < 15
                Application.DoEvents()
                espera(1)
                indo = indo + 1
            Loop
            ' Only the inner HTML of the element with id "webResults" is scanned.
            r_web.Text = w_web.Document.GetElementById("webResults").InnerHtml
            If r_web.TextLength > 200 Then
                frm_buscadores.inf9.Text = "Extraindo"
                frm_buscadores.inf9.Refresh()
                separa_web()
                frm_buscadores.inf9.Refresh()
            End If
        End If
    End Sub


    Public Sub separa_web()
        On Error GoTo fim

        Dim begin_url As String, box As String, fim_url As String, anterior As String, temp As String
        anterior = "."
        temp = r_web.Text
        While (Len(temp) > 50)
            enderecox = ""
            begin_url = InStr(1, UCase(temp), "DISPLAYURL>", CompareMethod.Binary)
            If (begin_url > 0) Then
                ' "DISPLAYURL>" is eleven characters, so the offset of 11 starts right after it.
                box = Mid(temp, begin_url + 11, 300)
                ' Unlike the marker search, this end tag is matched case-sensitively, so "</div>"
                ' in lower case does not end the address.
                fim_url = InStr(8, box, "</DIV>", CompareMethod.Binary)
                prox3 = InStr(8, box, " ", CompareMethod.Binary)
                If (Val(prox3) > 0) AndAlso (Val(prox3) < Val(fim_url)) Then fim_url = prox3
                If fim_url > 5 Then enderecox = Strings.Left(box, fim_url - 1)
                If (fim_url = 0) And prox3 > 5 Then enderecox = Strings.Left(box, prox3 - 1)
                temp = Mid(temp, begin_url + 30, 99999)
            Else
                temp = Mid(temp, 500, 99999)
            End If
            ' Addresses containing ".WEBCRA" in any case are discarded as the engine's own links.
            If InStr(UCase(enderecox), ".WEBCRA", CompareMethod.Binary) > 0 Then enderecox = ""
            If Len(enderecox) > 15 Then
                analisaenderecox()
                If InStr(1, enderecox, ".", CompareMethod.Binary) > 0 And InStr(1, enderecox, ".", CompareMethod.Binary) < 26 And enderecox <> anterior Then
                    anterior = enderecox
                    achou(9) = True
                    insere(Str(CDbl(frm_processa.positi.Text)), Str(Val(frm_processa.positi.Text) + Len(frm_processa.frase.Text)), "WebCrawler", frm_processa.frase.Text, enderecox)
                    Dim i As Integer
                    For i = 0 To n_encontrados
                        If matri(i) = enderecox Then
                            vezes(i) = vezes(i) + 1
                            Exit For
                        End If
                    Next
                    If i = n_encontrados + 1 Then
                        matri(i) = enderecox
                        n_encontrados = i
                    End If
                    frm_buscadores.inf9.Text = Val(frm_buscadores.inf9.Text) + 1
                    frm_buscadores.info9.Text = Val(frm_buscadores.info9.Text) + 1
                End If
            End If
        End While
fim:
    End Sub

End Class
