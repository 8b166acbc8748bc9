Partial Class wb
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.w_lycos = New System.Windows.Forms.WebBrowser()
        Me.w_yahoo = New System.Windows.Forms.WebBrowser()
        Me.w_duck = New System.Windows.Forms.WebBrowser()
        Me.w_alhea = New System.Windows.Forms.WebBrowser()
        Me.w_bing = New System.Windows.Forms.WebBrowser()
        Me.w_myweb = New System.Windows.Forms.WebBrowser()
        Me.w_web = New System.Windows.Forms.WebBrowser()
        Me.w_googlea = New System.Windows.Forms.WebBrowser()
        Me.w_google = New System.Windows.Forms.WebBrowser()
        Me.w_entire = New System.Windows.Forms.WebBrowser()
        Me.w_start = New System.Windows.Forms.WebBrowser()
        Me.w_contenko = New System.Windows.Forms.WebBrowser()
        Me.w_wow = New System.Windows.Forms.WebBrowser()
        Me.w_blekko = New System.Windows.Forms.WebBrowser()
        Me.w_aol = New System.Windows.Forms.WebBrowser()
        Me.r_yahoo = New System.Windows.Forms.RichTextBox()
        Me.r_lycos = New System.Windows.Forms.RichTextBox()
        Me.r_duck = New System.Windows.Forms.RichTextBox()
        Me.r_bing = New System.Windows.Forms.RichTextBox()
        Me.r_alhea = New System.Windows.Forms.RichTextBox()
        Me.r_web = New System.Windows.Forms.RichTextBox()
        Me.r_myweb = New System.Windows.Forms.RichTextBox()
        Me.r_googlea = New System.Windows.Forms.RichTextBox()
        Me.r_entire = New System.Windows.Forms.RichTextBox()
        Me.r_google = New System.Windows.Forms.RichTextBox()
        Me.r_contenko = New System.Windows.Forms.RichTextBox()
        Me.r_start = New System.Windows.Forms.RichTextBox()
        Me.r_wow = New System.Windows.Forms.RichTextBox()
        Me.r_aol = New System.Windows.Forms.RichTextBox()
        Me.r_blekko = New System.Windows.Forms.RichTextBox()
        Me.w_ask = New System.Windows.Forms.WebBrowser()
        Me.r_ask = New System.Windows.Forms.RichTextBox()
        Me.r_ixquick = New System.Windows.Forms.RichTextBox()
        Me.w_ixquick = New System.Windows.Forms.WebBrowser()
        Me.r_yahoomx = New System.Windows.Forms.RichTextBox()
        Me.w_yahoomx = New System.Windows.Forms.WebBrowser()
        Me.SuspendLayout()
        '
        'w_lycos
        '
        Me.w_lycos.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.w_lycos.AllowWebBrowserDrop = False
        Me.w_lycos.CausesValidation = False
        Me.w_lycos.IsWebBrowserContextMenuEnabled = False
        Me.w_lycos.Location = New System.Drawing.Point(10, 10)
        Me.w_lycos.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.w_lycos.MinimumSize = New System.Drawing.Size(16, 17)
        Me.w_lycos.Name = "w_lycos"
        Me.w_lycos.ScriptErrorsSuppressed = True
        Me.w_lycos.ScrollBarsEnabled = False
        Me.w_lycos.Size = New System.Drawing.Size(30, 30)
        Me.w_lycos.TabIndex = 0
        Me.w_lycos.WebBrowserShortcutsEnabled = False
        '
        'w_yahoo
        '
        Me.w_yahoo.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.w_yahoo.AllowWebBrowserDrop = False
        Me.w_yahoo.CausesValidation = False
        Me.w_yahoo.IsWebBrowserContextMenuEnabled = False
        Me.w_yahoo.Location = New System.Drawing.Point(45, 10)
        Me.w_yahoo.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.w_yahoo.MinimumSize = New System.Drawing.Size(16, 17)
        Me.w_yahoo.Name = "w_yahoo"
        Me.w_yahoo.ScriptErrorsSuppressed = True
        Me.w_yahoo.ScrollBarsEnabled = False
        Me.w_yahoo.Size = New System.Drawing.Size(30, 30)
        Me.w_yahoo.TabIndex = 1
        Me.w_yahoo.WebBrowserShortcutsEnabled = False
        '
        'w_duck
        '
        Me.w_duck.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.w_duck.AllowWebBrowserDrop = False
        Me.w_duck.CausesValidation = False
        Me.w_duck.IsWebBrowserContextMenuEnabled = False
        Me.w_duck.Location = New System.Drawing.Point(80, 10)
        Me.w_duck.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.w_duck.MinimumSize = New System.Drawing.Size(16, 17)
        Me.w_duck.Name = "w_duck"
        Me.w_duck.ScriptErrorsSuppressed = True
        Me.w_duck.ScrollBarsEnabled = False
        Me.w_duck.Size = New System.Drawing.Size(30, 30)
        Me.w_duck.TabIndex = 2
        Me.w_duck.WebBrowserShortcutsEnabled = False
        '
        'w_alhea
        '
        Me.w_alhea.AllowWebBrowserDrop = False
        Me.w_alhea.CausesValidation = False
        Me.w_alhea.IsWebBrowserContextMenuEnabled = False
        Me.w_alhea.Location = New System.Drawing.Point(115, 10)
        Me.w_alhea.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.w_alhea.MinimumSize = New System.Drawing.Size(16, 17)
        Me.w_alhea.Name = "w_alhea"
        Me.w_alhea.ScriptErrorsSuppressed = True
        Me.w_alhea.ScrollBarsEnabled = False
        Me.w_alhea.Size = New System.Drawing.Size(30, 30)
        Me.w_alhea.TabIndex = 3
        Me.w_alhea.WebBrowserShortcutsEnabled = False
        '
        'w_bing
        '
        Me.w_bing.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.w_bing.AllowWebBrowserDrop = False
        Me.w_bing.CausesValidation = False
        Me.w_bing.IsWebBrowserContextMenuEnabled = False
        Me.w_bing.Location = New System.Drawing.Point(150, 10)
        Me.w_bing.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.w_bing.MinimumSize = New System.Drawing.Size(16, 17)
        Me.w_bing.Name = "w_bing"
        Me.w_bing.ScriptErrorsSuppressed = True
        Me.w_bing.ScrollBarsEnabled = False
        Me.w_bing.Size = New System.Drawing.Size(30, 30)
        Me.w_bing.TabIndex = 4
        Me.w_bing.WebBrowserShortcutsEnabled = False
        '
        'w_myweb
        '
        Me.w_myweb.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.w_myweb.AllowWebBrowserDrop = False
        Me.w_myweb.CausesValidation = False
        Me.w_myweb.IsWebBrowserContextMenuEnabled = False
        Me.w_myweb.Location = New System.Drawing.Point(150, 46)
        Me.w_myweb.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.w_myweb.MinimumSize = New System.Drawing.Size(16, 17)
        Me.w_myweb.Name = "w_myweb"
        Me.w_myweb.ScriptErrorsSuppressed = True
        Me.w_myweb.ScrollBarsEnabled = False
        Me.w_myweb.Size = New System.Drawing.Size(30, 30)
        Me.w_myweb.TabIndex = 9
        Me.w_myweb.WebBrowserShortcutsEnabled = False
        '
        'w_web
        '
        Me.w_web.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.w_web.AllowWebBrowserDrop = False
        Me.w_web.CausesValidation = False
        Me.w_web.IsWebBrowserContextMenuEnabled = False
        Me.w_web.Location = New System.Drawing.Point(115, 46)
        Me.w_web.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.w_web.MinimumSize = New System.Drawing.Size(16, 17)
        Me.w_web.Name = "w_web"
        Me.w_web.ScriptErrorsSuppressed = True
        Me.w_web.ScrollBarsEnabled = False
        Me.w_web.Size = New System.Drawing.Size(30, 30)
        Me.w_web.TabIndex = 8
        Me.w_web.WebBrowserShortcutsEnabled = False
        '
        'w_googlea
        '
        Me.w_googlea.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.w_googlea.AllowWebBrowserDrop = False
        Me.w_googlea.CausesValidation = False
        Me.w_googlea.IsWebBrowserContextMenuEnabled = False
        Me.w_googlea.Location = New System.Drawing.Point(81, 46)
        Me.w_googlea.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.w_googlea.MinimumSize = New System.Drawing.Size(16, 17)
        Me.w_googlea.Name = "w_googlea"
        Me.w_googlea.ScriptErrorsSuppressed = True
        Me.w_googlea.ScrollBarsEnabled = False
        Me.w_googlea.Size = New System.Drawing.Size(30, 30)
        Me.w_googlea.TabIndex = 7
        Me.w_googlea.WebBrowserShortcutsEnabled = False
        '
        'w_google
        '
        Me.w_google.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.w_google.AllowWebBrowserDrop = False
        Me.w_google.CausesValidation = False
        Me.w_google.IsWebBrowserContextMenuEnabled = False
        Me.w_google.Location = New System.Drawing.Point(45, 46)
        Me.w_google.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.w_google.MinimumSize = New System.Drawing.Size(16, 17)
        Me.w_google.Name = "w_google"
        Me.w_google.ScriptErrorsSuppressed = True
        Me.w_google.ScrollBarsEnabled = False
        Me.w_google.Size = New System.Drawing.Size(30, 30)
        Me.w_google.TabIndex = 6
        Me.w_google.WebBrowserShortcutsEnabled = False
        '
        'w_entire
        '
        Me.w_entire.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.w_entire.AllowWebBrowserDrop = False
        Me.w_entire.CausesValidation = False
        Me.w_entire.IsWebBrowserContextMenuEnabled = False
        Me.w_entire.Location = New System.Drawing.Point(10, 46)
        Me.w_entire.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.w_entire.MinimumSize = New System.Drawing.Size(16, 17)
        Me.w_entire.Name = "w_entire"
        Me.w_entire.ScriptErrorsSuppressed = True
        Me.w_entire.ScrollBarsEnabled = False
        Me.w_entire.Size = New System.Drawing.Size(30, 30)
        Me.w_entire.TabIndex = 5
        Me.w_entire.WebBrowserShortcutsEnabled = False
        '
        'w_start
        '
        Me.w_start.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.w_start.AllowWebBrowserDrop = False
        Me.w_start.CausesValidation = False
        Me.w_start.IsWebBrowserContextMenuEnabled = False
        Me.w_start.Location = New System.Drawing.Point(150, 81)
        Me.w_start.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.w_start.MinimumSize = New System.Drawing.Size(16, 17)
        Me.w_start.Name = "w_start"
        Me.w_start.ScriptErrorsSuppressed = True
        Me.w_start.ScrollBarsEnabled = False
        Me.w_start.Size = New System.Drawing.Size(30, 30)
        Me.w_start.TabIndex = 14
        Me.w_start.WebBrowserShortcutsEnabled = False
        '
        'w_contenko
        '
        Me.w_contenko.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.w_contenko.AllowWebBrowserDrop = False
        Me.w_contenko.CausesValidation = False
        Me.w_contenko.IsWebBrowserContextMenuEnabled = False
        Me.w_contenko.Location = New System.Drawing.Point(115, 81)
        Me.w_contenko.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.w_contenko.MinimumSize = New System.Drawing.Size(16, 17)
        Me.w_contenko.Name = "w_contenko"
        Me.w_contenko.ScriptErrorsSuppressed = True
        Me.w_contenko.ScrollBarsEnabled = False
        Me.w_contenko.Size = New System.Drawing.Size(30, 30)
        Me.w_contenko.TabIndex = 13
        Me.w_contenko.WebBrowserShortcutsEnabled = False
        '
        'w_wow
        '
        Me.w_wow.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.w_wow.AllowWebBrowserDrop = False
        Me.w_wow.CausesValidation = False
        Me.w_wow.IsWebBrowserContextMenuEnabled = False
        Me.w_wow.Location = New System.Drawing.Point(80, 81)
        Me.w_wow.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.w_wow.MinimumSize = New System.Drawing.Size(16, 17)
        Me.w_wow.Name = "w_wow"
        Me.w_wow.ScriptErrorsSuppressed = True
        Me.w_wow.ScrollBarsEnabled = False
        Me.w_wow.Size = New System.Drawing.Size(30, 30)
        Me.w_wow.TabIndex = 12
        Me.w_wow.WebBrowserShortcutsEnabled = False
        '
        'w_blekko
        '
        Me.w_blekko.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.w_blekko.AllowWebBrowserDrop = False
        Me.w_blekko.CausesValidation = False
        Me.w_blekko.IsWebBrowserContextMenuEnabled = False
        Me.w_blekko.Location = New System.Drawing.Point(45, 81)
        Me.w_blekko.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.w_blekko.MinimumSize = New System.Drawing.Size(16, 17)
        Me.w_blekko.Name = "w_blekko"
        Me.w_blekko.ScriptErrorsSuppressed = True
        Me.w_blekko.ScrollBarsEnabled = False
        Me.w_blekko.Size = New System.Drawing.Size(30, 30)
        Me.w_blekko.TabIndex = 11
        Me.w_blekko.WebBrowserShortcutsEnabled = False
        '
        'w_aol
        '
        Me.w_aol.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.w_aol.AllowWebBrowserDrop = False
        Me.w_aol.CausesValidation = False
        Me.w_aol.IsWebBrowserContextMenuEnabled = False
        Me.w_aol.Location = New System.Drawing.Point(10, 81)
        Me.w_aol.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.w_aol.MinimumSize = New System.Drawing.Size(16, 17)
        Me.w_aol.Name = "w_aol"
        Me.w_aol.ScriptErrorsSuppressed = True
        Me.w_aol.ScrollBarsEnabled = False
        Me.w_aol.Size = New System.Drawing.Size(30, 30)
        Me.w_aol.TabIndex = 10
        Me.w_aol.WebBrowserShortcutsEnabled = False
        '
        'r_yahoo
        '
        Me.r_yahoo.BackColor = System.Drawing.Color.White
        Me.r_yahoo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.r_yahoo.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r_yahoo.Location = New System.Drawing.Point(45, 130)
        Me.r_yahoo.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.r_yahoo.Name = "r_yahoo"
        Me.r_yahoo.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.r_yahoo.Size = New System.Drawing.Size(30, 30)
        Me.r_yahoo.TabIndex = 15
        Me.r_yahoo.Text = ""
        '
        'r_lycos
        '
        Me.r_lycos.BackColor = System.Drawing.Color.White
        Me.r_lycos.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.r_lycos.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r_lycos.Location = New System.Drawing.Point(11, 130)
        Me.r_lycos.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.r_lycos.Name = "r_lycos"
        Me.r_lycos.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.r_lycos.Size = New System.Drawing.Size(30, 30)
        Me.r_lycos.TabIndex = 16
        Me.r_lycos.Text = ""
        '
        'r_duck
        '
        Me.r_duck.BackColor = System.Drawing.Color.White
        Me.r_duck.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.r_duck.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r_duck.Location = New System.Drawing.Point(80, 130)
        Me.r_duck.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.r_duck.Name = "r_duck"
        Me.r_duck.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.r_duck.Size = New System.Drawing.Size(30, 30)
        Me.r_duck.TabIndex = 17
        Me.r_duck.Text = ""
        '
        'r_bing
        '
        Me.r_bing.BackColor = System.Drawing.Color.White
        Me.r_bing.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.r_bing.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r_bing.Location = New System.Drawing.Point(148, 130)
        Me.r_bing.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.r_bing.Name = "r_bing"
        Me.r_bing.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.r_bing.Size = New System.Drawing.Size(30, 30)
        Me.r_bing.TabIndex = 18
        Me.r_bing.Text = ""
        '
        'r_alhea
        '
        Me.r_alhea.BackColor = System.Drawing.Color.White
        Me.r_alhea.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.r_alhea.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r_alhea.Location = New System.Drawing.Point(115, 130)
        Me.r_alhea.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.r_alhea.Name = "r_alhea"
        Me.r_alhea.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.r_alhea.Size = New System.Drawing.Size(30, 30)
        Me.r_alhea.TabIndex = 19
        Me.r_alhea.Text = ""
        '
        'r_web
        '
        Me.r_web.BackColor = System.Drawing.Color.White
        Me.r_web.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.r_web.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r_web.Location = New System.Drawing.Point(115, 165)
        Me.r_web.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.r_web.Name = "r_web"
        Me.r_web.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.r_web.Size = New System.Drawing.Size(30, 30)
        Me.r_web.TabIndex = 24
        Me.r_web.Text = ""
        '
        'r_myweb
        '
        Me.r_myweb.BackColor = System.Drawing.Color.White
        Me.r_myweb.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.r_myweb.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r_myweb.Location = New System.Drawing.Point(148, 165)
        Me.r_myweb.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.r_myweb.Name = "r_myweb"
        Me.r_myweb.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.r_myweb.Size = New System.Drawing.Size(30, 30)
        Me.r_myweb.TabIndex = 23
        Me.r_myweb.Text = ""
        '
        'r_googlea
        '
        Me.r_googlea.BackColor = System.Drawing.Color.White
        Me.r_googlea.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.r_googlea.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r_googlea.Location = New System.Drawing.Point(80, 165)
        Me.r_googlea.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.r_googlea.Name = "r_googlea"
        Me.r_googlea.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.r_googlea.Size = New System.Drawing.Size(30, 30)
        Me.r_googlea.TabIndex = 22
        Me.r_googlea.Text = ""
        '
        'r_entire
        '
        Me.r_entire.BackColor = System.Drawing.Color.White
        Me.r_entire.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.r_entire.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r_entire.Location = New System.Drawing.Point(10, 165)
        Me.r_entire.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.r_entire.Name = "r_entire"
        Me.r_entire.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.r_entire.Size = New System.Drawing.Size(30, 30)
        Me.r_entire.TabIndex = 21
        Me.r_entire.Text = ""
        '
        'r_google
        '
        Me.r_google.BackColor = System.Drawing.Color.White
        Me.r_google.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.r_google.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r_google.Location = New System.Drawing.Point(45, 165)
        Me.r_google.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.r_google.Name = "r_google"
        Me.r_google.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.r_google.Size = New System.Drawing.Size(30, 30)
        Me.r_google.TabIndex = 20
        Me.r_google.Text = ""
        '
        'r_contenko
        '
        Me.r_contenko.BackColor = System.Drawing.Color.White
        Me.r_contenko.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.r_contenko.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r_contenko.Location = New System.Drawing.Point(115, 200)
        Me.r_contenko.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.r_contenko.Name = "r_contenko"
        Me.r_contenko.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.r_contenko.Size = New System.Drawing.Size(30, 30)
        Me.r_contenko.TabIndex = 29
        Me.r_contenko.Text = ""
        '
        'r_start
        '
        Me.r_start.BackColor = System.Drawing.Color.White
        Me.r_start.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.r_start.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r_start.Location = New System.Drawing.Point(148, 200)
        Me.r_start.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.r_start.Name = "r_start"
        Me.r_start.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.r_start.Size = New System.Drawing.Size(30, 30)
        Me.r_start.TabIndex = 28
        Me.r_start.Text = ""
        '
        'r_wow
        '
        Me.r_wow.BackColor = System.Drawing.Color.White
        Me.r_wow.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.r_wow.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r_wow.Location = New System.Drawing.Point(80, 200)
        Me.r_wow.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.r_wow.Name = "r_wow"
        Me.r_wow.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.r_wow.Size = New System.Drawing.Size(30, 30)
        Me.r_wow.TabIndex = 27
        Me.r_wow.Text = ""
        '
        'r_aol
        '
        Me.r_aol.BackColor = System.Drawing.Color.White
        Me.r_aol.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.r_aol.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r_aol.Location = New System.Drawing.Point(10, 200)
        Me.r_aol.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.r_aol.Name = "r_aol"
        Me.r_aol.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.r_aol.Size = New System.Drawing.Size(30, 30)
        Me.r_aol.TabIndex = 26
        Me.r_aol.Text = ""
        '
        'r_blekko
        '
        Me.r_blekko.BackColor = System.Drawing.Color.White
        Me.r_blekko.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.r_blekko.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r_blekko.Location = New System.Drawing.Point(45, 200)
        Me.r_blekko.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.r_blekko.Name = "r_blekko"
        Me.r_blekko.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.r_blekko.Size = New System.Drawing.Size(30, 30)
        Me.r_blekko.TabIndex = 25
        Me.r_blekko.Text = ""
        '
        'w_ask
        '
        Me.w_ask.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.w_ask.AllowWebBrowserDrop = False
        Me.w_ask.CausesValidation = False
        Me.w_ask.IsWebBrowserContextMenuEnabled = False
        Me.w_ask.Location = New System.Drawing.Point(185, 10)
        Me.w_ask.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.w_ask.MinimumSize = New System.Drawing.Size(16, 17)
        Me.w_ask.Name = "w_ask"
        Me.w_ask.ScriptErrorsSuppressed = True
        Me.w_ask.ScrollBarsEnabled = False
        Me.w_ask.Size = New System.Drawing.Size(30, 30)
        Me.w_ask.TabIndex = 30
        Me.w_ask.WebBrowserShortcutsEnabled = False
        '
        'r_ask
        '
        Me.r_ask.BackColor = System.Drawing.Color.White
        Me.r_ask.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.r_ask.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r_ask.Location = New System.Drawing.Point(185, 130)
        Me.r_ask.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.r_ask.Name = "r_ask"
        Me.r_ask.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.r_ask.Size = New System.Drawing.Size(30, 30)
        Me.r_ask.TabIndex = 31
        Me.r_ask.Text = ""
        '
        'r_ixquick
        '
        Me.r_ixquick.BackColor = System.Drawing.Color.White
        Me.r_ixquick.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.r_ixquick.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r_ixquick.Location = New System.Drawing.Point(185, 166)
        Me.r_ixquick.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.r_ixquick.Name = "r_ixquick"
        Me.r_ixquick.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.r_ixquick.Size = New System.Drawing.Size(30, 30)
        Me.r_ixquick.TabIndex = 33
        Me.r_ixquick.Text = ""
        '
        'w_ixquick
        '
        Me.w_ixquick.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.w_ixquick.AllowWebBrowserDrop = False
        Me.w_ixquick.CausesValidation = False
        Me.w_ixquick.IsWebBrowserContextMenuEnabled = False
        Me.w_ixquick.Location = New System.Drawing.Point(185, 46)
        Me.w_ixquick.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.w_ixquick.MinimumSize = New System.Drawing.Size(16, 17)
        Me.w_ixquick.Name = "w_ixquick"
        Me.w_ixquick.ScriptErrorsSuppressed = True
        Me.w_ixquick.ScrollBarsEnabled = False
        Me.w_ixquick.Size = New System.Drawing.Size(30, 30)
        Me.w_ixquick.TabIndex = 32
        Me.w_ixquick.WebBrowserShortcutsEnabled = False
        '
        'r_yahoomx
        '
        Me.r_yahoomx.BackColor = System.Drawing.Color.White
        Me.r_yahoomx.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.r_yahoomx.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r_yahoomx.Location = New System.Drawing.Point(185, 202)
        Me.r_yahoomx.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.r_yahoomx.Name = "r_yahoomx"
        Me.r_yahoomx.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.r_yahoomx.Size = New System.Drawing.Size(30, 30)
        Me.r_yahoomx.TabIndex = 35
        Me.r_yahoomx.Text = ""
        '
        'w_yahoomx
        '
        Me.w_yahoomx.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.w_yahoomx.AllowWebBrowserDrop = False
        Me.w_yahoomx.CausesValidation = False
        Me.w_yahoomx.IsWebBrowserContextMenuEnabled = False
        Me.w_yahoomx.Location = New System.Drawing.Point(185, 82)
        Me.w_yahoomx.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.w_yahoomx.MinimumSize = New System.Drawing.Size(16, 17)
        Me.w_yahoomx.Name = "w_yahoomx"
        Me.w_yahoomx.ScriptErrorsSuppressed = True
        Me.w_yahoomx.ScrollBarsEnabled = False
        Me.w_yahoomx.Size = New System.Drawing.Size(30, 30)
        Me.w_yahoomx.TabIndex = 34
        Me.w_yahoomx.WebBrowserShortcutsEnabled = False
        '
        'wb
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(5.0!, 11.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(221, 233)
        Me.Controls.Add(Me.r_yahoomx)
        Me.Controls.Add(Me.w_yahoomx)
        Me.Controls.Add(Me.r_ixquick)
        Me.Controls.Add(Me.w_ixquick)
        Me.Controls.Add(Me.r_ask)
        Me.Controls.Add(Me.w_ask)
        Me.Controls.Add(Me.r_contenko)
        Me.Controls.Add(Me.r_start)
        Me.Controls.Add(Me.r_wow)
        Me.Controls.Add(Me.r_aol)
        Me.Controls.Add(Me.r_blekko)
        Me.Controls.Add(Me.r_web)
        Me.Controls.Add(Me.r_myweb)
        Me.Controls.Add(Me.r_googlea)
        Me.Controls.Add(Me.r_entire)
        Me.Controls.Add(Me.r_google)
        Me.Controls.Add(Me.r_alhea)
        Me.Controls.Add(Me.r_bing)
        Me.Controls.Add(Me.r_duck)
        Me.Controls.Add(Me.r_lycos)
        Me.Controls.Add(Me.r_yahoo)
        Me.Controls.Add(Me.w_start)
        Me.Controls.Add(Me.w_contenko)
        Me.Controls.Add(Me.w_wow)
        Me.Controls.Add(Me.w_blekko)
        Me.Controls.Add(Me.w_aol)
        Me.Controls.Add(Me.w_myweb)
        Me.Controls.Add(Me.w_web)
        Me.Controls.Add(Me.w_googlea)
        Me.Controls.Add(Me.w_google)
        Me.Controls.Add(Me.w_entire)
        Me.Controls.Add(Me.w_bing)
        Me.Controls.Add(Me.w_alhea)
        Me.Controls.Add(Me.w_duck)
        Me.Controls.Add(Me.w_yahoo)
        Me.Controls.Add(Me.w_lycos)
        Me.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpButton = True
        Me.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "wb"
        Me.ShowIcon = False
        Me.Text = "Buscadores"
        Me.ResumeLayout(False)

    End Sub
End Class
