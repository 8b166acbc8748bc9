Imports System.Text

''' <summary>What the program reads at start: the saved profile, the login and the registration key.</summary>
Public Class PerfilTests

    ''' <summary>The 18 engine boxes, the automatic and shutdown flags and the four numbers, as the profile lays them out.</summary>
    Private Shared Function Perfil() As String
        Dim c = Forms.frm_configuracoes
        ' Numbers are appended as the boxes show them. After a restart they read back with two
        ' digits each, such as 07 12 20 09.
        Return String.Concat(Caixas().Select(Function(b) If(b.Checked, "1", "0"))) & If(c.ck_automatico.Checked, "1", "0") &
            If(c.ck_desligar.Checked, "1", "0") & c.quantasbuscar.Text & c.quantaspular.Text & c.considerarresumo.Text & c.temporesposta.Text
    End Function

    Private Shared ReadOnly Perfis As String = Path.Combine(Environment.GetEnvironmentVariable("SERVIDOR_DADOS"), "perfis.txt")

    <Fact>
    Public Sub Salvar_meu_perfil_devolve_caixas_opcoes_e_numeros_no_proximo_inicio()
        ' Nothing means there was no file, so the Finally block deletes the one this test made
        ' instead of rewriting it.
        Dim antes = If(File.Exists(Perfis), File.ReadAllText(Perfis), Nothing)
        Try
            Reiniciar()
            Forms.frm_menu.ConfiguracaesToolStripMenuItem.PerformClick()
            Dim c = Forms.frm_configuracoes
            Assert.True(c.cmd_salva_config.Visible)
            Assert.Equal("Salvar meu perfil", c.cmd_salva_config.Text)
            ' One digit per engine box, in the order of Caixas.
            Dim marcar = "101010101011001100"
            Dim cx = Caixas()
            For i = 0 To 17
                cx(i).Checked = marcar(i) = "1"c
            Next
            c.ck_automatico.Checked = True
            c.ck_desligar.Checked = True
            c.quantasbuscar.Text = "7"
            c.quantaspular.Text = "12"
            c.considerarresumo.Text = "20"
            c.temporesposta.Text = "9"
            c.cmd_salva_config.PerformClick()
            ' The saved line holds two tab-separated NOT REGISTER fields, the 18 box digits, the
            ' nine digits the test expects, then each number padded to two digits: 7 becomes 07
            ' and 9 becomes 09.
            Esperar(Function() File.Exists(Perfis) AndAlso File.ReadAllText(Perfis).Contains("NOT REGISTER" & vbTab & "NOT REGISTER" & vbTab & marcar & "101111111" & "07122009"), "profile saved")
            Reiniciar()
            ' After the restart both flags read back as 11 and the numbers as 07122009.
            Assert.Equal(marcar & "11" & "07122009", Perfil())
            ' An empty box is saved as 00: the fields after it keep their places.
            Forms.frm_configuracoes.considerarresumo.Text = ""
            Forms.frm_configuracoes.cmd_salva_config.PerformClick()
            ' The third number, now empty, is written as 00, giving 07120009.
            Esperar(Function() File.ReadAllText(Perfis).Contains(vbTab & marcar & "101111111" & "07120009"), "profile saved with 00")
        Finally
            If antes Is Nothing Then File.Delete(Perfis) Else File.WriteAllText(Perfis, antes)
            Reiniciar()
        End Try
    End Sub

    <Fact>
    Public Sub Perfil_terminado_em_00000000_nao_muda_nada()
        Dim antes = If(File.Exists(Perfis), File.ReadAllText(Perfis), Nothing)
        Dim padrao = File.ReadAllText(Path.Combine(Environment.GetEnvironmentVariable("SERVIDOR_DADOS"), "buscadores.txt")).Trim()
        Try
            ' 27 ones followed by eight zeros: this profile must leave every setting at the
            ' defaults from buscadores.txt.
            File.WriteAllText(Perfis, "NOT REGISTER" & vbTab & "NOT REGISTER" & vbTab & New String("1"c, 27) & "00000000" & vbLf)
            Reiniciar()
            ' Keeps characters 0 to 18 and 20 of the defaults and everything from 27 on, dropping
            ' 19 and 21 to 26, so the string lines up with Perfil's boxes, flags and numbers.
            Assert.Equal(padrao.Substring(0, 19) & padrao.Substring(20, 1) & padrao.Substring(27), Perfil())
        Finally
            If antes Is Nothing Then File.Delete(Perfis) Else File.WriteAllText(Perfis, antes)
        End Try
    End Sub

    <Fact>
    Public Sub Com_user_txt_o_inicio_pede_a_senha_e_mostra_o_login()
        ' If user.txt is present in the application folder, the start asks for a password; the
        ' queued answer supplies it.
        Dim usuario = MyProject.Application.Info.DirectoryPath & "\user.txt"
        File.WriteAllText(usuario, "maria" & vbCrLf)
        Try
            Respostas.Enqueue("segredo")
            Reiniciar()
            Assert.Equal("maria", Forms.frm_menu.oo_login.Text)
            ' The header is Basic authentication: the ASCII of maria:segredo in Base64, ended by
            ' CRLF.
            Assert.Equal("Authorization: Basic " & Convert.ToBase64String(Encoding.ASCII.GetBytes("maria:segredo")) & vbCrLf, sHeaders)
        Finally
            File.Delete(usuario)
            Reiniciar()
        End Try
        ' Once the file is deleted and the program restarted, no login is shown.
        Assert.Equal("", Forms.frm_menu.oo_login.Text)
    End Sub

    Private Shared ReadOnly Win32 As String = MyProject.Application.Info.DirectoryPath & "\win32.txt"

    Private Shared Sub NaoRegistrado()
        Dim r = Forms.frm_registrar
        For Each rotulo In {r.o_nome, r.o_email, r.o_telefone, r.o_cidade, r.o_pais, r.o_validade}
            Assert.Equal("NOT REGISTER", rotulo.Text)
        Next
        Assert.EndsWith("  NOT REGISTER", Forms.frm_menu.Text)
    End Sub

    ''' <summary>A key of the right length made of letters: the program finds it invalid.</summary>
    Private Shared Function Chave(ByVal tamanho As Integer) As String
        ' Cycles through seven letters starting at Q, because Mod binds tighter than +: Chave(3)
        ' is QRS and Chave(8) is QRSTUVWQ.
        Return String.Concat(Enumerable.Range(0, tamanho).Select(Function(i) ChrW(AscW("Q"c) + i Mod 7)))
    End Function

    <Fact>
    Public Sub Registro_mostra_a_chave_e_trocar_grava_a_da_area_de_transferencia_de_151_a_359_caracteres()
        Iniciar()
        Dim antes = File.ReadAllText(Win32)
        Try
            Forms.frm_menu.ToolStripMenuItem1.PerformClick()
            Dim r = Forms.frm_registrar
            Assert.True(r.Visible)
            Assert.Equal(antes.TrimEnd(), r.txregistro.Text)
            NaoRegistrado()
            ' 150 and 360 lie just outside the accepted range of 151 to 359; 151 and 359 are its
            ' edges.
            For Each tamanho In {150, 360, 151, 359}
                Dim anterior = File.ReadAllText(Win32)
                Clipboard.SetText(Chave(tamanho))
                r.cmd_trocar.PerformClick()
                If tamanho = 150 OrElse tamanho = 360 Then
                    ' A rejected key leaves win32.txt byte for byte as it was.
                    Assert.Equal(anterior, File.ReadAllText(Win32))
                Else
                    ' An accepted key is written with CRLF and shown in the box, and the clipboard
                    ' is left holding a single space.
                    Assert.Equal(Chave(tamanho) & vbCrLf, File.ReadAllText(Win32))
                    Assert.Equal(Chave(tamanho), r.txregistro.Text)
                    Assert.Equal(" ", Clipboard.GetText())
                End If
                ' A letter key is never valid, so every label still reads NOT REGISTER.
                NaoRegistrado()
            Next
        Finally
            File.WriteAllText(Win32, antes)
            ' A new Registro window no longer holds what the start decoded: start again.
            Reiniciar()
        End Try
    End Sub

End Class
