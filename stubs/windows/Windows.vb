' Stand-in for the Windows commands that Plagiarism15 starts with Process.Start:
' "ShutDown /s" (frm_processa, "Desligar o PC quando terminar") and "explorer.exe <url>"
' (frm_menu.oo_atual_Click). Built as explorer.exe and copied as ShutDown. It appends what it was
' asked, one line, to the file that WINDOWS_LOG names (default: log.txt beside it), and does
' nothing else.
Imports System.IO

Module Windows

    Function Main(ByVal args As String()) As Integer
        Dim registro = Environment.GetEnvironmentVariable("WINDOWS_LOG")
        If String.IsNullOrEmpty(registro) Then registro = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "log.txt")
        Dim comando = Path.GetFileName(Environment.GetCommandLineArgs()(0))
        File.AppendAllText(registro, comando & " " & String.Join(" ", args) & Environment.NewLine)
        Return 0
    End Function

End Module
