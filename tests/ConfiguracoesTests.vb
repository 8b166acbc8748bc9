''' <summary>The settings window's lists and track bar, and the six languages of the menu's list.</summary>
Public Class ConfiguracoesTests

    ''' <summary>
    ''' Items are turned into strings so they compare directly with the expected string arrays.
    ''' </summary>
    Private Shared Function Itens(ByVal lista As ComboBox) As String()
        Return lista.Items.Cast(Of Object)().Select(Function(i) CStr(i)).ToArray()
    End Function

    <Fact>
    Public Sub Configuracao_enche_suas_listas_uma_vez_na_lingua_escolhida()
        Iniciar()
        Forms.frm_menu.ConfiguracaesToolStripMenuItem.PerformClick()
        Dim c = Forms.frm_configuracoes
        ' The counts, in order, are quantasbuscar 13, quantaspular 23, considerarresumo 21,
        ' temporesposta 10, cmb_rigor 6 and cmb_parada 4.
        Assert.Equal({13, 23, 21, 10, 6, 4}, {c.quantasbuscar, c.quantaspular, c.considerarresumo, c.temporesposta, c.cmb_rigor, c.cmb_parada}.Select(Function(l) l.Items.Count))
        Try
            Forms.frm_menu.lingua.SelectedItem = "English"
            ' Closing and reopening through the menu builds the form again under the new language,
            ' and the exact lists below show nothing was appended.
            c.Close()
            Forms.frm_menu.ConfiguracaesToolStripMenuItem.PerformClick()
            c = Forms.frm_configuracoes
            Assert.Equal("Configuration", c.Text)
            Assert.Equal({"100% more relevant", "50% more relevant", "20% more relevant", "3 sites found more", "8 sites found more", "12 sites found more"}, Itens(c.cmb_rigor))
            Assert.Equal({"All File", "To find 10 sites", "To find 20 sites", "To find 30 sites"}, Itens(c.cmb_parada))
        Finally
            ' Portuguese is restored so other tests start from the default language.
            Forms.frm_menu.lingua.SelectedItem = "Português"
        End Try
    End Sub

    <Fact>
    Public Sub Estatisticas_aberta_em_ingles_tem_os_cabecalhos_em_ingles()
        Iniciar()
        Try
            Forms.frm_menu.lingua.SelectedItem = "English"
            Forms.frm_estatisticas.Close()
            Forms.frm_menu.LinksResultadosToolStripMenuItem.PerformClick()
            Assert.Equal({"Times", "Address", "Link"}, Forms.frm_estatisticas.es.Columns.Cast(Of DataGridViewColumn)().Select(Function(c) c.HeaderText))
        Finally
            Forms.frm_menu.lingua.SelectedItem = "Português"
        End Try
    End Sub

    <Fact>
    Public Sub A_barra_e_Quantas_palavras_pular_andam_juntas_de_5_a_30()
        Iniciar()
        Dim c = Forms.frm_configuracoes
        Dim antes = c.quantaspular.Text
        Try
            ' Worked cases: 12 moves the bar to 12, 3 is raised to the minimum 5 and 40 is lowered
            ' to 30. For "doze", which is not a number, the expected value is 30, the same value
            ' the previous case left.
            For Each caso In {("12", 12), ("3", 5), ("40", 30), ("doze", 30)}
                c.quantaspular.Text = caso.Item1
                Assert.Equal(caso.Item2, c.tb_rigor.Value)
            Next
            ' Setting Value raises no Scroll event, so OnScroll is invoked by reflection to run
            ' the handler that writes the value back into the text.
            c.tb_rigor.Value = 27
            GetType(TrackBar).GetMethod("OnScroll", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(c.tb_rigor, {EventArgs.Empty})
            Assert.Equal("27", c.quantaspular.Text)
        Finally
            ' Restores the user's text, which also moves the bar again.
            c.quantaspular.Text = antes
        End Try
    End Sub

    <Fact>
    Public Sub As_seis_linguas_traduzem_menu_janelas_colunas_botoes_e_listas()
        Iniciar()
        ' Each row holds the language, the Help menu text, the settings title, the second column
        ' header of the queue, the Button2 label and the second cmb_parada item.
        Dim casos = {
            ("English", "Help", "Configuration", "Size", "Generate Doc", "To find 10 sites"),
            ("Español", "Ayuda", "Configuración", "Tamaño", "Generar Doc", "Para encontrar 10 sitios"),
            ("Deutsch", "Hilfe", "Konfiguration", "Größe", "Gene Doc", "An 10 Standorten zu finden"),
            ("Italiano", "Aiuto", "Configurazione", "Dimensione", "Genera Doc", "Per trovare 10 siti"),
            ("Français", "Aide", "Configuration", "Taille", "Générer Doc", "Pour trouver 10 sites"),
            ("Português", "Ajuda", "Configuração", "Tamanho", "Gerar Doc", "Ao encontrar 10 fontes")}
        Try
            For Each l In casos
                ' Open forms are checked right after the switch, without being closed and
                ' reopened.
                Forms.frm_menu.lingua.SelectedItem = l.Item1
                Dim c = Forms.frm_configuracoes
                Assert.Equal(l.Item2, Forms.frm_menu.HelpMenu.Text)
                Assert.Equal(l.Item3, c.Text)
                Assert.Equal(l.Item4, Forms.frm_arquivos.gg.Columns(1).HeaderText)
                Assert.Equal(l.Item5, Forms.frm_processa.Button2.Text)
                ' Both lists keep 6 and 4 items through all six switches, so translating replaces
                ' their items instead of adding to them.
                Assert.Equal({6, 4}, {c.cmb_rigor.Items.Count, c.cmb_parada.Items.Count})
                Assert.Equal(l.Item6, c.cmb_parada.Items(1))
            Next
        Finally
            ' Portuguese is restored so other tests start from the default language.
            Forms.frm_menu.lingua.SelectedItem = "Português"
        End Try
    End Sub

End Class
