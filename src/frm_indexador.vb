' Lists every file under C:\docs and builds a plain-text full-text index of its Word, RTF and text
' documents, extracting each document's text through a late-bound Word application. On load,
' exibeArvoreDiretorio fills lista_dir with indented directory and file lines, and the header of
' any previous indice.dat supplies the counts shown in the title bar. Button1 walks lista_dir and,
' through abre, appends each document's text to the t_doc buffer. It flushes that buffer to
' numbered dados files and records in t_ind where each document's text lies. The shared counters
' ind_arquivos and ind_indexados carry those counts between Load and indexing.
Imports System.IO
Public Class frm_indexador
    ''' <summary>
    ''' Untyped, so calls on it bind at runtime; abre and Load each assign a new Word instance to it
    ''' and quit it afterwards.
    ''' </summary>
    Dim objword
    Dim tamanho As Long

    ''' <summary>
    ''' Returns the full path of every entry under pathFolder, adding each directory before its
    ''' contents; returns an empty list when the folder does not exist.
    ''' </summary>
    Private Function GetFiles(ByVal pathFolder As String) As ArrayList
        'Cria uma lista vazia
        Dim arrayFiles As New ArrayList()
        'Cria uma instância da classe DirectoryInfo
        Dim objDirectory As New DirectoryInfo(pathFolder)

        'Verifica se o diretório existe
        If objDirectory.Exists Then

            'Recupera a lista de arquivos do diretório
            Dim files As FileSystemInfo() = objDirectory.GetFileSystemInfos()
            Dim objFile As FileSystemInfo

            'Faz um laço para recuperar o objeto 
            'que representa cada arquivo do diretório
            For Each objFile In files

                'Adiciona a lista de arquivos do diretório na lista
                arrayFiles.Add(objFile.FullName)

                ' The equality test needs the attributes to be exactly Directory, so a directory
                ' that also carries another flag, such as Hidden, is not descended into.
                If objFile.Attributes = FileAttributes.Directory Then

                    'Se o objeto é um diretório, executa a funçao novamente
                    arrayFiles.AddRange(GetFiles(objFile.FullName))
                End If
            Next
        End If
        Return arrayFiles
    End Function
    ''' <summary>
    ''' Opens lista_dir item xx read-only in Word (the third argument) and appends the document's
    ''' whole text to t_doc; the indexing loop reads t_doc's length before and after the call.
    ''' </summary>
    Sub abre(ByRef xx As Integer)
        Dim docx As String

        ' If opening fails, the append is skipped too and Quit still runs, so that file adds no
        ' text to t_doc.
        On Error Resume Next

        objword = CreateObject("Word.Application")
        ' Trim strips the indentation spaces added when listing, leaving the bare path.
        docx = Trim(lista_dir.Items(xx).ToString)
        objword.Documents.Open(docx, , True)

        t_doc.Text = t_doc.Text + objword.activedocument.Content.Text

        objword.Quit()
    End Sub
    ''' <summary>
    ''' Adds dir with nivel*2 dashes, then its files over 3000 bytes with nivel*2+2 spaces, then
    ''' recurses into each subdirectory at nivel+1; a file in C:\docs\a gets four spaces.
    ''' </summary>
    Private Sub exibeArvoreDiretorio(ByVal dir As String, ByVal exibeArquivos As Boolean, Optional ByVal nivel As Integer = 0)
        ' Adiciona o diretório à lista
        Dim arquivo As String
        Dim ext As String
        ind_arquivos = 0
        lista_dir.Items.Add(New String("-"c, nivel * 2) & dir)

        ' Adiciona os arquivos, se exibeArquivos for 'true'
        Try
            If exibeArquivos Then
                For Each arq As String In Directory.GetFiles(dir)
                    arquivo = Trim(arq)
                    If FileLen(arquivo) > 3000 Then
                        lista_dir.Items.Add(New String(" "c, (nivel * 2) + 2) & arq)
                        ' Uppercased last four characters, so "report.docx" gives "DOCX" while the
                        ' others keep their dot, as in ".DOC".
                        ext = UCase(arquivo.Substring(Len(arquivo) - 4, 4))
                        If ext = "DOCX" Or ext = ".DOC" Or ext = ".RTF" Or ext = ".TXT" Then
                            ind_arquivos = ind_arquivos + 1
                        End If
                    End If
                Next
                lista_dir.Refresh()
            End If
            ' Subdirectories come after the directory's own files, so every file line sits under
            ' its directory's line.
            For Each nomeDir As String In Directory.GetDirectories(dir)
                exibeArvoreDiretorio(nomeDir, exibeArquivos, nivel + 1)
                ind_arquivos = ind_arquivos - 1
            Next
        Catch ex As Exception
            ' An exception ends only this directory's listing; the caller's loop goes on with its
            ' next subdirectory.
            MsgBox("ocorreu um erro: " & ex.Message)
        End Try
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If MsgBox("Indexar o diretório C:\docs ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        fazdir()
        ' The Dir check skips Kill when the folder is empty, where Kill would raise an error.
        If Dir("C:\docs\indices\*.*") <> "" Then
            Kill("C:\docs\indices\*.*")
        End If
        ' t_doc serves briefly as a buffer to write this fixed string to bases.dat, then is
        ' cleared to collect document text.
        t_doc.Text = "20348720915267jt81241064yc0ky30cyq304cthqupkt8chqptq084htc0qht"
        t_doc.SaveFile("C:\docs\indices\bases.dat", RichTextBoxStreamType.PlainText)
        t_doc.Text = ""
        Dim posini As String
        Dim num_dados As String
        Dim posfim As String
        Dim cont As Integer
        Dim i As Integer
        Dim arquivo_d As String
        Dim ext As String

        cont = 0
        ind_indexados = 0

        num_dados = "00"

        arquivo_d = ""
        t_ind.Text = ""
        ' Starting at 1 skips item 0, the C:\docs root line.
        For i = 1 To lista_dir.Items.Count - 1
            ' The percentage is how full the buffer is against the 1,500,000-character flush
            ' limit; 750,000 characters shows 50%.
            info.Text = "Aguarde ...  Arq " + Format(i) + "   Indice " + Format(cont) + " a " + Format((Len(t_doc.Text) / 15000), "0") + "%"
            arquivo_d = Trim(lista_dir.Items(i).ToString)

            ext = UCase(arquivo_d.Substring(Len(arquivo_d) - 4, 4))

            If ext = "DOCX" Or ext = ".DOC" Or ext = ".RTF" Or ext = ".TXT" Then
                ind_indexados = ind_indexados + 1
                ' One-based position where the next text will start, padded to seven digits; a
                ' 4519-character buffer gives "0004520".
                posini = Microsoft.VisualBasic.Right("0000000" & Format(Len(t_doc.Text) + 1), 7)
                Call abre(i)
                posfim = Microsoft.VisualBasic.Right("0000000" & Format(Len(t_doc.Text)), 7)

                ' The document that crosses the limit is flushed whole with the buffer, so a data
                ' file can exceed 1,500,000 characters.
                If Len(t_doc.Text) > 1500000 Then
                    ' cont 3 writes dados03.dat; cont 12 writes dados12.dat.
                    If cont < 10 Then File.WriteAllText("C:\docs\indices\dados0" + Format(cont) + ".dat", t_doc.Text)
                    If cont >= 10 Then File.WriteAllText("C:\docs\indices\dados" + Format(cont) + ".dat", t_doc.Text)
                    If cont = 99 Then
                        MsgBox("Excedida a quantidade de indexadores ...")
                        t_doc.Text = ""
                        ' Pushing i past the item count ends the For loop after this pass.
                        i = 9999999
                    End If
                    cont = cont + 1
                    t_doc.Text = ""
                End If

                ' Each entry is two-digit data file number plus seven-digit start, then file
                ' number plus end, then path, e.g. "[000000001 000004520 C:\docs\a.doc]". num_dados is
                ' updated only after writing, so a document that triggered a flush points to the
                ' file just saved.
                t_ind.Text = t_ind.Text + "[" + num_dados + posini + " " + num_dados + posfim + " " + arquivo_d + "]" & vbCrLf
                t_ind.Refresh()
                num_dados = Microsoft.VisualBasic.Right("00" & Format(cont), 2)
            End If
        Next
        ' Leftover text goes to the file numbered cont, which num_dados already names.
        If Len(t_doc.Text) > 0 Then
            If cont < 10 Then File.WriteAllText("C:\docs\indices\dados0" + Format(cont) + ".dat", t_doc.Text)
            If cont >= 10 Then File.WriteAllText("C:\docs\indices\dados" + Format(cont) + ".dat", t_doc.Text)
            t_doc.Text = ""
        End If
        ' Header "[[nn]]{{dddddd}}" holds the last data file number and the indexed count, e.g.
        ' "[[02]]{{000037}}".
        t_ind.Text = "[[" + num_dados + "]]" + "{{" + Microsoft.VisualBasic.Right("000000" & Format(ind_indexados), 6) + "}}" & vbCrLf + t_ind.Text
        ' As Load does: processing reads ind_arquivos as this number, not the count of files listed.
        ind_arquivos = Val(num_dados)
        File.WriteAllText("C:\docs\indices\indice.dat", t_ind.Text)
        info.Text = "Arquivos indexados"

    End Sub

    Sub fazdir()
        ' Errors are ignored, so existing folders are left as they are.
        On Error Resume Next
        MkDir("C:\docs")
        MkDir("C:\docs\indices")

    End Sub
    Private Sub frm_indexador_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        exibeArvoreDiretorio("C:\docs", True)

        If Dir("C:\docs\indices\indice.dat") <> "" Then
            objword = CreateObject("Word.Application")
            objword.Documents.Open("C:\docs\indices\indice.dat", , True)
            t_ind.Text = t_doc.Text + objword.activedocument.Content.Text
            objword.Quit()

            If Len(t_ind.Text) > 10 Then

                ' InStr is one-based and Substring zero-based, so InStr+1 skips both brackets: for
                ' "[[02]]", InStr is 1 and Substring(2, 2) is "02".
                ind_arquivos = Format(Val(t_ind.Text.Substring(InStr(t_ind.Text, "[[") + 1, 2)))
            End If
            If Len(t_ind.Text) > 10 Then
                ' For "[[02]]{{000037}}", InStr gives 7 and Substring(8, 6) returns "000037".
                ind_indexados = Format(Val(t_ind.Text.Substring(InStr(t_ind.Text, "{{") + 1, 6)))
            End If


        End If
        Me.Text = "Index Local - " + Format(ind_arquivos) + " arquivos local. " + Format(ind_indexados) + " indexados."
    End Sub

    Private Sub lista_dir_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lista_dir.SelectedIndexChanged

    End Sub
End Class
