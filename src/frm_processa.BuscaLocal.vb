' Handles the processing window: its buttons raise a stop flag, produce the document or open the
' menu's file action, and help opens a page in the help form. busca_local scans the text segments
' indexed by dadoini and dadofim for a phrase, reports each hit through wb.insere and tallies the
' hit addresses in matri and vezes. The load handler sets captions for the chosen language.
Partial Public Class frm_processa
    Inherits System.Windows.Forms.Form

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Only sets the shared parar flag; nothing in this handler halts work directly.
        parar = True
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        atualizaWORD()
    End Sub

    Private Sub frm_processa_HelpButtonClicked(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.HelpButtonClicked

        frm_ajuda.Show()
        frm_ajuda.wba.Navigate("http://www.docs-portal.example/inf_processamento.php", Nothing, Nothing, sHeaders)
        ' Cancelling stops the form from entering its default help mode after the help page is
        ' shown.
        e.Cancel = True


    End Sub

    ''' <summary>
    ''' The quote removal writes back to the caller's string through ByRef. An empty phrase matches
    ''' every segment, because IndexOf of an empty string returns 0.
    ''' </summary>
    Public Sub busca_local(ByRef afrase As String)
        Dim cont_vet As Integer
        afrase = Replace(afrase, Chr(34), "")
        Dim li As String
        Dim encontrol As Integer
        Dim vet As String

        cont_vet = 1
        ' Entries are read from index 1 until one whose first two characters are "AA", so that
        ' entry must exist or the loop runs past the array.
        Do While dadoini(cont_vet).Substring(0, 2) <> "AA"
            vet = dadoini(cont_vet).Substring(0, 2)
            ' Characters 0-1 select the textos_dados text, and characters 2-8 hold an offset. For example,
            ' start "0000120" and end "0000500" take 500-120-2 = 378 characters from offset 120.
            li = textos_dados(CInt(Val(vet))).Substring(CInt(Val(dadoini(cont_vet).Substring(2, 7))), CInt(Val(dadofim(cont_vet).Substring(2, 7)) - Val(dadoini(cont_vet).Substring(2, 7)) - 2))
            encontrol = li.IndexOf(afrase)
            If encontrol >= 0 Then
                enderecox = dadodoc(cont_vet)
                ' The start position comes from positi, and the end adds the length of frase, so a
                ' position of 40 with a five-character phrase gives 40 and 45.
                wb.insere(Str(CDbl(positi.Text)), Str(Val(positi.Text) + Len(frase.Text)), "Local", frase.Text, enderecox)
                Dim i As Integer
                ' After the loop, i equals n_encontrados + 1 only if no address matched. For
                ' example, with n_encontrados = 2 and a new address, i ends at 3, matri(3) is set
                ' and n_encontrados becomes 3; a known address only increments vezes.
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
                ' Both counters grow once per matching segment, not once per distinct address.
                frm_buscadores.inf19.Text = Val(frm_buscadores.inf19.Text) + 1
                frm_buscadores.info19.Text = Val(frm_buscadores.info19.Text) + 1
            End If
            cont_vet += 1
        Loop
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Passes 0 as the sender to reuse the menu's file handler.
        frm_menu.FileMenu_Click(0, e)

    End Sub

    Private Sub frm_processa_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A language with no block here keeps the captions set in the designer.
        If linguas = "English" Then
            Label8.Text = "Elapsed Time"
            Label9.Text = "Estimated Time"
            Button1.Text = "Stop"
            Button2.Text = "Generate Doc"
            Button3.Text = "Enter New DOC"
            cmd_processa.Text = "Process"

            Me.Text = "Processing"
        End If

        If linguas = "Español" Then
            Label8.Text = "Tiempo transcurrid"
            Label9.Text = "Tiempo estimado:"
            Button1.Text = "Stop"
            Button2.Text = "Generar Doc"
            Button3.Text = "Enter New Doc"
            cmd_processa.Text = "Proceso"

            Me.Text = "Procesamiento"
        End If
        If linguas = "Português" Then
            Label8.Text = "Tempo Decorrido:"
            Label9.Text = "Tempo Estimado:"
            Button1.Text = "Parar"
            Button2.Text = "Gerar Doc"
            Button3.Text = "Inserir novo Doc"
            cmd_processa.Text = "Processar"

            Me.Text = "Processamento"
        End If
        If linguas = "Deutsch" Then
            Label8.Text = "Abgelaufene Zeit"
            Label9.Text = "Geschätzte Zeit"
            Button1.Text = "Stop"
            Button2.Text = "Gene Doc"
            Button3.Text = "Geben Sie den neuen DOC"
            cmd_processa.Text = "Prozess"

            Me.Text = "Processing"
        End If
        If linguas = "Italiano" Then
            Label8.Text = "Tempo trascorso"
            Label9.Text = "Tempo stimati"
            Button1.Text = "Stop"
            Button2.Text = "Genera Doc"
            Button3.Text = "Inserisci Nuovo Doc"
            cmd_processa.Text = "Proceso"

            Me.Text = "Procesing"
        End If
        If linguas = "Français" Then
            Label8.Text = "Temps écoulé:"
            Label9.Text = "Temps estimé:"
            Button1.Text = "Stop"
            Button2.Text = "Générer Doc"
            Button3.Text = "Enter new Doc"
            cmd_processa.Text = "Processar"

            Me.Text = "Traitement"
        End If

    End Sub
End Class
