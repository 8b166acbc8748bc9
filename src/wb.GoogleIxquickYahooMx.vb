' Reads search-result pages from four embedded browsers and pulls result addresses out of their
' HTML. Each DocumentCompleted handler runs its body only while its acaba slot (7, 8, 17 or 18) is
' False, and sets that slot at once. It then waits for the page, copies the result HTML into a
' text box and, if the text is long enough, calls the matching separa_ routine. Each separa_
' routine cuts an address from a window after each marker and drops the engine's own links and
' short addresses. It passes the rest through analisaenderecox, then records them with insere and
' in the shared matri/vezes/n_encontrados tally, using shared enderecox and prox3 and counters on
' frm_buscadores. The form also handles click-to-zoom, the help button and a language-dependent
' title.
Imports Microsoft.Office.Interop

Partial Public Class wb
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Command IDs passed to the browser's ExecWB; in this file only OLECMDID_OPTICAL_ZOOM is used,
    ''' by wb_Click.
    ''' </summary>
    Friend Enum Exec As Integer
        OLECMDID_OPTICAL_ZOOM = 63
        OLECMDID_SELECTALL = 17
        OLECMDID_COPY = 12
        OLECMDID_CLEARSELECTION = 18
    End Enum
    ''' <summary>
    ''' Execution options for ExecWB; wb_Click passes DONTPROMPTUSER so the zoom is applied without
    ''' a dialog.
    ''' </summary>
    Friend Enum ExecOpt As Integer
        OLECMDEXECOPT_DODEFAULT = 0
        OLECMDEXECOPT_PROMPTUSER = 1
        OLECMDEXECOPT_DONTPROMPTUSER = 2
        OLECMDEXECOPT_SHOWHELP = 3
    End Enum

    Private Sub w_google_DocumentCompleted(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles w_google.DocumentCompleted
        ' Any failing line, such as a missing "res" element, is skipped. acaba(7) is set before
        ' the wait, so later DocumentCompleted events for this browser do nothing.
        On Error Resume Next
        If acaba(7) Then
            Exit Sub
        End If
        acaba(7) = True
        Dim atraso As Integer

        ' Polls at most 15 times, calling espera(1) each time, while DoEvents lets the browser
        ' keep loading and the form keep repainting; after 15 rounds the page is read whatever its
        ' state.
        Do Until w_google.ReadyState = WebBrowserReadyState.Complete = True Or atraso >= 15
            Application.DoEvents()

            espera(1)
            atraso = atraso + 1
        Loop

        ' Only the inner HTML of the element with id "res" is parsed; if that element is absent
        ' the failing line is skipped and r_google keeps whatever text it held.
        r_google.Text = w_google.Document.GetElementById("res").InnerHtml
        ' Text of 200 characters or fewer is treated as having no results, and inf7 is left
        ' untouched.
        If r_google.TextLength > 200 Then
            frm_buscadores.inf7.Text = "Extraindo"
            frm_buscadores.inf7.Refresh()

            separa_google()
            frm_buscadores.inf7.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Consumes r, a working copy of r_google's text, from left to right until 50 or fewer
    ''' characters remain; any runtime error jumps to fim and ends the scan, keeping hits already
    ''' recorded.
    ''' </summary>
    Sub separa_google()
        On Error GoTo fim
        Dim y As String
        Dim r As String
        Dim antes As String
        Dim depois As String
        Dim endantes As String
        ' antes holds the last accepted address, so the same address found twice in a row is
        ' recorded once; the one-character start value can never equal an address, since those
        ' need more than 15 characters.
        antes = "."
        r = r_google.Text

        Do While Len(r) > 50
            enderecox = ""
            y = InStr(1, UCase(r), " HREF=")
            If y > 0 Then ' # 0 encontou algum href
                ' The window starts 21 characters after the marker position (past the 6 characters
                ' of " HREF=" plus 15 more) and holds up to 300 characters; searching terminators
                ' from position 8 keeps very short cuts out.
                depois = Mid(r, y + 21, 300)
                endantes = InStr(8, depois, "&amp")
                prox3 = InStr(8, depois, " ")
                If Val(prox3) > 0 Then
                    ' Whichever of "&amp" and the space comes first ends the address; e.g. with
                    ' "&amp" at 40 and a space at 25, endantes becomes 25 and the first 24
                    ' characters are kept.
                    If Val(prox3) < Val(endantes) Then
                        endantes = prox3
                    End If
                End If
                If endantes > 5 Then
                    enderecox = Strings.Left(depois, endantes - 1)
                End If
                ' When "&amp" is absent, endantes stays 0 even if a space exists, so the space
                ' position is used here instead.
                If endantes = 0 And prox3 > 5 Then
                    enderecox = Strings.Left(depois, prox3 - 1)
                End If
                ' Windows that begin with "BR&" yield no address.
                If Strings.Left(enderecox, 3) = "BR&" Then
                    enderecox = ""
                End If


                ' Moving 30 characters past the marker start steps beyond this HREF, so the next
                ' InStr finds the following one.
                r = Mid(r, y + 30, 99999)

            Else
                ' With no marker left, 249 characters are dropped per pass until the loop
                ' condition ends the scan.
                r = Mid(r, 250, 99999)
            End If ' y > 0


            ' Links back to the engine's own domains are discarded.
            If InStr(UCase(enderecox), ".GOOGLE") > 0 Then
                enderecox = ""
            End If

            If Len(enderecox) > 15 Then

                ' analisaenderecox works on the shared enderecox, and the checks below use the
                ' value it leaves there.
                analisaenderecox()

                ' The first dot must fall within the first 25 characters, and the address must
                ' differ from the last one accepted in this scan.
                If InStr(1, enderecox, ".") > 0 And InStr(1, enderecox, ".") < 26 And antes <> enderecox Then
                    antes = enderecox
                    achou(7) = True
                    Dim i As Integer
                    ' insere gets the phrase start from positi, the end as start plus phrase
                    ' length, the engine label, the phrase and the address; e.g. positi "120" and
                    ' a 30-character phrase give " 120" and " 150", since Str puts a leading space
                    ' before non-negative numbers.
                    insere(Str(CDbl(frm_processa.positi.Text)), Str(Val(frm_processa.positi.Text) + Len(frm_processa.frase.Text)), "Google", frm_processa.frase.Text, enderecox)

                    ' Linear search of the shared matri table over entries 0 to n_encontrados; a
                    ' match adds one to that entry's count in vezes.
                    For i = 0 To n_encontrados
                        If matri(i) = enderecox Then
                            vezes(i) = vezes(i) + 1
                            Exit For
                        End If
                    Next
                    ' When no match exits the loop early, the For counter ends at n_encontrados +
                    ' 1, so the address is appended there; e.g. with n_encontrados = 3 it goes
                    ' into matri(4) and n_encontrados becomes 4.
                    If i = n_encontrados + 1 Then
                        matri(i) = enderecox
                        n_encontrados = i
                    End If


                    ' inf7 was set to "Extraindo", whose Val is 0, so the first hit shows 1 and
                    ' later hits count up from there; info7 keeps its own running total.
                    frm_buscadores.inf7.Text = Val(frm_buscadores.inf7.Text) + 1

                    frm_buscadores.info7.Text = Val(frm_buscadores.info7.Text) + 1

                End If

            End If

        Loop
fim:
    End Sub


    ''' <summary>
    ''' Same flow as the Google handler, but with slot 8, and the whole page body is read through
    ''' the late-bound DOM instead of one element.
    ''' </summary>
    Private Sub w_googlea_DocumentCompleted(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles w_googlea.DocumentCompleted
        On Error Resume Next
        If acaba(8) Then
            Exit Sub
        End If
        acaba(8) = True
        Dim atraso As Integer

        Do Until w_googlea.ReadyState = WebBrowserReadyState.Complete = True Or atraso >= 15
            Application.DoEvents()
            espera(1)
            atraso = atraso + 1
        Loop

        r_googlea.Text = w_googlea.Document.DomDocument.Body.InnerHTML

        If r_googlea.TextLength > 200 Then
            frm_buscadores.inf8.Text = "Extraindo"
            frm_buscadores.inf8.Refresh()

            separa_googlea()
            frm_buscadores.inf8.Refresh()

        End If
    End Sub

    Sub separa_googlea()
        On Error GoTo fim
        Dim y As String
        Dim r As String
        Dim antes As String
        Dim depois As String
        Dim endantes As String
        antes = "."
        r = r_googlea.Text

        Do While Len(r) > 50
            enderecox = ""
            y = InStr(1, UCase(r), " HREF=")
            If y > 0 Then ' # 0 encontou algum href
                ' Here the window starts 7 characters after the marker position, right after "
                ' HREF=".
                depois = Mid(r, y + 7, 300)
                ' In this engine the address ends at a closing double quote instead of "&amp", and
                ' it begins right after the opening quote of HREF=.
                endantes = InStr(8, depois, """")
                prox3 = InStr(8, depois, " ")
                If Val(prox3) > 0 Then
                    If Val(prox3) < Val(endantes) Then
                        endantes = prox3
                    End If
                End If
                If endantes > 5 Then
                    enderecox = Strings.Left(depois, endantes - 1)
                End If
                If endantes = 0 And prox3 > 5 Then
                    enderecox = Strings.Left(depois, prox3 - 1)
                End If
                If Strings.Left(enderecox, 3) = "BR&" Then
                    enderecox = ""
                End If
                r = Mid(r, y + 30, 99999)

            Else
                r = Mid(r, 250, 99999)
            End If ' y > 0
            If InStr(UCase(enderecox), ".GOOGLE") > 0 Then
                enderecox = ""
            End If

            If Len(enderecox) > 15 Then
                analisaenderecox()


                If InStr(1, enderecox, ".") > 0 And InStr(1, enderecox, ".") < 26 And antes <> enderecox Then
                    antes = enderecox
                    achou(8) = True
                    Dim i As Integer
                    ' Hits from this scan are labelled "Google Acad" and counted on inf8 and
                    ' info8.
                    insere(Str(CDbl(frm_processa.positi.Text)), Str(Val(frm_processa.positi.Text) + Len(frm_processa.frase.Text)), "Google Acad", frm_processa.frase.Text, enderecox)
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

                    frm_buscadores.inf8.Text = Val(frm_buscadores.inf8.Text) + 1
                    frm_buscadores.info8.Text = Val(frm_buscadores.info8.Text) + 1
                End If
            End If
        Loop
fim:

    End Sub

    ''' <summary>
    ''' Same flow with slot 17, reading the element whose id is "results".
    ''' </summary>
    Private Sub w_ixquick_DocumentCompleted(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles w_ixquick.DocumentCompleted
        On Error Resume Next
        If acaba(17) Then
            Exit Sub
        End If
        acaba(17) = True
        Dim atraso As Integer

        Do Until w_ixquick.ReadyState = WebBrowserReadyState.Complete = True Or atraso >= 15
            Application.DoEvents()

            espera(1)
            atraso = atraso + 1
        Loop

        r_ixquick.Text = w_ixquick.Document.GetElementById("results").InnerHtml
        If r_ixquick.TextLength > 200 Then
            frm_buscadores.inf17.Text = "Extraindo"
            frm_buscadores.inf17.Refresh()

            separa_ixquick()
            frm_buscadores.inf17.Refresh()

        End If
    End Sub

    Sub separa_ixquick()
        On Error GoTo fim
        Dim y As String
        Dim r As String
        Dim antes As String
        Dim depois As String
        Dim endantes As String
        antes = "."
        r = r_ixquick.Text

        Do While Len(r) > 50
            enderecox = ""
            y = InStr(1, UCase(r), " HREF=")
            If y > 0 Then ' # 0 encontou algum href
                depois = Mid(r, y + 7, 300)
                endantes = InStr(8, depois, """")
                prox3 = InStr(8, depois, " ")
                If Val(prox3) > 0 Then
                    If Val(prox3) < Val(endantes) Then
                        endantes = prox3
                    End If
                End If
                If endantes > 5 Then
                    enderecox = Strings.Left(depois, endantes - 1)
                End If
                If endantes = 0 And prox3 > 5 Then
                    enderecox = Strings.Left(depois, prox3 - 1)
                End If
                If Strings.Left(enderecox, 3) = "BR&" Then
                    enderecox = ""
                End If
                ' This scan jumps 80 characters past each marker instead of 30, so a second marker
                ' closer than that to the previous one is passed over.
                r = Mid(r, y + 80, 99999)

            Else
                r = Mid(r, 250, 99999)
            End If ' y > 0
            ' Links containing this engine's own domain are discarded.
            If InStr(UCase(enderecox), ".IXQUICK") > 0 Then
                enderecox = ""
            End If
            If Len(enderecox) > 15 Then
                analisaenderecox()

                If InStr(1, enderecox, ".") > 0 And InStr(1, enderecox, ".") < 26 And antes <> enderecox Then
                    antes = enderecox

                    achou(17) = True
                    Dim i As Integer
                    insere(Str(CDbl(frm_processa.positi.Text)), Str(Val(frm_processa.positi.Text) + Len(frm_processa.frase.Text)), "IxQuick", frm_processa.frase.Text, enderecox)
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

                    frm_buscadores.info17.Text = Val(frm_buscadores.info17.Text) + 1
                    frm_buscadores.inf17.Text = Val(frm_buscadores.inf17.Text) + 1
                End If
            End If
        Loop
fim:

    End Sub

    Private Sub w_yahoomx_DocumentCompleted(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles w_yahoomx.DocumentCompleted
        On Error Resume Next
        If acaba(18) Then
            Exit Sub
        End If
        acaba(18) = True

        Dim atraso As Integer

        Do Until w_yahoomx.ReadyState = WebBrowserReadyState.Complete = True Or atraso >= 15
            Application.DoEvents()


            espera(1)
            atraso = atraso + 1
        Loop
        r_yahoomx.Text = w_yahoomx.Document.GetElementById("web").InnerHtml
        ' Needs more than 1500 characters before parsing, and inf18 is not refreshed before the
        ' scan starts, unlike the other handlers.
        If Len(r_yahoomx.Text) > 1500 Then
            frm_buscadores.inf18.Text = "Extraindo"
            separa_yahoomx()
            frm_buscadores.inf18.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Markers here are "WR-BW" rather than HREF attributes, windows are 150 characters, and the
    ''' loop stops once 150 or fewer characters remain.
    ''' </summary>
    Sub separa_yahoomx()
        On Error GoTo fim

        Dim y As String
        Dim r As String
        Dim antes As String
        Dim depois As String
        Dim endantes As String
        antes = "."
        r = r_yahoomx.Text

        Do While Len(r) > 150
            enderecox = ""
            y = InStr(1, UCase(r), "WR-BW")

            If y > 0 Then
                ' The window starts 7 characters after the marker; uppercasing it lets "</SPAN>"
                ' match whatever the tag's case.
                depois = Mid(r, y + 7, 150)
                endantes = InStr(8, UCase(depois), "</SPAN>")

                prox3 = InStr(8, depois, " ")

                ' As for the other engines, prox3 is checked for 0 first, so with no space in the
                ' window the address ends at "</SPAN>".
                If Val(prox3) > 0 And Val(prox3) < Val(endantes) Then
                    endantes = prox3
                End If

                If endantes > 5 Then
                    enderecox = Strings.Left(depois, endantes - 1)
                End If
                If endantes = 0 And prox3 > 5 Then
                    enderecox = Strings.Left(depois, prox3 - 1)
                End If
                ' This scanner has no "BR&" check; it simply moves 30 characters past the marker.
                r = Mid(r, y + 30, 99999)

            Else
                ' Without a marker, 299 characters are dropped per pass.
                r = Mid(r, 300, 99999)
            End If

            If InStr(UCase(enderecox), ".YAHOO") > 0 Then
                enderecox = ""
            End If

            If Len(enderecox) > 15 Then
                analisaenderecox()

                If InStr(1, enderecox, ".") > 0 And InStr(1, enderecox, ".") < 26 And antes <> enderecox Then
                    antes = enderecox
                    achou(18) = True
                    Dim i As Integer
                    insere(Str(CDbl(frm_processa.positi.Text)), Str(Val(frm_processa.positi.Text) + Len(frm_processa.frase.Text)), "Yahoo Mex", frm_processa.frase.Text, enderecox)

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

                    frm_buscadores.info18.Text = Val(frm_buscadores.info18.Text) + 1
                    frm_buscadores.inf18.Text = Val(frm_buscadores.inf18.Text) + 1

                End If
            End If
        Loop
fim:

    End Sub

    Private Sub wb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Click
        ' Clicking the form sends an optical-zoom command to the w_lycos browser with 30 as the
        ' zoom value and no prompt.
        w_lycos.ActiveXInstance.ExecWB(Exec.OLECMDID_OPTICAL_ZOOM, ExecOpt.OLECMDEXECOPT_DONTPROMPTUSER, 30, 0)
    End Sub

    Private Sub wb_HelpButtonClicked(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.HelpButtonClicked
        frm_ajuda.Show()
        ' The help page is requested with the shared sHeaders passed as extra request headers.
        frm_ajuda.wba.Navigate("http://www.support.example/inf_web.php", Nothing, Nothing, sHeaders)
        ' Cancelling the event stops the form's default help-button behaviour after the help form
        ' is shown.
        e.Cancel = True


    End Sub

    Private Sub wb_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The title stays "Search" for any language value other than Spanish or Portuguese.
        Me.Text = "Search"
        If linguas = "English" Then
            Me.Text = "Search"
        End If
        If linguas = "Español" Then Me.Text = "Buscadores"
        If linguas = "Português" Then Me.Text = "Buscadores"
    End Sub

    Private Sub r_lycos_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles r_lycos.TextChanged

    End Sub
End Class
