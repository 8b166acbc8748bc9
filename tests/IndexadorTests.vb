Imports System.IO.Compression

''' <summary>
''' The local index. Under Mono "C:\docs" is a folder of that literal name in the working directory
''' (tests/bin/Debug here), and the index files are files named "C:\docs\indices\*.dat" there.
''' </summary>
Public Class IndexadorTests

    ' Sentences of made-up words, accented letters among them, the same for the same seed;
    ' paragraphs end in CR LF.
    Private Shared Function Texto(ByVal semente As Integer, ByVal paragrafos As Integer) As String
        Const Letras = "abcdefghijklmnopqrstuvwxyzáâãçéêíóôõú"
        Dim r As New Random(semente), s As New Text.StringBuilder
        For p = 1 To paragrafos
            For palavra = 1 To 120
                For letra = 1 To r.Next(2, 9) : s.Append(Letras(r.Next(Letras.Length))) : Next
                s.Append(If(palavra Mod 12 = 0, ". ", " "))
            Next
            s.Append(vbCrLf)
        Next
        Return s.ToString()
    End Function

    ' Writes a .docx, an .rtf and a .txt, each over 3000 bytes, and a short .txt into the folder;
    ' returns the texts of the first three by their paths as the program lists them.
    Private Shared Function CriarDocumentos(ByVal pasta As String) As Dictionary(Of String, String)
        Directory.CreateDirectory(pasta)
        Dim textos As New Dictionary(Of String, String)
        For Each nome In {"artigo.docx", "resumo.rtf", "tese.txt"}
            Dim t = Texto(textos.Count, 8).TrimEnd(vbCr, vbLf), arq = pasta & "/" & nome
            Select Case Path.GetExtension(nome)
                Case ".docx"
                    Dim xml = Path.Combine(Path.GetTempPath(), "docx-indexador")
                    Directory.CreateDirectory(xml & "/word")
                    File.WriteAllText(xml & "/word/document.xml", "<w:document xmlns:w=""http://schemas.openxmlformats.org/wordprocessingml/2006/main""><w:body><w:p><w:r><w:t>" &
                                      t.Replace(vbCrLf, "</w:t></w:r></w:p><w:p><w:r><w:t>") & "</w:t></w:r></w:p></w:body></w:document>")
                    ZipFile.CreateFromDirectory(xml, arq)
                    Directory.Delete(xml, True)
                Case ".rtf"
                    File.WriteAllText(arq, "{\rtf1\ansi " & t.Replace(vbCrLf, "\par ") & "}", Text.Encoding.GetEncoding(1252))
                Case Else
                    File.WriteAllText(arq, t)
            End Select
            Assert.True(New FileInfo(arq).Length > 3000)
            textos.Add(arq, t.Replace(vbCrLf, vbCr))
        Next
        File.WriteAllText(pasta & "/curto.txt", Texto(9, 1))
        Return textos
    End Function

    Private Shared Sub Limpar()
        For Each pasta In {"C:\docs", "C:\docs\indices", "C:\trabalhos"}
            If Directory.Exists(pasta) Then Directory.Delete(pasta, True)
        Next
        For Each f In Directory.GetFiles(".").Where(Function(a) a.Contains("C:\docs\indices\"))
            File.Delete(f)
        Next
    End Sub

    ' Checks that each entry of indice.dat spans its document's text in its data file; returns
    ' the entries' data file numbers, in the order of the entries.
    Private Shared Function Entradas(ByVal textos As Dictionary(Of String, String)) As List(Of String)
        Dim numeros As New List(Of String)
        For Each linha In File.ReadAllLines("C:\docs\indices\indice.dat").Skip(1)
            ' Data file number and 1-based start, number and end, path.
            Dim m = Text.RegularExpressions.Regex.Match(linha, "^\[(\d\d)(\d{7}) \1(\d{7}) (.+)\]$")
            Dim ini = CInt(m.Groups(2).Value), fim = CInt(m.Groups(3).Value)
            Dim dados = File.ReadAllText("C:\docs\indices\dados" & m.Groups(1).Value & ".dat")
            Assert.Equal(textos(m.Groups(4).Value), dados.Substring(ini - 1, fim - ini + 1).TrimEnd(vbCr))
            numeros.Add(m.Groups(1).Value)
        Next
        Assert.Equal(textos.Count, numeros.Count)
        Return numeros
    End Function

    <Fact>
    Public Sub Indexador_lista_a_arvore_e_Indexar_grava_bases_dados_e_indice()
        Iniciar()
        Try
            Limpar()
            ' Before the folder exists: the error is told and the tree holds the folder alone.
            Forms.frm_menu.IndexadorToolStripMenuItem.PerformClick()
            Assert.StartsWith("ocorreu um erro: ", Mensagens.Last())
            Assert.Equal({"C:\docs"}, Forms.frm_indexador.lista_dir.Items.Cast(Of String)())
            Forms.frm_indexador.Close()

            Dim textos = CriarDocumentos("C:\docs")
            Forms.frm_menu.IndexadorToolStripMenuItem.PerformClick()
            Dim f = Forms.frm_indexador
            Dim itens = f.lista_dir.Items.Cast(Of String)().ToList()
            Assert.Equal("C:\docs", itens(0))
            Assert.Equal(textos.Keys.Select(Function(k) "  " & k).OrderBy(Function(k) k), itens.Skip(1).OrderBy(Function(k) k))
            Assert.StartsWith("Index Local - 3 arquivos local.", f.Text)

            Respostas.Enqueue("Yes")
            Clique(f.Button1)
            Assert.Equal("Indexar o diretório C:\docs ?", Mensagens.Last())
            Assert.Equal("Arquivos indexados", f.info.Text)
            Assert.True(File.Exists("C:\docs\indices\bases.dat"))
            Assert.Equal("[[00]]{{000003}}", File.ReadLines("C:\docs\indices\indice.dat").First())
            Assert.Equal({"00", "00", "00"}, Entradas(textos))
            f.Close()

            Forms.frm_menu.IndexadorToolStripMenuItem.PerformClick()
            Assert.Equal("Index Local - 0 arquivos local. 3 indexados.", Forms.frm_indexador.Text)
            Forms.frm_indexador.Close()
        Finally
            Limpar()
        End Try
    End Sub

    ' As a user does it: Indexador opened before there is an index, Indexar, then Processar.
    <Fact>
    Public Sub Processar_com_Local_lista_o_documento_indexado_que_foi_copiado()
        Iniciar()
        Dim b = Forms.frm_buscadores
        Dim caixas = b.Controls.OfType(Of CheckBox)().ToList(), marcadas = caixas.Select(Function(c) c.Checked).ToList()
        Dim rigor = Forms.frm_configuracoes.cmb_rigor, rigorAntes = rigor.Text
        Try
            Limpar()
            Dim textos = CriarDocumentos("C:\docs")
            Forms.frm_menu.IndexadorToolStripMenuItem.PerformClick()
            Respostas.Enqueue("Yes")
            Clique(Forms.frm_indexador.Button1)
            Forms.frm_indexador.Close()

            Dim copia = "C:\trabalhos/copia.txt", origem = textos("C:\docs/tese.txt").Split(vbCr)
            Directory.CreateDirectory("C:\trabalhos")
            File.WriteAllText(copia, "Texto do aluno sobre o tema. " & origem(2) & vbCrLf & origem(5) & vbCrLf)
            Forms.frm_arquivos.gg.Rows.Clear()
            Respostas.Enqueue(Path.GetFullPath(copia))
            Forms.frm_menu.FileMenu.PerformClick()
            For Each c In caixas : c.Checked = c Is b.cklocal : Next
            ' "50% ..." would keep half of one suspect: none.
            rigor.SelectedIndex = 0
            Clique(Forms.frm_processa.cmd_processa)

            Dim es = Forms.frm_estatisticas.es
            Assert.Equal(1, es.RowCount)
            Assert.Equal("C:\docs/tese.txt", es.Item(1, 0).Value)
            Assert.True(CInt(es.Item(0, 0).Value) >= 6)
            Assert.Equal("Local", Plagiarism15.Module1.e_bus(1))
            Dim w = CreateObject("Word.Application")
            w.Documents.Open(Path.GetFullPath("C:\trabalhos/copia_ANALISADO.doc"), , True)
            Dim relatorio As String = w.ActiveDocument.Content.Text
            w.Quit()
            Assert.Contains("{C:\docs/tese.txt}", relatorio)
            Assert.Contains("| C:\docs/tese.txt", relatorio)
        Finally
            For i = 0 To caixas.Count - 1 : caixas(i).Checked = marcadas(i) : Next
            rigor.Text = rigorAntes
            Limpar()
        End Try
    End Sub

    ' Past 1,500,000 characters the text goes on in the next data file, from position 1; the
    ' subfolder is listed after the folder's own files.
    <Fact>
    Public Sub Indexar_passa_de_1500000_caracteres_para_o_arquivo_dados01()
        Iniciar()
        Try
            Limpar()
            Dim textos = CriarDocumentos("C:\docs/novos")
            Dim acervo = Texto(7, 2400)
            File.WriteAllText("C:\docs/acervo.txt", acervo)
            textos.Add("C:\docs/acervo.txt", acervo.TrimEnd(vbCr, vbLf).Replace(vbCrLf, vbCr))
            Forms.frm_menu.IndexadorToolStripMenuItem.PerformClick()
            Respostas.Enqueue("Yes")
            Clique(Forms.frm_indexador.Button1)
            Forms.frm_indexador.Close()
            Assert.Equal("[[01]]{{000004}}", File.ReadLines("C:\docs\indices\indice.dat").First())
            Assert.Equal({"00", "01", "01", "01"}, Entradas(textos))
        Finally
            Limpar()
        End Try
    End Sub

End Class
