' Stand-in for Microsoft Word's COM automation (Microsoft.Office.Interop.Word): how the stand-in
' opens a file (.docx, RTF, text; the kind is found from the content) and saves one (RTF, which
' Word opens whatever the file's name). Character formats read and written: size, color, bold,
' underline.
Imports System.Runtime.InteropServices
Imports System.Text
Imports System.Xml

Namespace Microsoft.Office.Interop.Word

    Friend Module Conversor

        Private Sub Poe(d As Document, s As String, f As Formato)
            d.Texto.Append(s)
            d.Formatos.AddRange(Enumerable.Repeat(f, s.Length))
        End Sub

        ' Zip (PK) is a .docx, "{\rtf" is RTF, anything else text. The document ends with a
        ' paragraph mark: RTF's last paragraph has none of its own (\par separates).
        Friend Sub Le(b As Byte(), d As Document)
            Dim inicio = Encoding.ASCII.GetString(b, 0, Math.Min(5, b.Length))
            If inicio.StartsWith("PK") Then
                LeDocx(b, d)
            ElseIf inicio = "{\rtf" Then
                LeRtf(b, d)
                Poe(d, vbCr, d.FormatoEm(d.Texto.Length + 1))
            ElseIf b.Length > 3 AndAlso BitConverter.ToUInt32(b, 0) = &HE011CFD0UI Then
                ' Word itself opens Word 97-2003 .doc files, but this stub recognizes their
                ' compound-file signature only to throw a COMException.
                Throw New COMException("The stand-in does not read Word 97-2003 binary documents.")
            Else
                ' UTF-8 if the bytes are valid UTF-8, a byte order mark if there is one, else Windows-1252.
                Dim cod As Encoding = New UTF8Encoding(False, True)
                Try
                    cod.GetString(b)
                Catch ex As ArgumentException
                    cod = Encoding.GetEncoding(1252)
                End Try
                Poe(d, New IO.StreamReader(New IO.MemoryStream(b), cod, True).ReadToEnd().Replace(vbCrLf, vbCr).Replace(vbLf, vbCr), Formato.Padrao)
            End If
            If d.Texto.Length = 0 OrElse d.Texto(d.Texto.Length - 1) <> vbCr Then Poe(d, vbCr, d.FormatoEm(d.Texto.Length + 1))
        End Sub

        ' word/document.xml: a w:p ends with a paragraph mark; w:t is text, w:tab a tab, w:br a line
        ' break (a page break: Chr(12)). Text boxes are another story and are left out; the
        ' formats read are a run's own (w:rPr), not those of its styles.
        Private Sub LeDocx(b As Byte(), d As Document)
            Const W = "http://schemas.openxmlformats.org/wordprocessingml/2006/main"
            Dim f = Formato.Padrao
            Dim z As New IO.Compression.ZipArchive(New IO.MemoryStream(b)), e = z.GetEntry("word/document.xml")
            If e Is Nothing Then Throw New COMException("The file is a zip but not a Word document.")
            Using r = XmlReader.Create(e.Open())
                r.Read()
                Do Until r.EOF
                    If r.NamespaceURI = W AndAlso r.NodeType = XmlNodeType.Element Then
                        Dim v = r.GetAttribute("val", W)
                        Dim liga = v Is Nothing OrElse Not {"0", "false", "off", "none"}.Contains(v)
                        Select Case r.LocalName
                            Case "t"
                                Poe(d, r.ReadElementContentAsString(), f)
                                Continue Do
                            Case "pPr", "txbxContent", "rPrChange"
                                r.Skip()
                                Continue Do
                            Case "p" : If r.IsEmptyElement Then Poe(d, vbCr, Formato.Padrao)
                            Case "r" : f = Formato.Padrao
                            Case "tab" : Poe(d, vbTab, f)
                            ' Every break that is not a page break becomes Chr(11) here, column
                            ' breaks included, whereas Word's own range text gives a column break
                            ' as Chr(14).
                            Case "br", "cr" : Poe(d, If(r.GetAttribute("type", W) = "page", ChrW(12), ChrW(11)), f)
                            Case "b" : f.Negrito = liga
                            Case "u" : f.Sublinhado = liga
                            Case "sz" : f.Tamanho = Val(v) / 2
                            Case "color" : If v <> "auto" Then f.Cor = RGB(Convert.ToInt32(v.Substring(0, 2), 16), Convert.ToInt32(v.Substring(2, 2), 16), Convert.ToInt32(v.Substring(4, 2), 16))
                        End Select
                    ElseIf r.NamespaceURI = W AndAlso r.NodeType = XmlNodeType.EndElement AndAlso r.LocalName = "p" Then
                        Poe(d, vbCr, Formato.Padrao)
                    End If
                    r.Read()
                Loop
            End Using
        End Sub

        Private Structure Grupo
            Public F As Formato
            Public Destino As Integer ' 0 text, 1 skipped, 2 color table
            Public Uc As Integer
        End Structure

        ' RTF: groups, control words and symbols, \'hh in the \ansicpg code page, \u with its \uc
        ' fallback, the color table; tables, fields, destinations such as headers and pictures left
        ' out. \par is a paragraph mark, \line Chr(11), a table cell's end a paragraph mark.
        Private Sub LeRtf(b As Byte(), d As Document)
            Dim s = Encoding.GetEncoding(28591).GetString(b)
            Dim cp = Encoding.GetEncoding(1252)
            Dim pilha As New Stack(Of Grupo)
            Dim g As New Grupo With {.F = Formato.Padrao, .Uc = 1}
            Dim cores As New List(Of Integer), cor = 0, temCor = False
            Dim pular = 0, i = 0
            Do While i < s.Length
                Dim c = s(i), saida As String = Nothing, fallback = 0
                i += 1
                If c = "{"c Then
                    pilha.Push(g)
                    pular = 0
                ElseIf c = "}"c Then
                    If pilha.Count = 0 Then Exit Do
                    g = pilha.Pop()
                    pular = 0
                ElseIf c = vbCr OrElse c = vbLf Then
                ElseIf c <> "\"c Then
                    saida = If(c < ChrW(128), CStr(c), cp.GetString({CByte(AscW(c))}))
                    If g.Destino = 2 AndAlso c = ";"c Then
                        cores.Add(If(temCor, cor, Formato.Auto))
                        cor = 0 : temCor = False
                    End If
                ElseIf i < s.Length AndAlso Char.IsLetter(s(i)) AndAlso AscW(s(i)) < 128 Then
                    Dim j = i
                    Do While j < s.Length AndAlso Char.IsLetter(s(j)) AndAlso AscW(s(j)) < 128 : j += 1 : Loop
                    Dim palavra = s.Substring(i, j - i)
                    i = j
                    If i < s.Length AndAlso (s(i) = "-"c OrElse Char.IsDigit(s(i))) Then j += 1
                    Do While j < s.Length AndAlso Char.IsDigit(s(j)) : j += 1 : Loop
                    Dim temNum = j > i, num = 0
                    Integer.TryParse(s.Substring(i, j - i), num)
                    i = If(j < s.Length AndAlso s(j) = " "c, j + 1, j)
                    Select Case palavra
                        ' A table cell's end is a bare paragraph mark here, whereas Word's range
                        ' text marks a cell end with Chr(13) followed by Chr(7).
                        Case "par", "cell" : saida = vbCr
                        Case "line" : saida = ChrW(11)
                        Case "tab" : saida = vbTab
                        Case "page" : saida = ChrW(12)
                        Case "emdash" : saida = ChrW(8212)
                        Case "endash" : saida = ChrW(8211)
                        Case "lquote" : saida = ChrW(8216)
                        Case "rquote" : saida = ChrW(8217)
                        Case "ldblquote" : saida = ChrW(8220)
                        Case "rdblquote" : saida = ChrW(8221)
                        Case "bullet" : saida = ChrW(8226)
                        Case "u"
                            saida = ChrW(num And &HFFFF)
                            fallback = g.Uc
                        Case "uc" : g.Uc = num
                        Case "ansicpg"
                            Try
                                cp = Encoding.GetEncoding(num)
                            Catch ex As Exception
                            End Try
                        Case "plain" : g.F = Formato.Padrao
                        Case "b" : g.F.Negrito = Not temNum OrElse num <> 0
                        Case "ul", "ulnone", "uld", "uldb", "ulw" : g.F.Sublinhado = palavra <> "ulnone" AndAlso (Not temNum OrElse num <> 0)
                        Case "fs" : g.F.Tamanho = If(temNum, num / 2, Formato.Padrao.Tamanho)
                        Case "cf" : g.F.Cor = If(num < cores.Count, cores(num), Formato.Auto)
                        Case "red" : cor += num : temCor = True
                        Case "green" : cor += num << 8 : temCor = True
                        Case "blue" : cor += num << 16 : temCor = True
                        Case "colortbl" : g.Destino = 2
                        Case "bin" : i += num
                        Case "fonttbl", "stylesheet", "info", "pict", "object", "header", "headerl", "headerr", "headerf",
                             "footer", "footerl", "footerr", "footerf", "footnote", "annotation", "listtext", "pntext",
                             "fldinst", "shp", "nonshppict", "xe", "tc", "listtable", "listoverridetable", "revtbl"
                            g.Destino = 1
                    End Select
                ElseIf i < s.Length Then
                    c = s(i)
                    i += 1
                    Select Case c
                        Case "'"c
                            saida = cp.GetString({Convert.ToByte(s.Substring(i, 2), 16)})
                            i += 2
                        Case "\"c, "{"c, "}"c : saida = c
                        Case "~"c : saida = ChrW(160)
                        Case "-"c : saida = ChrW(31)
                        Case "_"c : saida = ChrW(30)
                        Case "*"c : g.Destino = 1
                        Case vbCr, vbLf : saida = vbCr
                    End Select
                End If
                If saida IsNot Nothing AndAlso g.Destino = 0 Then
                    If pular > 0 Then pular -= 1 Else Poe(d, saida, g.F)
                End If
                If fallback > 0 Then pular = fallback
            Loop
        End Sub

        ' The final paragraph mark is implied, as in RTF that Word writes. Characters past ASCII are
        ' written as \'hh in Windows-1252, or as \u with "?" for readers that know no Unicode.
        Friend Function Rtf(d As Document) As String
            Dim cores As New List(Of Integer)
            For Each f In d.Formatos
                If f.Cor <> Formato.Auto AndAlso Not cores.Contains(f.Cor) Then cores.Add(f.Cor)
            Next
            ' Every saved document declares the single font Times New Roman, so any fonts the
            ' source used are lost, unlike a save from Word, which keeps them.
            Dim sb As New StringBuilder("{\rtf1\ansi\ansicpg1252\deff0\uc1{\fonttbl{\f0\froman Times New Roman;}}{\colortbl;")
            For Each c In cores
                sb.Append("\red" & (c And 255) & "\green" & ((c >> 8) And 255) & "\blue" & ((c >> 16) And 255) & ";")
            Next
            sb.Append("}" & vbCrLf & "\pard")
            Dim anterior = "", ansi = Encoding.GetEncoding(1252)
            For i = 0 To d.Texto.Length - 2
                Dim f = d.Formatos(i), c = d.Texto(i)
                Dim codigo = "\plain\fs" & CInt(f.Tamanho * 2) & "\cf" & (cores.IndexOf(f.Cor) + 1) & If(f.Negrito, "\b", "") & If(f.Sublinhado, "\ul", "") & " "
                If codigo <> anterior Then sb.Append(codigo)
                anterior = codigo
                Select Case c
                    Case vbCr : sb.Append("\par" & vbCrLf)
                    Case ChrW(11) : sb.Append("\line ")
                    Case vbTab : sb.Append("\tab ")
                    Case ChrW(12) : sb.Append("\page ")
                    Case ChrW(160) : sb.Append("\~")
                    Case ChrW(30) : sb.Append("\_")
                    Case ChrW(31) : sb.Append("\-")
                    Case "\"c, "{"c, "}"c : sb.Append("\" & c)
                    Case Is < " "c
                    Case Is < ChrW(128) : sb.Append(c)
                    Case Else
                        Dim b = ansi.GetBytes(c)
                        If ansi.GetString(b) = c Then sb.Append("\'" & Hex(b(0)).ToLower()) Else sb.Append("\u" & CShort(AscW(c) - If(AscW(c) > 32767, 65536, 0)) & "\'3f")
                End Select
            Next
            Return sb.Append("}").ToString()
        End Function

    End Module

End Namespace
