<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_configuracoes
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
        Me.quantaspular = New System.Windows.Forms.ComboBox()
        Me.quantasbuscar = New System.Windows.Forms.ComboBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.considerarresumo = New System.Windows.Forms.ComboBox()
        Me.temporesposta = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmd_salva_config = New System.Windows.Forms.Button()
        Me.ck_automatico = New System.Windows.Forms.CheckBox()
        Me.ck_desligar = New System.Windows.Forms.CheckBox()
        Me.cmb_rigor = New System.Windows.Forms.ComboBox()
        Me.la_filtro = New System.Windows.Forms.Label()
        Me.cmd_povoa = New System.Windows.Forms.Button()
        Me.tb_rigor = New System.Windows.Forms.TrackBar()
        Me.la_rapido = New System.Windows.Forms.Label()
        Me.la_lento = New System.Windows.Forms.Label()
        Me.la_criterio = New System.Windows.Forms.Label()
        Me.cmb_parada = New System.Windows.Forms.ComboBox()
        CType(Me.tb_rigor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'quantaspular
        '
        Me.quantaspular.BackColor = System.Drawing.SystemColors.Window
        Me.quantaspular.Cursor = System.Windows.Forms.Cursors.Default
        Me.quantaspular.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.quantaspular.ForeColor = System.Drawing.SystemColors.WindowText
        Me.quantaspular.Location = New System.Drawing.Point(398, 34)
        Me.quantaspular.Name = "quantaspular"
        Me.quantaspular.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.quantaspular.Size = New System.Drawing.Size(46, 31)
        Me.quantaspular.TabIndex = 90
        Me.quantaspular.Text = "5"
        '
        'quantasbuscar
        '
        Me.quantasbuscar.BackColor = System.Drawing.SystemColors.Window
        Me.quantasbuscar.Cursor = System.Windows.Forms.Cursors.Default
        Me.quantasbuscar.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.quantasbuscar.ForeColor = System.Drawing.SystemColors.WindowText
        Me.quantasbuscar.Location = New System.Drawing.Point(399, -1)
        Me.quantasbuscar.Name = "quantasbuscar"
        Me.quantasbuscar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.quantasbuscar.Size = New System.Drawing.Size(45, 31)
        Me.quantasbuscar.TabIndex = 89
        Me.quantasbuscar.Text = "8"
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label28.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label28.Location = New System.Drawing.Point(237, 63)
        Me.Label28.Name = "Label28"
        Me.Label28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label28.Size = New System.Drawing.Size(156, 41)
        Me.Label28.TabIndex = 94
        Me.Label28.Text = "Considerar site suspeito" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "se o site repetir quantas?" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Utilize de  8 a 30" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label27.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label27.Location = New System.Drawing.Point(233, 30)
        Me.Label27.Name = "Label27"
        Me.Label27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label27.Size = New System.Drawing.Size(160, 43)
        Me.Label27.TabIndex = 93
        Me.Label27.Text = "Quantas palavras pular cada pesquisa. Quanto menor, maior rigor. 3 a 20."
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(237, -1)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(145, 31)
        Me.Label12.TabIndex = 92
        Me.Label12.Text = "Quantas palavras buscar em cada busca. De 3 a 10" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'considerarresumo
        '
        Me.considerarresumo.BackColor = System.Drawing.SystemColors.Window
        Me.considerarresumo.Cursor = System.Windows.Forms.Cursors.Default
        Me.considerarresumo.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.considerarresumo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.considerarresumo.Location = New System.Drawing.Point(399, 67)
        Me.considerarresumo.Name = "considerarresumo"
        Me.considerarresumo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.considerarresumo.Size = New System.Drawing.Size(45, 31)
        Me.considerarresumo.TabIndex = 97
        Me.considerarresumo.Text = "14"
        '
        'temporesposta
        '
        Me.temporesposta.BackColor = System.Drawing.SystemColors.Window
        Me.temporesposta.Cursor = System.Windows.Forms.Cursors.Default
        Me.temporesposta.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.temporesposta.ForeColor = System.Drawing.SystemColors.WindowText
        Me.temporesposta.Location = New System.Drawing.Point(399, 104)
        Me.temporesposta.Name = "temporesposta"
        Me.temporesposta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.temporesposta.Size = New System.Drawing.Size(45, 31)
        Me.temporesposta.TabIndex = 99
        Me.temporesposta.Text = "12"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(237, 104)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(145, 29)
        Me.Label1.TabIndex = 98
        Me.Label1.Text = "Tempo máximo das pesquisas. 5 a 20"
        '
        'cmd_salva_config
        '
        Me.cmd_salva_config.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_salva_config.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_salva_config.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_salva_config.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_salva_config.Location = New System.Drawing.Point(11, 270)
        Me.cmd_salva_config.Name = "cmd_salva_config"
        Me.cmd_salva_config.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_salva_config.Size = New System.Drawing.Size(182, 23)
        Me.cmd_salva_config.TabIndex = 112
        Me.cmd_salva_config.Text = "Salvar meu perfil"
        Me.cmd_salva_config.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmd_salva_config.UseVisualStyleBackColor = False
        Me.cmd_salva_config.Visible = False
        '
        'ck_automatico
        '
        Me.ck_automatico.AutoSize = True
        Me.ck_automatico.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ck_automatico.Location = New System.Drawing.Point(264, 155)
        Me.ck_automatico.Name = "ck_automatico"
        Me.ck_automatico.Size = New System.Drawing.Size(142, 17)
        Me.ck_automatico.TabIndex = 113
        Me.ck_automatico.Text = "Parâmetros automáticos"
        Me.ck_automatico.UseVisualStyleBackColor = True
        '
        'ck_desligar
        '
        Me.ck_desligar.AutoSize = True
        Me.ck_desligar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ck_desligar.Location = New System.Drawing.Point(2, 247)
        Me.ck_desligar.Name = "ck_desligar"
        Me.ck_desligar.Size = New System.Drawing.Size(140, 17)
        Me.ck_desligar.TabIndex = 115
        Me.ck_desligar.Text = "Desligar o PC ao acabar"
        Me.ck_desligar.UseVisualStyleBackColor = True
        '
        'cmb_rigor
        '
        Me.cmb_rigor.BackColor = System.Drawing.SystemColors.Window
        Me.cmb_rigor.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmb_rigor.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_rigor.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmb_rigor.Location = New System.Drawing.Point(4, 175)
        Me.cmb_rigor.Name = "cmb_rigor"
        Me.cmb_rigor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmb_rigor.Size = New System.Drawing.Size(189, 24)
        Me.cmb_rigor.TabIndex = 116
        Me.cmb_rigor.Text = "50% mais relevante"
        '
        'la_filtro
        '
        Me.la_filtro.BackColor = System.Drawing.Color.Transparent
        Me.la_filtro.Cursor = System.Windows.Forms.Cursors.Default
        Me.la_filtro.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.la_filtro.ForeColor = System.Drawing.SystemColors.ControlText
        Me.la_filtro.Location = New System.Drawing.Point(-1, 146)
        Me.la_filtro.Name = "la_filtro"
        Me.la_filtro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.la_filtro.Size = New System.Drawing.Size(203, 29)
        Me.la_filtro.TabIndex = 117
        Me.la_filtro.Text = "Qual rigor a ser utilizado na geração do arquivo. Mostrar quais sites suspeitos?"
        '
        'cmd_povoa
        '
        Me.cmd_povoa.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_povoa.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_povoa.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_povoa.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_povoa.Location = New System.Drawing.Point(4, 213)
        Me.cmd_povoa.Name = "cmd_povoa"
        Me.cmd_povoa.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_povoa.Size = New System.Drawing.Size(189, 26)
        Me.cmd_povoa.TabIndex = 118
        Me.cmd_povoa.Text = "Recalcular e Refazer o DOC"
        Me.cmd_povoa.UseVisualStyleBackColor = False
        Me.cmd_povoa.Visible = False
        '
        'tb_rigor
        '
        Me.tb_rigor.LargeChange = 10
        Me.tb_rigor.Location = New System.Drawing.Point(4, 2)
        Me.tb_rigor.Maximum = 30
        Me.tb_rigor.Minimum = 5
        Me.tb_rigor.Name = "tb_rigor"
        Me.tb_rigor.Size = New System.Drawing.Size(197, 42)
        Me.tb_rigor.SmallChange = 3
        Me.tb_rigor.TabIndex = 119
        Me.tb_rigor.Value = 10
        '
        'la_rapido
        '
        Me.la_rapido.BackColor = System.Drawing.Color.Transparent
        Me.la_rapido.Cursor = System.Windows.Forms.Cursors.Default
        Me.la_rapido.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.la_rapido.ForeColor = System.Drawing.SystemColors.ControlText
        Me.la_rapido.Location = New System.Drawing.Point(138, 34)
        Me.la_rapido.Name = "la_rapido"
        Me.la_rapido.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.la_rapido.Size = New System.Drawing.Size(55, 29)
        Me.la_rapido.TabIndex = 120
        Me.la_rapido.Text = "Rápido Tolerante"
        Me.la_rapido.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'la_lento
        '
        Me.la_lento.BackColor = System.Drawing.Color.Transparent
        Me.la_lento.Cursor = System.Windows.Forms.Cursors.Default
        Me.la_lento.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.la_lento.ForeColor = System.Drawing.SystemColors.ControlText
        Me.la_lento.Location = New System.Drawing.Point(8, 32)
        Me.la_lento.Name = "la_lento"
        Me.la_lento.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.la_lento.Size = New System.Drawing.Size(54, 29)
        Me.la_lento.TabIndex = 121
        Me.la_lento.Text = "Lento Rigoroso"
        Me.la_lento.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'la_criterio
        '
        Me.la_criterio.BackColor = System.Drawing.Color.Transparent
        Me.la_criterio.Cursor = System.Windows.Forms.Cursors.Default
        Me.la_criterio.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.la_criterio.ForeColor = System.Drawing.SystemColors.ControlText
        Me.la_criterio.Location = New System.Drawing.Point(1, 75)
        Me.la_criterio.Name = "la_criterio"
        Me.la_criterio.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.la_criterio.Size = New System.Drawing.Size(192, 29)
        Me.la_criterio.TabIndex = 123
        Me.la_criterio.Text = "Critério de parada ou finalização da análise"
        '
        'cmb_parada
        '
        Me.cmb_parada.BackColor = System.Drawing.SystemColors.Window
        Me.cmb_parada.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmb_parada.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_parada.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmb_parada.Location = New System.Drawing.Point(4, 103)
        Me.cmb_parada.Name = "cmb_parada"
        Me.cmb_parada.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmb_parada.Size = New System.Drawing.Size(189, 24)
        Me.cmb_parada.TabIndex = 122
        Me.cmb_parada.Text = "Até o fim do Arquivo"
        '
        'frm_configuracoes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(198, 296)
        Me.Controls.Add(Me.la_criterio)
        Me.Controls.Add(Me.cmb_parada)
        Me.Controls.Add(Me.la_lento)
        Me.Controls.Add(Me.la_rapido)
        Me.Controls.Add(Me.tb_rigor)
        Me.Controls.Add(Me.cmd_povoa)
        Me.Controls.Add(Me.la_filtro)
        Me.Controls.Add(Me.cmb_rigor)
        Me.Controls.Add(Me.ck_desligar)
        Me.Controls.Add(Me.ck_automatico)
        Me.Controls.Add(Me.cmd_salva_config)
        Me.Controls.Add(Me.temporesposta)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.considerarresumo)
        Me.Controls.Add(Me.quantaspular)
        Me.Controls.Add(Me.quantasbuscar)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.Label12)
        Me.HelpButton = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_configuracoes"
        Me.ShowIcon = False
        Me.Text = "Configuracoes"
        CType(Me.tb_rigor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents quantaspular As ComboBox
    Public WithEvents quantasbuscar As ComboBox
    Public WithEvents Label28 As Label
    Public WithEvents Label27 As Label
    Public WithEvents Label12 As Label
    Public WithEvents considerarresumo As ComboBox
    Public WithEvents temporesposta As ComboBox
    Public WithEvents Label1 As Label
    Public WithEvents cmd_salva_config As Button
    Friend WithEvents ck_automatico As CheckBox
    Friend WithEvents ck_desligar As CheckBox
    Public WithEvents cmb_rigor As ComboBox
    Public WithEvents la_filtro As Label
    Public WithEvents cmd_povoa As Button
    Friend WithEvents tb_rigor As TrackBar
    Public WithEvents la_rapido As Label
    Public WithEvents la_lento As Label
    Public WithEvents la_criterio As Label
    Public WithEvents cmb_parada As ComboBox
End Class
