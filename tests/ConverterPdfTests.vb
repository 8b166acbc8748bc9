''' <summary>
''' Runs the PDF conversion from the menu with a converter placed in the host's own folder, waits
''' until the converter writes the text file, then queues that file through Insere Arquivo and
''' checks its new row.
''' </summary>
Public Class ConverterPdfTests

    <Fact>
    Public Sub Converter_PDF_gera_o_txt_que_Arquivos_enfileira()
        Iniciar()
        ' The program starts Application.StartupPath & "\pdftotext.exe": the test host's folder here.
        Dim conversor = Path.Combine(Application.StartupPath, "pdftotext.exe")
        Dim pasta = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "converter_pdf")).FullName
        Dim pdf = Path.Combine(pasta, "cerrado.pdf")
        Dim txt = Path.Combine(pasta, "cerrado.txt")
        Dim fila = Forms.frm_arquivos.gg
        Dim antes = fila.RowCount
        Try
            ' The converter is copied with overwrite from the folder above Dados, and the Finally
            ' block deletes it so later tests do not find it there.
            File.Copy(Path.Combine(Path.GetDirectoryName(Dados), "pdftotext.exe"), conversor, True)
            File.Copy(Path.Combine(Dados, "cerrado.pdf"), pdf, True)
            ' Removing any old output makes the wait below prove a fresh conversion.
            File.Delete(txt)
            Respostas.Enqueue(pdf)
            Forms.frm_menu.ConverterPDFToolStripMenuItem.PerformClick()
            Assert.Equal("Ao Final da conversão feche o conversor e analise o arquivo TXT", Mensagens.Last())
            ' The conversion finishes apart from the click, so the test polls for the file and a
            ' known sentence from the PDF.
            Esperar(Function() File.Exists(txt) AndAlso File.ReadAllText(txt).Contains("O cerrado ocupa o centro do Brasil."), "the converter writes cerrado.txt")
            Respostas.Enqueue(txt)
            Forms.frm_menu.FileMenu.PerformClick()
            ' The new row lands at index antes, after any rows already present.
            Assert.Equal(antes + 1, fila.RowCount)
            Assert.Equal("Esperando", fila.Rows(antes).Cells(2).Value)
            Assert.Equal(txt, fila.Rows(antes).Cells(3).Value)
        Finally
            ' Only the row this test added is removed.
            If fila.RowCount > antes Then fila.Rows.RemoveAt(antes)
            File.Delete(conversor)
            Directory.Delete(pasta, True)
        End Try
    End Sub

End Class
