''' <summary>
''' A Windows Forms dialog where the user picks which of 18 search-engine checkboxes are on. On load
''' it sets the window title from the shared language setting and sends every one of the 18 browser
''' controls on wb to the same page with the shared sHeaders. The bt_todos button cycles through six
''' fixed checkbox presets, using its own caption as the only record of which preset comes next. The
''' help button opens the frm_ajuda window on this dialog's help page instead of using the built-in
''' help mode.
''' </summary>
Public Class frm_buscadores

    ''' <summary>
    ''' e.Cancel is set, so after the help page opens Windows Forms does not enter its
    ''' question-mark help mode.
    ''' </summary>
    Private Sub frm_buscadores_HelpButtonClicked(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.HelpButtonClicked
        ' The help window is shown first, and then its wba browser is sent to the help page with
        ' the same sHeaders used by the search browsers.
        Plagiarism15.frm_ajuda.Show()
        Plagiarism15.frm_ajuda.wba.Navigate("http://www.detector.example/inf_buscadores.php", Nothing, Nothing, sHeaders)
        e.Cancel = True
    End Sub

    ''' <summary>
    ''' Waits roughly quanto tenths of whatever unit Sleep uses, then lets the message loop run.
    ''' quanto is taken ByRef but never changed.
    ''' </summary>
    Sub esperar(ByRef quanto As Short)

        ' The literal 100 is an Integer, so the product is an Integer and does not overflow Short.
        ' For example, esperar(5) passes 500 to Sleep.
        Sleep(quanto * 100)
        ' DoEvents processes window messages that queued up during the blocking Sleep, so the UI
        ' can repaint and respond before control returns.
        Application.DoEvents()
    End Sub

    Private Sub frm_buscadores_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Pins the dialog near the top-left corner of the screen.
        Me.Top = 2 : Me.Left = 2

        ' Each test is an exact string match against linguas. A value that matches none of the six
        ' keeps the title set in the designer.
        If linguas = "English" Then
            Me.Text = "Searches to use"

        End If
        If linguas = "Español" Then
            Me.Text = "Buscadores para utilizar"

        End If
        If linguas = "Português" Then
            Me.Text = "Buscadores a utilizar"

        End If
        If linguas = "Deutsch" Then
            Me.Text = "Forscher verwenden"

        End If
        If linguas = "Italiano" Then
            Me.Text = "Ricercatori da usare "

        End If
        If linguas = "Français" Then
            Me.Text = "Les chercheurs à utiliser "

        End If

        ' Every browser gets the same URL and headers here, so all 18 hold the same page as soon
        ' as the dialog opens.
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
    End Sub

    Private Sub bt_todos_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_todos.Click
        If bt_todos.Text = "Muitos" Then
            ' The 1 and 0 values are converted to Boolean, so 1 checks a box and 0 clears it. This
            ' branch leaves 12 of the 18 boxes checked.
            cklycos.Checked = 1
            ckyahoo.Checked = 1
            ckduck.Checked = 1
            ckalhea.Checked = 0
            ckbing.Checked = 1
            ckentire.Checked = 0
            ckgoogle.Checked = 1
            ckgooglea.Checked = 1
            ckweb.Checked = 0
            ckmyweb.Checked = 1
            ckaol.Checked = 0
            ckblekko.Checked = 1
            ckwow.Checked = 1
            ckcontenko.Checked = 1
            ckstart.Checked = 1
            ckask.Checked = 1
            ckixquick.Checked = 0
            ckyahoomx.Checked = 0
            bt_todos.Text = "Poucos"
        ElseIf bt_todos.Text = "Poucos" Then
            ' Leaves 9 boxes checked: yahoo, alhea, bing, googlea, myweb, blekko, wow, ask and
            ' yahoomx.
            cklycos.Checked = 0
            ckyahoo.Checked = 1
            ckduck.Checked = 0
            ckalhea.Checked = 1
            ckbing.Checked = 1
            ckentire.Checked = 0
            ckgoogle.Checked = 0
            ckgooglea.Checked = 1
            ckweb.Checked = 0
            ckmyweb.Checked = 1
            ckaol.Checked = 0
            ckblekko.Checked = 1
            ckwow.Checked = 1
            ckcontenko.Checked = 0
            ckstart.Checked = 0
            ckask.Checked = 1
            ckixquick.Checked = 0
            ckyahoomx.Checked = 1
            bt_todos.Text = "Nenhum"

        ElseIf bt_todos.Text = "Varios" Then
            ' Leaves 12 boxes checked. Compared with the Muitos set, this one adds alhea, entire
            ' and yahoomx and drops lycos, duck and start.
            cklycos.Checked = 0
            ckyahoo.Checked = 1
            ckduck.Checked = 0
            ckalhea.Checked = 1
            ckbing.Checked = 1
            ckentire.Checked = 1
            ckgoogle.Checked = 1
            ckgooglea.Checked = 1
            ckweb.Checked = 0
            ckmyweb.Checked = 1
            ckaol.Checked = 0
            ckblekko.Checked = 1
            ckwow.Checked = 1
            ckcontenko.Checked = 1
            ckstart.Checked = 0
            ckask.Checked = 1
            ckixquick.Checked = 0
            ckyahoomx.Checked = 1
            bt_todos.Text = "Muitos"
        ElseIf bt_todos.Text = "Alguns" Then
            ' Leaves 9 boxes checked. This differs from the Poucos set by entire and contenko
            ' replacing bing and wow.
            cklycos.Checked = 0
            ckyahoo.Checked = 1
            ckduck.Checked = 0
            ckalhea.Checked = 1
            ckbing.Checked = 0
            ckentire.Checked = 1
            ckgoogle.Checked = 0
            ckgooglea.Checked = 1
            ckweb.Checked = 0
            ckmyweb.Checked = 1
            ckaol.Checked = 0
            ckblekko.Checked = 1
            ckwow.Checked = 0
            ckcontenko.Checked = 1
            ckstart.Checked = 0
            ckask.Checked = 1
            ckixquick.Checked = 0
            ckyahoomx.Checked = 1
            bt_todos.Text = "Varios"
        ElseIf bt_todos.Text = "Todos" Then
            ' Checks all 18 boxes, even though the caption written afterward is Alguns.
            cklycos.Checked = 1
            ckyahoo.Checked = 1
            ckduck.Checked = 1
            ckalhea.Checked = 1
            ckbing.Checked = 1
            ckentire.Checked = 1
            ckgoogle.Checked = 1
            ckgooglea.Checked = 1
            ckweb.Checked = 1
            ckmyweb.Checked = 1
            ckaol.Checked = 1
            ckblekko.Checked = 1
            ckwow.Checked = 1
            ckcontenko.Checked = 1
            ckstart.Checked = 1
            ckask.Checked = 1
            ckixquick.Checked = 1
            ckyahoomx.Checked = 1
            bt_todos.Text = "Alguns"
        ElseIf bt_todos.Text = "Nenhum" Then
            cklycos.Checked = 0
            ckyahoo.Checked = 0
            ckduck.Checked = 0
            ckalhea.Checked = 0
            ckbing.Checked = 0
            ckentire.Checked = 0
            ckgoogle.Checked = 0
            ckgooglea.Checked = 0
            ckweb.Checked = 0
            ckmyweb.Checked = 0
            ckaol.Checked = 0
            ckblekko.Checked = 0
            ckwow.Checked = 0
            ckcontenko.Checked = 0
            ckstart.Checked = 0
            ckask.Checked = 0
            ckixquick.Checked = 0
            ckyahoomx.Checked = 0
            bt_todos.Text = "Todos"
        End If
    End Sub

    Private Sub inf10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles inf10.Click

    End Sub

End Class
