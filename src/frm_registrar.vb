''' <summary>
''' Registration form that takes a pasted key from the clipboard, saves it as win32.txt beside the
''' executable, then parses it into name, phone, email, city, country and validity fields. trocar
''' accepts the clipboard text only when its trimmed length is 151 to 359 characters, writes it to
''' the file and calls registro; the Load handler runs trocar, then registro, then localizes the
''' labels from linguas. registro reads the key back from the file, checks fixed markers at computed
''' offsets, and on success decodes each length-prefixed segment with a character substitution. It
''' shares state with other forms through linguas, sHeaders, o_senha, frm_menu.oo_login and
''' frm_configuracoes.cmd_salva_config.
''' </summary>
Public Class frm_registrar
    ''' <summary>
    ''' Untyped holder for the trimmed clipboard text, used only for the length test in trocar.
    ''' </summary>
    Dim xxx
    Sub trocar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_trocar.Click
        trocar()
    End Sub
    Sub trocar()
        ' Only the trimmed length is tested; the untrimmed clipboard text is what gets written to
        ' the file.
        xxx = Trim(My.Computer.Clipboard.GetText)
        ' The window is 151 to 359 characters inclusive; an empty clipboard gives length 0, so
        ' nothing is written and registro is not called from here.
        If Len(xxx) > 150 And Len(xxx) < 360 Then
        txregistro.Text = My.Computer.Clipboard.GetText
        ' The old file is deleted first so it ends up holding only the new key.
        If Dir(My.Application.Info.DirectoryPath & "\" & "win32.txt") <> "" Then Kill(My.Application.Info.DirectoryPath & "\" & "win32.txt")
        ' File number 1 is also used by registro, so FileClose must run before registro is called,
        ' which the order here ensures.
        FileOpen(1, My.Application.Info.DirectoryPath & "\" & "win32.txt", OpenMode.Output)
        PrintLine(1, txregistro.Text)
        FileClose(1)
        ' The key is removed from the clipboard by setting it to a single space twice, with
        ' Sleep(1) between the two calls.
        My.Computer.Clipboard.SetText(" ")
        Sleep(1)
        My.Computer.Clipboard.SetText(" ")
        ' registro re-reads the key from the file just written rather than from the textbox.
        registro()
        End If
    End Sub
    ''' <summary>
    ''' Opens the help form with sHeaders as extra request headers, which registro may have set to a
    ''' Basic Authorization header; e.Cancel = True stops the form's own help mode.
    ''' </summary>
    Private Sub frm_registro_HelpButtonClicked(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.HelpButtonClicked
        frm_ajuda.Show()
        frm_ajuda.wba.Navigate("http://www.product-site.example/inf_registro.php", Nothing, Nothing, sHeaders)
        e.Cancel = True
    End Sub

    Private Sub frm_registro_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' trocar may already have run registro; registro runs again here regardless, so a key
        ' saved earlier in win32.txt is shown even when the clipboard holds none.
        trocar()
        registro()
        ' Each comparison is an exact string match; if linguas matches none of the six names, the
        ' labels keep their designer text.
        If linguas = "English" Then
            la_telefone.Text = "Phone mumber"
            la_nome.Text = "Registered to"
            la_key.Text = "Key of user"
            la_chave.Text = "Key of register"
            la_email.Text = "Email of user"
            la_validade.Text = "Date Validaty"
            la_cidade.Text = "City"
            la_pais.Text = "Country"
            cmd_adquirir.Text = "To buy a key"
            Me.Text = "Key of user"
        End If
        If linguas = "Español" Then
            la_telefone.Text = "Número de teléfono"
            la_nome.Text = "Registrado a"
            la_key.Text = "Clave de usuario"
            la_chave.Text = "Clave de registro"
            la_email.Text = "Email"
            la_validade.Text = "Data de validad"
            la_cidade.Text = "Ciudad"
            la_pais.Text = "Pais"
            cmd_adquirir.Text = "Para comprar una clave"
            Me.Text = "Clave de usuario"
        End If
        If linguas = "Português" Then
            la_telefone.Text = "Número do telefone"
            la_nome.Text = "Registrado em nome de"
            la_key.Text = "Chave do usuário"
            la_chave.Text = "Chave de registro"
            la_email.Text = "Email do usuario"
            la_validade.Text = "Data de validade"
            la_cidade.Text = "Cidade"
            la_pais.Text = "País"
            cmd_adquirir.Text = "Como adquirir um registro"
            Me.Text = "Chave do usuário"
        End If
        If linguas = "Deutsch" Then
            la_telefone.Text = "Telefonnummer"
            la_nome.Text = "Eingetragen im Namen"
            la_key.Text = "Benutzer wechseln"
            la_chave.Text = "Registry Key"
            la_email.Text = "E-Mail-Benutzer"
            la_validade.Text = "Ablaufdatum"
            la_cidade.Text = "City"
            la_pais.Text = "Country"
            cmd_adquirir.Text = "Um einen Eintrag zu kaufen"
            Me.Text = "Benutzer wechseln"
        End If
        If linguas = "Italiano" Then
            la_telefone.Text = "Numero di telefono"
            la_nome.Text = "Registrato a nome di"
            la_key.Text = "Cambia utente"
            la_chave.Text = "Chiave del registro"
            la_email.Text = "Email di user"
            la_validade.Text = "Data di scadenza"
            la_cidade.Text = "Cittá"
            la_pais.Text = "Nazione"
            cmd_adquirir.Text = "Per comprare un record"
            Me.Text = "Cambia utente"
        End If
        If linguas = "Français" Then
            la_telefone.Text = "Numéro de téléphone"
            la_nome.Text = "Inscrit dans le nom de"
            la_key.Text = "Changer d'utilisateur"
            la_chave.Text = "Clé de Registre"
            la_email.Text = "E-mail Utilisateur"
            la_validade.Text = "Date d'expiration"
            la_cidade.Text = "City"
            la_pais.Text = "Pays"
            cmd_adquirir.Text = "Pour acheter un dossier"
            Me.Text = "Changer d'utilisateur"
        End If
    End Sub
    Sub registro()
        ' senha1 is an Object so that Input can fill it and the later concatenations and Substring
        ' calls bind late.
        Dim pp As String, senha1 As Object = ""
        ' The login prompt happens only when oo_login holds fewer than 3 characters; sHeaders
        ' becomes the header string only when user.txt exists.
        If Len(frm_menu.oo_login.Text) < 3 Then
            sHeaders = 1
            frm_menu.oo_login.Text = ""
            If Dir(My.Application.Info.DirectoryPath & "\" & "user.txt") <> "" Then
                FileOpen(1, My.Application.Info.DirectoryPath & "\" & "user.txt", OpenMode.Input)
                ' Input reads the first delimited field of user.txt, which becomes the user name
                ' shown in oo_login.
                Input(1, senha1)
                FileClose(1)
                frm_menu.oo_login.Text = senha1
                o_senha = InputBox("Qual a senha do usuario " + (senha1) + " ?")
                ' user:password is ASCII-encoded and Base64'd into a Basic Authorization header
                ' ending in CRLF; for example "ab:cd" becomes "YWI6Y2Q=".
                pp = senha1 + ":" + o_senha
                sHeaders = "Authorization: Basic " & Convert.ToBase64String(System.Text.Encoding.ASCII.GetBytes(pp)) & vbCrLf
            End If
        End If
        senha1 = ""
        ' With no win32.txt, the field texts and menu title are left as they were.
        If Dir(My.Application.Info.DirectoryPath & "\" & "win32.txt") <> "" Then
            Dim kk, aa, cc, ii, pos1, pos2, pos3, pos4, pos5, pos6, spos1, spos2, spos3, spos4, spos5, spos6, a, i As Integer
            FileOpen(1, My.Application.Info.DirectoryPath & "\" & "win32.txt", OpenMode.Input)
            Input(1, senha1)
            FileClose(1)
            ' A stored value shorter than 100 characters is replaced by the built-in key string
            ' before parsing.
            If Len(senha1) < 100 Then senha1 = "DK94GEPZBECDEFTG830281812PKQEVB0MTYGHINKWUTVIGVTBC2905KULGMUNWOCN7405GIOFCFKINBH3803PUQNVAS3803PPQIVYC5610LVQCGSJYSNGVLRJRKOPGJKRMTK011110"
            txregistro.Text = senha1
            cc = 21
            ' Layout: the two digits at 21 must read 19; the two digits at 23 give spos1, the
            ' name's character count, and its 2*spos1 characters start at 25. Val returns 0 for
            ' non-digits, which yields an empty segment.
            pos1 = Val(senha1.ToString.Substring(cc, 2))   'posicao1
            aa = 23
            spos1 = Val(senha1.ToString.Substring(aa, 2))
            ' Each next header starts 5 characters after the previous segment ends; with spos1 =
            ' 4, pos2 = 23 + 8 + 5 = 36, the name occupies 25 to 32 and the marker checked later
            ' sits at 33 to 35.
            pos2 = aa + spos1 * 2 + 5 'posicao2
            spos2 = Val(senha1.ToString.Substring(pos2, 2))
            ' pos3 through pos6 repeat the same sum with one more segment each, so one wrong count
            ' shifts every later offset; an offset past the end makes Substring throw, which
            ' nothing here catches.
            pos3 = aa + spos1 * 2 + 5 + spos2 * 2 + 5     'posicao3
            spos3 = Val(senha1.ToString.Substring(pos3, 2))
            pos4 = aa + spos1 * 2 + 5 + spos2 * 2 + 5 + spos3 * 2 + 5  'posicao4
            spos4 = Val(senha1.ToString.Substring(pos4, 2))
            pos5 = aa + spos1 * 2 + 5 + spos2 * 2 + 5 + spos3 * 2 + 5 + spos4 * 2 + 5  'posicao5
            spos5 = Val(senha1.ToString.Substring(pos5, 2))
            pos6 = aa + spos1 * 2 + 5 + spos2 * 2 + 5 + spos3 * 2 + 5 + spos4 * 2 + 5 + spos5 * 2 + 5 'posicao6
            spos6 = Val(senha1.ToString.Substring(pos6, 2))
            ' a is a failure flag; every check runs even after one has failed.
            a = 0
            If senha1.ToString.Substring(6, 2) <> "PZ" Then a = 1
            If pos1 <> 19 Then a = 1
            ' Each header must be preceded by its own fixed three-character marker.
            If senha1.ToString.Substring(pos2 - 3, 3) <> "C29" Then a = 1 'posicao2
            If senha1.ToString.Substring(pos3 - 3, 3) <> "N74" Then a = 1 'posicao3
            If senha1.ToString.Substring(pos4 - 3, 3) <> "H38" Then a = 1 'posicao4
            If senha1.ToString.Substring(pos5 - 3, 3) <> "S38" Then a = 1 'posicao5
            If senha1.ToString.Substring(pos6 - 3, 3) <> "C56" Then a = 1 'posicao6
            ' Fields are reset before the verdict so a failed key leaves no earlier decoded data
            ' on screen.
            o_nome.Text = "NOT REGISTER"
            o_email.Text = "NOT REGISTER"
            o_telefone.Text = "NOT REGISTER"
            o_pais.Text = "NOT REGISTER"
            o_cidade.Text = "NOT REGISTER"
            o_validade.Text = "NOT REGISTER"
            If linguas = "English" Then frm_menu.Text = "Plagiarism Combat " + Me.ProductVersion + "  " + o_nome.Text
            If linguas = "Español" Then frm_menu.Text = "Plagio Combat " + Me.ProductVersion + "  " + o_nome.Text
            If linguas = "Português" Then frm_menu.Text = "Farejador de plágio " + Me.ProductVersion + "  " + o_nome.Text
            If linguas = "Deutsch" Then frm_menu.Text = "Plagiarism Combat " + Me.ProductVersion + "  " + o_nome.Text
            If linguas = "Italiano" Then frm_menu.Text = "Plagio Combat " + Me.ProductVersion + "  " + o_nome.Text
            If linguas = "Français" Then frm_menu.Text = "Plagiat Combat " + Me.ProductVersion + "  " + o_nome.Text

            ' On failure the save-settings button on frm_configuracoes is hidden and the menu
            ' keeps the not-registered title.
            If a > 0 Then
                o_nome.Text = "NOT REGISTER"
                frm_configuracoes.cmd_salva_config.Visible = False
                Exit Sub
            Else
                frm_configuracoes.cmd_salva_config.Visible = True
                o_nome.Text = ""
                ' Only the first character of each pair is decoded and the second is skipped; for
                ' example "JxCy" gives J to H and C to A, so "HA".
                pp = senha1.ToString.Substring(aa + 2, spos1 * 2)
                For kk = 1 To spos1 * 2 Step 2
                    ' Name table: A to X, B to Z, 0 to space, anything above B shifted down two
                    ' codes; other characters below B add nothing.
                    If Chr(Asc(Microsoft.VisualBasic.Strings.Left(pp, 1))) = "A" Then o_nome.Text = o_nome.Text + ("X")
                    If Chr(Asc(Microsoft.VisualBasic.Strings.Left(pp, 1))) = "B" Then o_nome.Text = o_nome.Text + ("Z")
                    If Chr(Asc(Microsoft.VisualBasic.Strings.Left(pp, 1))) = "0" Then o_nome.Text = o_nome.Text + (" ")
                    If Chr(Asc(Microsoft.VisualBasic.Strings.Left(pp, 1))) > "B" Then o_nome.Text = o_nome.Text + (Chr(Asc(Microsoft.VisualBasic.Strings.Left(pp, 1)) - 2))
                    ' Dropping two characters per pass keeps pp aligned with the loop, which runs
                    ' spos1 times.
                    pp = pp.ToString.Substring(2, pp.ToString.Length - 2)
                Next

                ' The menu title is rebuilt now that the decoded name is known.
                If linguas = "English" Then frm_menu.Text = "Plagiarism Combat " + Me.ProductVersion + "  " + o_nome.Text
                If linguas = "Español" Then frm_menu.Text = "Plagio Combat " + Me.ProductVersion + "  " + o_nome.Text
                If linguas = "Português" Then frm_menu.Text = "Farejador de plágio " + Me.ProductVersion + "  " + o_nome.Text
                If linguas = "Deutsch" Then frm_menu.Text = "Plagiarism Combat " + Me.ProductVersion + "  " + o_nome.Text
                If linguas = "Italiano" Then frm_menu.Text = "Plagio Combat " + Me.ProductVersion + "  " + o_nome.Text
                If linguas = "Français" Then frm_menu.Text = "Plagiat Combat " + Me.ProductVersion + "  " + o_nome.Text

                o_telefone.Text = ""
                ' Phone table: Z gives 0 and anything below Z is shifted down 26 codes, so K (75)
                ' gives 1 (49) and S (83) gives 9 (57).
                pp = senha1.ToString.Substring(pos2 + 2, spos2 * 2)
                For ii = 1 To spos2 * 2 Step 2
                    If Chr(Asc(Microsoft.VisualBasic.Strings.Left(pp, 1))) = "Z" Then o_telefone.Text = o_telefone.Text + ("0")
                    If Chr(Asc(Microsoft.VisualBasic.Strings.Left(pp, 1))) < "Z" Then o_telefone.Text = o_telefone.Text + (Chr(Asc(Microsoft.VisualBasic.Strings.Left(pp, 1)) - 26))
                    pp = pp.ToString.Substring(2, pp.ToString.Length - 2)
                Next

                o_email.Text = ""
                ' Email table: digits 1 to 6 give X, Z, ., @, -, _ and anything above B shifts
                ' down two; digits sort below B, so none adds twice.
                pp = senha1.ToString.Substring(pos3 + 2, spos3 * 2)
                For i = 1 To spos3 * 2 Step 2
                    If Chr(Asc(Microsoft.VisualBasic.Strings.Left(pp, 1))) = "1" Then o_email.Text = o_email.Text + ("X")
                    If Chr(Asc(Microsoft.VisualBasic.Strings.Left(pp, 1))) = "2" Then o_email.Text = o_email.Text + ("Z")
                    If Chr(Asc(Microsoft.VisualBasic.Strings.Left(pp, 1))) = "3" Then o_email.Text = o_email.Text + (".")
                    If Chr(Asc(Microsoft.VisualBasic.Strings.Left(pp, 1))) = "4" Then o_email.Text = o_email.Text + ("@")
                    If Chr(Asc(Microsoft.VisualBasic.Strings.Left(pp, 1))) = "5" Then o_email.Text = o_email.Text + ("-")
                    If Chr(Asc(Microsoft.VisualBasic.Strings.Left(pp, 1))) = "6" Then o_email.Text = o_email.Text + ("_")
                    If Chr(Asc(Microsoft.VisualBasic.Strings.Left(pp, 1))) > "B" Then o_email.Text = o_email.Text + (Chr(Asc(Microsoft.VisualBasic.Strings.Left(pp, 1)) - 2))
                    pp = pp.ToString.Substring(2, pp.ToString.Length - 2)
                Next

                o_cidade.Text = ""
                ' City uses the same table as the name.
                pp = senha1.ToString.Substring(pos4 + 2, spos4 * 2)
                For kk = 1 To spos4 * 2 Step 2
                    If Chr(Asc(Microsoft.VisualBasic.Strings.Left(pp, 1))) = "A" Then o_cidade.Text = o_cidade.Text + ("X")
                    If Chr(Asc(Microsoft.VisualBasic.Strings.Left(pp, 1))) = "B" Then o_cidade.Text = o_cidade.Text + ("Z")
                    If Chr(Asc(Microsoft.VisualBasic.Strings.Left(pp, 1))) = "0" Then o_cidade.Text = o_cidade.Text + (" ")
                    If Chr(Asc(Microsoft.VisualBasic.Strings.Left(pp, 1))) > "B" Then o_cidade.Text = o_cidade.Text + (Chr(Asc(Microsoft.VisualBasic.Strings.Left(pp, 1)) - 2))
                    pp = pp.ToString.Substring(2, pp.ToString.Length - 2)
                Next

                o_pais.Text = ""
                ' Country uses the same table as the name.
                pp = senha1.ToString.Substring(pos5 + 2, spos5 * 2)
                For ii = 1 To spos5 * 2 Step 2
                    If Chr(Asc(Microsoft.VisualBasic.Strings.Left(pp, 1))) = "A" Then o_pais.Text = o_pais.Text + ("X")
                    If Chr(Asc(Microsoft.VisualBasic.Strings.Left(pp, 1))) = "B" Then o_pais.Text = o_pais.Text + ("Z")
                    If Chr(Asc(Microsoft.VisualBasic.Strings.Left(pp, 1))) = "0" Then o_pais.Text = o_pais.Text + (" ")
                    If Chr(Asc(Microsoft.VisualBasic.Strings.Left(pp, 1))) > "B" Then o_pais.Text = o_pais.Text + (Chr(Asc(Microsoft.VisualBasic.Strings.Left(pp, 1)) - 2))
                    pp = pp.ToString.Substring(2, pp.ToString.Length - 2)
                Next

                o_validade.Text = ""
                ' Validity only shifts characters below Z down 26 codes, so L gives 2; Z and above
                ' add nothing.
                pp = senha1.ToString.Substring(pos6 + 2, spos6 * 2)
                For kk = 1 To spos6 * 2 Step 2
                    If (Chr(Asc(Microsoft.VisualBasic.Strings.Left(pp, 1))) < "Z") Then o_validade.Text = o_validade.Text + (Chr(Asc(Microsoft.VisualBasic.Strings.Left(pp, 1)) - 26))
                    pp = pp.ToString.Substring(2, pp.ToString.Length - 2)
                Next
            End If
        End If
    End Sub
End Class
