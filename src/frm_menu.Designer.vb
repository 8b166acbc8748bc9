<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_menu
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_menu))
        Me.MenuStrip = New System.Windows.Forms.MenuStrip
        Me.FileMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.ConverterPDFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.IndexadorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EditMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.ControleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BuscadoresToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ConfiguracaesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TextoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ArquivosAnalisarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LinksResultadosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PesquisadoresToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.IgnorarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.SuporteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PerguntasFrequentesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.InformesOnLineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.PropostaDeAnaliseDosDadToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.lingua = New System.Windows.Forms.ToolStripComboBox
        Me.SairToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.dados_memoria = New System.Windows.Forms.ToolStripMenuItem
        Me.oo_login = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.webaux2 = New System.Windows.Forms.WebBrowser
        Me.w_banco = New System.Windows.Forms.WebBrowser
        Me.ortf = New System.Windows.Forms.RichTextBox
        Me.webaux1 = New System.Windows.Forms.WebBrowser
        Me.w_atual = New System.Windows.Forms.WebBrowser
        Me.oo_atual = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip
        '
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileMenu, Me.ConverterPDFToolStripMenuItem, Me.IndexadorToolStripMenuItem, Me.EditMenu, Me.IgnorarToolStripMenuItem, Me.HelpMenu, Me.lingua, Me.SairToolStripMenuItem, Me.dados_memoria, Me.oo_login, Me.oo_atual})
        Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.Size = New System.Drawing.Size(631, 25)
        Me.MenuStrip.TabIndex = 5
        Me.MenuStrip.Text = "MenuStrip"
        '
        'FileMenu
        '
        Me.FileMenu.ImageTransparentColor = System.Drawing.SystemColors.ActiveBorder
        Me.FileMenu.Name = "FileMenu"
        Me.FileMenu.Size = New System.Drawing.Size(61, 21)
        Me.FileMenu.Text = "Arquivos"
        '
        'ConverterPDFToolStripMenuItem
        '
        Me.ConverterPDFToolStripMenuItem.Name = "ConverterPDFToolStripMenuItem"
        Me.ConverterPDFToolStripMenuItem.Size = New System.Drawing.Size(90, 21)
        Me.ConverterPDFToolStripMenuItem.Text = "Converter PDF"
        '
        'IndexadorToolStripMenuItem
        '
        Me.IndexadorToolStripMenuItem.Name = "IndexadorToolStripMenuItem"
        Me.IndexadorToolStripMenuItem.Size = New System.Drawing.Size(69, 21)
        Me.IndexadorToolStripMenuItem.Text = "Indexador"
        '
        'EditMenu
        '
        Me.EditMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem7, Me.ToolStripMenuItem6, Me.ToolStripMenuItem5, Me.ToolStripMenuItem4, Me.ToolStripSeparator3, Me.ControleToolStripMenuItem, Me.BuscadoresToolStripMenuItem, Me.ConfiguracaesToolStripMenuItem, Me.TextoToolStripMenuItem, Me.ArquivosAnalisarToolStripMenuItem, Me.LinksResultadosToolStripMenuItem, Me.PesquisadoresToolStripMenuItem})
        Me.EditMenu.Name = "EditMenu"
        Me.EditMenu.Size = New System.Drawing.Size(44, 21)
        Me.EditMenu.Text = "Telas"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(156, 22)
        Me.ToolStripMenuItem7.Text = "Minimas"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(156, 22)
        Me.ToolStripMenuItem6.Text = "Básicas"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(156, 22)
        Me.ToolStripMenuItem5.Text = "Gerais"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(156, 22)
        Me.ToolStripMenuItem4.Text = "Todas"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(153, 6)
        '
        'ControleToolStripMenuItem
        '
        Me.ControleToolStripMenuItem.Name = "ControleToolStripMenuItem"
        Me.ControleToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.ControleToolStripMenuItem.Text = "Processamento"
        '
        'BuscadoresToolStripMenuItem
        '
        Me.BuscadoresToolStripMenuItem.Name = "BuscadoresToolStripMenuItem"
        Me.BuscadoresToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.BuscadoresToolStripMenuItem.Text = "Buscadores"
        '
        'ConfiguracaesToolStripMenuItem
        '
        Me.ConfiguracaesToolStripMenuItem.Name = "ConfiguracaesToolStripMenuItem"
        Me.ConfiguracaesToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.ConfiguracaesToolStripMenuItem.Text = "Configurações"
        '
        'TextoToolStripMenuItem
        '
        Me.TextoToolStripMenuItem.Name = "TextoToolStripMenuItem"
        Me.TextoToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.TextoToolStripMenuItem.Text = "Texto"
        '
        'ArquivosAnalisarToolStripMenuItem
        '
        Me.ArquivosAnalisarToolStripMenuItem.Name = "ArquivosAnalisarToolStripMenuItem"
        Me.ArquivosAnalisarToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.ArquivosAnalisarToolStripMenuItem.Text = "Arquivos analisar"
        '
        'LinksResultadosToolStripMenuItem
        '
        Me.LinksResultadosToolStripMenuItem.Name = "LinksResultadosToolStripMenuItem"
        Me.LinksResultadosToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.LinksResultadosToolStripMenuItem.Text = "Links Resultados"
        '
        'PesquisadoresToolStripMenuItem
        '
        Me.PesquisadoresToolStripMenuItem.Name = "PesquisadoresToolStripMenuItem"
        Me.PesquisadoresToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.PesquisadoresToolStripMenuItem.Text = "Pesquisadores"
        '
        'IgnorarToolStripMenuItem
        '
        Me.IgnorarToolStripMenuItem.Name = "IgnorarToolStripMenuItem"
        Me.IgnorarToolStripMenuItem.Size = New System.Drawing.Size(87, 21)
        Me.IgnorarToolStripMenuItem.Text = "Desconsiderar"
        '
        'HelpMenu
        '
        Me.HelpMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem2, Me.SuporteToolStripMenuItem, Me.PerguntasFrequentesToolStripMenuItem, Me.InformesOnLineToolStripMenuItem, Me.ToolStripMenuItem3, Me.PropostaDeAnaliseDosDadToolStripMenuItem, Me.ToolStripSeparator1, Me.ToolStripMenuItem1, Me.ToolStripSeparator2, Me.AboutToolStripMenuItem})
        Me.HelpMenu.Name = "HelpMenu"
        Me.HelpMenu.Size = New System.Drawing.Size(47, 21)
        Me.HelpMenu.Text = "Ajuda"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(220, 22)
        Me.ToolStripMenuItem2.Text = "Indice de ajuda"
        '
        'SuporteToolStripMenuItem
        '
        Me.SuporteToolStripMenuItem.Name = "SuporteToolStripMenuItem"
        Me.SuporteToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.SuporteToolStripMenuItem.Text = "Suporte"
        '
        'PerguntasFrequentesToolStripMenuItem
        '
        Me.PerguntasFrequentesToolStripMenuItem.Name = "PerguntasFrequentesToolStripMenuItem"
        Me.PerguntasFrequentesToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.PerguntasFrequentesToolStripMenuItem.Text = "Perguntas Frequentes"
        '
        'InformesOnLineToolStripMenuItem
        '
        Me.InformesOnLineToolStripMenuItem.Name = "InformesOnLineToolStripMenuItem"
        Me.InformesOnLineToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.InformesOnLineToolStripMenuItem.Text = "Informes on line"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(220, 22)
        Me.ToolStripMenuItem3.Text = "Versões"
        '
        'PropostaDeAnaliseDosDadToolStripMenuItem
        '
        Me.PropostaDeAnaliseDosDadToolStripMenuItem.Name = "PropostaDeAnaliseDosDadToolStripMenuItem"
        Me.PropostaDeAnaliseDosDadToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.PropostaDeAnaliseDosDadToolStripMenuItem.Text = "Proposta de analise dos dados"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(217, 6)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(220, 22)
        Me.ToolStripMenuItem1.Text = "Registro"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(217, 6)
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.AboutToolStripMenuItem.Text = "Sobre o Sistema"
        '
        'lingua
        '
        Me.lingua.Name = "lingua"
        Me.lingua.Size = New System.Drawing.Size(78, 21)
        Me.lingua.Text = "Português"
        '
        'SairToolStripMenuItem
        '
        Me.SairToolStripMenuItem.Name = "SairToolStripMenuItem"
        Me.SairToolStripMenuItem.Size = New System.Drawing.Size(37, 21)
        Me.SairToolStripMenuItem.Text = "Sair"
        '
        'dados_memoria
        '
        Me.dados_memoria.Name = "dados_memoria"
        Me.dados_memoria.Size = New System.Drawing.Size(31, 21)
        Me.dados_memoria.Text = "..."
        '
        'oo_login
        '
        Me.oo_login.Name = "oo_login"
        Me.oo_login.Size = New System.Drawing.Size(23, 21)
        Me.oo_login.Text = "."
        '
        'webaux2
        '
        Me.webaux2.Location = New System.Drawing.Point(313, 76)
        Me.webaux2.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.webaux2.MinimumSize = New System.Drawing.Size(16, 17)
        Me.webaux2.Name = "webaux2"
        Me.webaux2.ScriptErrorsSuppressed = True
        Me.webaux2.ScrollBarsEnabled = False
        Me.webaux2.Size = New System.Drawing.Size(30, 30)
        Me.webaux2.TabIndex = 39
        Me.webaux2.Visible = False
        '
        'w_banco
        '
        Me.w_banco.Location = New System.Drawing.Point(369, 76)
        Me.w_banco.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.w_banco.MinimumSize = New System.Drawing.Size(16, 17)
        Me.w_banco.Name = "w_banco"
        Me.w_banco.ScriptErrorsSuppressed = True
        Me.w_banco.ScrollBarsEnabled = False
        Me.w_banco.Size = New System.Drawing.Size(30, 30)
        Me.w_banco.TabIndex = 41
        Me.w_banco.Visible = False
        '
        'ortf
        '
        Me.ortf.Location = New System.Drawing.Point(202, 76)
        Me.ortf.Name = "ortf"
        Me.ortf.Size = New System.Drawing.Size(33, 27)
        Me.ortf.TabIndex = 43
        Me.ortf.Text = ""
        Me.ortf.Visible = False
        '
        'webaux1
        '
        Me.webaux1.Location = New System.Drawing.Point(264, 76)
        Me.webaux1.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.webaux1.MinimumSize = New System.Drawing.Size(16, 17)
        Me.webaux1.Name = "webaux1"
        Me.webaux1.ScriptErrorsSuppressed = True
        Me.webaux1.ScrollBarsEnabled = False
        Me.webaux1.Size = New System.Drawing.Size(30, 30)
        Me.webaux1.TabIndex = 45
        Me.webaux1.Visible = False
        '
        'w_atual
        '
        Me.w_atual.Location = New System.Drawing.Point(423, 76)
        Me.w_atual.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.w_atual.MinimumSize = New System.Drawing.Size(16, 17)
        Me.w_atual.Name = "w_atual"
        Me.w_atual.ScriptErrorsSuppressed = True
        Me.w_atual.ScrollBarsEnabled = False
        Me.w_atual.Size = New System.Drawing.Size(30, 30)
        Me.w_atual.TabIndex = 47
        Me.w_atual.Visible = False
        '
        'oo_atual
        '
        Me.oo_atual.Name = "oo_atual"
        Me.oo_atual.Size = New System.Drawing.Size(23, 21)
        Me.oo_atual.Text = "."
        '
        'frm_menu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.IsMdiContainer = True
        Me.ClientSize = New System.Drawing.Size(631, 381)
        Me.Controls.Add(Me.w_atual)
        Me.Controls.Add(Me.webaux1)
        Me.Controls.Add(Me.ortf)
        Me.Controls.Add(Me.w_banco)
        Me.Controls.Add(Me.webaux2)
        Me.Controls.Add(Me.MenuStrip)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip
        Me.Name = "frm_menu"
        Me.Text = "."
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents HelpMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents FileMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents EditMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IgnorarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SuporteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SairToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ControleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BuscadoresToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TextoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PerguntasFrequentesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ConfiguracaesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PropostaDeAnaliseDosDadToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InformesOnLineToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ArquivosAnalisarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents webaux2 As System.Windows.Forms.WebBrowser
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConverterPDFToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents w_banco As System.Windows.Forms.WebBrowser
    Friend WithEvents IndexadorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ortf As System.Windows.Forms.RichTextBox
    Friend WithEvents LinksResultadosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PesquisadoresToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents dados_memoria As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lingua As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents webaux1 As System.Windows.Forms.WebBrowser
    Friend WithEvents oo_login As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents w_atual As System.Windows.Forms.WebBrowser
    Friend WithEvents oo_atual As System.Windows.Forms.ToolStripMenuItem

End Class
