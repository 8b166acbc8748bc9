' Fills the statistics grid on frm_estatisticas from the parallel arrays vezes and matri, then
' reports the result through the frm_menu.w_banco browser control. povoa reads both the threshold
' and the rigor setting from frm_configuracoes and sets the shared field fazconta, which counts
' the entries placed in the summary. The other helpers are separate: esperar pauses while keeping
' the UI responsive, analisaenderecox clears enderecox when it contains any entry of ofalso, and
' convertept writes a percent-encoded copy of its argument into oracaopt.
Partial Public Class frm_processa
    Inherits Form

    Sub povoa()

        frm_estatisticas.es.RowCount = 1
        Dim qt_total As Integer
        Dim lista_sites As String = ""
        fazconta = 0
        qt_total = 0
        ' Val turns non-numeric text into 0, so the threshold is never below 2, and the corrected
        ' value is written back to the settings field.
        If Val(frm_configuracoes.considerarresumo.Text) < 2 Then
            frm_configuracoes.considerarresumo.Text = 2
        End If

        frm_estatisticas.es.Rows.Clear()
        If linguas = "English" Then
            frm_estatisticas.es.Columns.Add("Write Off", "Write Off")
        End If
        If linguas = "Español" Then
            frm_estatisticas.es.Columns.Add("Eliminar", "Eliminar")
        End If
        If linguas = "Português" Then
            frm_estatisticas.es.Columns.Add("Eliminar", "Eliminar")
        End If
        If linguas = "Deutsch" Then
            frm_estatisticas.es.Columns.Add("Abschreiben", "Abschreiben")
        End If
        If linguas = "Italiano" Then
            frm_estatisticas.es.Columns.Add("Cancellare", "Cancellare")
        End If
        If linguas = "Français" Then
            frm_estatisticas.es.Columns.Add("Écrire", "Écrire")
        End If

        ' The loop stops at the first entry whose count is below the threshold, because setting i
        ' to 999999 ends the For. Entries after that point are not examined, even if they qualify.
        ' With threshold 2 and vezes = 5, 3, 1, rows are added for indices 0 and 1, and the loop
        ' ends at index 2.
        For i As Double = 0 To n_encontrados

            If vezes(i) >= Val(frm_configuracoes.considerarresumo.Text) Then
                frm_estatisticas.es.Rows.Add()


                ' Each added row holds the count in column 0, the site text in column 1, the array
                ' index in column 2 and the localized action label in column 3.
                frm_estatisticas.es.Item(0, frm_estatisticas.es.RowCount - 1).Value = Format(vezes(i), "")
                frm_estatisticas.es.Item(1, frm_estatisticas.es.RowCount - 1).Value = matri(i)
                frm_estatisticas.es.Item(2, frm_estatisticas.es.RowCount - 1).Value = i
                If linguas = "English" Then
                    frm_estatisticas.es.Item(3, frm_estatisticas.es.RowCount - 1).Value = "Write Off"
                End If
                If linguas = "Español" Then
                    frm_estatisticas.es.Item(3, frm_estatisticas.es.RowCount - 1).Value = "Eliminar"
                End If
                If linguas = "Português" Then
                    frm_estatisticas.es.Item(3, frm_estatisticas.es.RowCount - 1).Value = "Eliminar"
                End If
                If linguas = "Deutsch" Then
                    frm_estatisticas.es.Item(3, frm_estatisticas.es.RowCount - 1).Value = "Abschreiben"
                End If
                If linguas = "Italiano" Then
                    frm_estatisticas.es.Item(3, frm_estatisticas.es.RowCount - 1).Value = "Cancellare"
                End If
                If linguas = "Français" Then
                    frm_estatisticas.es.Item(3, frm_estatisticas.es.RowCount - 1).Value = "Écrire"
                End If
                ' Only indices 0 to 14 go into the summary. Each one is written as "count - site"
                ' and ends with an HTML line break.
                If i < 15 Then
                    lista_sites = lista_sites & Format(vezes(i), "") & " - " & matri(i) & "<br>"
                    fazconta = fazconta + 1
                End If


            Else
                i = 999999

            End If
            ' The rigor choices "3 ", "8 " and "12" cap the grid at the first 3, 8 or 12 indices
            ' by ending the loop after index 2, 7 or 11. These Substring calls need the combo text
            ' to be at least 2 characters long, and the later ones at least 4.
            If frm_configuracoes.cmb_rigor.Text.Substring(0, 2) = "3 " And i = 2 Then
                i = 999999

            End If
            If frm_configuracoes.cmb_rigor.Text.Substring(0, 2) = "8 " And i = 7 Then
                i = 999999
            End If

            If frm_configuracoes.cmb_rigor.Text.Substring(0, 2) = "12" And i = 11 Then
                i = 999999

            End If


        Next


        qt_total = frm_estatisticas.es.Rows.Count
        If frm_configuracoes.cmb_rigor.Text.Substring(0, 4) = "50% " Then
            ' Removes rows from the end, down to and including index qt_total/2 rounded up, so that
            ' half, rounded up, remain. With 10 rows, indices 9 to 5 go and 5 remain; one row stays.
            For a As Integer = qt_total - 1 To Math.Ceiling(qt_total / 2) Step -1
                frm_estatisticas.es.Rows.RemoveAt(a)
            Next
        End If

        If frm_configuracoes.cmb_rigor.Text.Substring(0, 4) = "20% " Then
            ' A fifth, rounded up, remains. With 10 rows, indices 9 to 2 are removed and 2 remain.
            For a As Integer = qt_total - 1 To Math.Ceiling(qt_total / 5) Step -1
                frm_estatisticas.es.Rows.RemoveAt(a)
            Next
        End If
        Dim qt_suspeitos As Integer = 0
        If IsNumeric(frm_estatisticas.es.Rows.Count) Then
            qt_suspeitos = frm_estatisticas.es.Rows.Count
        End If
        If linguas = "English" Then
            frm_estatisticas.es.Text = "Suspects Sites " & Format(qt_suspeitos, "")
        End If
        If linguas = "Español" Then
            frm_estatisticas.es.Text = "Sitios Suspects " & Format(qt_suspeitos, "")
        End If
        If linguas = "Português" Then
            frm_estatisticas.es.Text = "Sites Suspeitos " & Format(qt_suspeitos, "")
        End If
        If linguas = "Deutsch" Then
            frm_estatisticas.es.Text = "Verdächtige Seiten " & Format(qt_suspeitos, "")
        End If
        If linguas = "Italiano" Then
            frm_estatisticas.es.Text = "Siti Suspects " & Format(qt_suspeitos, "")
        End If
        If linguas = "Français" Then
            frm_estatisticas.es.Text = "Suspects Sites " & Format(qt_suspeitos, "")
        End If


        ' Builds the query string that reports the end of the run: the run code, the number of
        ' suspect rows, and the escaped summary prefixed with its entry count.
        dd_web = "http://www.stats-server.example/chamadas.php?acao=fim&"


        dd_web = dd_web & "cd_execucao=" & Format(cd_execucao_banco, "") & "&"
        dd_web = dd_web & "vl_suspeitos=" & Format(qt_suspeitos, "") & "&"
        dd_web = dd_web & "ds_resultado=" & Uri.EscapeDataString(Format(fazconta, "") & " sites mais suspeitos:" & lista_sites)
        ' Keeps at most the first 4060 characters, so a long summary is cut off at that length.
        dd_web = Strings.Left(dd_web, 4060)
        ' The request is sent with no target frame, no post data and the custom headers in
        ' sHeaders.
        frm_menu.w_banco.Navigate(dd_web, Nothing, Nothing, sHeaders)




    End Sub

    ''' <summary>
    ''' Sleeps for quanto tenths of a second, so 5 gives 500 ms, then lets the form process pending
    ''' window messages.
    ''' </summary>
    Sub esperar(ByRef quanto As Short)
        Sleep(quanto * 100)
        Application.DoEvents()


    End Sub


    ''' <summary>
    ''' Checks indices 0 through contafalsos inclusive. Both strings are upper-cased before the
    ''' binary InStr, so matching ignores case. Any position greater than 0 counts as a hit and
    ''' clears enderecox.
    ''' </summary>
    Sub analisaenderecox()
        For i = 0 To contafalsos
            If InStr(1, UCase(enderecox), UCase(ofalso(i)), vbBinaryCompare) Then
                enderecox = ""

            End If

        Next


    End Sub




    ''' <summary>
    ''' Encodes one character at a time. A space becomes "+", a comma or period becomes a space, and
    ''' the listed punctuation becomes its percent code. Every other character, letters and
    ''' non-ASCII ones included, is copied unchanged. For example, "a.b c" becomes "a b+c". Because
    ''' "%" itself is encoded, input that is already encoded is encoded a second time: "50%" becomes
    ''' "50%25".
    ''' </summary>
    Public Function convertept(ByRef orara As String)


        Dim x As String = ""
        Dim letrateste As Object
        For i = 1 To Len(orara)
            letrateste = Mid(orara, i, 1)
            Select Case letrateste

                Case " " '+
                    x = x & "+"

                Case "!" '%21
                    x = x & "%21"

                Case Chr(34) 'chr(34) '%22
                    x = x & "%22"

                Case "#" '%23
                    x = x & "%23"

                Case "$" '%24
                    x = x & "%24"

                Case "%" '%25
                    x = x & "%25"

                Case "&" '%26
                    x = x & "%26"

                Case "'" '%27
                    x = x & "%27"


                Case "(" '%28
                    x = x & "%28"
                Case ")" '%29
                    x = x & "%29"
                Case "+" '%2B
                    x = x & "%2B"

                Case "," ' %2C
                    x = x & " "


                Case "." ' %2E
                    x = x & " "
                Case "/" '%2F
                    x = x & "%2F"


                Case ":" '%3A
                    x = x & "%3A"
                Case ";" ' %3B
                    x = x & "%3B"


                Case "<" '%3C
                    x = x & "%3C"

                Case "=" '%3D
                    x = x & "%3D"

                Case ">" ' %3E
                    x = x & "%3E"


                Case "?" ' %3F
                    x = x & "%3F"


                Case "[" '%5B
                    x = x & "%5B"
                Case "\" '%5C
                    x = x & "%5C"
                Case "]" '%5D
                    x = x & "%5D"


                Case "^" '%5E
                    x = x & "%5E"
                Case "`" '%60
                    x = x & "%60"
                Case "{" '%7B
                    x = x & "%7B"
                Case "|" '%7C
                    x = x & "%7C"
                Case "}" '%7D
                    x = x & "%7D"
                Case "~" '%7e
                    x = x & "%7e"

                Case Else
                    x = x + letrateste
            End Select


        Next
        ' The result is stored in the field oracaopt, not returned, so callers must read that
        ' field.
        oracaopt = x


    End Function


End Class
