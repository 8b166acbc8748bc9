' Stands in for the maker's server (www.detector.example and the other *.example hosts) and,
' through Buscas.Responde, for the web search engines. The program's browser reaches it as an
' HTTP proxy: each request names the whole URL (http or https, fragment included) and is answered
' by its host and path. Mono's HttpListener answers such a request "400 Invalid host" unless its
' prefix is http://*:PORT/, which listens on every address; so this is a small HTTP server on a
' TcpListener bound to 127.0.0.1 alone.
' Run: mono servidor.exe PORT [DATADIR]. DATADIR (default ../dados beside bin/) holds the settings
' (versao.txt, lingua.txt, falsos.txt, buscadores.txt), the help pages (ajuda/inf_*.html), the
' pages the engines search (paginas/) and the state (perfis.txt, execucoes.txt); all are read
' anew on each request.
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading

Public Module Principal
    Dim pasta As String
    ReadOnly trava As New Object
    ReadOnly hostsBanco As String() = {"www.detector.example", "www.configsite.example", "www.stats-server.example"}
    ReadOnly hostsAjuda As String() = {"www.detector.example", "www.help.example", "www.helpdesk.example",
        "www.support.example", "www.helpsite.example", "www.docs-portal.example", "www.product-site.example"}

    Function Main(ByVal args As String()) As Integer
        If args.Length < 1 Then Console.Error.WriteLine("uso: servidor.exe PORTA [PASTA_DE_DADOS]") : Return 2
        pasta = Path.GetFullPath(If(args.Length > 1 AndAlso args(1) <> "", args(1),
            Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "dados")))
        Dim escuta As New TcpListener(IPAddress.Loopback, CInt(args(0)))
        escuta.Start()
        Do
            Dim t As New Thread(AddressOf Atende) With {.IsBackground = True}
            t.Start(escuta.AcceptTcpClient())
        Loop
    End Function

    Sub Atende(ByVal o As Object)
        Using cliente As TcpClient = o, rede = cliente.GetStream()
            Try
                rede.ReadTimeout = 30000
                Dim leitor As New StreamReader(rede, New UTF8Encoding(False))
                Dim linha = leitor.ReadLine(), host = "", cab = ""
                Do
                    cab = leitor.ReadLine()
                    If String.IsNullOrEmpty(cab) Then Exit Do
                    If cab.StartsWith("Host:", StringComparison.OrdinalIgnoreCase) Then host = cab.Substring(5).Trim()
                Loop
                If linha Is Nothing Then Exit Sub
                ' METHOD TARGET VERSION; the target may hold spaces when the browser did not escape them
                Dim i = linha.IndexOf(" "c), j = linha.LastIndexOf(" "c), codigo = 400
                Dim alvo = If(i > 0 AndAlso j > i, linha.Substring(i + 1, j - i - 1).Trim(), "")
                If alvo.StartsWith("/") Then alvo = "http://" & host & alvo
                Dim url As Uri = Nothing, pagina = "<html><body><h1>400 Bad Request</h1></body></html>"
                If Uri.TryCreate(alvo, UriKind.Absolute, url) AndAlso (url.Scheme = "http" OrElse url.Scheme = "https") Then
                    Try
                        pagina = Responde(url, alvo) : codigo = 200
                        If pagina Is Nothing Then codigo = 404 : pagina = "<html><body><h1>404 Not Found</h1></body></html>"
                    Catch ex As Exception
                        Console.Error.WriteLine(alvo & ": " & ex.ToString())
                        codigo = 500 : pagina = "<html><body><h1>500</h1>" & WebUtility.HtmlEncode(ex.Message) & "</body></html>"
                    End Try
                End If
                Dim corpo = Encoding.UTF8.GetBytes(pagina)
                Dim resposta = Encoding.ASCII.GetBytes("HTTP/1.1 " & codigo & " " &
                    If(codigo = 200, "OK", If(codigo = 404, "Not Found", If(codigo = 400, "Bad Request", "Internal Server Error"))) & vbCrLf &
                    "Content-Type: text/html; charset=utf-8" & vbCrLf & "Content-Length: " & corpo.Length & vbCrLf &
                    "Connection: close" & vbCrLf & vbCrLf)
                rede.Write(resposta, 0, resposta.Length)
                If Not linha.StartsWith("HEAD ") Then rede.Write(corpo, 0, corpo.Length)
            Catch ex As IOException
            End Try
        End Using
    End Sub

    ''' <summary>The page for the URL, or Nothing (404). alvo is the URL as sent, fragment and all.</summary>
    Function Responde(ByVal url As Uri, ByVal alvo As String) As String
        Dim busca = Buscas.Responde(url, Path.Combine(pasta, "paginas"))
        If busca IsNot Nothing Then Return busca
        Dim host = url.Host.ToLowerInvariant(), caminho = url.AbsolutePath
        If host = "www.detector.example" Then
            Select Case caminho
                Case "/vazio.html" : Return Pagina("")
                Case "/atual.html" : Return Pagina(Le("versao.txt"))
                Case "/lingua.php" : Return Pagina(Le("lingua.txt"))
                Case "/falsos.html" : Return Falsos()
            End Select
        End If
        If host = "www.mirror.example" AndAlso caminho = "/farejador/falsos.html" Then Return Falsos()
        If Array.IndexOf(hostsBanco, host) >= 0 AndAlso caminho = "/chamadas.php" Then
            Return Chamadas(If(alvo.Contains("?"), alvo.Substring(alvo.IndexOf("?"c) + 1), ""))
        End If
        If Array.IndexOf(hostsAjuda, host) >= 0 AndAlso RegularExpressions.Regex.IsMatch(caminho, "^/inf_[a-z]+\.php$") Then
            Dim arquivo = Path.Combine(pasta, "ajuda", caminho.Substring(1, caminho.Length - 5) & ".html")
            If File.Exists(arquivo) Then Return File.ReadAllText(arquivo)
        End If
        Return Nothing
    End Function

    ''' <summary>A page whose body is exactly corpo, with nothing around it: the program compares or
    ''' cuts the body's whole text.</summary>
    Function Pagina(ByVal corpo As String) As String
        Return "<html><head><meta charset=""utf-8""><title></title></head><body>" & corpo & "</body></html>"
    End Function

    Function Le(ByVal nome As String) As String
        Return File.ReadAllText(Path.Combine(pasta, nome)).Trim()
    End Function

    Function Linhas(ByVal nome As String) As List(Of String)
        Dim arquivo = Path.Combine(pasta, nome)
        If Not File.Exists(arquivo) Then Return New List(Of String)
        Return File.ReadAllLines(arquivo).Where(Function(l) l.Trim() <> "").ToList()
    End Function

    ''' <summary>The disregard list as &lt;TD&gt; cells, then the engine and configuration flags, as
    ''' frm_menu.webaux1_DocumentCompleted reads them from a body over 800 characters long.</summary>
    Function Falsos() As String
        Dim corpo As New StringBuilder("<h1>Endereços desconsiderados</h1><p>Resultados de busca cujo endereço contém um destes trechos não contam como fonte.</p><table>")
        For Each l In Linhas("falsos.txt")
            corpo.Append("<tr><td>" & l.Trim() & "</td></tr>")
        Next
        corpo.Append("</table>")
        Dim flags = "<buscadores>" & Le("buscadores.txt") & "</buscadores>"
        If corpo.Length + flags.Length <= 800 Then corpo.Append(" "c, 801 - corpo.Length - flags.Length)
        Return Pagina(corpo.Append(flags).ToString())
    End Function

    ''' <summary>Query parameters as PHP reads them: split at &amp;, "+" is a space, %XX decoded.</summary>
    Function Decodifica(ByVal s As String) As String
        Return Uri.UnescapeDataString(s.Replace("+"c, " "c))
    End Function

    Function Limpa(ByVal s As String) As String
        Return s.Replace(vbTab, " ").Replace(vbCr, " ").Replace(vbLf, " ")
    End Function

    ''' <summary>chamadas.php: profile per name and e-mail (perfis.txt) and the run log
    ''' (execucoes.txt), both tab-separated lines.</summary>
    Function Chamadas(ByVal consulta As String) As String
        Dim p As New Dictionary(Of String, String)
        For Each par In consulta.Split("&"c)
            Dim k = par.IndexOf("="c)
            If k > 0 Then p(Decodifica(par.Substring(0, k))) = Limpa(Decodifica(par.Substring(k + 1)))
        Next
        Dim v = Function(nome As String) If(p.ContainsKey(nome), p(nome), "")
        Dim chave = v("ds_nome") & vbTab & v("ds_email") & vbTab
        SyncLock trava
            Select Case v("acao")
                Case "le_config"
                    Dim perfil = New String("0"c, 35)
                    For Each l In Linhas("perfis.txt")
                        If l.StartsWith(chave) Then perfil = l.Substring(chave.Length)
                    Next
                    ' w_banco_DocumentCompleted trims the text's last 42 characters. The pad is U+3000, which
                    ' VB's Trim removes and which InnerText does not collapse into one blank as it does spaces
                    Return Pagina("CONFIG" & perfil.PadLeft(42, ChrW(&H3000)))
                Case "salva_config"
                    Dim perfis = Linhas("perfis.txt").Where(Function(l) Not l.StartsWith(chave)).ToList()
                    perfis.Add(chave & v("ds_config"))
                    File.WriteAllLines(Path.Combine(pasta, "perfis.txt"), perfis)
                    Return Pagina("perfil salvo")
                Case "inicio"
                    Dim n = Linhas("execucoes.txt").Select(Function(l) CInt(Val(l.Split(ControlChars.Tab)(0)))).DefaultIfEmpty(0).Max() + 1
                    File.AppendAllText(Path.Combine(pasta, "execucoes.txt"), String.Join(vbTab, n, Now.ToString("yyyy-MM-dd HH:mm:ss"),
                        v("ds_nome"), v("ds_email"), v("ds_arquivo"), v("vl_tamanho"), v("vl_versao")) & vbLf)
                    ' w_banco_DocumentCompleted takes Val of the text's last 9 characters
                    Return Pagina("CD_EXECUCAO=" & n.ToString("000000000"))
                Case "fim"
                    ' ds_resultado comes last and is the rest of the URL: its site addresses may hold & and #
                    Dim i = consulta.IndexOf("ds_resultado=")
                    Dim resultado = If(i < 0, "", Limpa(Decodifica(consulta.Substring(i + 13))))
                    Dim execucoes = Linhas("execucoes.txt"), achou = False
                    For k = 0 To execucoes.Count - 1
                        Dim c = execucoes(k).Split(ControlChars.Tab)
                        If Val(c(0)) = Val(v("cd_execucao")) AndAlso Not achou Then
                            ReDim Preserve c(8)
                            c(7) = v("vl_suspeitos") : c(8) = resultado
                            execucoes(k) = String.Join(vbTab, c) : achou = True
                        End If
                    Next
                    If Not achou Then execucoes.Add(String.Join(vbTab, Val(v("cd_execucao")), Now.ToString("yyyy-MM-dd HH:mm:ss"), "", "", "", "", "", v("vl_suspeitos"), resultado))
                    File.WriteAllLines(Path.Combine(pasta, "execucoes.txt"), execucoes)
                    Return Pagina("execucao " & v("cd_execucao") & " registrada")
            End Select
        End SyncLock
        Return Nothing
    End Function
End Module
