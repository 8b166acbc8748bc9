' Stands in for the 18 web search engines that frm_processa.cmd_processa_Click asks for each phrase
' (Lycos, Yahoo Brasil and México, DuckDuckGo, Alhea, Bing, EntireWeb, Google, Google Acadêmico,
' WebCrawler, MyWebSearch, AOL, Blekko, Wow, Contenko, StartPage, Ask, IxQuick). It takes the phrase
' from the URL as that engine's line there encodes it, looks for it in the folder of pages (one file
' a page: its address on the first line, its text after; read on every request) and answers the
' addresses found in the markup that the engine's separa_* routine in wb reads, inside the element
' that its DocumentCompleted handler reads, padded to the lengths that handler and routine require.
Imports System.Globalization
Imports System.IO
Imports System.Text

Public Module Buscas

    Private Class Buscador
        Public Nome, Host, Caminho, Antes, Depois, Id, Item As String
        Public Limiar, Resto, Passo, Inicio As Integer
    End Class

    Private Function Novo(nome As String, host As String, caminho As String, antes As String, depois As String, id As String,
            item As String, limiar As Integer, resto As Integer, Optional passo As Integer = 30, Optional inicio As Integer = 0) As Buscador
        Return New Buscador With {.Nome = nome, .Host = host, .Caminho = caminho, .Antes = antes, .Depois = depois, .Id = id,
            .Item = item, .Limiar = limiar, .Resto = resto, .Passo = passo, .Inicio = inicio}
    End Function

    ' In the order of cmd_processa_Click: host ("www.google." takes any country), path, what comes before
    ' and after the phrase in the URL ("" = the end), the element the handler reads ("" = the body), one
    ' result ({0} is the address), the length the handler wants before it parses, the length at which
    ' the routine's loop stops, the distance the routine jumps past each marker, and for Bing the
    ' characters the handler cuts off first. Lycos and Contenko carry frase.Text with its blanks
    ' replaced; all others carry converte2's oracao2 (or a piece of it), whose accents are Latin-1 bytes.
    Private ReadOnly Buscadores As Buscador() = {
        Novo("lycos", "search.lycos.com", "/web/", "?q=", "&keyvol=", "",
            "<span class=result-url>{0}</span>", 50, 150),           ' 11 past RESULT-URL up to /SPAN; no quote may follow within 150
        Novo("yahoo", "br.search.yahoo.com", "/search", "?p=", "&toggle=", "web",
            "<span class=""wr-bw"">{0}</span> ", 1000, 150),          ' 7 past WR-BW up to </SPAN>, only if a blank follows
        Novo("duck", "duckduckgo.com", "/", "?q=", "", "links",
            "<div><a href=""{0}"" rel=nofollow></a></div>", 300, 150, 50),   ' href up to the quote, only if a blank follows
        Novo("alhea", "www.alhea.com", "/search/web", "&q=", "&p=2", "resultsMain",
            "<div><a>{0}</a> </div>", 300, 50),                       ' from >WWW up to </A, only if a blank follows
        Novo("bing", "www.bing.com", "/search", "?q=", "&go=", "",
            "<li><cite>{0}</cite> </li>", 3500, 50, 30, 1499),        ' <CITE> up to </CITE>, only if a blank follows
        Novo("entire", "www.entireweb.com", "/", "#q=", "&of=", "results",
            "<div><a href=""{0}""></a></div>", 200, 50),              ' href up to the quote
        Novo("google", "www.google.", "/search", "&q=", "&meta=", "res",
            "<div><a href=""{0}&amp;sa=U""></a></div>", 200, 50),     ' 14 characters into the href, up to &amp
        Novo("googlea", "scholar.google.com.br", "/scholar", "?q=", "&hl=", "",
            "<div><a href=""{0}""></a></div>", 200, 50),              ' href up to the quote
        Novo("web", "www.webcrawler.com", "/search/web", "&q=", "&ql=", "webResults",
            "<DIV class=displayUrl>{0}</DIV>", 200, 50),              ' DISPLAYURL> up to </DIV> in capitals
        Novo("myweb", "search.mywebsearch.com", "/mywebsearch/GGmain.jhtml", "?searchfor=", "", "",
            "<div class=""algoUri""><span>{0}</span></div>", 200, 50),   ' 8 past ALGOURI up to </SPAN>
        Novo("aol", "search.aol.com", "/aol/search", "&q=", "", "w",
            "<span property=""f:durl"">{0}</SPAN>", 200, 50),         ' f:durl"> up to </SPAN> in capitals
        Novo("blekko", "blekko.com", "/", "#?q=", "", "",
            "<div><a href=""{0}""></a></div>", 1000, 50),             ' href up to "> (when prox3 is left above 0)
        Novo("wow", "www.wow.com", "/search", "&q=", "", "c",
            "<span><a href=""/r?adurl={0}"" target=_blank></a></span>", 200, 50),   ' ADURL= up to the blank less one, if /SPAN follows
        Novo("contenko", "www.contenko.com", "/", "#/?q=", "&page=", "",
            "<div><a href=""/go?u=http://{0};""></a></div>", 100, 50, 100),   ' 7 past HTTP:// up to ;
        Novo("start", "startpage.com", "/do/search", "&query=", "", "sponsored",
            "<div><a onclick=""abre('adurl={0}')""></a></div>", 200, 50),     ' 6 past adurl up to ')
        Novo("ask", "www.ask.com", "/web", "?q=", "&qsrc=", "lindm",
            "<div><a href=""{0}"" target=_blank></a></div>", 200, 50),        ' href up to " target
        Novo("ixquick", "ixquick.com", "/do/metasearch.pl", "&query=", "&abp=", "results",
            "<div><a href=""{0}""></a></div>", 200, 50, 80),          ' href up to the quote
        Novo("yahoomx", "mx.search.yahoo.com", "/search", "&p=", "", "web",
            "<span class=""wr-bw"">{0}</span> ", 1500, 150)}          ' as Yahoo Brasil

    ''' <summary>The result page when url is one of the engines' searches, else Nothing.</summary>
    Public Function Responde(ByVal url As Uri, ByVal pastaPaginas As String) As String
        Dim host = url.Host.ToLowerInvariant(), s = url.PathAndQuery & url.Fragment
        For Each b In Buscadores
            If host <> b.Host AndAlso Not (b.Host.EndsWith(".") AndAlso host.StartsWith(b.Host) AndAlso host.Length > b.Host.Length) Then Continue For
            If Not String.Equals(url.AbsolutePath, b.Caminho, StringComparison.OrdinalIgnoreCase) Then Continue For
            Dim i = s.IndexOf(b.Antes, StringComparison.Ordinal)
            If i < 0 Then Continue For
            i += b.Antes.Length
            ' The last occurrence, since Lycos and Contenko carry the phrase's own & unescaped.
            Dim f = If(b.Depois = "", -1, s.LastIndexOf(b.Depois, StringComparison.Ordinal))
            If f < i Then f = s.Length
            Return Pagina(b, Achados(Decodifica(s.Substring(i, f - i)), pastaPaginas))
        Next
        Return Nothing
    End Function

    ''' <summary>The addresses of the pages whose text holds the phrase.</summary>
    Private Function Achados(ByVal frase As String, ByVal pasta As String) As List(Of String)
        Dim enderecos As New List(Of String)
        Dim procura = Normaliza(frase)
        If procura = "" OrElse Not Directory.Exists(pasta) Then Return enderecos
        Dim arquivos = Directory.GetFiles(pasta)
        Array.Sort(arquivos, StringComparer.Ordinal)
        For Each arquivo In arquivos
            Dim texto = File.ReadAllText(arquivo), quebra = texto.IndexOf(vbLf)
            If quebra < 0 Then Continue For
            Dim endereco = texto.Substring(0, quebra).Trim()
            If endereco <> "" AndAlso Not enderecos.Contains(endereco) AndAlso Normaliza(texto.Substring(quebra)).Contains(procura) Then
                enderecos.Add(endereco)
            End If
        Next
        Return enderecos
    End Function

    ''' <summary>Letters and digits alone, in lower case: blanks, line breaks and punctuation do not
    ''' count (converte2 drops periods and cmd_processa_Click drops line breaks and the characters 123
    ''' to 190), so neither do those characters of the pages.</summary>
    Private Function Normaliza(ByVal s As String) As String
        Dim sb As New StringBuilder
        For Each c In s.Normalize().ToLowerInvariant()
            If Char.IsLetterOrDigit(c) AndAlso (AscW(c) < 123 OrElse AscW(c) > 190) Then sb.Append(c)
        Next
        Return sb.ToString()
    End Function

    ''' <summary>+ is a blank; %XX bytes are read as UTF-8 where they form it (the browser's escapes of
    ''' what the URL carries unescaped) and as Latin-1 otherwise (converte2's codes, %E1 for á).</summary>
    Private Function Decodifica(ByVal s As String) As String
        Dim sb As New StringBuilder, i = 0, x As Byte
        Do While i < s.Length
            Dim bytes As New List(Of Byte)
            Do While i + 2 < s.Length AndAlso s(i) = "%"c AndAlso
                    Byte.TryParse(s.Substring(i + 1, 2), NumberStyles.AllowHexSpecifier, CultureInfo.InvariantCulture, x)
                bytes.Add(x) : i += 3
            Loop
            If bytes.Count = 0 Then sb.Append(If(s(i) = "+"c, " "c, s(i))) : i += 1
            Dim j = 0
            Do While j < bytes.Count
                Dim n = If(bytes(j) >= &HC2 AndAlso bytes(j) <= &HDF, 2, If(bytes(j) >= &HE0 AndAlso bytes(j) <= &HEF, 3,
                        If(bytes(j) >= &HF0 AndAlso bytes(j) <= &HF4, 4, 1)))
                For k = j + 1 To j + n - 1
                    If k >= bytes.Count OrElse bytes(k) < &H80 OrElse bytes(k) > &HBF Then n = 1
                Next
                sb.Append(If(n = 1, ChrW(bytes(j)).ToString(), Encoding.UTF8.GetString(bytes.ToArray(), j, n)))
                j += n
            Loop
        Loop
        Return sb.ToString()
    End Function

    ''' <summary>The engine's page: its element holding one result per address, and after them (and
    ''' for Bing also before) enough filler that the handler parses it and the loop reaches the last.</summary>
    Private Function Pagina(ByVal b As Buscador, ByVal enderecos As List(Of String)) As String
        Dim conteudo As New StringBuilder
        For Each endereco In enderecos
            Select Case b.Nome
                Case "alhea"
                    ' Its display address must begin with www: the one without its scheme, or none.
                    Dim p = endereco.IndexOf("://")
                    endereco = If(p >= 0, endereco.Substring(p + 3), endereco)
                    If Not endereco.StartsWith("www", StringComparison.OrdinalIgnoreCase) Then Continue For
                Case "google"
                    ' Fourteen characters that the routine skips, then the address.
                    endereco = If(endereco.Contains("://"), "/url?sa=U&url=", "/url?q=http://") & endereco
            End Select
            Dim item = String.Format(b.Item, endereco)
            If item.Length < b.Passo Then item &= Enche(b.Passo - item.Length)
            conteudo.Append(item)
        Next
        If conteudo.Length > 0 Then
            If b.Inicio > 0 Then conteudo.Insert(0, Enche(b.Inicio))
            conteudo.Append(Enche(Math.Max(b.Resto + 1, b.Limiar + 1 - conteudo.Length)))
        End If
        Dim corpo = If(b.Id = "", conteudo.ToString(), "<div id=""" & b.Id & """>" & conteudo.ToString() & "</div>")
        Return "<html><body>" & corpo & "</body></html>"
    End Function

    ''' <summary>A paragraph of n characters (at least 8) that no routine takes for a result.</summary>
    Private Function Enche(ByVal n As Integer) As String
        Return "<p>" & New String("-"c, Math.Max(1, n - 7)) & "</p>"
    End Function

End Module
