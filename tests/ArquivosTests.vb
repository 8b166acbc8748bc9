''' <summary>
''' Checks two routes into the queue of frm_arquivos, the Insere Arquivo menu and frm_processa's
''' Button3, and checks that an unregistered copy turns away a file over 200K.
''' </summary>
Public Class ArquivosTests

    <Fact>
    Public Sub Arquivos_e_Inserir_novo_Doc_enfileiram_docx_rtf_e_txt_esperando()
        Iniciar()
        Dim fila = Forms.frm_arquivos.gg
        ' Cleared first so the six expected rows start at index 0.
        fila.Rows.Clear()
        Dim nomes = {"cerrado.docx", "cerrado.rtf", "cerrado.txt"}
        ' One path is queued before each click, so each file gives a pair of rows: 0–1 docx, 2–3
        ' rtf, 4–5 txt. That order is why the path check uses nomes(i \ 2).
        For Each nome In nomes
            Respostas.Enqueue(Path.Combine(Dados, nome))
            Forms.frm_menu.FileMenu.PerformClick()
            Respostas.Enqueue(Path.Combine(Dados, nome))
            Forms.frm_processa.Button3.PerformClick()
        Next
        Assert.Equal(6, fila.RowCount)
        For i = 0 To 5
            Dim linha = fila.Rows(i)
            Assert.Matches("^\d\d/\d\d \d\d:\d\d$", CStr(linha.Cells(0).Value))
            ' All three formats of the same document show 289 in this column.
            Assert.Equal("289", CStr(linha.Cells(1).Value))
            Assert.Equal("Esperando", linha.Cells(2).Value)
            Assert.Equal(Path.Combine(Dados, nomes(i \ 2)), linha.Cells(3).Value)
        Next
        fila.Rows.Clear()
    End Sub

    <Fact>
    Public Sub Copia_nao_registrada_recusa_arquivo_de_mais_de_200K()
        Iniciar()
        Dim grande = Path.Combine(Path.GetTempPath(), "grande.txt")
        ' 200001 characters is one past 200000, just over the limit the test name gives.
        File.WriteAllText(grande, New String("a"c, 200001))
        Dim fila = Forms.frm_arquivos.gg
        Dim antes = fila.RowCount
        Respostas.Enqueue(grande)
        Forms.frm_menu.FileMenu.PerformClick()
        Assert.Equal("NOT REGISTER", Forms.frm_registrar.o_nome.Text)
        Assert.StartsWith("Seu programa não está registrado", Mensagens.Last())
        ' The refused file adds no row.
        Assert.Equal(antes, fila.RowCount)
    End Sub

End Class
