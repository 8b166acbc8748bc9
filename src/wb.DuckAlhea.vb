' Pulls result links out of pages loaded in two embedded browsers, w_duck and w_alhea, and records
' them in shared result arrays. When a page finishes loading, its DocumentCompleted handler waits
' briefly and copies the inner HTML of one results element into a rich text box. If there is
' enough content, the handler calls the matching separa_ routine, which walks that text and cuts
' out candidate addresses. Each address that passes the filters is logged through insere, tallied
' in matri and vezes, and counted on frm_buscadores. Slot 3 of acaba and achou belongs to
' DuckDuckGo and slot 4 to Alhea.
Partial Public Class wb
    Inherits System.Windows.Forms.Form

    Public WithEvents r_duck As System.Windows.Forms.RichTextBox
    Public WithEvents r_alhea As System.Windows.Forms.RichTextBox
    Public WithEvents r_web As System.Windows.Forms.RichTextBox
    Public WithEvents r_myweb As System.Windows.Forms.RichTextBox
    Public WithEvents r_googlea As System.Windows.Forms.RichTextBox
    Public WithEvents r_google As System.Windows.Forms.RichTextBox
    Public WithEvents r_contenko As System.Windows.Forms.RichTextBox
    Public WithEvents r_start As System.Windows.Forms.RichTextBox
    Public WithEvents r_wow As System.Windows.Forms.RichTextBox
    Public WithEvents r_aol As System.Windows.Forms.RichTextBox
    Public WithEvents r_blekko As System.Windows.Forms.RichTextBox
    Public WithEvents r_ask As System.Windows.Forms.RichTextBox
    Public WithEvents r_ixquick As System.Windows.Forms.RichTextBox
    Public WithEvents r_yahoomx As System.Windows.Forms.RichTextBox

    ''' <summary>
    ''' Waits in steps of 100 ms, so espera(1) sleeps 100 ms, then lets the form and browsers
    ''' process pending events.
    ''' </summary>
    Public Sub espera(ByRef quanto As Int16)
        Sleep(quanto * 100)
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' e_encontrou is raised first and the five values are written at that new index, so the same
    ''' index in every array describes one found link.
    ''' </summary>
    Public Sub insere(ByRef ini As String, ByVal fim As String, ByVal bus As String, ByVal fra As String, ByVal lin As String)
        e_encontrou += 1
        e_ini(e_encontrou) = ini
        e_fim(e_encontrou) = fim
        e_bus(e_encontrou) = bus
        e_fra(e_encontrou) = fra
        e_lin(e_encontrou) = lin
    End Sub

    Private Overloads Sub w_duck_DocumentCompleted(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles w_duck.DocumentCompleted
        ' A failing statement, such as reading InnerHtml when the element is absent, is skipped
        ' and the handler carries on.
        On Error Resume Next
        ' DocumentCompleted can fire more than once per search, so acaba(3) makes sure the results
        ' are parsed only once. It is set before the wait, whose DoEvents may raise the event again.
        If acaba(3) = True Then Exit Sub
        acaba(3) = True
        Dim c_espera As Integer
        ' And binds tighter than Or, so the loop stops when the page is complete and idle, or
        ' after 15 passes of about 100 ms.
        Do Until w_duck.ReadyState = WebBrowserReadyState.Complete And w_duck.IsBusy = False Or c_espera >= 15
            Application.DoEvents()
            espera(1)
            c_espera += 1
        Loop
        r_duck.Text = w_duck.Document.GetElementById("links").InnerHtml
        ' Content of 300 characters or less is treated as having no results.
        If Len(r_duck.Text) > 300 Then
            frm_buscadores.inf3.Text = "Extraindo"
            frm_buscadores.inf3.Refresh()
            separa_duck()
            frm_buscadores.inf3.Refresh()
        End If

    End Sub

    Public Sub separa_duck()
        ' Any runtime error jumps to L0 and ends extraction, keeping the entries already recorded.
        On Error GoTo L0
        Dim trecho As String
        Dim posini As String
        Dim posfim As String
        Dim ultimo As String = "."
        Dim estudo As String
        estudo = r_duck.Text
        ' Each pass shortens estudo by at least 50 characters, or by 499 when no link remains, so
        ' the loop always ends.
        Do Until Len(estudo) <= 150
            enderecox = ""
            posini = InStr(1, UCase(estudo), " HREF=")
            If posini > 0 Then
                ' posini + 7 skips " HREF=" and the opening quote. Only the next 150 characters are
                ' scanned for the address.
                trecho = Mid(estudo, posini + 7, 150)
                posfim = InStr(8, trecho, Chr(34))
                prox3 = InStr(8, trecho, " ") 'para colocar depois do endereco
                If Val(prox3) > 0 And Val(prox3) < Val(posfim) Then posfim = prox3
                If posfim > 5 Then enderecox = Strings.Left(trecho, posfim - 1)
                If posfim = 0 And prox3 > 5 Then enderecox = Strings.Left(trecho, prox3 - 1)
                estudo = Mid(estudo, posini + 50, 99999)
            Else
                estudo = Mid(estudo, 500, 99999)
            End If
            If InStr(UCase(enderecox), ".DUCK") > 0 Then enderecox = ""
            If Len(enderecox) > 15 Then
                analisaenderecox()
                ' Needs a dot within the first 25 characters. Only an immediate repeat of the last
                ' accepted address is rejected here.
                If InStr(1, enderecox, ".") > 0 And InStr(1, enderecox, ".") < 26 And ultimo <> enderecox Then
                    ultimo = enderecox
                    achou(3) = True
                    ' Str puts a leading space before non-negative numbers. The end is the start
                    ' plus the phrase length, so 120 and a 30-character phrase give " 150".
                    insere(Str(CDbl(frm_processa.positi.Text)), Str(Val(frm_processa.positi.Text) + Len(frm_processa.frase.Text)), "DuckDuckGo", frm_processa.frase.Text, enderecox)

                    Dim x As Integer
                    For x = 0 To n_encontrados
                        If matri(x) = enderecox Then
                            vezes(x) = vezes(x) + 1
                            Exit For
                        End If
                    Next x
                    ' x reaches n_encontrados + 1 only when the search finished without Exit For,
                    ' meaning the address is new and is appended there.
                    If x = n_encontrados + 1 Then
                        matri(x) = enderecox
                        n_encontrados = x
                    End If
                    ' inf3 first holds "Extraindo", whose Val is 0, so the first accepted link
                    ' shows 1.
                    frm_buscadores.inf3.Text = Val(frm_buscadores.inf3.Text) + 1
                    frm_buscadores.info3.Text = Val(frm_buscadores.info3.Text) + 1
                End If
            End If
        Loop
L0:
    End Sub

    Private Overloads Sub w_alhea_DocumentCompleted(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles w_alhea.DocumentCompleted
        On Error Resume Next
        If acaba(4) = True Then Exit Sub
        acaba(4) = True
        Dim c_espera As Integer
        Do Until w_alhea.ReadyState = WebBrowserReadyState.Complete And w_alhea.IsBusy = False Or c_espera >= 15
            Application.DoEvents()
            espera(1)
            c_espera += 1
        Loop
        r_alhea.Text = w_alhea.Document.GetElementById("resultsMain").InnerHtml
        If Len(r_alhea.Text) > 300 Then
            frm_buscadores.inf4.Text = "Extraindo"
            frm_buscadores.inf4.Refresh()
            separa_alhea()
            frm_buscadores.inf4.Refresh()
        End If

    End Sub

    Public Sub separa_alhea()
        On Error GoTo L0
        Dim trecho As String
        Dim posini As String
        Dim posfim As String
        Dim ultimo As String = "."
        Dim estudo As String
        estudo = r_alhea.Text
        Do Until Len(estudo) <= 50
            enderecox = ""
            ' Here the address comes from link text starting with "www", not from the href
            ' attribute, and ends at "</a" or an earlier space.
            posini = InStr(1, UCase(estudo), ">WWW")
            If posini > 0 Then
                ' posini + 1 skips the ">" so the address starts at "www".
                trecho = Mid(estudo, posini + 1, 255)
                posfim = InStr(8, UCase(trecho), "</A")
                prox3 = InStr(8, trecho, " ") 'para colocar depois do endereco
                If Val(prox3) > 0 And Val(prox3) < Val(posfim) Then posfim = prox3
                If posfim > 5 Then enderecox = Strings.Left(trecho, posfim - 1)
                If posfim = 0 And prox3 > 5 Then enderecox = Strings.Left(trecho, prox3 - 1)
                ' Each pass drops at least 30 characters, and the loop runs until 50 or fewer
                ' remain.
                estudo = Mid(estudo, posini + 30, 99999)
            Else
                estudo = Mid(estudo, 500, 99999)
            End If
            ' Only lowercase escapes are decoded, because Replace compares case-sensitively by
            ' default.
            enderecox = Replace(enderecox, "%2f", "/")
            enderecox = Replace(enderecox, "%3a", ":")
            If InStr(UCase(enderecox), ".ALHEA") > 0 Then enderecox = ""
            If Len(enderecox) > 15 Then
                analisaenderecox()
                If InStr(1, enderecox, ".") > 0 And InStr(1, enderecox, ".") < 26 And ultimo <> enderecox Then
                    ultimo = enderecox
                    achou(4) = True
                    insere(Str(CDbl(frm_processa.positi.Text)), Str(Val(frm_processa.positi.Text) + Len(frm_processa.frase.Text)), "Alhea", frm_processa.frase.Text, enderecox)

                    Dim x As Integer
                    For x = 0 To n_encontrados
                        If matri(x) = enderecox Then
                            vezes(x) = vezes(x) + 1
                            Exit For
                        End If
                    Next x
                    If x = n_encontrados + 1 Then
                        matri(x) = enderecox
                        n_encontrados = x
                    End If

                    frm_buscadores.inf4.Text = Val(frm_buscadores.inf4.Text) + 1
                    frm_buscadores.info4.Text = Val(frm_buscadores.info4.Text) + 1
                End If
            End If
        Loop
L0:
    End Sub

End Class
