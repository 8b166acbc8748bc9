Imports Microsoft.Office.Interop
Imports System.Text
Imports System.IO
Imports System.Reflection

''' <summary>
''' The child forms are used through single shared references (frm_texto, wb, frm_processa and the
''' others), so a menu handler that shows one again brings back the same window rather than opening
''' a new one.
''' </summary>
Public Class frm_menu
    Public basetop As Integer
    Private m_ChildFormNumber As Integer

    ''' <summary>
    ''' Pauses by passing quanto times 100 to Sleep, then lets queued window messages run through
    ''' Application.DoEvents so pending page loads and repaints can proceed; esperar(2) passes 200.
    ''' Its body is the same as espera further down.
    ''' </summary>
    Sub esperar(ByRef quanto As Short) 'simulação
        Call Sleep(quanto * 100)
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Builds the Basic authorization header kept in sHeaders, which every Navigate call in this
    ''' class sends. It acts only while the login box holds fewer than 3 characters, so a login
    ''' already typed in is left alone and sHeaders is not touched.
    ''' </summary>
    Sub le_usuario()
        Dim saida As Object
        saida = ""
        If Len(oo_login.Text) < 3 Then
            ' sHeaders gets 1 first; when user.txt is missing from the program folder that value
            ' stays and the login box is left empty.
            sHeaders = 1
            oo_login.Text = ""
            If Dir(My.Application.Info.DirectoryPath & "\user.txt") <> "" Then
                ' Reads the first field of user.txt as the user name through file number 1, the
                ' same number the Resize handler uses for win32.txt; each closes it before
                ' returning, so the two never hold it at once.
                FileOpen(1, My.Application.Info.DirectoryPath & "\user.txt", OpenMode.Input)
                Input(1, saida)
                FileClose(1)
                oo_login.Text = saida
                ' The password is asked for on every run through an InputBox and kept in o_senha;
                ' cancelling the box gives an empty string, and a header is still built from it.
                o_senha = InputBox("PassWord : " + saida + " ?")
                Dim senha As String = saida + ":" + o_senha
                ' The pair is joined as name:password, ASCII-encoded and Base64-encoded: user:x
                ' becomes dXNlcjp4, giving the line Authorization: Basic dXNlcjp4 followed by CR
                ' LF, so it forms one complete header line.
                sHeaders = "Authorization: Basic " + System.Convert.ToBase64String(System.Text.Encoding.ASCII.GetBytes(senha)) + vbCrLf
            End If
        End If
    End Sub
    ''' <summary>
    ''' Start-up sequence, where the order matters: sHeaders must exist before the first Navigate,
    ''' the child windows must be laid out before carrega_wb sizes the browsers, and the wait for
    ''' the pattern table depends on the DocumentCompleted handlers firing during the DoEvents calls
    ''' inside espera.
    ''' </summary>
    Private Sub frm_menu_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim clipou As String = Trim(My.Computer.Clipboard.GetText)
        ' Clipboard text between 231 and 579 characters long after trimming makes frm_registrar
        ' run its trocar_Click handler before anything else loads; shorter or longer text, or an
        ' empty clipboard, skips it.
        If Len(clipou) > 230 And Len(clipou) < 580 Then
            frm_registrar.trocar_Click(Me, e)
        End If

        basetop = 2

        ' These six names must match character for character the strings tested in
        ' lingua_SelectedIndexChanged, webaux2_DocumentCompleted and w_atual_DocumentCompleted,
        ' because every language choice is made by comparing lingua.Text with them.
        lingua.Items.Add("English")
        lingua.Items.Add("Español")
        lingua.Items.Add("Português")
        lingua.Items.Add("Deutsch")
        lingua.Items.Add("Italiano")
        lingua.Items.Add("Français")
        ' Portuguese is the starting language; linguas is assigned directly as well, because the
        ' second half of lingua_SelectedIndexChanged chooses the captions of the child forms by
        ' linguas rather than by the combo.
        lingua.Text = "Português"
        linguas = lingua.Text

        ' Must come before any Navigate call below, since they all pass sHeaders.
        le_usuario()
        frm_registrar.Show()
        ' Puts frm_registrar in the bottom-right corner of this window, one pixel in from each
        ' edge: an 800 by 600 menu and a 300 by 200 form give Left 499 and Top 399.
        frm_registrar.Left = Me.Width - frm_registrar.Width - 1
        frm_registrar.Top = Me.Height - frm_registrar.Height - 1

        frm_registrar.Show()

        ' registro runs on frm_registrar here, again at the end of this method and after every
        ' language change; the short esperar(2) after it gives queued messages a moment to run
        ' before the layout starts.
        frm_registrar.registro()
        Call esperar(2)

        ' Runs the layout once directly, so the child forms are attached, shown and placed and
        ' every search browser has been sent to the blank page before the downloads below begin.
        Call frm_menu_Resize(Me, e)

        ' Reset so the wait loop below can tell when a page handler has stored a table.
        contafalsos = 0
        ' w_atual fetches the published version (w_atual_DocumentCompleted), webaux2 fetches a
        ' language code (webaux2_DocumentCompleted, which also parses long pages as a table) and
        ' webaux1 fetches the table itself; Navigate returns at once and each reply is handled
        ' later by its own handler.
        w_atual.Navigate("http://www.detector.example/atual.html", Nothing, Nothing, sHeaders)
        webaux2.Navigate("http://www.detector.example/lingua.php", Nothing, Nothing, sHeaders)


        ' The caption of frm_buscadores doubles as a progress message while the table loads and is
        ' changed again once the settings request has been sent.
        frm_buscadores.Text = "Carregando os falsos ..."
        webaux1.Navigate("http://www.detector.example/falsos.html", Nothing, Nothing, sHeaders)
        ' A page that fails or lists nothing leaves contafalsos at 0: after 15 waits the mirror
        ' and then the built-in list below are used.
        Dim esperas As Integer
        ' Each pass calls espera(10), which passes 1000 to Sleep and then pumps messages, so a
        ' DocumentCompleted handler that raises contafalsos above zero ends the wait early; 15
        ' passes is the ceiling.
        Do While contafalsos = 0 And esperas < 15
            espera(10)
            Application.DoEvents()
            esperas = esperas + 1
        Loop

        ' Fewer than 5 entries counts as a failed download, and the mirror page is requested
        ' through webaux2, whose handler ignores table pages once contafalsos is above 5.
        If contafalsos < 5 Then
            webaux2.Navigate("http://www.mirror.example/farejador/falsos.html", Nothing, Nothing, sHeaders)
            ' This second test runs straight after the Navigate call, without waiting; when it
            ' still finds fewer than 5 entries the built-in table below is written.
            If contafalsos < 5 Then
                ' The built-in table fills indexes 0 to 38 and contafalsos becomes 38, the highest
                ' index written; parsed tables start at index 1 and also leave contafalsos at
                ' their last index, so in both cases it marks the last filled slot. The entries
                ' are upper case, like those webaux1_DocumentCompleted produces from its
                ' upper-cased page.
                ofalso(0) = "/SCHOLAR?"
                ofalso(1) = "GOOGLE"
                ofalso(2) = ".ORKUT."
                ofalso(3) = ".FACEBOOK."
                ofalso(4) = ".ALLTHEWEB."
                ofalso(5) = ".IMAGES."
                ofalso(6) = ".LYGO."
                ofalso(7) = ".OPERA."
                ofalso(8) = ".CNET."
                ofalso(9) = ".REFERENCE."
                ofalso(10) = ".WIKI."
                ofalso(11) = "YAHOO"
                ofalso(12) = ".EBAY."
                ofalso(13) = ".YOUTUBE."
                ofalso(14) = ".CATHO."
                ofalso(15) = ".MERCADOLIVRE."
                ofalso(16) = "EMBEDIT.IN/"
                ofalso(17) = "/WORLDWIDE.ASPX?SCOPE="
                ofalso(18) = "CC.BINGJ.COM/CACHE.ASPX?"
                ofalso(19) = ".GMAIL."
                ofalso(20) = "/ADVANCED_SEARCH?Q="
                ofalso(21) = "AMAZON.COM"
                ofalso(22) = "LYCOS"
                ofalso(23) = ".ENTIREWEB."
                ofalso(24) = "/SEARCH?HL"
                ofalso(25) = "/INTL/PT-BR/"
                ofalso(26) = ".WHOWHERE."
                ofalso(27) = ".BLOGGER."
                ofalso(28) = ".TWITTER."
                ofalso(29) = ".S"
                ofalso(30) = ".BING."
                ofalso(31) = ".WOW."
                ofalso(32) = ".INFO."
                ofalso(33) = ".ITAU."
                ofalso(34) = ".ASK."
                ofalso(35) = ".MICROSOFT."
                ofalso(36) = ".SOUNDCLOUD."
                ofalso(37) = ".CPXINTERACTIVE."
                ofalso(38) = "THUMBSHOTS.ORG"
                ' With contafalsos now above 5, webaux2_DocumentCompleted returns early for any
                ' later page that is not a two-letter language code, including the mirror's reply.
                contafalsos = 38
            End If
        End If

        Dim buscar As String
        ' Asks the server for the stored configuration of the registered user; name and e-mail
        ' come from frm_registrar and are escaped with Uri.EscapeDataString, so a b&c becomes
        ' a%20b%26c and cannot break the query. w_banco_DocumentCompleted handles the reply.
        buscar = "http://www.detector.example/chamadas.php?acao=le_config&"
        buscar = buscar & "ds_nome=" & Uri.EscapeDataString(frm_registrar.o_nome.Text) & "&"
        buscar = buscar & "ds_email=" & Uri.EscapeDataString(frm_registrar.o_email.Text)
        w_banco.Navigate(buscar, Nothing, Nothing, sHeaders)
        frm_buscadores.Text = "Defina os buscadores a utilizar ..."
        ' frm_registrar is closed only after its fields have been copied into the query above;
        ' registro is then called on it once more.
        frm_registrar.Close()

        frm_registrar.registro()
    End Sub

    Private Sub HistóricoToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        frm_texto.MdiParent = Me
        frm_texto.Show()
    End Sub
   
    ''' <summary>
    ''' End stops the program at once: FormClosing and Closing events of open forms are not raised
    ''' and no further code of this class runs.
    ''' </summary>
    Private Sub SairToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SairToolStripMenuItem.Click
        End
    End Sub

    Private Sub ToolsMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub ViewMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Starts pdftotext.exe from the program folder with no arguments and does not wait for it,
    ''' since the last Shell argument is False.
    ''' </summary>
    Private Sub ConverterPDFParaTxtToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Shell(System.Windows.Forms.Application.StartupPath & _
                "\pdftotext.exe", _
                AppWinStyle.MinimizedFocus, _
                False)

    End Sub

    ''' <summary>
    ''' Setting MdiParent before Show keeps the form inside this window; the other window menu
    ''' handlers follow the same pattern.
    ''' </summary>
    Private Sub ControleToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ControleToolStripMenuItem.Click
        frm_processa.MdiParent = Me
        frm_processa.Show()

    End Sub

    Private Sub CarregarToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub HelpMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles HelpMenu.Click

    End Sub

    Private Sub BuscadoresToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BuscadoresToolStripMenuItem.Click
        frm_buscadores.MdiParent = Me
        frm_buscadores.Show()

    End Sub

    Private Sub TextoToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextoToolStripMenuItem.Click
        frm_texto.MdiParent = Me
        frm_texto.Show()
    End Sub

    Private Sub HistóricosToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub RegistroToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        frm_registrar.MdiParent = Me
        frm_registrar.Show()
    End Sub

    Private Sub ConverterPDFParaTXTToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub


    Private Sub GerarNovamenteODocumentoToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub ProcessamentToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Shows the configuration form 5 pixels below frm_buscadores and aligned with its left edge: a
    ''' frm_buscadores at Top 154 and 200 high puts it at Top 359. The next resize moves it back
    ''' beside frm_buscadores, where frm_menu_Resize places it.
    ''' </summary>
    Private Sub ConfiguraçõesToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ConfiguracaesToolStripMenuItem.Click
        frm_configuracoes.MdiParent = Me
        frm_configuracoes.Show()
        frm_configuracoes.Top = frm_buscadores.Height + frm_buscadores.Top + 5
        frm_configuracoes.Left = frm_buscadores.Left
       
    End Sub

    Private Sub StatusStrip_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs)

    End Sub

    Private Sub ToolStripSeparator2_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub ArquivosAnalisarToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ArquivosAnalisarToolStripMenuItem.Click
        frm_arquivos.MdiParent = Me
        frm_arquivos.Show()

    End Sub

    ''' <summary>
    ''' Rebuilds the whole layout on every resize of this window, including the size changes made by
    ''' the window presets further down: it re-attaches all seven child forms, shows every one of
    ''' them, and stacks them from the top-left corner using their current heights.
    ''' </summary>
    Private Sub frm_menu_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        frm_arquivos.MdiParent = Me
        wb.MdiParent = Me
        frm_processa.MdiParent = Me
        frm_buscadores.MdiParent = Me
        frm_configuracoes.MdiParent = Me
        frm_texto.MdiParent = Me
        frm_estatisticas.MdiParent = Me

        frm_arquivos.Show()
        wb.Show()

        frm_processa.Show()
        ' Left column: frm_processa at (2, 2), frm_buscadores 2 pixels below it and frm_arquivos
        ' below that. A frm_processa 150 high and a frm_buscadores 200 high give frm_buscadores
        ' Top 154 and frm_arquivos Top 356.
        frm_processa.Top = 2
        frm_processa.Left = 2

        frm_buscadores.Show()
        frm_buscadores.Top = frm_processa.Top + frm_processa.Height + 2
        frm_buscadores.Left = 2


        frm_arquivos.Show()
        frm_arquivos.Top = 2 + frm_processa.Top + frm_processa.Height + 2 + frm_buscadores.Height
        ' frm_arquivos takes the width of frm_processa; its grid is 6 pixels narrower, and the
        ' four columns get 60, 45 and 60 pixels plus the form width less 198, so a 460-wide form
        ' gives a 454-wide grid with a last column of 262. The grid needs at least four columns.
        frm_arquivos.Width = frm_processa.Width
        frm_arquivos.Left = 3

        With frm_arquivos.gg
            .Width = frm_arquivos.Width - 6
            .Left = 3
            .Columns(0).Width = 60
            .Columns(1).Width = 45
            .Columns(2).Width = 60
            .Columns(3).Width = frm_arquivos.Width - 198
        End With

        frm_texto.Show()
        ' frm_texto spans the widths of frm_buscadores and frm_configuracoes plus 3, sits 3 pixels
        ' below frm_arquivos, and takes this window's height less the three forms above it and 70
        ' more: 900 less 150, 200, 180 and 70 leaves 300.
        frm_texto.Width = frm_buscadores.Width + frm_configuracoes.Width + 3
        frm_texto.Top = frm_arquivos.Top + frm_arquivos.Height + 3
        frm_texto.Height = Me.Height - frm_processa.Height - frm_buscadores.Height - frm_arquivos.Height - 70
        frm_texto.Left = 2

        ' The rich text box inside fills the form less 6 pixels in each direction, so it follows
        ' the size computed just above.
        With frm_texto.rtf
            .Width = frm_texto.Width - 6
            .Height = frm_texto.Height - 6
        End With


        ' Right column: frm_estatisticas starts at the top, is as tall as frm_processa and
        ' frm_buscadores together plus 3, and runs from 3 pixels right of frm_processa to 30
        ' pixels short of this window's width; a 1280-wide window and a 460-wide frm_processa make
        ' it 790 wide.
        Dim setop As Integer
        setop = frm_processa.Height + frm_buscadores.Height + 3

        frm_estatisticas.Show()
        frm_estatisticas.Height = setop
        frm_estatisticas.Top = 2
        frm_estatisticas.Left = frm_processa.Left + frm_processa.Width + 3
        frm_estatisticas.Width = (Me.Width - frm_processa.Width - 30)

        ' The grid inside follows the new form size, 6 pixels narrower and 30 pixels shorter.
        With frm_estatisticas.es
            .Width = frm_estatisticas.Width - 6
            .Height = frm_estatisticas.Height - 30
        End With
        ' frm_configuracoes sits beside frm_buscadores at the same Top; a Left of
        ' frm_buscadores.Width + 4 lands 2 pixels past its right edge because frm_buscadores is at
        ' Left 2.
        frm_configuracoes.Show()
        frm_configuracoes.Top = frm_buscadores.Top
        frm_configuracoes.Left = frm_buscadores.Width + 4

        ' carrega_wb reads frm_texto.Width and frm_estatisticas.Height, so it must run after those
        ' forms have been sized above.
        Call carrega_wb()

        ' When win32.txt is missing from the program folder the fixed line is written into it
        ' through file number 1; later resizes find the file and skip this, so the write happens
        ' on the first layout only.
        If Dir(My.Application.Info.DirectoryPath & "\win32.txt") = "" Then
            Dim win32 As String = "DK94GEPZBECDEFTG830281812PKQEVB0MTYGHINKWUTVIGVTBC2905KULGMUNWOCN7405GIOFCFKINBH3803PUQNVAS3803PPQIVYC5610LVQCGSJYSNGVLRJRKOPGJKRMTK011110"
            FileOpen(1, My.Application.Info.DirectoryPath & "\win32.txt", OpenMode.Output)
            PrintLine(1, win32)
            FileClose(1)
        End If

    End Sub

    ''' <summary>
    ''' Lays out the wb form and its 18 browser controls as a grid of 3 rows and 6 columns, then
    ''' loads the blank page into each. wb takes the space right of frm_texto and below
    ''' frm_estatisticas and reads their sizes, so the layout in frm_menu_Resize must come first.
    ''' </summary>
    Sub carrega_wb()
        wb.Show()
        wb.Left = frm_texto.Width + 3
        wb.Width = Me.Width - frm_texto.Width - 28
        wb.Top = frm_estatisticas.Height + 3
        wb.Height = Me.Height - frm_estatisticas.Height - 64
        wb.r_lycos.Top = 1920
        wb.r_yahoo.Top = 1920
        wb.r_duck.Top = 1920
        wb.r_alhea.Top = 1920
        wb.r_bing.Top = 1920
        wb.r_entire.Top = 1920
        wb.r_google.Top = 1920
        wb.r_googlea.Top = 1920
        wb.r_web.Top = 1920
        wb.r_myweb.Top = 1920
        wb.r_aol.Top = 1920
        wb.r_blekko.Top = 1920
        wb.r_wow.Top = 1920
        wb.r_contenko.Top = 1920
        wb.r_start.Top = 1920
        wb.r_ask.Top = 1920
        wb.r_ixquick.Top = 1920
        wb.r_yahoomx.Top = 1920
        Dim Tres As Double
        ' Row height is the height less 9, split three ways: a wb 309 high gives rows 100 high.
        ' The Double is converted to whole pixels when it is stored in each Height.
        Tres = (wb.Height - 9) / 3
        wb.w_lycos.Height = Tres
        wb.w_yahoo.Height = Tres
        wb.w_duck.Height = Tres
        wb.w_alhea.Height = Tres
        wb.w_bing.Height = Tres
        wb.w_entire.Height = Tres
        wb.w_google.Height = Tres
        wb.w_googlea.Height = Tres
        wb.w_web.Height = Tres
        wb.w_myweb.Height = Tres
        wb.w_aol.Height = Tres
        wb.w_blekko.Height = Tres
        wb.w_wow.Height = Tres
        wb.w_contenko.Height = Tres
        wb.w_start.Height = Tres
        wb.w_ask.Height = Tres
        wb.w_ixquick.Height = Tres
        wb.w_yahoomx.Height = Tres

        ' First row, at Top 2: lycos, yahoo, duck, alhea, bing and ask.
        wb.w_lycos.Top = 2
        wb.w_yahoo.Top = 2
        wb.w_duck.Top = 2
        wb.w_alhea.Top = 2
        wb.w_bing.Top = 2
        wb.w_ask.Top = 2

        ' Second row: one third of the height less 6, plus 2, which is 2 + 101 = 103 for a height
        ' of 309. It holds entire, google, googlea, web, myweb and ixquick.
        Tres = 2 + (wb.Height - 6) / 3
        wb.w_entire.Top = Tres
        wb.w_google.Top = Tres
        wb.w_googlea.Top = Tres
        wb.w_web.Top = Tres
        wb.w_myweb.Top = Tres
        wb.w_ixquick.Top = Tres

        ' Third row: 4 + 2 × 101 = 206 for the same height, holding aol, blekko, wow, contenko,
        ' start and yahoomx.
        Tres = 4 + 2 * (wb.Height - 6) / 3
        wb.w_aol.Top = Tres
        wb.w_blekko.Top = Tres
        wb.w_wow.Top = Tres
        wb.w_contenko.Top = Tres
        wb.w_start.Top = Tres
        wb.w_yahoomx.Top = Tres

        ' Column width is the width less 12, split six ways. Column k, counted from 0 to 5, starts
        ' at k times that width plus 2 × (k + 1), so a wb 612 wide gives columns 100 wide at Left
        ' 2, 104, 206, 308, 410 and 512, with 2-pixel gaps.
        Tres = (wb.Width - 12) / 6

        wb.w_lycos.Left = 2
        wb.w_yahoo.Left = Tres + 4
        wb.w_duck.Left = 2 * Tres + 6
        wb.w_alhea.Left = 3 * Tres + 8
        wb.w_bing.Left = 4 * Tres + 10
        wb.w_ask.Left = 5 * Tres + 12

        wb.w_entire.Left = 2
        wb.w_google.Left = Tres + 4
        wb.w_googlea.Left = 2 * Tres + 6
        wb.w_web.Left = 3 * Tres + 8
        wb.w_myweb.Left = 4 * Tres + 10
        wb.w_ixquick.Left = 5 * Tres + 12


        wb.w_aol.Left = 2
        wb.w_blekko.Left = Tres + 4
        wb.w_wow.Left = 2 * Tres + 6
        wb.w_contenko.Left = 3 * Tres + 8
        wb.w_start.Left = 4 * Tres + 10
        wb.w_yahoomx.Left = 5 * Tres + 12


        ' Every browser gets the same column width, so the three rows line up column by column.
        wb.w_lycos.Width = Tres
        wb.w_yahoo.Width = Tres
        wb.w_duck.Width = Tres
        wb.w_alhea.Width = Tres
        wb.w_bing.Width = Tres
        wb.w_entire.Width = Tres
        wb.w_google.Width = Tres
        wb.w_googlea.Width = Tres
        wb.w_web.Width = Tres
        wb.w_myweb.Width = Tres
        wb.w_aol.Width = Tres
        wb.w_blekko.Width = Tres
        wb.w_wow.Width = Tres
        wb.w_contenko.Width = Tres
        wb.w_start.Width = Tres
        wb.w_ask.Width = Tres
        wb.w_ixquick.Width = Tres
        wb.w_yahoomx.Width = Tres

        ' Every browser is sent to the same blank page with the stored header; since this runs on
        ' each resize, resizing the main window discards whatever page each browser was showing.
        wb.w_lycos.Navigate("http://www.detector.example/vazio.html", Nothing, Nothing, sHeaders)
        wb.w_yahoo.Navigate("http://www.detector.example/vazio.html", Nothing, Nothing, sHeaders)
        wb.w_duck.Navigate("http://www.detector.example/vazio.html", Nothing, Nothing, sHeaders)
        wb.w_alhea.Navigate("http://www.detector.example/vazio.html", Nothing, Nothing, sHeaders)
        wb.w_bing.Navigate("http://www.detector.example/vazio.html", Nothing, Nothing, sHeaders)
        wb.w_entire.Navigate("http://www.detector.example/vazio.html", Nothing, Nothing, sHeaders)
        wb.w_google.Navigate("http://www.detector.example/vazio.html", Nothing, Nothing, sHeaders)
        wb.w_googlea.Navigate("http://www.detector.example/vazio.html", Nothing, Nothing, sHeaders)
        wb.w_web.Navigate("http://www.detector.example/vazio.html", Nothing, Nothing, sHeaders)
        wb.w_myweb.Navigate("http://www.detector.example/vazio.html", Nothing, Nothing, sHeaders)
        wb.w_aol.Navigate("http://www.detector.example/vazio.html", Nothing, Nothing, sHeaders)
        wb.w_blekko.Navigate("http://www.detector.example/vazio.html", Nothing, Nothing, sHeaders)
        wb.w_wow.Navigate("http://www.detector.example/vazio.html", Nothing, Nothing, sHeaders)
        wb.w_contenko.Navigate("http://www.detector.example/vazio.html", Nothing, Nothing, sHeaders)
        wb.w_start.Navigate("http://www.detector.example/vazio.html", Nothing, Nothing, sHeaders)
        wb.w_ask.Navigate("http://www.detector.example/vazio.html", Nothing, Nothing, sHeaders)
        wb.w_ixquick.Navigate("http://www.detector.example/vazio.html", Nothing, Nothing, sHeaders)
        wb.w_yahoomx.Navigate("http://www.detector.example/vazio.html", Nothing, Nothing, sHeaders)
        Me.Refresh()


    End Sub

    Private Sub IgnorarToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles IgnorarToolStripMenuItem.Click
        ' No MdiParent is set for frm_desconsidera in this handler.
        frm_desconsidera.Show()

    End Sub

    ''' <summary>
    ''' Handles two kinds of reply on the same hidden browser: a body of exactly two characters is a
    ''' language code, and a body longer than 800 characters is a table page. The HTML is
    ''' lower-cased first, so tags and codes are matched in lower case.
    ''' </summary>
    Private Sub webaux2_DocumentCompleted(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles webaux2.DocumentCompleted
        Dim Conteudo_pagina As String
        Dim posistart As Integer
        Dim posiend As Integer
        Dim valor As String
        Dim i As Integer
        i = 0
        Conteudo_pagina = LCase(webaux2.Document.Body.InnerHtml)

        ' en, es, pt, de, it and fr select the matching combo entry; any other two-character body
        ' leaves lingua as it is, and linguas is then set from it unchanged.
        If Conteudo_pagina.Length = 2 Then
            If Conteudo_pagina = "en" Then
                lingua.Text = "English"
            End If
            If Conteudo_pagina = "es" Then
                lingua.Text = "Español"
            End If
            If Conteudo_pagina = "pt" Then
                lingua.Text = "Português"
            End If
            If Conteudo_pagina = "de" Then
                lingua.Text = "Deutsch"
            End If
            If Conteudo_pagina = "it" Then
                lingua.Text = "Italiano"
            End If
            If Conteudo_pagina = "fr" Then
                lingua.Text = "Français"
            End If
            linguas = lingua.Text
            Me.Refresh()

        Else
            ' Once a table with more than 5 entries is stored, later table pages on this browser
            ' are ignored; a count of exactly 5 still lets one through.
            If contafalsos > 5 Then
                Exit Sub
            End If
            ' Any other body of 800 characters or fewer is neither code nor table and is dropped.
            If Conteudo_pagina.Length > 800 Then
                ' Each pass takes the text between the first <td> and the first </td>. InStr is
                ' 1-based and Substring 0-based, so for <td>abc</td>xyz posistart is 1 and posiend
                ' 8, Substring(4, 3) gives abc, and dropping the first posiend + 2 characters
                ' leaves d>xyz for the next search.
                Do While InStr(Conteudo_pagina, "<td>") > 0
                    i = i + 1
                    posistart = InStr(Conteudo_pagina, "<td>")
                    posiend = InStr(Conteudo_pagina, "</td>")
                    valor = Conteudo_pagina.Substring(posistart + 3, posiend - posistart - 4)
                    ' Entries fill ofalso from index 1 upward and overwrite whatever those slots
                    ' held.
                    ofalso(i) = valor
                    Conteudo_pagina = Strings.Right(Conteudo_pagina, Conteudo_pagina.Length - posiend - 2)
                Loop
                ' contafalsos is only ever raised here, never lowered: a shorter table overwrites
                ' the first slots, and the old count and the entries past the new ones stay.
                If i > contafalsos Then contafalsos = i

                ' The engine settings follow the table between <buscadores> and </buscadores>. The
                ' tag is 12 characters, so posistart + 11 is the 0-based index just after it: a
                ' page starting <buscadores>1020</buscadores> gives posistart 1, posiend 17 and
                ' Substring(12, 4) = 1020. Both tags must be present, since InStr gives 0 for a
                ' missing one.
                posistart = InStr(Conteudo_pagina, "<buscadores>")
                posiend = InStr(Conteudo_pagina, "</buscadores>")
                valor = Conteudo_pagina.Substring(posistart + 11, posiend - posistart - 12)
                carregabuscadores(valor)


            End If

        End If

    End Sub

    ''' <summary>
    ''' Applies a settings string to frm_buscadores and frm_configuracoes. Characters 0 to 17 are
    ''' the engines in the order lycos, yahoo, duck, alhea, bing, entire, google, googlea, web,
    ''' myweb, aol, blekko, wow, contenko, start, ask, ixquick, yahoomx: 1 checks, 2 unchecks and
    ''' disables, anything else unchecks. Characters 18 to 22 are further flags and 27 to 34 hold
    ''' four two-digit numbers, so the string needs at least 35 characters or Substring throws
    ''' ArgumentOutOfRangeException.
    ''' </summary>
    Sub carregabuscadores(ByVal buscar As String)

        Dim s_lycos As Boolean
        Dim s_yahoo As Boolean
        Dim s_duck As Boolean
        Dim s_alhea As Boolean
        Dim s_bing As Boolean
        Dim s_entire As Boolean
        Dim s_google As Boolean
        Dim s_googlea As Boolean
        Dim s_web As Boolean
        Dim s_myweb As Boolean
        Dim s_aol As Boolean
        Dim s_blekko As Boolean
        Dim s_wow As Boolean
        Dim s_contenko As Boolean
        Dim s_start As Boolean
        Dim s_ask As Boolean
        Dim s_ixquick As Boolean
        Dim s_yahoomx As Boolean
        Dim s_automatico As Boolean
        Dim s_extra1 As Boolean
        Dim s_desligar As Boolean
        Dim s_extra2 As Boolean
        Dim s_extra3 As Boolean

        ' Each flag starts False and becomes True only for a 1, so any other character reads as
        ' off.
        If buscar.Substring(0, 1) = "1" Then
            s_lycos = True
        End If
        If buscar.Substring(1, 1) = "1" Then
            s_yahoo = True
        End If
        If buscar.Substring(2, 1) = "1" Then
            s_duck = True
        End If
        If buscar.Substring(3, 1) = "1" Then
            s_alhea = True
        End If
        If buscar.Substring(4, 1) = "1" Then
            s_bing = True
        End If
        If buscar.Substring(5, 1) = "1" Then
            s_entire = True
        End If
        If buscar.Substring(6, 1) = "1" Then
            s_google = True
        End If
        If buscar.Substring(7, 1) = "1" Then
            s_googlea = True
        End If
        If buscar.Substring(8, 1) = "1" Then
            s_web = True
        End If
        If buscar.Substring(9, 1) = "1" Then
            s_myweb = True
        End If
        If buscar.Substring(10, 1) = "1" Then
            s_aol = True
        End If
        If buscar.Substring(11, 1) = "1" Then
            s_blekko = True
        End If
        If buscar.Substring(12, 1) = "1" Then
            s_wow = True
        End If
        If buscar.Substring(13, 1) = "1" Then
            s_contenko = True
        End If
        If buscar.Substring(14, 1) = "1" Then
            s_start = True
        End If
        If buscar.Substring(15, 1) = "1" Then
            s_ask = True
        End If
        If buscar.Substring(16, 1) = "1" Then
            s_ixquick = True
        End If
        If buscar.Substring(17, 1) = "1" Then
            s_yahoomx = True
        End If
        ' Position 18 sets ck_automatico and position 20 ck_desligar below; positions 19, 21 and
        ' 22 fill s_extra1 to s_extra3.
        If buscar.Substring(18, 1) = "1" Then
            s_automatico = True
        End If
        If buscar.Substring(19, 1) = "1" Then
            s_extra1 = True
        End If
        If buscar.Substring(20, 1) = "1" Then
            s_desligar = True
        End If
        If buscar.Substring(21, 1) = "1" Then
            s_extra2 = True
        End If
        If buscar.Substring(22, 1) = "1" Then
            s_extra3 = True
        End If


        ' A 2 disables the checkbox, and nothing in this class sets Enabled back to True, so an
        ' engine disabled by one string stays disabled when a later string holds 1 or 0 for it,
        ' though its Checked value still follows the later string.
        If buscar.Substring(0, 1) = "2" Then
            frm_buscadores.cklycos.Enabled = False
        End If
        If buscar.Substring(1, 1) = "2" Then
            frm_buscadores.ckyahoo.Enabled = False
        End If
        If buscar.Substring(2, 1) = "2" Then
            frm_buscadores.ckduck.Enabled = False
        End If
        If buscar.Substring(3, 1) = "2" Then
            frm_buscadores.ckalhea.Enabled = False
        End If
        If buscar.Substring(4, 1) = "2" Then
            frm_buscadores.ckbing.Enabled = False
        End If
        If buscar.Substring(5, 1) = "2" Then
            frm_buscadores.ckentire.Enabled = False
        End If
        If buscar.Substring(6, 1) = "2" Then
            frm_buscadores.ckgoogle.Enabled = False
        End If
        If buscar.Substring(7, 1) = "2" Then
            frm_buscadores.ckgooglea.Enabled = False
        End If
        If buscar.Substring(8, 1) = "2" Then
            frm_buscadores.ckweb.Enabled = False
        End If
        If buscar.Substring(9, 1) = "2" Then
            frm_buscadores.ckmyweb.Enabled = False
        End If
        If buscar.Substring(10, 1) = "2" Then
            frm_buscadores.ckaol.Enabled = False
        End If
        If buscar.Substring(11, 1) = "2" Then
            frm_buscadores.ckblekko.Enabled = False
        End If
        If buscar.Substring(12, 1) = "2" Then
            frm_buscadores.ckwow.Enabled = False
        End If
        If buscar.Substring(13, 1) = "2" Then
            frm_buscadores.ckcontenko.Enabled = False
        End If
        If buscar.Substring(14, 1) = "2" Then
            frm_buscadores.ckstart.Enabled = False
        End If
        If buscar.Substring(15, 1) = "2" Then
            frm_buscadores.ckask.Enabled = False
        End If
        If buscar.Substring(16, 1) = "2" Then
            frm_buscadores.ckixquick.Enabled = False
        End If
        If buscar.Substring(17, 1) = "2" Then
            frm_buscadores.ckyahoomx.Enabled = False
        End If
        ' Checked is assigned after the disabling, and a 2 leaves the flag False, so a disabled
        ' engine is also unchecked: a string starting 120 checks lycos, unchecks and disables
        ' yahoo, and unchecks duck.
        frm_buscadores.cklycos.Checked = s_lycos
        frm_buscadores.ckyahoo.Checked = s_yahoo
        frm_buscadores.ckduck.Checked = s_duck
        frm_buscadores.ckalhea.Checked = s_alhea
        frm_buscadores.ckbing.Checked = s_bing
        frm_buscadores.ckentire.Checked = s_entire
        frm_buscadores.ckgoogle.Checked = s_google
        frm_buscadores.ckgooglea.Checked = s_googlea
        frm_buscadores.ckweb.Checked = s_web
        frm_buscadores.ckmyweb.Checked = s_myweb
        frm_buscadores.ckaol.Checked = s_aol
        frm_buscadores.ckblekko.Checked = s_blekko
        frm_buscadores.ckwow.Checked = s_wow
        frm_buscadores.ckcontenko.Checked = s_contenko
        frm_buscadores.ckstart.Checked = s_start
        frm_buscadores.ckask.Checked = s_ask
        frm_buscadores.ckixquick.Checked = s_ixquick
        frm_buscadores.ckyahoomx.Checked = s_yahoomx


        'checklist de configuração.

        frm_configuracoes.ck_automatico.Checked = s_automatico
        frm_configuracoes.ck_desligar.Checked = s_desligar
        ' Positions 23 to 26 are skipped; 27-28 go to quantasbuscar, 29-30 to quantaspular, 31-32
        ' to considerarresumo and 33-34 to temporesposta, copied as text without checking that
        ' they are digits.
        frm_configuracoes.quantasbuscar.Text = buscar.Substring(27, 2)
        frm_configuracoes.quantaspular.Text = buscar.Substring(29, 2)
        frm_configuracoes.considerarresumo.Text = buscar.Substring(31, 2)
        frm_configuracoes.temporesposta.Text = buscar.Substring(33, 2)

    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        frm_registrar.Show()
    End Sub


    ''' <summary>
    ''' Each help entry shows the single frm_ajuda window and loads a different page into its wba
    ''' browser with the stored header; frm_ajuda is not attached to this MDI window here.
    ''' </summary>
    Private Sub SuporteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SuporteToolStripMenuItem.Click
        frm_ajuda.Show()
        frm_ajuda.wba.Navigate("http://www.detector.example/inf_suporte.php", Nothing, Nothing, sHeaders)

    End Sub


    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        frm_ajuda.Show()
        frm_ajuda.wba.Navigate("http://www.detector.example/inf_index.php", Nothing, Nothing, sHeaders)
    End Sub


    Private Sub PerguntasFrequentesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PerguntasFrequentesToolStripMenuItem.Click
        frm_ajuda.Show()
        frm_ajuda.wba.Navigate("http://www.detector.example/inf_perguntas.php", Nothing, Nothing, sHeaders)
    End Sub

    Private Sub PropostaDeAnaliseDosDadToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PropostaDeAnaliseDosDadToolStripMenuItem.Click
        frm_ajuda.Show()
        frm_ajuda.wba.Navigate("http://www.detector.example/inf_proposta.php", Nothing, Nothing, sHeaders)

    End Sub
 

    Private Sub InformesOnLineToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InformesOnLineToolStripMenuItem.Click
        frm_ajuda.Show()
        frm_ajuda.wba.Navigate("http://www.detector.example/inf_informes.php", Nothing, Nothing, sHeaders)
    End Sub


    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        frm_ajuda.Show()
        frm_ajuda.wba.Navigate("http://www.detector.example/inf_versoes.php", Nothing, Nothing, sHeaders)
    End Sub

    ''' <summary>
    ''' Hands a chosen PDF to pdftotext.exe by driving its window with simulated keys. The path goes
    ''' on the clipboard, the converter starts, and SendKeys types into whichever window has focus
    ''' with fixed pauses, so a slow start or another window taking focus sends the keys elsewhere.
    ''' </summary>
    Private Sub ConverterPDFToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConverterPDFToolStripMenuItem.Click
        Dim orr As OpenFileDialog
        Dim arquivo As String
        Dim extensao As String
        orr = New OpenFileDialog
        orr.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        orr.Filter = "(*.pdf)|*.pdf"
        If orr.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            arquivo = orr.FileName
            ' The last four characters must read .pdf in any letter case, so both a.pdf and a.PDF
            ' pass.
            extensao = arquivo.Substring(arquivo.Length - 4, 4)
            If extensao.ToUpper = ".PDF" Then
                Clipboard.SetText(arquivo)    'coloca o nome do arquivo selecionado na área de transferência para ser colado no lugar que for solicitado
                MsgBox("Arquivos PDF precisam ser convertidos em TXT . Iniciando a conversão ... ", MsgBoxStyle.OkOnly, nome_aplicacao)

                ' Shell returns as soon as the program has started, so the Sleep calls are all
                ' that give its window time to appear and react between keys.
                Shell(Application.StartupPath & "\pdftotext.exe", AppWinStyle.MinimizedFocus, False)
                Call Sleep(1200)

                ' The keys are Alt+O, Ctrl+V to paste the path, Enter, Alt+E, Enter, then S and s,
                ' each after a fixed pause; they depend on the converter's own menus and dialogs,
                ' which lie outside this program.
                SendKeys.SendWait("%O")
                Call Sleep(900)
                SendKeys.SendWait("^v") 'Executa o comando CTRL+V(COLAR)
                Call Sleep(900)
                SendKeys.SendWait("{ENTER}")
                Call Sleep(900)
                SendKeys.SendWait("%E")
                Call Sleep(700)
                SendKeys.SendWait("{ENTER}")
                Call Sleep(600)
                SendKeys.SendWait("S")
                Call Sleep(600)
                SendKeys.SendWait("s")
                MsgBox("Ao Final da conversão feche o conversor e analise o arquivo TXT")

            End If

        End If
    End Sub

    ''' <summary>
    ''' Adds a document to the list of files waiting for analysis. The file is opened read-only in
    ''' Word through late binding, its whole text is copied into ortf, Word is closed, and a row is
    ''' added to frm_arquivos.gg; CreateObject raises an error when Word is not installed.
    ''' </summary>
    Public Sub FileMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FileMenu.Click

        Dim objword As Object
        Dim dr As DialogResult
        Dim orr As OpenFileDialog
        Dim arquivo As String

        orr = New OpenFileDialog
        orr.Filter = "(*.doc;*.docx)|*.doc;*.docx|(*.rtf;*.txt)|*.rtf;*txt|(*.*)|*.*"
        dr = orr.ShowDialog(Me)
        If dr = DialogResult.OK Then

            arquivo = orr.FileName

            ' Registration names starting with NOT mark an unregistered copy, which may not add
            ' files above 200000 bytes. Because Or evaluates both sides, the name needs at least 4
            ' characters or Substring throws, even for small files.
            If (UCase(frm_registrar.o_nome.Text.Substring(0, 4)) = "NOT " Or UCase(frm_registrar.o_nome.Text.Substring(0, 3)) = "NOT") AndAlso FileLen(arquivo) > 200000 Then
                MsgBox("Seu programa não está registrado. A falta do registro impede que arquivos maiores de 200 K seja analisado. Solicite o seu registro!", MsgBoxStyle.OkOnly, nome_aplicacao)
                Exit Sub
            End If

            objword = CreateObject("Word.Application")

            ' Missing.Value skips the second argument, ConfirmConversions, and True for the third
            ' opens the document read-only, so the file on disk is never changed.
            objword.Documents.Open(arquivo, Missing.Value, True)

            ' Content.Text is the document body as plain text; Quit closes the Word instance
            ' started above, which is not visible to the user, so none stays running after the
            ' copy.
            ortf.Text = objword.activedocument.Content.Text
            objword.Quit()
            objword = Nothing


            Dim tam As String
            ' tam holds the character count of the extracted text, converted to String, not the
            ' file size in bytes.
            tam = Len(ortf.Text)

            ' Columns are date, size, status and path, matching the headers set in
            ' lingua_SelectedIndexChanged; the date shows day/month and hour:minute, and every new
            ' row starts with the status Esperando.
            frm_arquivos.gg.Rows.Add(Format(Date.Now, "dd/MM") & " " & Format(Now, "HH:mm"), tam, "Esperando", arquivo)

        End If

    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        frm_sobre.Show()
    End Sub

    ''' <summary>
    ''' Reads the reply to the le_config request sent at start-up. The body's plain text is searched
    ''' for two markers, and each value is taken from the very end of the text.
    ''' </summary>
    Private Sub w_banco_DocumentCompleted(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles w_banco.DocumentCompleted
        Dim Conteudo_pagina As String
        Dim buscar As String

        Conteudo_pagina = w_banco.Document.Body.InnerText

        If InStr(Conteudo_pagina, "CD_EXECUCAO") > 0 Then
            ' The last 9 characters, trimmed, go through Val, which reads digits up to the first
            ' character that cannot be part of a number and gives 0 when the text starts with one.
            cd_execucao_banco = Val(Trim(Microsoft.VisualBasic.Right(w_banco.Document.Body.InnerText, 9)))
        End If

        If InStr(Conteudo_pagina, "CONFIG") > 0 Then
            ' The last 42 characters, trimmed, are the settings string; one whose last 8
            ' characters are all 0 is not applied, and the current checkboxes and fields stay as
            ' they are.
            buscar = Trim(Microsoft.VisualBasic.Right(w_banco.Document.Body.InnerText, 42))
            If Microsoft.VisualBasic.Right(buscar, 8) <> "00000000" Then
                configuras(buscar)
            End If
            ' Names starting with NOT and a space make the save button of frm_configuracoes
            ' visible; the name again needs at least 4 characters for Substring.
            If UCase(frm_registrar.o_nome.Text.Substring(0, 4)) = "NOT " Then frm_configuracoes.cmd_salva_config.Visible = True
        End If

    End Sub
    ''' <summary>
    ''' Applies a settings string from the server with the same positions as carregabuscadores, but
    ''' never disables a checkbox: characters 0 to 17 check or uncheck the engines, 18 and 20 set
    ''' ck_automatico and ck_desligar, and 27 to 34 fill the four number fields. The string needs at
    ''' least 35 characters and is not changed despite ByRef.
    ''' </summary>
    Public Sub configuras(ByRef buscar As String)

        Dim s_lycos As Boolean
        Dim s_yahoo As Boolean
        Dim s_duck As Boolean
        Dim s_alhea As Boolean
        Dim s_bing As Boolean
        Dim s_entire As Boolean
        Dim s_google As Boolean
        Dim s_googlea As Boolean
        Dim s_web As Boolean
        Dim s_myweb As Boolean
        Dim s_aol As Boolean
        Dim s_blekko As Boolean
        Dim s_wow As Boolean
        Dim s_contenko As Boolean
        Dim s_start As Boolean
        Dim s_ask As Boolean
        Dim s_ixquick As Boolean
        Dim s_yahoomx As Boolean
        Dim s_automatico As Boolean
        Dim s_extra1 As Boolean
        Dim s_desligar As Boolean
        Dim s_extra2 As Boolean
        Dim s_extra3 As Boolean

        If buscar.Substring(0, 1) = "1" Then
            s_lycos = True
        End If
        If buscar.Substring(1, 1) = "1" Then
            s_yahoo = True
        End If
        If buscar.Substring(2, 1) = "1" Then
            s_duck = True
        End If
        If buscar.Substring(3, 1) = "1" Then
            s_alhea = True
        End If
        If buscar.Substring(4, 1) = "1" Then
            s_bing = True
        End If
        If buscar.Substring(5, 1) = "1" Then
            s_entire = True
        End If
        If buscar.Substring(6, 1) = "1" Then
            s_google = True
        End If
        If buscar.Substring(7, 1) = "1" Then
            s_googlea = True
        End If
        If buscar.Substring(8, 1) = "1" Then
            s_web = True
        End If
        If buscar.Substring(9, 1) = "1" Then
            s_myweb = True
        End If
        If buscar.Substring(10, 1) = "1" Then
            s_aol = True
        End If
        If buscar.Substring(11, 1) = "1" Then
            s_blekko = True
        End If
        If buscar.Substring(12, 1) = "1" Then
            s_wow = True
        End If
        If buscar.Substring(13, 1) = "1" Then
            s_contenko = True
        End If
        If buscar.Substring(14, 1) = "1" Then
            s_start = True
        End If
        If buscar.Substring(15, 1) = "1" Then
            s_ask = True
        End If
        If buscar.Substring(16, 1) = "1" Then
            s_ixquick = True
        End If
        If buscar.Substring(17, 1) = "1" Then
            s_yahoomx = True
        End If
        If buscar.Substring(18, 1) = "1" Then
            s_automatico = True
        End If
        If buscar.Substring(19, 1) = "1" Then
            s_extra1 = True
        End If
        If buscar.Substring(20, 1) = "1" Then
            s_desligar = True
        End If
        If buscar.Substring(21, 1) = "1" Then
            s_extra2 = True
        End If
        If buscar.Substring(22, 1) = "1" Then
            s_extra3 = True
        End If


        frm_buscadores.cklycos.Checked = s_lycos
        frm_buscadores.ckyahoo.Checked = s_yahoo
        frm_buscadores.ckduck.Checked = s_duck
        frm_buscadores.ckalhea.Checked = s_alhea
        frm_buscadores.ckbing.Checked = s_bing
        frm_buscadores.ckentire.Checked = s_entire
        frm_buscadores.ckgoogle.Checked = s_google
        frm_buscadores.ckgooglea.Checked = s_googlea
        frm_buscadores.ckweb.Checked = s_web
        frm_buscadores.ckmyweb.Checked = s_myweb
        frm_buscadores.ckaol.Checked = s_aol
        frm_buscadores.ckblekko.Checked = s_blekko
        frm_buscadores.ckwow.Checked = s_wow
        frm_buscadores.ckcontenko.Checked = s_contenko
        frm_buscadores.ckstart.Checked = s_start
        frm_buscadores.ckask.Checked = s_ask
        frm_buscadores.ckixquick.Checked = s_ixquick
        frm_buscadores.ckyahoomx.Checked = s_yahoomx

        frm_configuracoes.ck_automatico.Checked = s_automatico
        frm_configuracoes.ck_desligar.Checked = s_desligar

        frm_configuracoes.quantasbuscar.Text = buscar.Substring(27, 2)
        frm_configuracoes.quantaspular.Text = buscar.Substring(29, 2)
        frm_configuracoes.considerarresumo.Text = buscar.Substring(31, 2)
        frm_configuracoes.temporesposta.Text = buscar.Substring(33, 2)

    End Sub

    Private Sub IndexadorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IndexadorToolStripMenuItem.Click
        frm_indexador.Show()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub LinksResultadosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LinksResultadosToolStripMenuItem.Click
        frm_estatisticas.MdiParent = Me
        frm_estatisticas.Show()
    End Sub

    Private Sub PesquisadoresToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PesquisadoresToolStripMenuItem.Click
        wb.MdiParent = Me
        wb.Show()
    End Sub

    ''' <summary>
    ''' The window presets work through the parent's size: changing Width and Height raises Resize,
    ''' so frm_menu_Resize runs, shows every child form again and lays them out, and the parent's
    ''' size decides which of them are in view. 480 by 210 leaves room for frm_processa at the top
    ''' left.
    ''' </summary>
    Private Sub telas_minimas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem7.Click
        frm_processa.MdiParent = Me
        frm_processa.Show()
        Me.WindowState = FormWindowState.Normal
        Me.Width = 480
        Me.Height = 210
    End Sub

    ''' <summary>
    ''' 480 by 540 adds room for frm_buscadores and frm_configuracoes under frm_processa.
    ''' </summary>
    Private Sub telasbasicas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        frm_processa.MdiParent = Me
        frm_processa.Show()
        frm_buscadores.MdiParent = Me
        frm_buscadores.Show()
        frm_configuracoes.MdiParent = Me
        frm_configuracoes.Show()
        Me.WindowState = FormWindowState.Normal
        Me.Width = 480
        Me.Height = 540
    End Sub

    ''' <summary>
    ''' 480 by 668 also brings frm_arquivos and the top of frm_texto into view.
    ''' </summary>
    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        frm_processa.MdiParent = Me
        frm_processa.Show()
        frm_buscadores.MdiParent = Me
        frm_buscadores.Show()
        frm_configuracoes.MdiParent = Me
        frm_configuracoes.Show()
        frm_arquivos.MdiParent = Me
        frm_arquivos.Show()
        frm_texto.MdiParent = Me
        frm_texto.Show()
        Me.WindowState = FormWindowState.Normal
        Me.Width = 480
        Me.Height = 668
    End Sub

    ''' <summary>
    ''' Maximizing gives the full layout with all seven child forms side by side.
    ''' </summary>
    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        frm_processa.MdiParent = Me
        frm_processa.Show()
        frm_buscadores.MdiParent = Me
        frm_buscadores.Show()
        frm_configuracoes.MdiParent = Me
        frm_configuracoes.Show()
        frm_arquivos.MdiParent = Me
        frm_arquivos.Show()
        frm_texto.MdiParent = Me
        frm_texto.Show()
        frm_estatisticas.MdiParent = Me
        frm_estatisticas.Show()
        wb.MdiParent = Me
        wb.Show()
        Me.WindowState = FormWindowState.Maximized

    End Sub

    ''' <summary>
    ''' Changes the captions of this window, its menus and the child forms to the chosen language.
    ''' The first group of blocks, keyed on lingua.Text, renames the menus and the title; the
    ''' second, keyed on linguas, renames columns, labels and buttons of the child forms and refills
    ''' the two combos of frm_configuracoes.
    ''' </summary>
    Private Sub lingua_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lingua.SelectedIndexChanged

        linguas = lingua.Text
        ' Both combos are emptied first because each language block adds its own items; without
        ' the clear they would pile up on every change.
        frm_configuracoes.cmb_rigor.Items.Clear() : frm_configuracoes.cmb_parada.Items.Clear()

        If lingua.Text = "English" Then
            FileMenu.Text = "Add File"
            ConverterPDFToolStripMenuItem.Text = "Convert PDF"
            IndexadorToolStripMenuItem.Text = "Indexer"
            EditMenu.Text = "Windows"
            ToolStripMenuItem7.Text = "Minimal"
            ToolStripMenuItem6.Text = "Basics"
            ToolStripMenuItem5.Text = "General"
            ToolStripMenuItem4.Text = "All"
            ControleToolStripMenuItem.Text = "Processing"
            BuscadoresToolStripMenuItem.Text = "Search"
            ConfiguracaesToolStripMenuItem.Text = "Configuration"
            TextoToolStripMenuItem.Text = "Text"
            ArquivosAnalisarToolStripMenuItem.Text = "Files Waiting"
            LinksResultadosToolStripMenuItem.Text = "Link Result"
            PesquisadoresToolStripMenuItem.Text = "Browsers"
            IgnorarToolStripMenuItem.Text = "Disregard"
            HelpMenu.Text = "Help"
            ToolStripMenuItem2.Text = "Help Index"
            SuporteToolStripMenuItem.Text = "Support"
            PerguntasFrequentesToolStripMenuItem.Text = "FAQ"
            InformesOnLineToolStripMenuItem.Text = "On line reports"
            ToolStripMenuItem3.Text = "Versions"
            PropostaDeAnaliseDosDadToolStripMenuItem.Text = "Data Analysis"
            ToolStripMenuItem1.Text = "Register"
            AboutToolStripMenuItem.Text = "About"
            ' The title is the product name in the chosen language followed by
            ' Application.ProductVersion, the same version string w_atual_DocumentCompleted
            ' compares with the server.
            Me.Text = "Plagiarism Combat " & Application.ProductVersion
        End If

        If lingua.Text = "Español" Then
            FileMenu.Text = "Insertar Archivo"
            ConverterPDFToolStripMenuItem.Text = "Convertir PDF"
            IndexadorToolStripMenuItem.Text = "Indice"
            EditMenu.Text = "Windows"
            ToolStripMenuItem7.Text = "Mínimas"
            ToolStripMenuItem6.Text = "Basicas"
            ToolStripMenuItem5.Text = "Gerenal"
            ToolStripMenuItem4.Text = "Todos"
            ControleToolStripMenuItem.Text = "Procesando"
            BuscadoresToolStripMenuItem.Text = "Seekers"
            ConfiguracaesToolStripMenuItem.Text = "Configuración"
            TextoToolStripMenuItem.Text = "Text"
            ArquivosAnalisarToolStripMenuItem.Text = "Archivos seleccionados"
            LinksResultadosToolStripMenuItem.Text = "Resultados"
            PesquisadoresToolStripMenuItem.Text = "Navegadores"
            IgnorarToolStripMenuItem.Text = "Desestimar"
            HelpMenu.Text = "Ayuda"
            ToolStripMenuItem2.Text = "Contenido de ayuda"
            SuporteToolStripMenuItem.Text = "Soporte"
            PerguntasFrequentesToolStripMenuItem.Text = "Preguntas frecuentes"
            InformesOnLineToolStripMenuItem.Text = "Informes en línea"
            ToolStripMenuItem3.Text = "Versiones"
            PropostaDeAnaliseDosDadToolStripMenuItem.Text = "Propuesta de análisis"
            ToolStripMenuItem1.Text = "Registro"
            AboutToolStripMenuItem.Text = "Acerca de"
            Me.Text = "Plagio Combat " & Application.ProductVersion
        End If

        If lingua.Text = "Português" Then
            FileMenu.Text = "Insere Arquivo"
            ConverterPDFToolStripMenuItem.Text = "Converte PDF"
            IndexadorToolStripMenuItem.Text = "Indexador"
            EditMenu.Text = "Janelas"
            ToolStripMenuItem7.Text = "Minimas"
            ToolStripMenuItem6.Text = "Basicas"
            ToolStripMenuItem5.Text = "Gerais"
            ToolStripMenuItem4.Text = "Todas"
            ControleToolStripMenuItem.Text = "Processamento"
            BuscadoresToolStripMenuItem.Text = "Buscadores"
            ConfiguracaesToolStripMenuItem.Text = "Configuração"
            TextoToolStripMenuItem.Text = "Texto"
            ArquivosAnalisarToolStripMenuItem.Text = "Arquivos selecionados"
            LinksResultadosToolStripMenuItem.Text = "Resultados"
            PesquisadoresToolStripMenuItem.Text = "Browsers"
            IgnorarToolStripMenuItem.Text = "Desconsiderar"
            HelpMenu.Text = "Ajuda"
            ToolStripMenuItem2.Text = "Indice da Ajuda"
            SuporteToolStripMenuItem.Text = "Suporte"
            PerguntasFrequentesToolStripMenuItem.Text = "Perguntas frequentes"
            InformesOnLineToolStripMenuItem.Text = "Informes on line"
            ToolStripMenuItem3.Text = "Versões"
            PropostaDeAnaliseDosDadToolStripMenuItem.Text = "Proposta de analise"
            ToolStripMenuItem1.Text = "Registro"
            AboutToolStripMenuItem.Text = "Sobre"
            Me.Text = "Farejador de plágio " & Application.ProductVersion
        End If
        ' nome_aplicacao is assigned after several blocks, but only the last assignment counts,
        ' and it always ends as the title of whichever block matched; MsgBox calls in this class
        ' use it as their caption.
        nome_aplicacao = Me.Text

        If lingua.Text = "Deutsch" Then
            FileMenu.Text = "Datei hinzufügen"
            ConverterPDFToolStripMenuItem.Text = "Konvertieren von pdf"
            IndexadorToolStripMenuItem.Text = "Indexer"
            EditMenu.Text = "Windows"
            ToolStripMenuItem7.Text = "Minimal"
            ToolStripMenuItem6.Text = "Grund"
            ToolStripMenuItem5.Text = "Allgemein"
            ToolStripMenuItem4.Text = "Alle"
            ControleToolStripMenuItem.Text = "Verarbeitung"
            BuscadoresToolStripMenuItem.Text = "Suche"
            ConfiguracaesToolStripMenuItem.Text = "Konfiguration"
            TextoToolStripMenuItem.Text = "Text"
            ArquivosAnalisarToolStripMenuItem.Text = "Dateien warten"
            LinksResultadosToolStripMenuItem.Text = "Link Ergebnis"
            PesquisadoresToolStripMenuItem.Text = "Browsers"
            IgnorarToolStripMenuItem.Text = "Missachtung"
            HelpMenu.Text = "Hilfe"
            ToolStripMenuItem2.Text = "Hilfe Index"
            SuporteToolStripMenuItem.Text = "Unterstützung"
            PerguntasFrequentesToolStripMenuItem.Text = "FAQ"
            InformesOnLineToolStripMenuItem.Text = "Online-Berichte"
            ToolStripMenuItem3.Text = "Versionen"
            PropostaDeAnaliseDosDadToolStripMenuItem.Text = "Daten Analysys"
            ToolStripMenuItem1.Text = "Registrieren"
            AboutToolStripMenuItem.Text = "Über"
            Me.Text = "Plagiarism Combat " & Application.ProductVersion
        End If

        If lingua.Text = "Italiano" Then
            FileMenu.Text = "Insere Arquivo"
            ConverterPDFToolStripMenuItem.Text = "Convertire PDF"
            IndexadorToolStripMenuItem.Text = "Indicizzatore"
            EditMenu.Text = "Finestre"
            ToolStripMenuItem7.Text = "Minimo"
            ToolStripMenuItem6.Text = "Basicas"
            ToolStripMenuItem5.Text = "Generale"
            ToolStripMenuItem4.Text = "Tutto"
            ControleToolStripMenuItem.Text = "Elaborazione "
            BuscadoresToolStripMenuItem.Text = "Seekers"
            ConfiguracaesToolStripMenuItem.Text = "Configurazione"
            TextoToolStripMenuItem.Text = "Testo"
            ArquivosAnalisarToolStripMenuItem.Text = "File selezionati"
            LinksResultadosToolStripMenuItem.Text = "Risultati"
            PesquisadoresToolStripMenuItem.Text = "Browser"
            IgnorarToolStripMenuItem.Text = "Ignorare"
            HelpMenu.Text = "Aiuto"
            ToolStripMenuItem2.Text = "Sommario della Guida"
            SuporteToolStripMenuItem.Text = "Supporto"
            PerguntasFrequentesToolStripMenuItem.Text = "FAQ"
            InformesOnLineToolStripMenuItem.Text = "Rapporti sulla linea"
            ToolStripMenuItem3.Text = "Versioni"
            PropostaDeAnaliseDosDadToolStripMenuItem.Text = "Proposta di analisi"
            ToolStripMenuItem1.Text = "Registrazione"
            AboutToolStripMenuItem.Text = "Chi"
            Me.Text = "Plagio Combat " & Application.ProductVersion
        End If
        nome_aplicacao = Me.Text

        If lingua.Text = "Français" Then
            FileMenu.Text = "Insérer un fichier"
            ConverterPDFToolStripMenuItem.Text = "Convertis pdf"
            IndexadorToolStripMenuItem.Text = "Index"
            EditMenu.Text = "Windows"
            ToolStripMenuItem7.Text = "Minimum"
            ToolStripMenuItem6.Text = "Basicas"
            ToolStripMenuItem5.Text = "Général"
            ToolStripMenuItem4.Text = "Tous"
            ControleToolStripMenuItem.Text = "Traitement"
            BuscadoresToolStripMenuItem.Text = "Demandeurs"
            ConfiguracaesToolStripMenuItem.Text = "Configuration"
            TextoToolStripMenuItem.Text = "Text"
            ArquivosAnalisarToolStripMenuItem.Text = "Fichiers sélectionnés"
            LinksResultadosToolStripMenuItem.Text = "Résultats"
            PesquisadoresToolStripMenuItem.Text = "Navigateurs"
            IgnorarToolStripMenuItem.Text = "Ignorer"
            HelpMenu.Text = "Aide"
            ToolStripMenuItem2.Text = "Sommaire de l'aide"
            SuporteToolStripMenuItem.Text = "Support"
            PerguntasFrequentesToolStripMenuItem.Text = "FAQ"
            InformesOnLineToolStripMenuItem.Text = "Rapports sur la ligne"
            ToolStripMenuItem3.Text = "Versions"
            PropostaDeAnaliseDosDadToolStripMenuItem.Text = "Proposition d'analyse"
            ToolStripMenuItem1.Text = "Inscription"
            AboutToolStripMenuItem.Text = "A propos"
            Me.Text = "Plagiat Combat " & Application.ProductVersion
        End If
        nome_aplicacao = Me.Text

        ' The second group tests linguas, which was set from lingua.Text at the top, so both
        ' groups always pick the same language.
        If linguas = "English" Then
            frm_arquivos.gg.Columns(0).HeaderText = "Date"
            frm_arquivos.gg.Columns(1).HeaderText = "Size"
            frm_arquivos.gg.Columns(2).HeaderText = "Situation"
            frm_arquivos.gg.Columns(3).HeaderText = "File Name"
            frm_arquivos.Text = "Files to analise"
            frm_buscadores.Text = "Searches to use"
            frm_configuracoes.Label12.Text = "How many words in each seek search. 3 to 10"
            frm_configuracoes.Label27.Text = "How many words jump each search. Smaller, more strictly. 3 to 20"
            frm_configuracoes.Label28.Text = "Consider suspicious site if the site many repeat? Use 8-30"
            frm_configuracoes.Label1.Text = "Maximum time of research. 5-20"
            frm_configuracoes.ck_automatico.Text = "Automatic Parameters"
            frm_configuracoes.ck_desligar.Text = "Shut down computer when finish"
            frm_configuracoes.cmd_salva_config.Text = "Save my profile"
            frm_configuracoes.la_filtro.Text = "Set the accuracy to be used in generating the file. suspects Show how many sites?"
            frm_configuracoes.la_criterio.Text = "Stopping criteria or analysis of completion"
            ' cmb_rigor gets six choices and cmb_parada four, in the same order in every language,
            ' so the position of a choice means the same whatever the language.
            frm_configuracoes.cmb_rigor.Items.Add("100%  more relevant")
            frm_configuracoes.cmb_rigor.Items.Add("50% more relevant")
            frm_configuracoes.cmb_rigor.Items.Add("20% more relevant")
            frm_configuracoes.cmb_rigor.Items.Add("3 sites found more")
            frm_configuracoes.cmb_rigor.Items.Add("8 sites found more")
            frm_configuracoes.cmb_rigor.Items.Add("12 sites found more")
            frm_configuracoes.cmd_povoa.Text = "Redo the DOC"
            ' cmb_parada's Text is set to the first choice before its items are added.
            frm_configuracoes.cmb_parada.Text = "By the end of file"
            frm_configuracoes.cmb_parada.Items.Add("By the end of file")
            frm_configuracoes.cmb_parada.Items.Add("To find 10 sites")
            frm_configuracoes.cmb_parada.Items.Add("To find 20 sites")
            frm_configuracoes.cmb_parada.Items.Add("To find 30 sites")
            frm_configuracoes.la_lento.Text = "Slow    Strict"
            frm_configuracoes.la_rapido.Text = "Fast   Tolerant"
            frm_configuracoes.Text = "Configuration"
            

            frm_estatisticas.es.Columns(0).HeaderText = "Times"
            frm_estatisticas.es.Columns(1).HeaderText = "Address"
            frm_estatisticas.es.Columns(2).HeaderText = "Link"
            frm_estatisticas.Text = "Statistics of income"

            frm_processa.Label8.Text = "Elapsed Time"
            frm_processa.Label9.Text = "Estimated Time"
            frm_processa.Button1.Text = "Stop"
            frm_processa.Button2.Text = "Generate Doc"
            frm_processa.Button3.Text = "Enter New DOC"
            frm_processa.cmd_processa.Text = "Process"
            frm_processa.Text = "Processing"
            frm_texto.Text = "Text analysis"
            wb.Text = "Search"

            
        End If

        If linguas = "Español" Then
            frm_arquivos.gg.Columns(0).HeaderText = "Dia"
            frm_arquivos.gg.Columns(1).HeaderText = "Tamaño"
            frm_arquivos.gg.Columns(2).HeaderText = "Situación"
            frm_arquivos.gg.Columns(3).HeaderText = "Nombre de archivo"
            frm_arquivos.Text = "Archivos a analizar"
            frm_buscadores.Text = "Buscadores para utilizar"
            frm_configuracoes.Label12.Text = "¿Cuántas palabras se interponen en cada búsqueda. 3 a 10"
            frm_configuracoes.Label27.Text = "¿Cuántas palabras saltan cada búsqueda. El más pequeño, más estrictamente. 3 a 20."
            frm_configuracoes.Label28.Text = "Considere sitio sospechoso repetir como el sitio? Utilice 8 a 30"
            frm_configuracoes.Label1.Text = "El tiempo máximo de la investigación. 5 a 20"
            frm_configuracoes.ck_automatico.Text = "Parámetros automáticos"
            frm_configuracoes.ck_desligar.Text = "Apagar el pc con el fin"
            frm_configuracoes.cmd_salva_config.Text = "Salvar mi perfil"
            frm_configuracoes.la_filtro.Text = "Establecer la precisión para ser utilizado en la generación del archivo. sospechosos Mostrar cómo muchos sitios?"
            frm_configuracoes.la_criterio.Text = "Criterios o análisis de finalización Detención"
            frm_configuracoes.cmb_rigor.Items.Add("100% más relevantes")
            frm_configuracoes.cmb_rigor.Items.Add("50% más relevantes")
            frm_configuracoes.cmb_rigor.Items.Add("20% más relevantes")
            frm_configuracoes.cmb_rigor.Items.Add("3  sitios más encontraron")
            frm_configuracoes.cmb_rigor.Items.Add("8  sitios más encontraron")
            frm_configuracoes.cmb_rigor.Items.Add("12  sitios más encontraron")

            frm_configuracoes.cmd_povoa.Text = "Rehacer y repoblar la DOC"
            frm_configuracoes.cmb_parada.Text = "Al final del archivo"
            frm_configuracoes.cmb_parada.Items.Add("Al final del archivo")
            frm_configuracoes.cmb_parada.Items.Add("Para encontrar 10 sitios")
            frm_configuracoes.cmb_parada.Items.Add("Para encontrar 20 sitios")
            frm_configuracoes.cmb_parada.Items.Add("Para encontrar 30 sitios")
            frm_configuracoes.la_lento.Text = "Lento   Estricto"
            frm_configuracoes.la_rapido.Text = "Rápido   Tolerante"
            frm_configuracoes.Text = "Configuración"

            frm_estatisticas.es.Columns(0).HeaderText = "Veces"
            frm_estatisticas.es.Columns(1).HeaderText = "Link"
            frm_estatisticas.es.Columns(2).HeaderText = "Local"
            frm_estatisticas.Text = "Estadísticas de ingresos"

            frm_processa.Label8.Text = "Tiempo transcurrid"
            frm_processa.Label9.Text = "Tiempo estimado:"
            frm_processa.Button1.Text = "Stop"
            frm_processa.Button2.Text = "Generar Doc"
            frm_processa.Button3.Text = "Enter New Doc"
            frm_processa.cmd_processa.Text = "Proceso"
            frm_processa.Text = "Procesamiento"
            frm_texto.Text = "Análisis de textos"
            wb.Text = "Buscadores"

            
            
        End If

        If linguas = "Português" Then
            frm_arquivos.gg.Columns(0).HeaderText = "Data"
            frm_arquivos.gg.Columns(1).HeaderText = "Tamanho"
            frm_arquivos.gg.Columns(2).HeaderText = "Situação"
            frm_arquivos.gg.Columns(3).HeaderText = "Arquivo a analisar"
            frm_arquivos.Text = "Arquivos a analisar"
            frm_buscadores.Text = "Buscadores a utilizar"
            frm_configuracoes.Label12.Text = "Quantas palavras buscar em cada busca. De 3 a 10"
            frm_configuracoes.Label27.Text = "Quantas palavras pular cada pesquisa. Quanto menor, maior rigor. 3 a 20."
            frm_configuracoes.Label28.Text = "Considerar site suspeito se o site repetir quantas? Utilize de  8 a 30"
            frm_configuracoes.Label1.Text = "Tempo máximo das pesquisas. 5 a 20"
            frm_configuracoes.ck_automatico.Text = "Parámetros automáticos"
            frm_configuracoes.ck_desligar.Text = "Desligar o PC quando terminar"
            frm_configuracoes.cmd_salva_config.Text = "Salvar meu perfil"
            frm_configuracoes.la_filtro.Text = "Defina o rigor a ser utilizado na geração do arquivo.  Mostrar quantos sites suspeitos ?"
            frm_configuracoes.la_criterio.Text = "Critério de parada ou finalização da análise"
            frm_configuracoes.cmb_rigor.Items.Add("100% mais relevante")
            frm_configuracoes.cmb_rigor.Items.Add("50% mais relevante")
            frm_configuracoes.cmb_rigor.Items.Add("20% mais relevante")
            frm_configuracoes.cmb_rigor.Items.Add("3 sites mas encontrados")
            frm_configuracoes.cmb_rigor.Items.Add("8 sites mais encontrados")
            frm_configuracoes.cmb_rigor.Items.Add("12 sites mais encontrados")
            frm_configuracoes.cmd_povoa.Text = "Repovoar e Refazer o DOC"
            frm_configuracoes.cmb_parada.Text = "Até o fim do arquivo"

            frm_configuracoes.cmb_parada.Items.Add("Até o fim do arquivo")
            frm_configuracoes.cmb_parada.Items.Add("Ao encontrar 10 fontes")
            frm_configuracoes.cmb_parada.Items.Add("Ao encontrar 20 fontes")
            frm_configuracoes.cmb_parada.Items.Add("Ao encontrar 30 fontes")
            frm_configuracoes.la_lento.Text = "Lento   Rigoroso"
            frm_configuracoes.la_rapido.Text = "Rápido   Tolerante"
            frm_configuracoes.Text = "Configuração"

            frm_estatisticas.es.Columns(0).HeaderText = "Vezes"
            frm_estatisticas.es.Columns(1).HeaderText = "Endereço"
            frm_estatisticas.es.Columns(2).HeaderText = "Local"
            frm_estatisticas.Text = "Estatísticas do resultado"
            frm_processa.Label8.Text = "Tempo Decorrido:"
            frm_processa.Label9.Text = "Tempo Estimado:"
            frm_processa.Button1.Text = "Parar"
            frm_processa.Button2.Text = "Gerar Doc"
            frm_processa.Button3.Text = "Inserir novo Doc"
            frm_processa.cmd_processa.Text = "Processar"
            frm_processa.Text = "Processamento"
            frm_texto.Text = "Texto em análise"
            wb.Text = "Buscadores"
            
        End If


        frm_arquivos.gg.Refresh()
        If linguas = "Deutsch" Then

            frm_arquivos.gg.Columns(0).HeaderText = "Tag"
            frm_arquivos.gg.Columns(1).HeaderText = "Größe"
            frm_arquivos.gg.Columns(2).HeaderText = "Situation"
            frm_arquivos.gg.Columns(3).HeaderText = "Dateinamen"
            frm_arquivos.Text = "Dateien zu analysieren,"
            frm_buscadores.Text = "Sucht zu bedienen"
            frm_configuracoes.Label12.Text = "Wie viele Wörter in jeder suchen Suche. 3 to 10"
            frm_configuracoes.Label27.Text = "Wie viele Wörter jedes Such springen. Kleinere, streng. 3 to 20"
            frm_configuracoes.Label28.Text = "Betrachten Sie verdächtige Website, ob die Website viele Stamm? Mit 8-30"
            frm_configuracoes.Label1.Text = "Maximale Zeit der Forschung. 5-20"
            frm_configuracoes.ck_automatico.Text = "Automatische Parameters"
            frm_configuracoes.ck_desligar.Text = "Down Computer herunter, wenn finish"
            frm_configuracoes.cmd_salva_config.Text = "mein Profil speichern"
            frm_configuracoes.la_filtro.Text = "Stellen Sie die Genauigkeit bei der Erzeugung der Datei verwendet werden. Verdächtigen Zeigen Sie, wie viele Seiten?"
            frm_configuracoes.la_criterio.Text = "Abbruchkriterien oder Analyse der Fertigstellung"
            frm_configuracoes.cmb_rigor.Items.Add("100% relevantesten")
            frm_configuracoes.cmb_rigor.Items.Add("50% relevantesten")
            frm_configuracoes.cmb_rigor.Items.Add("20% relevantesten")
            frm_configuracoes.cmb_rigor.Items.Add("3 Seiten gefunden mehr")
            frm_configuracoes.cmb_rigor.Items.Add("8 Seiten gefunden mehr")
            frm_configuracoes.cmb_rigor.Items.Add("12 Seiten gefunden mehr")
            frm_configuracoes.cmd_povoa.Text = "Wiederholen Sie die DOC"
            frm_configuracoes.cmb_parada.Text = "Bis zum Ende des Datei"
            frm_configuracoes.cmb_parada.Items.Add("Bis zum Ende des Datei")
            frm_configuracoes.cmb_parada.Items.Add("An 10 Standorten zu finden")
            frm_configuracoes.cmb_parada.Items.Add("An 20 Standorten zu finden")
            frm_configuracoes.cmb_parada.Items.Add("An 30 Standorten zu finden")
            frm_configuracoes.la_lento.Text = "Langsam    Streng"
            frm_configuracoes.la_rapido.Text = "Schnell    Tolerant"
            frm_configuracoes.Text = "Konfiguration"
            

            frm_estatisticas.es.Columns(0).HeaderText = "Zeiten"
            frm_estatisticas.es.Columns(1).HeaderText = "Link"
            frm_estatisticas.es.Columns(2).HeaderText = "Addresse"
            frm_estatisticas.Text = "Statistik des Einkommens"

            frm_processa.Label8.Text = "Abgelaufene Zeit"
            frm_processa.Label9.Text = "Geschätzte Zeit"
            frm_processa.Button1.Text = "Stop"
            frm_processa.Button2.Text = "Gene Doc"
            frm_processa.Button3.Text = "Geben Sie den neuen DOC"
            frm_processa.cmd_processa.Text = "Prozess"
            frm_processa.Text = "Processing"
            frm_texto.Text = "Textanalyse"
            wb.Text = "Suchen"
            

        End If

        If linguas = "Italiano" Then

            frm_arquivos.gg.Columns(0).HeaderText = "Data"
            frm_arquivos.gg.Columns(1).HeaderText = "Dimensione"
            frm_arquivos.gg.Columns(2).HeaderText = "Situation"
            frm_arquivos.gg.Columns(3).HeaderText = "File di analizzare"
            frm_arquivos.Text = "File da analizzare"
            frm_buscadores.Text = "Cercatori di utilizzare"
            frm_configuracoes.Label12.Text = "Quante parole in ogni cercano di ricerca. 3 a 10"
            frm_configuracoes.Label27.Text = "Quante parole saltare ogni ricerca. più piccolo, più strettamente. 3 a 20."
            frm_configuracoes.Label28.Text = "Considerare sito sospetto se il sito molti di ripetizione? Usa  8 a 30"
            frm_configuracoes.Label1.Text = "Tempo massimo di ricerca. 5 a 20"
            frm_configuracoes.ck_automatico.Text = "Parametri automatici"
            frm_configuracoes.ck_desligar.Text = "Arresta computer al termine"
            frm_configuracoes.cmd_salva_config.Text = "Salva il mio profilo"
            frm_configuracoes.la_filtro.Text = "Imposta la precisione da utilizzare per la generazione del file. sospetti Mostra come molti siti?"
            frm_configuracoes.la_criterio.Text = "Criteri o analisi di completamento arresto"
            
            frm_configuracoes.cmb_rigor.Items.Add("100% relevantesten")
            frm_configuracoes.cmb_rigor.Items.Add("50% relevantesten")
            frm_configuracoes.cmb_rigor.Items.Add("20% relevantesten")
            frm_configuracoes.cmb_rigor.Items.Add("3 siti ma trovato")
            frm_configuracoes.cmb_rigor.Items.Add("8 siti ma trovato")
            frm_configuracoes.cmb_rigor.Items.Add("12 siti ma trovato")
            frm_configuracoes.cmd_povoa.Text = "Redo e ripopolare il DOC"
            frm_configuracoes.cmb_parada.Text = "Entro la fine del file"
            frm_configuracoes.cmb_parada.Items.Add("Entro la fine del file")
            frm_configuracoes.cmb_parada.Items.Add("Per trovare 10 siti")
            frm_configuracoes.cmb_parada.Items.Add("Per trovare 20 siti")
            frm_configuracoes.cmb_parada.Items.Add("Per trovare 30 siti")
            frm_configuracoes.la_lento.Text = "Lento    Rigoroso"
            frm_configuracoes.la_rapido.Text = "Veloce    Tollerante"
            frm_configuracoes.Text = "Configurazione"
            

            frm_estatisticas.es.Columns(0).HeaderText = "Times"
            frm_estatisticas.es.Columns(1).HeaderText = "Indirizzo"
            frm_estatisticas.es.Columns(2).HeaderText = "Local"
            frm_estatisticas.Text = "Statistiche di reddito"
            frm_processa.Label8.Text = "Tempo trascorso"
            frm_processa.Label9.Text = "Tempo stimati"
            frm_processa.Button1.Text = "Stop"
            frm_processa.Button2.Text = "Genera Doc"
            frm_processa.Button3.Text = "Inserisci Nuovo Doc"
            frm_processa.cmd_processa.Text = "Proceso"
            frm_processa.Text = "Procesing"
            frm_texto.Text = "Analisi del testo"
            wb.Text = "Seekers"
            
        End If

        If linguas = "Français" Then

            frm_arquivos.gg.Columns(0).HeaderText = "Date"
            frm_arquivos.gg.Columns(1).HeaderText = "Taille"
            frm_arquivos.gg.Columns(2).HeaderText = "Situation"
            frm_arquivos.gg.Columns(3).HeaderText = "Du fichier à analyser"
            frm_arquivos.Text = "Fichiers à analyser"
            frm_buscadores.Text = "Demandeurs d'utiliser"
            frm_configuracoes.Label12.Text = "Combien de mots dans chaque cherchent la recherche. De 3 a 10"
            frm_configuracoes.Label27.Text = "Combien de mots sauter chaque recherche. petite, plus strictement. 3 a 20."
            frm_configuracoes.Label28.Text = "Considérez site douteux si le site beaucoup de répétition? Utilisez 8 a 30"
            frm_configuracoes.Label1.Text = "La durée maximale de la recherche. 5 a 20"
            frm_configuracoes.ck_automatico.Text = "Paramètres automatiques"
            frm_configuracoes.ck_desligar.Text = "Arrêter l'ordinateur lorsque vous avez terminé"
            frm_configuracoes.cmd_salva_config.Text = "Enregistrer mon profil"
            frm_configuracoes.la_filtro.Text = "Définir la précision pour être utilisé dans la génération du fichier. suspects Afficher combien de sites?"
            frm_configuracoes.la_criterio.Text = "Critères ou de l'analyse de l'achèvement d'arrêt"
            frm_configuracoes.cmb_rigor.Items.Add("100% plus pertinentes")
            frm_configuracoes.cmb_rigor.Items.Add("50% plus pertinentes")
            frm_configuracoes.cmb_rigor.Items.Add("20% plus pertinentes")
            frm_configuracoes.cmb_rigor.Items.Add("3 sites mais trouvé")
            frm_configuracoes.cmb_rigor.Items.Add("8 sites mais trouvé")
            frm_configuracoes.cmb_rigor.Items.Add("12 sites mais trouvé")
            frm_configuracoes.cmd_povoa.Text = "Rétablir et repeupler la DOC"
            frm_configuracoes.cmb_parada.Text = "Par la fin du fichier"
            frm_configuracoes.cmb_parada.Items.Add("Par la fin du fichier")
            frm_configuracoes.cmb_parada.Items.Add("Pour trouver 10 sites")
            frm_configuracoes.cmb_parada.Items.Add("Pour trouver 20 sites")
            frm_configuracoes.cmb_parada.Items.Add("Pour trouver 30 sites")
            frm_configuracoes.la_lento.Text = "Lent    Strict"
            frm_configuracoes.la_rapido.Text = "Rápide   Tolrant"
            frm_configuracoes.Text = "Configuration"
            
            frm_estatisticas.es.Columns(0).HeaderText = "Times"
            frm_estatisticas.es.Columns(1).HeaderText = "Adresse"
            frm_estatisticas.es.Columns(2).HeaderText = "Local"
            frm_estatisticas.Text = "Statistiques sur le revenu"
            frm_processa.Label8.Text = "Temps écoulé:"
            frm_processa.Label9.Text = "Temps estimé:"
            frm_processa.Button1.Text = "Stop"
            frm_processa.Button2.Text = "Générer Doc"
            frm_processa.Button3.Text = "Enter new Doc"
            frm_processa.cmd_processa.Text = "Processar"
            frm_processa.Text = "Traitement"
            frm_texto.Text = "Analyse de texte"
            wb.Text = "Demandeurs"
           
        End If

        ' The grids are repainted so the new header texts show, and frm_registrar.registro runs
        ' again after the captions have changed.
        frm_arquivos.gg.Refresh()
        frm_registrar.registro()
        frm_estatisticas.es.Refresh()

    End Sub

    Private Sub lingua_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lingua.Click

    End Sub

    Private Sub ortf_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ortf.TextChanged

    End Sub

    ''' <summary>
    ''' Same body as esperar: passes quanto times 100 to Sleep, then pumps messages; the start-up
    ''' wait loop calls it with 10 and webaux1_DocumentCompleted with 1.
    ''' </summary>
    Sub espera(ByRef quanto As Short)
        Call Sleep(quanto * 100)
        Application.DoEvents()

    End Sub

    ''' <summary>
    ''' Handles the table page requested in frm_menu_Load. It works like the table branch of
    ''' webaux2_DocumentCompleted, but upper-cases the page, accepts a table whatever contafalsos
    ''' already is, and checks for the engine tags before slicing.
    ''' </summary>
    Private Sub webaux1_DocumentCompleted(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles webaux1.DocumentCompleted
        Dim Conteudo_pagina As String
        Dim posistart As Integer
        Dim posiend As Integer
        Dim valor As String
        Dim i As Integer
        i = 0

        Dim tempoDefinido As Integer
        ' Waits for up to 15 short pauses, each espera(1) passing 100 to Sleep, for the browser to
        ' report Complete, pumping messages in between; after that the body is read whatever the
        ' state.
        While Not (webaux1.ReadyState = WebBrowserReadyState.Complete) And tempoDefinido < 15
            Application.DoEvents()
            espera(1)
            tempoDefinido = tempoDefinido + 1
        End While

        Conteudo_pagina = UCase(webaux1.Document.Body.InnerHtml)
        If Conteudo_pagina.Length > 800 Then

            ' Same slicing as in webaux2_DocumentCompleted on the upper-cased text: for
            ' <TD>.X.</TD> posistart 1 and posiend 8 give Substring(4, 3) = .X., and the first
            ' posiend + 2 characters are dropped before the next search.
            While InStr(Conteudo_pagina, "<TD>") > 0
                i = i + 1
                posistart = InStr(Conteudo_pagina, "<TD>")
                posiend = InStr(Conteudo_pagina, "</TD>")
                valor = Conteudo_pagina.Substring(posistart + 3, posiend - posistart - 4)
                ofalso(i) = valor
                Conteudo_pagina = Strings.Right(Conteudo_pagina, Conteudo_pagina.Length - posiend - 2)
            End While
        End If
        ' Runs even for a short page, where i is still 0 and nothing changes; otherwise the count
        ' only rises, and the start-up wait loop ends as soon as it is above 0.
        If i > contafalsos Then contafalsos = i

        ' For a page of 800 characters or fewer the text is searched whole, so engine settings can
        ' still be read from a short page.
        posistart = InStr(Conteudo_pagina, "<BUSCADORES>")
        posiend = InStr(Conteudo_pagina, "</BUSCADORES>")
        ' A page without the tag (an error page, an empty reply) keeps the engines as they are.
        If posistart > 0 And posiend > posistart Then
            ' <BUSCADORES> is 12 characters, so the slice starts just after it and ends just
            ' before </BUSCADORES>.
            valor = Conteudo_pagina.Substring(posistart + 11, posiend - posistart - 12)
            carregabuscadores(valor)
        End If


    End Sub

    Private Sub MenuStrip_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles MenuStrip.ItemClicked

    End Sub
  

    ''' <summary>
    ''' Compares the version published by the server with Application.ProductVersion after
    ''' upper-casing the body text, which leaves digits and dots unchanged. Any difference counts as
    ''' a new version: the text is kept in oo_atual.Tag and the label shows it in the current
    ''' language, while an exact match leaves the label as it was.
    ''' </summary>
    Private Sub w_atual_DocumentCompleted(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles w_atual.DocumentCompleted
        Dim Conteudo_pagina As String
        Conteudo_pagina = UCase(w_atual.Document.Body.InnerText)


        If Conteudo_pagina <> Application.ProductVersion Then
            oo_atual.Tag = Conteudo_pagina
            ' The label text follows lingua.Text at the moment the page arrives;
            ' lingua_SelectedIndexChanged does not rewrite it after a later language change.
            If lingua.Text = "English" Then oo_atual.Text = "Download New Version " & Conteudo_pagina
            If lingua.Text = "Español" Then oo_atual.Text = "Descarga la nueva versión " & Conteudo_pagina
            If lingua.Text = "Português" Then oo_atual.Text = "Download Nova Versão " & Conteudo_pagina
            If lingua.Text = "Deutsch" Then oo_atual.Text = "Herunterladen New Version  " & Conteudo_pagina
            If lingua.Text = "Italiano" Then oo_atual.Text = "Scaricare la nuova versione " & Conteudo_pagina
            If lingua.Text = "Français" Then oo_atual.Text = "Télécharger la nouvelle version - " & Conteudo_pagina

        End If

    End Sub

    ''' <summary>
    ''' Builds the download name from the version kept in Tag, so a Tag of 2.1 gives
    ''' Plagiarism2.1.zip on the server. The address is passed to explorer.exe with the version
    ''' escaped by Uri.EscapeDataString, while the message box shows it unescaped.
    ''' </summary>
    Private Sub oo_atual_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles oo_atual.Click
        MsgBox("Download www.detector.example/Plagiarism" + oo_atual.Tag + ".zip")
        System.Diagnostics.Process.Start("explorer.exe", "http://www.detector.example/Plagiarism" + Uri.EscapeDataString(CStr(oo_atual.Tag)) + ".zip")

    End Sub
End Class
