<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' What the tests share: a click as the user gives it, a user who answers the program's modal
''' dialogs (message, input and file boxes), and a wait that lets the forms work meanwhile.
''' </summary>
Module Program

    ''' <summary>The texts of the message boxes that the program showed, in order.</summary>
    Public ReadOnly Mensagens As New List(Of String)

    ''' <summary>
    ''' Answers for the next dialogs, in order: a message box presses the button with this text
    ''' (its first button when none is queued), an input box gets this text, a file box this path
    ''' (it is cancelled when none is queued).
    ''' </summary>
    Public ReadOnly Respostas As New Queue(Of String)

    <ThreadStatic> Private vigia As Timer

    ''' <summary>Raises the control's Click the way a mouse click does, labels included.</summary>
    Sub Clique(ByVal controle As Control)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(controle, {EventArgs.Empty})
    End Sub

    ''' <summary>Starts answering dialogs on this thread (its timer ticks inside their loops).</summary>
    Sub Vigiar()
        If vigia IsNot Nothing Then Return
        vigia = New Timer With {.Interval = 150}
        AddHandler vigia.Tick, AddressOf Responder
        vigia.Start()
    End Sub

    Private Sub Responder(ByVal sender As Object, ByVal e As EventArgs)
        For Each f In Application.OpenForms.Cast(Of Form)().ToList()
            If Not f.Modal OrElse Not f.Visible Then Continue For
            Dim botoes = f.Controls.OfType(Of Button)().ToList()
            Dim resposta = If(Respostas.Count > 0, Respostas.Dequeue(), Nothing)
            Select Case f.GetType().Name
                Case "MessageBoxForm"
                    Mensagens.Add(CStr(f.GetType().GetField("msgbox_text", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(f)))
                    Call If(botoes.FirstOrDefault(Function(b) b.Text = resposta), botoes.First()).PerformClick()
                Case "DialogForm"
                    If resposta Is Nothing Then botoes.First(Function(b) b.Text = "Cancel").PerformClick() : Continue For
                    f.Controls.OfType(Of ComboBox)().First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle <> ComboBoxStyle.DropDownList).Text = resposta
                    botoes.First(Function(b) b.Text = "Open" OrElse b.Text = "Save").PerformClick()
                Case Else
                    f.Controls.OfType(Of TextBox)().First().Text = resposta
                    f.AcceptButton.PerformClick()
            End Select
        Next
    End Sub

    ''' <summary>Lets the program work until the condition holds; fails after the given seconds.</summary>
    Sub Esperar(ByVal condicao As Func(Of Boolean), ByVal oque As String, Optional ByVal segundos As Integer = 20)
        Dim limite = Date.Now.AddSeconds(segundos)
        Do Until condicao()
            If Date.Now > limite Then Assert.True(False, "did not happen in " & segundos & " s: " & oque)
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
    End Sub

    ''' <summary>Runs xdotool on the given screen; its output's first line.</summary>
    Function Xdotool(ByVal tela As String, ByVal argumentos As String) As String
        Dim psi As New ProcessStartInfo("xdotool", argumentos) With {.UseShellExecute = False, .RedirectStandardOutput = True}
        psi.EnvironmentVariables("DISPLAY") = tela
        Using x = Process.Start(psi)
            Dim saida = x.StandardOutput.ReadToEnd()
            x.WaitForExit(10000)
            Return saida.Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).FirstOrDefault()
        End Using
    End Function

    ''' <summary>The folder of the test documents.</summary>
    Public ReadOnly Dados As String = Path.Combine(Path.GetDirectoryName(GetType(Program).Assembly.Location), "dados")

    ''' <summary>
    ''' Starts the program on this thread as its Main does (frm_menu is the main form), unless it
    ''' runs already, and waits until its start-up has read the server's pages.
    ''' </summary>
    Sub Iniciar()
        Vigiar()
        If Forms.frm_menu.Visible Then Return
        Forms.frm_menu.Show()
        Esperar(Function() Forms.frm_menu.w_banco.ReadyState = WebBrowserReadyState.Complete AndAlso
                    Forms.frm_menu.w_atual.ReadyState = WebBrowserReadyState.Complete AndAlso
                    Forms.frm_menu.webaux2.ReadyState = WebBrowserReadyState.Complete, "start-up pages read")
    End Sub

    ''' <summary>Ends the program (its MDI children go with the main window) and starts it again.</summary>
    Sub Reiniciar()
        If Forms.frm_menu.Visible Then Forms.frm_menu.Close()
        Forms.frm_menu = Nothing
        Iniciar()
    End Sub

    ''' <summary>The 18 engine check boxes of Buscadores, in the order of the flags and the profile.</summary>
    Function Caixas() As CheckBox()
        Dim f = Forms.frm_buscadores
        Return {f.cklycos, f.ckyahoo, f.ckduck, f.ckalhea, f.ckbing, f.ckentire, f.ckgoogle, f.ckgooglea, f.ckweb,
                f.ckmyweb, f.ckaol, f.ckblekko, f.ckwow, f.ckcontenko, f.ckstart, f.ckask, f.ckixquick, f.ckyahoomx}
    End Function

End Module
