' Stand-in for the PDF-to-text converter that frm_menu.ConverterPDFToolStripMenuItem_Click starts
' as Application.StartupPath & "\pdftotext.exe" after putting the chosen PDF's path on the
' clipboard. It takes that path from the clipboard, writes the text beside it as <name>.txt by
' handing on to poppler-utils' pdftotext, and exits. It needs none of the keys the program sends.
Imports System.IO
Imports System.Windows.Forms

Module Conversor

    <STAThread>
    Function Main() As Integer
        ' The program answers the clipboard only while it pumps messages, not while it sleeps.
        Dim limite = Date.Now.AddSeconds(20)
        Do
            Dim pdf = Clipboard.GetText().Trim()
            If pdf.EndsWith(".pdf", StringComparison.OrdinalIgnoreCase) AndAlso File.Exists(pdf) Then
                Dim inicio As New ProcessStartInfo("/usr/bin/pdftotext") With {.UseShellExecute = False}
                inicio.Arguments = Aspas(pdf) & " " & Aspas(Path.ChangeExtension(pdf, ".txt"))
                Using poppler = Process.Start(inicio)
                    poppler.WaitForExit()
                    Return poppler.ExitCode
                End Using
            End If
            Threading.Thread.Sleep(250)
        Loop While Date.Now < limite
        Return 1
    End Function

    ' Mono splits Arguments as a shell does: inside double quotes, \\ and \" are escapes.
    Private Function Aspas(ByVal texto As String) As String
        Return """" & texto.Replace("\", "\\").Replace("""", "\""") & """"
    End Function

End Module
