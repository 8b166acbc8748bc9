<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_buscadores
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
        Me.inf7 = New System.Windows.Forms.Label()
        Me.inf2 = New System.Windows.Forms.Label()
        Me.inf6 = New System.Windows.Forms.Label()
        Me.inf3 = New System.Windows.Forms.Label()
        Me.inf4 = New System.Windows.Forms.Label()
        Me.inf8 = New System.Windows.Forms.Label()
        Me.inf5 = New System.Windows.Forms.Label()
        Me.ckalhea = New System.Windows.Forms.CheckBox()
        Me.ckduck = New System.Windows.Forms.CheckBox()
        Me.ckyahoo = New System.Windows.Forms.CheckBox()
        Me.ckgoogle = New System.Windows.Forms.CheckBox()
        Me.ckgooglea = New System.Windows.Forms.CheckBox()
        Me.ckentire = New System.Windows.Forms.CheckBox()
        Me.inf9 = New System.Windows.Forms.Label()
        Me.ckweb = New System.Windows.Forms.CheckBox()
        Me.inf10 = New System.Windows.Forms.Label()
        Me.ckmyweb = New System.Windows.Forms.CheckBox()
        Me.inf11 = New System.Windows.Forms.Label()
        Me.ckaol = New System.Windows.Forms.CheckBox()
        Me.cklycos = New System.Windows.Forms.CheckBox()
        Me.ckbing = New System.Windows.Forms.CheckBox()
        Me.inf1 = New System.Windows.Forms.Label()
        Me.inf12 = New System.Windows.Forms.Label()
        Me.ckblekko = New System.Windows.Forms.CheckBox()
        Me.inf13 = New System.Windows.Forms.Label()
        Me.ckwow = New System.Windows.Forms.CheckBox()
        Me.inf14 = New System.Windows.Forms.Label()
        Me.ckcontenko = New System.Windows.Forms.CheckBox()
        Me.inf15 = New System.Windows.Forms.Label()
        Me.ckstart = New System.Windows.Forms.CheckBox()
        Me.inf16 = New System.Windows.Forms.Label()
        Me.ckask = New System.Windows.Forms.CheckBox()
        Me.info16 = New System.Windows.Forms.Label()
        Me.info15 = New System.Windows.Forms.Label()
        Me.info14 = New System.Windows.Forms.Label()
        Me.info13 = New System.Windows.Forms.Label()
        Me.info12 = New System.Windows.Forms.Label()
        Me.info11 = New System.Windows.Forms.Label()
        Me.info10 = New System.Windows.Forms.Label()
        Me.info9 = New System.Windows.Forms.Label()
        Me.info7 = New System.Windows.Forms.Label()
        Me.info2 = New System.Windows.Forms.Label()
        Me.info1 = New System.Windows.Forms.Label()
        Me.info6 = New System.Windows.Forms.Label()
        Me.info3 = New System.Windows.Forms.Label()
        Me.info4 = New System.Windows.Forms.Label()
        Me.info8 = New System.Windows.Forms.Label()
        Me.info5 = New System.Windows.Forms.Label()
        Me.info17 = New System.Windows.Forms.Label()
        Me.inf17 = New System.Windows.Forms.Label()
        Me.ckixquick = New System.Windows.Forms.CheckBox()
        Me.info18 = New System.Windows.Forms.Label()
        Me.inf18 = New System.Windows.Forms.Label()
        Me.ckyahoomx = New System.Windows.Forms.CheckBox()
        Me.bt_todos = New System.Windows.Forms.Label()
        Me.info19 = New System.Windows.Forms.Label()
        Me.inf19 = New System.Windows.Forms.Label()
        Me.cklocal = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'inf7
        '
        Me.inf7.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.inf7.Cursor = System.Windows.Forms.Cursors.Default
        Me.inf7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.inf7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.inf7.Location = New System.Drawing.Point(4, 98)
        Me.inf7.Name = "inf7"
        Me.inf7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.inf7.Size = New System.Drawing.Size(72, 15)
        Me.inf7.TabIndex = 74
        Me.inf7.Text = "0"
        Me.inf7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'inf2
        '
        Me.inf2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.inf2.Cursor = System.Windows.Forms.Cursors.Default
        Me.inf2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.inf2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.inf2.Location = New System.Drawing.Point(4, 18)
        Me.inf2.Name = "inf2"
        Me.inf2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.inf2.Size = New System.Drawing.Size(72, 15)
        Me.inf2.TabIndex = 75
        Me.inf2.Text = "0"
        Me.inf2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'inf6
        '
        Me.inf6.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.inf6.Cursor = System.Windows.Forms.Cursors.Default
        Me.inf6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.inf6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.inf6.Location = New System.Drawing.Point(4, 82)
        Me.inf6.Name = "inf6"
        Me.inf6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.inf6.Size = New System.Drawing.Size(72, 15)
        Me.inf6.TabIndex = 77
        Me.inf6.Text = "0"
        Me.inf6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'inf3
        '
        Me.inf3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.inf3.Cursor = System.Windows.Forms.Cursors.Default
        Me.inf3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.inf3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.inf3.Location = New System.Drawing.Point(4, 35)
        Me.inf3.Name = "inf3"
        Me.inf3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.inf3.Size = New System.Drawing.Size(72, 15)
        Me.inf3.TabIndex = 78
        Me.inf3.Text = "0"
        Me.inf3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'inf4
        '
        Me.inf4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.inf4.Cursor = System.Windows.Forms.Cursors.Default
        Me.inf4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.inf4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.inf4.Location = New System.Drawing.Point(4, 51)
        Me.inf4.Name = "inf4"
        Me.inf4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.inf4.Size = New System.Drawing.Size(72, 15)
        Me.inf4.TabIndex = 79
        Me.inf4.Text = "0"
        Me.inf4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'inf8
        '
        Me.inf8.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.inf8.Cursor = System.Windows.Forms.Cursors.Default
        Me.inf8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.inf8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.inf8.Location = New System.Drawing.Point(4, 114)
        Me.inf8.Name = "inf8"
        Me.inf8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.inf8.Size = New System.Drawing.Size(72, 15)
        Me.inf8.TabIndex = 80
        Me.inf8.Text = "0"
        Me.inf8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'inf5
        '
        Me.inf5.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.inf5.Cursor = System.Windows.Forms.Cursors.Default
        Me.inf5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.inf5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.inf5.Location = New System.Drawing.Point(4, 66)
        Me.inf5.Name = "inf5"
        Me.inf5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.inf5.Size = New System.Drawing.Size(72, 15)
        Me.inf5.TabIndex = 81
        Me.inf5.Text = "0"
        Me.inf5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ckalhea
        '
        Me.ckalhea.AutoSize = True
        Me.ckalhea.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ckalhea.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckalhea.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckalhea.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ckalhea.Location = New System.Drawing.Point(122, 51)
        Me.ckalhea.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ckalhea.Name = "ckalhea"
        Me.ckalhea.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ckalhea.Size = New System.Drawing.Size(54, 18)
        Me.ckalhea.TabIndex = 72
        Me.ckalhea.Text = "Alhea"
        Me.ckalhea.UseVisualStyleBackColor = False
        '
        'ckduck
        '
        Me.ckduck.AutoSize = True
        Me.ckduck.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ckduck.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckduck.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckduck.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ckduck.Location = New System.Drawing.Point(122, 35)
        Me.ckduck.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ckduck.Name = "ckduck"
        Me.ckduck.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ckduck.Size = New System.Drawing.Size(88, 18)
        Me.ckduck.TabIndex = 71
        Me.ckduck.Text = "DuckDuckGo"
        Me.ckduck.UseVisualStyleBackColor = False
        '
        'ckyahoo
        '
        Me.ckyahoo.AutoSize = True
        Me.ckyahoo.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ckyahoo.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckyahoo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckyahoo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ckyahoo.Location = New System.Drawing.Point(122, 18)
        Me.ckyahoo.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ckyahoo.Name = "ckyahoo"
        Me.ckyahoo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ckyahoo.Size = New System.Drawing.Size(57, 18)
        Me.ckyahoo.TabIndex = 69
        Me.ckyahoo.Text = "Yahoo"
        Me.ckyahoo.UseVisualStyleBackColor = False
        '
        'ckgoogle
        '
        Me.ckgoogle.AutoSize = True
        Me.ckgoogle.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ckgoogle.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckgoogle.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckgoogle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ckgoogle.Location = New System.Drawing.Point(122, 98)
        Me.ckgoogle.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ckgoogle.Name = "ckgoogle"
        Me.ckgoogle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ckgoogle.Size = New System.Drawing.Size(60, 18)
        Me.ckgoogle.TabIndex = 68
        Me.ckgoogle.Text = "Google"
        Me.ckgoogle.UseVisualStyleBackColor = False
        '
        'ckgooglea
        '
        Me.ckgooglea.AutoSize = True
        Me.ckgooglea.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ckgooglea.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckgooglea.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckgooglea.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ckgooglea.Location = New System.Drawing.Point(122, 114)
        Me.ckgooglea.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ckgooglea.Name = "ckgooglea"
        Me.ckgooglea.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ckgooglea.Size = New System.Drawing.Size(96, 18)
        Me.ckgooglea.TabIndex = 67
        Me.ckgooglea.Text = "Gg Academico"
        Me.ckgooglea.UseVisualStyleBackColor = False
        '
        'ckentire
        '
        Me.ckentire.AutoSize = True
        Me.ckentire.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ckentire.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckentire.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckentire.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ckentire.Location = New System.Drawing.Point(122, 82)
        Me.ckentire.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ckentire.Name = "ckentire"
        Me.ckentire.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ckentire.Size = New System.Drawing.Size(75, 18)
        Me.ckentire.TabIndex = 66
        Me.ckentire.Text = "EntireWeb"
        Me.ckentire.UseVisualStyleBackColor = False
        '
        'inf9
        '
        Me.inf9.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.inf9.Cursor = System.Windows.Forms.Cursors.Default
        Me.inf9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.inf9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.inf9.Location = New System.Drawing.Point(4, 130)
        Me.inf9.Name = "inf9"
        Me.inf9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.inf9.Size = New System.Drawing.Size(72, 15)
        Me.inf9.TabIndex = 83
        Me.inf9.Text = "0"
        Me.inf9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ckweb
        '
        Me.ckweb.AutoSize = True
        Me.ckweb.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ckweb.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckweb.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckweb.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ckweb.Location = New System.Drawing.Point(122, 130)
        Me.ckweb.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ckweb.Name = "ckweb"
        Me.ckweb.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ckweb.Size = New System.Drawing.Size(87, 18)
        Me.ckweb.TabIndex = 82
        Me.ckweb.Text = "WebCrawler"
        Me.ckweb.UseVisualStyleBackColor = False
        '
        'inf10
        '
        Me.inf10.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.inf10.Cursor = System.Windows.Forms.Cursors.Default
        Me.inf10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.inf10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.inf10.Location = New System.Drawing.Point(4, 146)
        Me.inf10.Name = "inf10"
        Me.inf10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.inf10.Size = New System.Drawing.Size(72, 15)
        Me.inf10.TabIndex = 85
        Me.inf10.Text = "0"
        Me.inf10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ckmyweb
        '
        Me.ckmyweb.AutoSize = True
        Me.ckmyweb.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ckmyweb.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckmyweb.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckmyweb.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ckmyweb.Location = New System.Drawing.Point(122, 146)
        Me.ckmyweb.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ckmyweb.Name = "ckmyweb"
        Me.ckmyweb.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ckmyweb.Size = New System.Drawing.Size(97, 18)
        Me.ckmyweb.TabIndex = 84
        Me.ckmyweb.Text = "MyWebSearch"
        Me.ckmyweb.UseVisualStyleBackColor = False
        '
        'inf11
        '
        Me.inf11.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.inf11.Cursor = System.Windows.Forms.Cursors.Default
        Me.inf11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.inf11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.inf11.Location = New System.Drawing.Point(4, 161)
        Me.inf11.Name = "inf11"
        Me.inf11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.inf11.Size = New System.Drawing.Size(72, 15)
        Me.inf11.TabIndex = 87
        Me.inf11.Text = "0"
        Me.inf11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ckaol
        '
        Me.ckaol.AutoSize = True
        Me.ckaol.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ckaol.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckaol.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckaol.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ckaol.Location = New System.Drawing.Point(122, 161)
        Me.ckaol.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ckaol.Name = "ckaol"
        Me.ckaol.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ckaol.Size = New System.Drawing.Size(42, 18)
        Me.ckaol.TabIndex = 86
        Me.ckaol.Text = "Aol"
        Me.ckaol.UseVisualStyleBackColor = False
        '
        'cklycos
        '
        Me.cklycos.AutoSize = True
        Me.cklycos.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cklycos.Cursor = System.Windows.Forms.Cursors.Default
        Me.cklycos.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cklycos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cklycos.Location = New System.Drawing.Point(122, 2)
        Me.cklycos.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cklycos.Name = "cklycos"
        Me.cklycos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cklycos.Size = New System.Drawing.Size(56, 18)
        Me.cklycos.TabIndex = 70
        Me.cklycos.Text = "Lycos"
        Me.cklycos.UseVisualStyleBackColor = False
        '
        'ckbing
        '
        Me.ckbing.AutoSize = True
        Me.ckbing.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ckbing.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckbing.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckbing.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ckbing.Location = New System.Drawing.Point(122, 66)
        Me.ckbing.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ckbing.Name = "ckbing"
        Me.ckbing.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ckbing.Size = New System.Drawing.Size(47, 18)
        Me.ckbing.TabIndex = 73
        Me.ckbing.Text = "Bing"
        Me.ckbing.UseVisualStyleBackColor = False
        '
        'inf1
        '
        Me.inf1.AutoEllipsis = True
        Me.inf1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.inf1.Cursor = System.Windows.Forms.Cursors.Default
        Me.inf1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.inf1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.inf1.Location = New System.Drawing.Point(4, 2)
        Me.inf1.Name = "inf1"
        Me.inf1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.inf1.Size = New System.Drawing.Size(72, 15)
        Me.inf1.TabIndex = 76
        Me.inf1.Text = "0"
        Me.inf1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'inf12
        '
        Me.inf12.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.inf12.Cursor = System.Windows.Forms.Cursors.Default
        Me.inf12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.inf12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.inf12.Location = New System.Drawing.Point(4, 176)
        Me.inf12.Name = "inf12"
        Me.inf12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.inf12.Size = New System.Drawing.Size(72, 15)
        Me.inf12.TabIndex = 89
        Me.inf12.Text = "0"
        Me.inf12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ckblekko
        '
        Me.ckblekko.AutoSize = True
        Me.ckblekko.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ckblekko.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckblekko.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckblekko.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ckblekko.Location = New System.Drawing.Point(122, 176)
        Me.ckblekko.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ckblekko.Name = "ckblekko"
        Me.ckblekko.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ckblekko.Size = New System.Drawing.Size(57, 18)
        Me.ckblekko.TabIndex = 88
        Me.ckblekko.Text = "Blekko"
        Me.ckblekko.UseVisualStyleBackColor = False
        '
        'inf13
        '
        Me.inf13.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.inf13.Cursor = System.Windows.Forms.Cursors.Default
        Me.inf13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.inf13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.inf13.Location = New System.Drawing.Point(4, 192)
        Me.inf13.Name = "inf13"
        Me.inf13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.inf13.Size = New System.Drawing.Size(72, 15)
        Me.inf13.TabIndex = 91
        Me.inf13.Text = "0"
        Me.inf13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ckwow
        '
        Me.ckwow.AutoSize = True
        Me.ckwow.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ckwow.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckwow.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckwow.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ckwow.Location = New System.Drawing.Point(122, 192)
        Me.ckwow.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ckwow.Name = "ckwow"
        Me.ckwow.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ckwow.Size = New System.Drawing.Size(52, 18)
        Me.ckwow.TabIndex = 90
        Me.ckwow.Text = "Wow"
        Me.ckwow.UseVisualStyleBackColor = False
        '
        'inf14
        '
        Me.inf14.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.inf14.Cursor = System.Windows.Forms.Cursors.Default
        Me.inf14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.inf14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.inf14.Location = New System.Drawing.Point(4, 208)
        Me.inf14.Name = "inf14"
        Me.inf14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.inf14.Size = New System.Drawing.Size(72, 15)
        Me.inf14.TabIndex = 93
        Me.inf14.Text = "0"
        Me.inf14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ckcontenko
        '
        Me.ckcontenko.AutoSize = True
        Me.ckcontenko.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ckcontenko.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckcontenko.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckcontenko.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ckcontenko.Location = New System.Drawing.Point(122, 207)
        Me.ckcontenko.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ckcontenko.Name = "ckcontenko"
        Me.ckcontenko.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ckcontenko.Size = New System.Drawing.Size(71, 18)
        Me.ckcontenko.TabIndex = 92
        Me.ckcontenko.Text = "Contenko"
        Me.ckcontenko.UseVisualStyleBackColor = False
        '
        'inf15
        '
        Me.inf15.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.inf15.Cursor = System.Windows.Forms.Cursors.Default
        Me.inf15.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.inf15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.inf15.Location = New System.Drawing.Point(4, 223)
        Me.inf15.Name = "inf15"
        Me.inf15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.inf15.Size = New System.Drawing.Size(72, 15)
        Me.inf15.TabIndex = 95
        Me.inf15.Text = "0"
        Me.inf15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ckstart
        '
        Me.ckstart.AutoSize = True
        Me.ckstart.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ckstart.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckstart.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckstart.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ckstart.Location = New System.Drawing.Point(122, 223)
        Me.ckstart.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ckstart.Name = "ckstart"
        Me.ckstart.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ckstart.Size = New System.Drawing.Size(73, 18)
        Me.ckstart.TabIndex = 94
        Me.ckstart.Text = "StartPage"
        Me.ckstart.UseVisualStyleBackColor = False
        '
        'inf16
        '
        Me.inf16.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.inf16.Cursor = System.Windows.Forms.Cursors.Default
        Me.inf16.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.inf16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.inf16.Location = New System.Drawing.Point(4, 239)
        Me.inf16.Name = "inf16"
        Me.inf16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.inf16.Size = New System.Drawing.Size(72, 15)
        Me.inf16.TabIndex = 97
        Me.inf16.Text = "0"
        Me.inf16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ckask
        '
        Me.ckask.AutoSize = True
        Me.ckask.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ckask.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckask.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckask.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ckask.Location = New System.Drawing.Point(122, 239)
        Me.ckask.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ckask.Name = "ckask"
        Me.ckask.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ckask.Size = New System.Drawing.Size(45, 18)
        Me.ckask.TabIndex = 96
        Me.ckask.Text = "Ask"
        Me.ckask.UseVisualStyleBackColor = False
        '
        'info16
        '
        Me.info16.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.info16.Cursor = System.Windows.Forms.Cursors.Default
        Me.info16.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.info16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.info16.Location = New System.Drawing.Point(72, 240)
        Me.info16.Name = "info16"
        Me.info16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.info16.Size = New System.Drawing.Size(51, 15)
        Me.info16.TabIndex = 113
        Me.info16.Text = "0"
        Me.info16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'info15
        '
        Me.info15.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.info15.Cursor = System.Windows.Forms.Cursors.Default
        Me.info15.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.info15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.info15.Location = New System.Drawing.Point(72, 223)
        Me.info15.Name = "info15"
        Me.info15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.info15.Size = New System.Drawing.Size(51, 15)
        Me.info15.TabIndex = 112
        Me.info15.Text = "0"
        Me.info15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'info14
        '
        Me.info14.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.info14.Cursor = System.Windows.Forms.Cursors.Default
        Me.info14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.info14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.info14.Location = New System.Drawing.Point(72, 208)
        Me.info14.Name = "info14"
        Me.info14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.info14.Size = New System.Drawing.Size(51, 15)
        Me.info14.TabIndex = 111
        Me.info14.Text = "0"
        Me.info14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'info13
        '
        Me.info13.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.info13.Cursor = System.Windows.Forms.Cursors.Default
        Me.info13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.info13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.info13.Location = New System.Drawing.Point(72, 193)
        Me.info13.Name = "info13"
        Me.info13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.info13.Size = New System.Drawing.Size(51, 15)
        Me.info13.TabIndex = 110
        Me.info13.Text = "0"
        Me.info13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'info12
        '
        Me.info12.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.info12.Cursor = System.Windows.Forms.Cursors.Default
        Me.info12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.info12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.info12.Location = New System.Drawing.Point(72, 176)
        Me.info12.Name = "info12"
        Me.info12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.info12.Size = New System.Drawing.Size(51, 15)
        Me.info12.TabIndex = 109
        Me.info12.Text = "0"
        Me.info12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'info11
        '
        Me.info11.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.info11.Cursor = System.Windows.Forms.Cursors.Default
        Me.info11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.info11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.info11.Location = New System.Drawing.Point(72, 161)
        Me.info11.Name = "info11"
        Me.info11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.info11.Size = New System.Drawing.Size(51, 15)
        Me.info11.TabIndex = 108
        Me.info11.Text = "0"
        Me.info11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'info10
        '
        Me.info10.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.info10.Cursor = System.Windows.Forms.Cursors.Default
        Me.info10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.info10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.info10.Location = New System.Drawing.Point(72, 146)
        Me.info10.Name = "info10"
        Me.info10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.info10.Size = New System.Drawing.Size(51, 15)
        Me.info10.TabIndex = 107
        Me.info10.Text = "0"
        Me.info10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'info9
        '
        Me.info9.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.info9.Cursor = System.Windows.Forms.Cursors.Default
        Me.info9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.info9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.info9.Location = New System.Drawing.Point(72, 130)
        Me.info9.Name = "info9"
        Me.info9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.info9.Size = New System.Drawing.Size(51, 15)
        Me.info9.TabIndex = 106
        Me.info9.Text = "0"
        Me.info9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'info7
        '
        Me.info7.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.info7.Cursor = System.Windows.Forms.Cursors.Default
        Me.info7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.info7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.info7.Location = New System.Drawing.Point(72, 98)
        Me.info7.Name = "info7"
        Me.info7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.info7.Size = New System.Drawing.Size(51, 15)
        Me.info7.TabIndex = 98
        Me.info7.Text = "0"
        Me.info7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'info2
        '
        Me.info2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.info2.Cursor = System.Windows.Forms.Cursors.Default
        Me.info2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.info2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.info2.Location = New System.Drawing.Point(72, 18)
        Me.info2.Name = "info2"
        Me.info2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.info2.Size = New System.Drawing.Size(51, 15)
        Me.info2.TabIndex = 99
        Me.info2.Text = "0"
        Me.info2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'info1
        '
        Me.info1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.info1.Cursor = System.Windows.Forms.Cursors.Default
        Me.info1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.info1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.info1.Location = New System.Drawing.Point(72, 2)
        Me.info1.Name = "info1"
        Me.info1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.info1.Size = New System.Drawing.Size(51, 15)
        Me.info1.TabIndex = 100
        Me.info1.Text = "0"
        Me.info1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'info6
        '
        Me.info6.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.info6.Cursor = System.Windows.Forms.Cursors.Default
        Me.info6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.info6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.info6.Location = New System.Drawing.Point(72, 82)
        Me.info6.Name = "info6"
        Me.info6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.info6.Size = New System.Drawing.Size(51, 15)
        Me.info6.TabIndex = 101
        Me.info6.Text = "0"
        Me.info6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'info3
        '
        Me.info3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.info3.Cursor = System.Windows.Forms.Cursors.Default
        Me.info3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.info3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.info3.Location = New System.Drawing.Point(72, 35)
        Me.info3.Name = "info3"
        Me.info3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.info3.Size = New System.Drawing.Size(51, 15)
        Me.info3.TabIndex = 102
        Me.info3.Text = "0"
        Me.info3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'info4
        '
        Me.info4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.info4.Cursor = System.Windows.Forms.Cursors.Default
        Me.info4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.info4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.info4.Location = New System.Drawing.Point(72, 51)
        Me.info4.Name = "info4"
        Me.info4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.info4.Size = New System.Drawing.Size(51, 15)
        Me.info4.TabIndex = 103
        Me.info4.Text = "0"
        Me.info4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'info8
        '
        Me.info8.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.info8.Cursor = System.Windows.Forms.Cursors.Default
        Me.info8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.info8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.info8.Location = New System.Drawing.Point(72, 114)
        Me.info8.Name = "info8"
        Me.info8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.info8.Size = New System.Drawing.Size(51, 15)
        Me.info8.TabIndex = 104
        Me.info8.Text = "0"
        Me.info8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'info5
        '
        Me.info5.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.info5.Cursor = System.Windows.Forms.Cursors.Default
        Me.info5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.info5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.info5.Location = New System.Drawing.Point(72, 66)
        Me.info5.Name = "info5"
        Me.info5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.info5.Size = New System.Drawing.Size(51, 15)
        Me.info5.TabIndex = 105
        Me.info5.Text = "0"
        Me.info5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'info17
        '
        Me.info17.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.info17.Cursor = System.Windows.Forms.Cursors.Default
        Me.info17.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.info17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.info17.Location = New System.Drawing.Point(72, 254)
        Me.info17.Name = "info17"
        Me.info17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.info17.Size = New System.Drawing.Size(51, 15)
        Me.info17.TabIndex = 116
        Me.info17.Text = "0"
        Me.info17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'inf17
        '
        Me.inf17.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.inf17.Cursor = System.Windows.Forms.Cursors.Default
        Me.inf17.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.inf17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.inf17.Location = New System.Drawing.Point(4, 254)
        Me.inf17.Name = "inf17"
        Me.inf17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.inf17.Size = New System.Drawing.Size(72, 15)
        Me.inf17.TabIndex = 115
        Me.inf17.Text = "0"
        Me.inf17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ckixquick
        '
        Me.ckixquick.AutoSize = True
        Me.ckixquick.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ckixquick.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckixquick.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckixquick.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ckixquick.Location = New System.Drawing.Point(122, 254)
        Me.ckixquick.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ckixquick.Name = "ckixquick"
        Me.ckixquick.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ckixquick.Size = New System.Drawing.Size(61, 18)
        Me.ckixquick.TabIndex = 114
        Me.ckixquick.Text = "IxQuick"
        Me.ckixquick.UseVisualStyleBackColor = False
        '
        'info18
        '
        Me.info18.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.info18.Cursor = System.Windows.Forms.Cursors.Default
        Me.info18.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.info18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.info18.Location = New System.Drawing.Point(72, 269)
        Me.info18.Name = "info18"
        Me.info18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.info18.Size = New System.Drawing.Size(51, 15)
        Me.info18.TabIndex = 119
        Me.info18.Text = "0"
        Me.info18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'inf18
        '
        Me.inf18.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.inf18.Cursor = System.Windows.Forms.Cursors.Default
        Me.inf18.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.inf18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.inf18.Location = New System.Drawing.Point(4, 269)
        Me.inf18.Name = "inf18"
        Me.inf18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.inf18.Size = New System.Drawing.Size(72, 15)
        Me.inf18.TabIndex = 118
        Me.inf18.Text = "0"
        Me.inf18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ckyahoomx
        '
        Me.ckyahoomx.AutoSize = True
        Me.ckyahoomx.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ckyahoomx.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckyahoomx.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckyahoomx.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ckyahoomx.Location = New System.Drawing.Point(122, 269)
        Me.ckyahoomx.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ckyahoomx.Name = "ckyahoomx"
        Me.ckyahoomx.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ckyahoomx.Size = New System.Drawing.Size(94, 18)
        Me.ckyahoomx.TabIndex = 117
        Me.ckyahoomx.Text = "Yahoo México"
        Me.ckyahoomx.UseVisualStyleBackColor = False
        '
        'bt_todos
        '
        Me.bt_todos.BackColor = System.Drawing.Color.Silver
        Me.bt_todos.Cursor = System.Windows.Forms.Cursors.Default
        Me.bt_todos.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_todos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.bt_todos.Location = New System.Drawing.Point(174, -5)
        Me.bt_todos.Name = "bt_todos"
        Me.bt_todos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bt_todos.Size = New System.Drawing.Size(47, 20)
        Me.bt_todos.TabIndex = 121
        Me.bt_todos.Text = "Nenhum"
        Me.bt_todos.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'info19
        '
        Me.info19.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.info19.Cursor = System.Windows.Forms.Cursors.Default
        Me.info19.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.info19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.info19.Location = New System.Drawing.Point(72, 284)
        Me.info19.Name = "info19"
        Me.info19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.info19.Size = New System.Drawing.Size(51, 15)
        Me.info19.TabIndex = 124
        Me.info19.Text = "0"
        Me.info19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'inf19
        '
        Me.inf19.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.inf19.Cursor = System.Windows.Forms.Cursors.Default
        Me.inf19.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.inf19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.inf19.Location = New System.Drawing.Point(4, 284)
        Me.inf19.Name = "inf19"
        Me.inf19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.inf19.Size = New System.Drawing.Size(72, 15)
        Me.inf19.TabIndex = 123
        Me.inf19.Text = "0"
        Me.inf19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cklocal
        '
        Me.cklocal.AutoSize = True
        Me.cklocal.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cklocal.Cursor = System.Windows.Forms.Cursors.Default
        Me.cklocal.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cklocal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cklocal.Location = New System.Drawing.Point(122, 284)
        Me.cklocal.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cklocal.Name = "cklocal"
        Me.cklocal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cklocal.Size = New System.Drawing.Size(66, 18)
        Me.cklocal.TabIndex = 122
        Me.cklocal.Text = "C:\ docs"
        Me.cklocal.UseVisualStyleBackColor = False
        '
        'frm_buscadores
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(229, 300)
        Me.Controls.Add(Me.info19)
        Me.Controls.Add(Me.inf19)
        Me.Controls.Add(Me.cklocal)
        Me.Controls.Add(Me.bt_todos)
        Me.Controls.Add(Me.info18)
        Me.Controls.Add(Me.inf18)
        Me.Controls.Add(Me.ckyahoomx)
        Me.Controls.Add(Me.info17)
        Me.Controls.Add(Me.inf17)
        Me.Controls.Add(Me.ckixquick)
        Me.Controls.Add(Me.info16)
        Me.Controls.Add(Me.info15)
        Me.Controls.Add(Me.info14)
        Me.Controls.Add(Me.info13)
        Me.Controls.Add(Me.info12)
        Me.Controls.Add(Me.info11)
        Me.Controls.Add(Me.info10)
        Me.Controls.Add(Me.info9)
        Me.Controls.Add(Me.info7)
        Me.Controls.Add(Me.info2)
        Me.Controls.Add(Me.info1)
        Me.Controls.Add(Me.info6)
        Me.Controls.Add(Me.info3)
        Me.Controls.Add(Me.info4)
        Me.Controls.Add(Me.info8)
        Me.Controls.Add(Me.info5)
        Me.Controls.Add(Me.inf16)
        Me.Controls.Add(Me.ckask)
        Me.Controls.Add(Me.inf15)
        Me.Controls.Add(Me.ckstart)
        Me.Controls.Add(Me.inf14)
        Me.Controls.Add(Me.ckcontenko)
        Me.Controls.Add(Me.inf13)
        Me.Controls.Add(Me.ckwow)
        Me.Controls.Add(Me.inf12)
        Me.Controls.Add(Me.ckblekko)
        Me.Controls.Add(Me.inf11)
        Me.Controls.Add(Me.ckaol)
        Me.Controls.Add(Me.inf10)
        Me.Controls.Add(Me.ckmyweb)
        Me.Controls.Add(Me.inf9)
        Me.Controls.Add(Me.ckweb)
        Me.Controls.Add(Me.inf7)
        Me.Controls.Add(Me.inf2)
        Me.Controls.Add(Me.inf1)
        Me.Controls.Add(Me.inf6)
        Me.Controls.Add(Me.inf3)
        Me.Controls.Add(Me.inf4)
        Me.Controls.Add(Me.inf8)
        Me.Controls.Add(Me.inf5)
        Me.Controls.Add(Me.ckbing)
        Me.Controls.Add(Me.ckalhea)
        Me.Controls.Add(Me.ckduck)
        Me.Controls.Add(Me.cklycos)
        Me.Controls.Add(Me.ckyahoo)
        Me.Controls.Add(Me.ckgoogle)
        Me.Controls.Add(Me.ckgooglea)
        Me.Controls.Add(Me.ckentire)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpButton = True
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_buscadores"
        Me.ShowIcon = False
        Me.Text = "Buscadores"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents inf7 As System.Windows.Forms.Label
    Public WithEvents inf2 As System.Windows.Forms.Label
    Public WithEvents inf6 As System.Windows.Forms.Label
    Public WithEvents inf3 As System.Windows.Forms.Label
    Public WithEvents inf4 As System.Windows.Forms.Label
    Public WithEvents inf8 As System.Windows.Forms.Label
    Public WithEvents inf5 As System.Windows.Forms.Label
    Public WithEvents ckalhea As System.Windows.Forms.CheckBox
    Public WithEvents ckduck As System.Windows.Forms.CheckBox
    Public WithEvents ckyahoo As System.Windows.Forms.CheckBox
    Public WithEvents ckgoogle As System.Windows.Forms.CheckBox
    Public WithEvents ckgooglea As System.Windows.Forms.CheckBox
    Public WithEvents ckentire As System.Windows.Forms.CheckBox
    Public WithEvents inf9 As System.Windows.Forms.Label
    Public WithEvents ckweb As System.Windows.Forms.CheckBox
    Public WithEvents inf10 As System.Windows.Forms.Label
    Public WithEvents ckmyweb As System.Windows.Forms.CheckBox
    Public WithEvents inf11 As System.Windows.Forms.Label
    Public WithEvents ckaol As System.Windows.Forms.CheckBox
    Public WithEvents cklycos As System.Windows.Forms.CheckBox
    Public WithEvents ckbing As System.Windows.Forms.CheckBox
    Public WithEvents inf1 As System.Windows.Forms.Label
    Public WithEvents inf12 As System.Windows.Forms.Label
    Public WithEvents ckblekko As System.Windows.Forms.CheckBox
    Public WithEvents inf13 As System.Windows.Forms.Label
    Public WithEvents ckwow As System.Windows.Forms.CheckBox
    Public WithEvents inf14 As System.Windows.Forms.Label
    Public WithEvents ckcontenko As System.Windows.Forms.CheckBox
    Public WithEvents inf15 As System.Windows.Forms.Label
    Public WithEvents ckstart As System.Windows.Forms.CheckBox
    Public WithEvents inf16 As System.Windows.Forms.Label
    Public WithEvents ckask As System.Windows.Forms.CheckBox
    Public WithEvents info16 As System.Windows.Forms.Label
    Public WithEvents info15 As System.Windows.Forms.Label
    Public WithEvents info14 As System.Windows.Forms.Label
    Public WithEvents info13 As System.Windows.Forms.Label
    Public WithEvents info12 As System.Windows.Forms.Label
    Public WithEvents info11 As System.Windows.Forms.Label
    Public WithEvents info10 As System.Windows.Forms.Label
    Public WithEvents info9 As System.Windows.Forms.Label
    Public WithEvents info7 As System.Windows.Forms.Label
    Public WithEvents info2 As System.Windows.Forms.Label
    Public WithEvents info1 As System.Windows.Forms.Label
    Public WithEvents info6 As System.Windows.Forms.Label
    Public WithEvents info3 As System.Windows.Forms.Label
    Public WithEvents info4 As System.Windows.Forms.Label
    Public WithEvents info8 As System.Windows.Forms.Label
    Public WithEvents info5 As System.Windows.Forms.Label
    Public WithEvents info17 As System.Windows.Forms.Label
    Public WithEvents inf17 As System.Windows.Forms.Label
    Public WithEvents ckixquick As System.Windows.Forms.CheckBox
    Public WithEvents info18 As System.Windows.Forms.Label
    Public WithEvents inf18 As System.Windows.Forms.Label
    Public WithEvents ckyahoomx As System.Windows.Forms.CheckBox
    Public WithEvents bt_todos As System.Windows.Forms.Label
    Public WithEvents info19 As System.Windows.Forms.Label
    Public WithEvents inf19 As System.Windows.Forms.Label
    Public WithEvents cklocal As System.Windows.Forms.CheckBox
End Class
