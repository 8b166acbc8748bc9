' A settings form for search options. Load, and Activated when needed, call CARREGA, which fills
' four numeric dropdowns with fixed ranges. For the language held in linguas, CARREGA also sets
' the captions and fills the rigor and stop lists. Saving packs checkbox flags from frm_buscadores
' and this form, plus four two-digit numbers, into one string. It sends that string with the name
' and email from frm_registrar as a GET query through frm_menu's w_banco browser. The quantaspular
' box and the tb_rigor trackbar each update the other, and the help button opens a page in
' frm_ajuda.
Imports System.ComponentModel

Public Class frm_configuracoes

    ''' <summary>
    ''' Holds the save URL, which cmd_salva_config_Click builds step by step. Each save assigns it
    ''' afresh rather than appending, and after the click it still holds the last URL sent.
    ''' </summary>
    Dim dd_web As String


    Private Sub Label12_Click(sender As Object, e As EventArgs) Handles Label12.Click

    End Sub

    Private Sub Label27_Click(sender As Object, e As EventArgs) Handles Label27.Click

    End Sub

    Private Sub frm_configuracoes_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' CARREGA clears the lists before filling them; this count check keeps each activation
        ' from filling them anew. cmb_parada only gets its four items when linguas
        ' exactly matches one of the six language names. With any other value it stays empty and
        ' CARREGA runs again on every activation.
        If cmb_parada.Items.Count < 3 Then
            CARREGA()
        End If
    End Sub

    ''' <summary>
    ''' Shows frm_ajuda and loads the settings help page in its wba browser, sending the shared
    ''' sHeaders as extra request headers.
    ''' </summary>
    Public Sub frm_configuracoes_HelpButtonClicked(ByVal sender As Object, ByVal e As CancelEventArgs) Handles Me.HelpButtonClicked
        frm_ajuda.Show()
        frm_ajuda.wba.Navigate("http://www.helpsite.example/inf_configuracoes.php", Nothing, Nothing, sHeaders)
        ' Cancelling the event stops WinForms from switching to its own help mode, the
        ' question-mark pointer, so only the help page is shown.
        e.Cancel = True


    End Sub

    ''' <summary>
    ''' Filling the lists here means the count check in Activated normally skips CARREGA afterwards.
    ''' </summary>
    Private Sub frm_configuracoes_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CARREGA()
    End Sub

    ''' <summary>
    ''' Can be called any number of times, because every list is emptied first. The language blocks
    ''' are separate Ifs, but linguas can equal only one of the six names, so at most one block
    ''' runs. If none matches, the labels keep their designer texts and cmb_rigor and cmb_parada
    ''' stay empty. gg on frm_arquivos is refreshed on every call.
    ''' </summary>
    Public Sub CARREGA()
    ' Without these Clear calls, each repeat call would append a second copy of every range and
    ' language list.
    quantasbuscar.Items.Clear() : quantaspular.Items.Clear() : considerarresumo.Items.Clear() : temporesposta.Items.Clear() : cmb_rigor.Items.Clear() : cmb_parada.Items.Clear()
    ' quantasbuscar offers 3 through 15. Saving pads each value to two digits, for example "3" to
    ' "03".
    quantasbuscar.Items.Add("3")
    quantasbuscar.Items.Add("4")
    quantasbuscar.Items.Add("5")
    quantasbuscar.Items.Add("6")
    quantasbuscar.Items.Add("7")
    quantasbuscar.Items.Add("8")
    quantasbuscar.Items.Add("9")
    quantasbuscar.Items.Add("10")
    quantasbuscar.Items.Add("11")
    quantasbuscar.Items.Add("12")
    quantasbuscar.Items.Add("13")
    quantasbuscar.Items.Add("14")
    quantasbuscar.Items.Add("15")

    ' quantaspular offers 3 through 25. Any choice also moves tb_rigor through
    ' quantaspular_TextChanged, clamped to the trackbar's range.
    quantaspular.Items.Add("3")
    quantaspular.Items.Add("4")
    quantaspular.Items.Add("5")
    quantaspular.Items.Add("6")
    quantaspular.Items.Add("7")
    quantaspular.Items.Add("8")
    quantaspular.Items.Add("9")
    quantaspular.Items.Add("10")
    quantaspular.Items.Add("11")
    quantaspular.Items.Add("12")
    quantaspular.Items.Add("13")
    quantaspular.Items.Add("14")
    quantaspular.Items.Add("15")
    quantaspular.Items.Add("16")
    quantaspular.Items.Add("17")
    quantaspular.Items.Add("18")
    quantaspular.Items.Add("19")
    quantaspular.Items.Add("20")
    quantaspular.Items.Add("21")
    quantaspular.Items.Add("22")
    quantaspular.Items.Add("23")
    quantaspular.Items.Add("24")
    quantaspular.Items.Add("25")

    ' considerarresumo runs 8 through 25 in steps of one, then 30, 35 and 40. Every value fits the
    ' two characters that saving keeps.
    considerarresumo.Items.Add("8")
    considerarresumo.Items.Add("9")
    considerarresumo.Items.Add("10")
    considerarresumo.Items.Add("11")
    considerarresumo.Items.Add("12")
    considerarresumo.Items.Add("13")
    considerarresumo.Items.Add("14")
    considerarresumo.Items.Add("15")
    considerarresumo.Items.Add("16")
    considerarresumo.Items.Add("17")
    considerarresumo.Items.Add("18")
    considerarresumo.Items.Add("19")
    considerarresumo.Items.Add("20")
    considerarresumo.Items.Add("21")
    considerarresumo.Items.Add("22")
    considerarresumo.Items.Add("23")
    considerarresumo.Items.Add("24")
    considerarresumo.Items.Add("25")
    considerarresumo.Items.Add("30")
    considerarresumo.Items.Add("35")
    considerarresumo.Items.Add("40")

    ' temporesposta offers 6 through 15.
    temporesposta.Items.Add("6")
    temporesposta.Items.Add("7")
    temporesposta.Items.Add("8")
    temporesposta.Items.Add("9")
    temporesposta.Items.Add("10")
    temporesposta.Items.Add("11")
    temporesposta.Items.Add("12")
    temporesposta.Items.Add("13")
    temporesposta.Items.Add("14")
    temporesposta.Items.Add("15")

    ' Each language block adds the six rigor entries and the four stop entries in the same order,
    ' so an index in cmb_rigor or cmb_parada names the same choice in every language.
    If linguas = "English" Then
        Label12.Text = "How many words in each seek search. 3 to 10"
        Label27.Text = "How many words jump each search. Smaller, more strictly. 3 to 20"
        Label28.Text = "Consider suspicious site if the site many repeat? Use 8-30"
        Label1.Text = "Maximum time of research. 5-20 sec"
        ck_automatico.Text = "Automatic Parameters"
        ck_desligar.Text = "Shut down computer when finish"
        cmd_salva_config.Text = "Save my profile"
        la_filtro.Text = "What rigor to be used in file generation. Show which suspicious sites?"
        cmb_rigor.Items.Add("100% more relevant")
        cmb_rigor.Items.Add("50% more relevant")
        cmb_rigor.Items.Add("20% more relevant")
        cmb_rigor.Items.Add("3 sites found more")
        cmb_rigor.Items.Add("8 sites found more")
        cmb_rigor.Items.Add("12 sites found more")
        ' These four entries are what Activated counts. Once they exist, later activations skip
        ' CARREGA.
        cmb_parada.Items.Add("All File")
        cmb_parada.Items.Add("To find 10 sites")
        cmb_parada.Items.Add("To find 20 sites")
        cmb_parada.Items.Add("To find 30 sites")
        cmd_povoa.Text = "Redo the DOC"
        Me.Text = "Configuration"
    End If

    ' Same captions and list order as the English block, in Spanish.
    If linguas = "Español" Then
        Label12.Text = "¿Cuántas palabras se interponen en cada búsqueda. 3 a 10"
        Label27.Text = "¿Cuántas palabras saltan cada búsqueda. El más pequeño, más estrictamente. 3 a 20."
        Label28.Text = "Considere sitio sospechoso repetir como el sitio? Utilice 8 a 30"
        Label1.Text = "El tiempo máximo de la investigación. 5 a 20 seg"
        ck_automatico.Text = "Parámetros automáticos"
        ck_desligar.Text = "Apagar el pc con el fin"
        cmd_salva_config.Text = "Salvar mi perfil"
        la_filtro.Text = "Lo rigor para ser utilizado en la generación de archivos. Mostrar qué sitios sospechoso?"
        cmb_rigor.Items.Add("100% más relevantes")
        cmb_rigor.Items.Add("50% más relevantes")
        cmb_rigor.Items.Add("20% más relevantes")
        cmb_rigor.Items.Add("3  sitios más encontraron")
        cmb_rigor.Items.Add("8  sitios más encontraron")
        cmb_rigor.Items.Add("12  sitios más encontraron")
        cmb_parada.Items.Add("Todos los archivos")
        cmb_parada.Items.Add("Para encontrar 10 sitios")
        cmb_parada.Items.Add("Para encontrar 20 sitios")
        cmb_parada.Items.Add("Para encontrar 30 sitios")
        cmd_povoa.Text = "Rehacer y repoblar la DOC"
        Me.Text = "Configuración"
    End If

    ' Portuguese block, with the same list order as the others.
    If linguas = "Português" Then
        Label12.Text = "Quantas palavras buscar em cada busca. De 3 a 10"
        Label27.Text = "Quantas palavras pular cada pesquisa. Quanto menor, maior rigor. 3 a 20."
        Label28.Text = "Considerar site suspeito se o site repetir quantas? Utilize de  8 a 30"
        Label1.Text = "Tempo máximo das pesquisas. 5 a 20 seg"
        ck_automatico.Text = "Parámetros automáticos"
        ck_desligar.Text = "Desligar o PC quando terminar"
        cmd_salva_config.Text = "Salvar meu perfil"
        la_filtro.Text = "Qual rigor a ser utilizado na geração do arquivo. Mostrar quais sites suspeitos?"
        cmb_rigor.Items.Add("100% mais relevante")
        cmb_rigor.Items.Add("50% mais relevante")
        cmb_rigor.Items.Add("20% mais relevante")
        cmb_rigor.Items.Add("3 sites mas encontrados")
        cmb_rigor.Items.Add("8 sites mais encontrados")
        cmb_rigor.Items.Add("12 sites mais encontrados")
        cmb_parada.Items.Add("Todo o arquivo")
        cmb_parada.Items.Add("Ao encontrar 10 sites")
        cmb_parada.Items.Add("Ao encontrar 20 sites")
        cmb_parada.Items.Add("Ao encontrar 30 sites")
        cmd_povoa.Text = "Repovoar e Refazer o DOC"
        Me.Text = "Configuração"
    End If

    ' German block. The deeper indentation does not change how it runs.
    If linguas = "Deutsch" Then
            Label12.Text = "Wie viele Wörter in jeder suchen Suche. 3 to 10"
            Label27.Text = "Wie viele Wörter jedes Such springen. Kleinere, streng. 3 to 20"
            Label28.Text = "Betrachten Sie verdächtige Website, ob die Website viele Stamm? Mit 8-30"
            Label1.Text = "Maximale Zeit der Forschung. 5-20 sec"
            ck_automatico.Text = "Automatische Parameters"
            ck_desligar.Text = "Down Computer herunter, wenn finish"
            cmd_salva_config.Text = "mein Profil speichern"
            la_filtro.Text = "Welche Strenge in Dateierzeugung verwendet werden. Show, die verdächtige Websites?"
            cmb_rigor.Items.Add("100% relevantesten")
            cmb_rigor.Items.Add("50% relevantesten")
            cmb_rigor.Items.Add("20% relevantesten")
            cmb_rigor.Items.Add("3 Seiten gefunden mehr")
            cmb_rigor.Items.Add("8 Seiten gefunden mehr")
            cmb_rigor.Items.Add("12 Seiten gefunden mehr")
            cmb_parada.Items.Add("Alle Dateien")
            cmb_parada.Items.Add("An 10 Standorten zu finden")
            cmb_parada.Items.Add("An 20 Standorten zu finden")
            cmb_parada.Items.Add("An 30 Standorten zu finden")
            cmd_povoa.Text = "Wiederholen Sie die DOC"
            Me.Text = "Konfiguration"
        End If

    ' Italian block, with the same list order as the others.
    If linguas = "Italiano" Then
        Label12.Text = "Quante parole in ogni cercano di ricerca. 3 a 10"
        Label27.Text = "Quante parole saltare ogni ricerca. più piccolo, più strettamente. 3 a 20."
        Label28.Text = "Considerare sito sospetto se il sito molti di ripetizione? Usa  8 a 30"
        Label1.Text = "Tempo massimo di ricerca. 5 a 20 sec"
        ck_automatico.Text = "Parametri automatici"
        ck_desligar.Text = "Arresta computer al termine"
        cmd_salva_config.Text = "Salva il mio profilo"
        la_filtro.Text = "Cosa rigore da utilizzare nella generazione di file. Mostra che i siti sospetti?"
        cmb_rigor.Items.Add("100% pertinenza")
        cmb_rigor.Items.Add("50% pertinenza")
        cmb_rigor.Items.Add("20% pertinenza")
        cmb_rigor.Items.Add("3 siti ma trovato")
        cmb_rigor.Items.Add("8 siti ma trovato")
        cmb_rigor.Items.Add("12 siti ma trovato")
        cmb_parada.Items.Add("Tutti i file")
        cmb_parada.Items.Add("Per trovare 10 siti")
        cmb_parada.Items.Add("Per trovare 20 siti")
        cmb_parada.Items.Add("Per trovare 30 siti")
        cmd_povoa.Text = "Redo e ripopolare il DOC"
        Me.Text = "Configurazione"
    End If
    ' French block, the last of the six names that fill cmb_parada.
    If linguas = "Français" Then
        Label12.Text = "Combien de mots dans chaque cherchent la recherche. De 3 a 10"
        Label27.Text = "Combien de mots sauter chaque recherche. petite, plus strictement. 3 a 20."
        Label28.Text = "Considérez site douteux si le site beaucoup de répétition? Utilisez 8 a 30"
        Label1.Text = "La durée maximale de la recherche. 5 a 20"
            ck_automatico.Text = "Paramètres automatiques"
            ck_desligar.Text = "Arrêter l'ordinateur lorsque vous avez terminé"
            cmd_salva_config.Text = "Enregistrer mon profil"
            la_filtro.Text = "Quelle rigueur à utiliser dans la génération de fichier. Voir les sites suspect?"
            cmb_rigor.Items.Add("100% plus pertinentes")
            cmb_rigor.Items.Add("50% plus pertinentes")
            cmb_rigor.Items.Add("20% plus pertinentes")
            cmb_rigor.Items.Add("3 sites mais trouvé")
            cmb_rigor.Items.Add("8 sites mais trouvé")
            cmb_rigor.Items.Add("12 sites mais trouvé")
            cmb_parada.Items.Add("Tous les fichiers")
            cmb_parada.Items.Add("Pour trouver 10 sites")
            cmb_parada.Items.Add("Pour trouver 20 sites")
            cmb_parada.Items.Add("Pour trouver 30 sites")
            cmd_povoa.Text = "Rétablir et repeupler la DOC"
            Me.Text = "Configuration"
        End If
        ' Repaints frm_arquivos.gg at once, after any caption change. It runs even when no
        ' language matched.
        Call frm_arquivos.gg.Refresh()
    End Sub

    ''' <summary>
    ''' Builds a fixed-layout string. Positions 1–18 hold the 18 search-engine checkboxes in the
    ''' order below, 19 is ck_automatico, 20 is a constant "0", 21 is ck_desligar, 22–27 are
    ''' "111111", and 28–35 hold four two-digit numbers. The length is always 35. Example:
    ''' quantasbuscar "5", quantaspular "12", considerarresumo "30" and temporesposta "8" end the
    ''' string in "05123008".
    ''' </summary>
    Private Sub cmd_salva_config_Click(sender As Object, e As EventArgs) Handles cmd_salva_config.Click
        Dim cadeia As String = ""

        ' Each line adds exactly one character, "1" if checked and "0" if not. Changing the order
        ' or count of these lines shifts every later position in the saved string.
        If frm_buscadores.cklycos.Checked = True Then cadeia += "1" Else cadeia += "0"
        If frm_buscadores.ckyahoo.Checked = True Then cadeia += "1" Else cadeia += "0"
        If frm_buscadores.ckduck.Checked = True Then cadeia += "1" Else cadeia += "0"
        If frm_buscadores.ckalhea.Checked = True Then cadeia += "1" Else cadeia += "0"
        If frm_buscadores.ckbing.Checked = True Then cadeia += "1" Else cadeia += "0"
        If frm_buscadores.ckentire.Checked = True Then cadeia += "1" Else cadeia += "0"
        If frm_buscadores.ckgoogle.Checked = True Then cadeia += "1" Else cadeia += "0"
        If frm_buscadores.ckgooglea.Checked = True Then cadeia += "1" Else cadeia += "0"
        If frm_buscadores.ckweb.Checked = True Then cadeia += "1" Else cadeia += "0"
        If frm_buscadores.ckmyweb.Checked = True Then cadeia += "1" Else cadeia += "0"
        If frm_buscadores.ckaol.Checked = True Then cadeia += "1" Else cadeia += "0"
        If frm_buscadores.ckblekko.Checked = True Then cadeia += "1" Else cadeia += "0"
        If frm_buscadores.ckwow.Checked = True Then cadeia += "1" Else cadeia += "0"
        If frm_buscadores.ckcontenko.Checked = True Then cadeia += "1" Else cadeia += "0"
        If frm_buscadores.ckstart.Checked = True Then cadeia += "1" Else cadeia += "0"
        If frm_buscadores.ckask.Checked = True Then cadeia += "1" Else cadeia += "0"
        If frm_buscadores.ckixquick.Checked = True Then cadeia += "1" Else cadeia += "0"
        If frm_buscadores.ckyahoomx.Checked = True Then cadeia += "1" Else cadeia += "0"
        If ck_automatico.Checked = True Then cadeia += "1" Else cadeia += "0"
        ' This constant fills position 20, keeping ck_desligar at 21 and the numbers at 28–35.
        cadeia += "0"
        If ck_desligar.Checked = True Then cadeia += "1" Else cadeia += "0"
        ' Six constant "1" characters fill positions 22–27 before the numbers start.
        cadeia += "111111"

        ' Pads each number to two digits, for example "8" becomes "08" and "15" stays "15". Text
        ' of three or more characters keeps only the last two. An empty box gives "00", so the
        ' string keeps its length.
        cadeia += Strings.Right("00" + quantasbuscar.Text, 2)
        cadeia += Strings.Right("00" + quantaspular.Text, 2)
        cadeia += Strings.Right("00" + considerarresumo.Text, 2)
        cadeia += Strings.Right("00" + temporesposta.Text, 2)


        ' Assigning instead of appending starts each save from the base URL, so an earlier save's
        ' query does not carry over.
        dd_web = "http://www.configsite.example/chamadas.php?acao=salva_config&"
        ' Escaping name and email keeps spaces, "&" or "=" in them from splitting or corrupting
        ' the query parameters.
        dd_web = dd_web + "ds_nome=" + Uri.EscapeDataString(frm_registrar.o_nome.Text) + "&"
        dd_web = dd_web + "ds_email=" + Uri.EscapeDataString(frm_registrar.o_email.Text) + "&"
        ' cadeia goes into the URL without escaping, as the last parameter.
        dd_web = dd_web + "ds_config=" + cadeia
        ' WebBrowser.Navigate returns without waiting for the page. This method never reads the
        ' reply, and it passes the same sHeaders as the help page.
        Call frm_menu.w_banco.Navigate(dd_web, Nothing, Nothing, sHeaders)
    End Sub

    Private Sub Label28_Click(sender As Object, e As EventArgs) Handles Label28.Click

    End Sub

    ''' <summary>
    ''' Runs frm_processa.povoa and then frm_processa.atualizaWORD, in that order, on the default
    ''' form instance.
    ''' </summary>
    Private Sub cmd_povoa_Click(sender As Object, e As EventArgs) Handles cmd_povoa.Click
        Call frm_processa.povoa()
        Call frm_processa.atualizaWORD()

    End Sub

    Private Sub la_filtro_Click(sender As Object, e As EventArgs) Handles la_filtro.Click

    End Sub

    Private Sub quantaspular_SelectedIndexChanged(sender As Object, e As EventArgs) Handles quantaspular.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Text that is not a whole number leaves tb_rigor as it is. A number is clamped into the
    ''' trackbar's range: if tb_rigor runs 3 to 20, "25" moves it to 20 while the box keeps "25".
    ''' </summary>
    Private Sub quantaspular_TextChanged(sender As Object, e As EventArgs) Handles quantaspular.TextChanged
        Dim valor As Integer
        If Integer.TryParse(quantaspular.Text, valor) Then
            ' Setting Value in code does not raise Scroll, so this does not call tb_rigor_Scroll
            ' back and no loop forms.
            tb_rigor.Value = Math.Min(tb_rigor.Maximum, Math.Max(tb_rigor.Minimum, valor))
        End If
    End Sub

    Private Sub tb_rigor_Scroll(sender As Object, e As EventArgs) Handles tb_rigor.Scroll
        ' Scroll fires only when the user moves the slider. The Integer becomes text through
        ' implicit conversion, which fires quantaspular_TextChanged. That handler sets the same
        ' Value, and the exchange ends there.
        quantaspular.Text = tb_rigor.Value
    End Sub
End Class
