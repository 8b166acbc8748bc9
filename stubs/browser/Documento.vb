' Stands in for the document model of the browser engine (see Motor.vb): a small, tolerant element
' tree of the page as served. One class is the document, each element and each text node; the
' HTML of a node is the served text between its tags, unchanged. No scripts, styles or layout.
Imports System.Net
Imports System.Text
Imports System.Text.RegularExpressions
Imports Mono.WebBrowser.DOM

''' <summary>
''' Parses the served HTML once, in Analisar, into a tree of these nodes that share the page string
''' and keep offsets into it, so InnerHTML and OuterHTML are slices of the page as served, not the
''' serialization of the parsed tree that a browser DOM gives. Body, Title and the element lookups
''' search the tree depth first. Navigation, editing, events and scripts answer empty or Nothing.
''' </summary>
Public Class No
    Implements IDocument, IElement

    Private fonte As String                     ' the page as served
    Private nome As String                      ' tag in lower case, "#document" or "#text"
    Private ini, iniConteudo, fimConteudo, fim As Integer   ' where the node and its content lie in fonte
    Private endereco As String = ""
    Private ReadOnly atributos As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
    Private ReadOnly filhos As New List(Of No)

    Private Const Vazios = "|area|base|br|col|embed|hr|img|input|link|meta|param|source|wbr|"
    Private Const Brutos = "|script|style|textarea|title|xmp|"
    Private Const Blocos = "|address|blockquote|center|dd|div|dl|dt|form|h1|h2|h3|h4|h5|h6|hr|li|ol|p|pre|table|tr|ul|"
    Private Const Cabeca = "|head|title|meta|link|style|base|script|"
    Private Shared ReadOnly Etiqueta As New Regex("\G(?:""[^""]*""|'[^']*'|[^>""'])*>")
    Private Shared ReadOnly Atributo As New Regex("([^\s=/>""']+)(?:\s*=\s*(?:""([^""]*)""|'([^']*)'|([^\s>]+)))?")

    ''' <summary>Builds the tree of html; a page without html or body element gets them as a browser would.</summary>
    Public Shared Function Analisar(html As String, url As String) As No
        Dim n = html.Length
        Dim doc As New No With {.fonte = html, .nome = "#document", .endereco = url, .fimConteudo = n, .fim = n}
        Dim pilha As New List(Of No) From {doc}
        Dim i = 0, texto = 0
        Do
            Dim lt = html.IndexOf("<"c, i)
            If lt < 0 OrElse lt + 1 >= n Then Exit Do
            Dim c = html(lt + 1)
            Dim fechando = c = "/"c AndAlso lt + 2 < n AndAlso Char.IsLetter(html(lt + 2))
            If Not (Char.IsLetter(c) OrElse fechando OrElse c = "!"c OrElse c = "?"c) Then i = lt + 1 : Continue Do
            pilha(pilha.Count - 1).Texto(texto, lt)
            Dim gt As Integer
            If String.CompareOrdinal(html, lt, "<!--", 0, 4) = 0 Then
                gt = html.IndexOf("-->", lt + 4)
                gt = If(gt < 0, n - 1, gt + 2)
            Else
                gt = FimDaTag(html, lt)
            End If
            i = gt + 1 : texto = i
            If c = "!"c OrElse c = "?"c Then Continue Do
            Dim j = lt + If(fechando, 2, 1), k = j
            Do While k < n AndAlso (Char.IsLetterOrDigit(html(k)) OrElse html(k) = "-"c OrElse html(k) = ":"c)
                k += 1
            Loop
            Dim tag = html.Substring(j, k - j).ToLowerInvariant()
            If fechando Then
                ' Closes the nearest open element of that name and whatever is still open inside it.
                Dim p = pilha.FindLastIndex(Function(x) x.nome = tag)
                ' A closing tag with no open element of its name is dropped. A browser instead
                ' turns a stray </p> into an empty p element and a stray </br> into a br.
                If p > 0 Then
                    For q = pilha.Count - 1 To p Step -1
                        pilha(q).fimConteudo = lt
                        pilha(q).fim = If(q = p, i, lt)
                    Next
                    pilha.RemoveRange(p, pilha.Count - p)
                End If
                Continue Do
            End If
            Dim fecha = Fechados(tag)
            Do While pilha.Count > 1 AndAlso fecha.Contains("|" & pilha(pilha.Count - 1).nome & "|")
                pilha(pilha.Count - 1).fimConteudo = lt
                pilha(pilha.Count - 1).fim = lt
                pilha.RemoveAt(pilha.Count - 1)
            Loop
            Dim el As New No With {.fonte = html, .nome = tag, .ini = lt, .iniConteudo = i, .fimConteudo = i, .fim = i}
            For Each m As Match In Atributo.Matches(html.Substring(k, Math.Max(0, gt - k)))
                If Not el.atributos.ContainsKey(m.Groups(1).Value) Then
                    el.atributos(m.Groups(1).Value) = WebUtility.HtmlDecode(m.Groups(2).Value & m.Groups(3).Value & m.Groups(4).Value)
                End If
            Next
            pilha(pilha.Count - 1).filhos.Add(el)
            If Vazios.Contains("|" & tag & "|") OrElse html(gt - 1) = "/"c Then Continue Do
            If Brutos.Contains("|" & tag & "|") Then
                Dim f = html.IndexOf("</" & tag, i, StringComparison.OrdinalIgnoreCase)
                If f < 0 Then f = n
                el.Texto(i, f)
                el.fimConteudo = f
                el.fim = If(f < n, FimDaTag(html, f) + 1, n)
                i = el.fim : texto = i
                Continue Do
            End If
            pilha.Add(el)
        Loop
        pilha(pilha.Count - 1).Texto(texto, n)
        For q = 1 To pilha.Count - 1
            pilha(q).fimConteudo = n
            pilha(q).fim = n
        Next

        Dim raiz = doc.Procurar(Function(x) x.nome = "html")
        If raiz Is Nothing Then
            raiz = New No With {.fonte = html, .nome = "html", .fimConteudo = n, .fim = n}
            raiz.filhos.AddRange(doc.filhos)
            doc.filhos.Clear()
            doc.filhos.Add(raiz)
        End If
        If doc.Procurar(Function(x) x.nome = "body") Is Nothing Then
            ' The body begins after what a browser puts in the head and after the blanks before it.
            Dim a = raiz.iniConteudo, p = 0
            Do While p < raiz.filhos.Count AndAlso (Cabeca.Contains("|" & raiz.filhos(p).nome & "|") OrElse
                    (raiz.filhos(p).nome = "#text" AndAlso raiz.filhos(p).InnerHTML.Trim() = ""))
                a = raiz.filhos(p).fim
                p += 1
            Loop
            Do While a < raiz.fimConteudo AndAlso Char.IsWhiteSpace(html(a))
                a += 1
            Loop
            Dim corpo As New No With {.fonte = html, .nome = "body", .ini = a, .iniConteudo = a, .fimConteudo = raiz.fimConteudo, .fim = raiz.fimConteudo}
            corpo.filhos.AddRange(raiz.filhos.Skip(p))
            raiz.filhos.RemoveRange(p, raiz.filhos.Count - p)
            raiz.filhos.Add(corpo)
        End If
        Return doc
    End Function

    ''' <summary>Which open elements a new tag closes by itself (as a new cell closes the last one).</summary>
    Private Shared Function Fechados(tag As String) As String
        Select Case tag
            Case "li" : Return "|li|"
            Case "td", "th" : Return "|td|th|"
            Case "tr" : Return "|td|th|tr|"
            Case "p" : Return "|p|"
            Case "option" : Return "|option|"
            Case "dt", "dd" : Return "|dt|dd|"
        End Select
        Return ""
    End Function

    ''' <summary>The position of the '>' that ends the tag at lt, skipping quoted attribute values.</summary>
    Private Shared Function FimDaTag(html As String, lt As Integer) As Integer
        Dim m = Etiqueta.Match(html, lt)
        If m.Success Then Return m.Index + m.Length - 1
        Dim gt = html.IndexOf(">"c, lt)
        Return If(gt < 0, html.Length - 1, gt)
    End Function

    Private Sub Texto(a As Integer, b As Integer)
        If b > a Then filhos.Add(New No With {.fonte = fonte, .nome = "#text", .ini = a, .iniConteudo = a, .fimConteudo = b, .fim = b})
    End Sub

    Private Function Procurar(teste As Func(Of No, Boolean)) As No
        For Each f In filhos
            If teste(f) Then Return f
            Dim r = f.Procurar(teste)
            If r IsNot Nothing Then Return r
        Next
        Return Nothing
    End Function

    Private Sub JuntarTexto(sb As StringBuilder)
        If nome = "#text" Then sb.Append(Regex.Replace(WebUtility.HtmlDecode(InnerHTML), "[ \t\r\n\f]+", " ")) : Return
        If nome = "br" Then sb.Append(vbLf) : Return
        Dim bloco = Blocos.Contains("|" & nome & "|")
        If bloco Then sb.Append(vbLf)
        For Each f In filhos
            If f.nome <> "script" AndAlso f.nome <> "style" AndAlso f.nome <> "head" Then f.JuntarTexto(sb)
        Next
        If bloco Then sb.Append(vbLf)
        If nome = "td" OrElse nome = "th" Then sb.Append(vbTab)
    End Sub

    ' What the program reads.

    Public ReadOnly Property Body As IElement Implements IDocument.Body
        Get
            Return Procurar(Function(x) x.nome = "body")
        End Get
    End Property

    Public ReadOnly Property DocumentElement As IElement Implements IDocument.DocumentElement
        Get
            Return Procurar(Function(x) x.nome = "html")
        End Get
    End Property

    Public Function GetElementById(id As String) As IElement Implements IDocument.GetElementById
        Return Procurar(Function(x) x.nome <> "#text" AndAlso x.GetAttribute("id") = id AndAlso id <> "")
    End Function

    Public ReadOnly Property Url As String Implements IDocument.Url
        Get
            Return endereco
        End Get
    End Property

    Public Property Title As String Implements IDocument.Title
        Get
            Dim t = Procurar(Function(x) x.nome = "title")
            Return If(t Is Nothing, "", t.InnerText)
        End Get
        Set(value As String)
        End Set
    End Property

    ''' <summary>The HTML inside the node, as served.</summary>
    Public Property InnerHTML As String Implements IElement.InnerHTML
        Get
            ' Setting does nothing here, and the same goes for the OuterHTML and Title setters
            ' below. In a browser DOM, setting InnerHTML parses the value and replaces the
            ' element's children, and setting Title changes the title element.
            Return fonte.Substring(iniConteudo, fimConteudo - iniConteudo)
        End Get
        Set(value As String)
        End Set
    End Property

    Public Property OuterHTML As String Implements IElement.OuterHTML
        Get
            Return fonte.Substring(ini, fim - ini)
        End Get
        Set(value As String)
        End Set
    End Property

    ''' <summary>The text without tags, blanks collapsed, a line for each block and each br.</summary>
    Public Property InnerText As String Implements IElement.InnerText
        Get
            Dim sb As New StringBuilder
            JuntarTexto(sb)
            Dim s = Regex.Replace(Regex.Replace(sb.ToString(), "  +", " "), "[ \t]*\n[ \t\n]*", vbCrLf)
            Return s.Trim(" "c, ControlChars.Tab, ControlChars.Cr, ControlChars.Lf)
        End Get
        Set(value As String)
        End Set
    End Property

    Public ReadOnly Property TagName As String Implements IElement.TagName
        Get
            Return nome.ToUpperInvariant()
        End Get
    End Property

    Public Function GetAttribute(name As String) As String Implements IElement.GetAttribute
        Dim v As String = Nothing
        Return If(atributos.TryGetValue(name, v), v, "")
    End Function

    Public Function HasAttribute(name As String) As Boolean Implements IElement.HasAttribute
        Return atributos.ContainsKey(name)
    End Function

    Public Sub SetAttribute(name As String, value As String) Implements IElement.SetAttribute
        atributos(name) = value
    End Sub

    Public ReadOnly Property Type As NodeType Implements INode.Type
        Get
            Return If(nome = "#text", NodeType.Text, If(nome = "#document", NodeType.Document, NodeType.Element))
        End Get
    End Property

    Public Overrides Function GetHashCode() As Integer Implements INode.GetHashCode, IDocument.GetHashCode, IElement.GetHashCode
        Return MyBase.GetHashCode()
    End Function

    Public Overrides Function Equals(obj As Object) As Boolean Implements INode.Equals
        Return MyBase.Equals(obj)
    End Function

    ' What this engine does not model (no scripts, styles, layout, events, editing or collections):
    ' these take what they are given and answer nothing.

    Private Property SemTexto As String Implements IDocument.ActiveLinkColor, IDocument.Background, IDocument.BackColor,
        IDocument.Charset, IDocument.Cookie, IDocument.ForeColor, IDocument.LinkColor, IDocument.VisitedLinkColor,
        IDocument.Domain, INode.LocalName, INode.Value, IElement.OuterText, IElement.Style
        Get
            Return ""
        End Get
        Set(value As String)
        End Set
    End Property

    Private Property SemMedida As Integer Implements IElement.ClientWidth, IElement.ClientHeight, IElement.ScrollHeight,
        IElement.ScrollWidth, IElement.ScrollLeft, IElement.ScrollTop, IElement.OffsetHeight, IElement.OffsetWidth,
        IElement.OffsetLeft, IElement.OffsetTop, IElement.TabIndex
        Get
            Return 0
        End Get
        Set(value As Integer)
        End Set
    End Property

    Private Property Desativado As Boolean Implements IElement.Disabled
    Private ReadOnly Property SemLista As IElementCollection Implements IDocument.Anchors, IDocument.Applets, IDocument.Forms,
        IDocument.Images, IDocument.Links, IElement.All, IElement.Children
    ''' <summary>
    ''' FirstChild, Parent, the sibling links and the ChildNodes of the line after the next all give
    ''' Nothing, even though the tree holds children. In a DOM they walk the node tree.
    ''' </summary>
    Private ReadOnly Property SemNo As INode Implements INode.FirstChild, INode.LastChild, INode.Next, INode.Parent, INode.Previous
    Private ReadOnly Property SemElemento As IElement Implements IDocument.Active, IElement.OffsetParent
    Private ReadOnly Property SemAtributos As IAttributeCollection Implements INode.Attributes
    Private ReadOnly Property SemNos As INodeList Implements INode.ChildNodes
    Private ReadOnly Property SemDono As IDocument Implements INode.Owner
    Private ReadOnly Property SemAcesso As IntPtr Implements INode.AccessibleObject
    Private ReadOnly Property SemTipo As IDocumentType Implements IDocument.DocType
    Private ReadOnly Property SemImplementacao As IDOMImplementation Implements IDocument.Implementation
    Private ReadOnly Property SemEstilos As IStylesheetList Implements IDocument.Stylesheets
    Private ReadOnly Property SemJanela As IWindow Implements IDocument.Window
    Private ReadOnly Property SemFluxo As IO.Stream Implements IElement.ContentStream

    Private Event SemEvento As NodeEventHandler Implements INode.Click, INode.DoubleClick, INode.KeyDown, INode.KeyPress,
        INode.KeyUp, INode.MouseDown, INode.MouseEnter, INode.MouseLeave, INode.MouseMove, INode.MouseOver, INode.MouseUp,
        INode.OnFocus, INode.OnBlur
    Private Event SemParada As EventHandler Implements IDocument.LoadStopped

    Private Sub Nada() Implements IElement.Blur, IElement.Focus
    End Sub

    Private Sub Nada(texto As String) Implements INode.FireEvent, IDocument.Write
    End Sub

    Private Sub Nada(alinhar As Boolean) Implements IElement.ScrollIntoView
    End Sub

    Private Sub Nada(evento As String, tratador As EventHandler) Implements INode.AttachEventHandler, INode.DetachEventHandler
    End Sub

    Private Sub Nada(evento As String, tratador As [Delegate]) Implements INode.AttachEventHandler, INode.DetachEventHandler
    End Sub

    Private Function SemScript(script As String) As String Implements IDocument.InvokeScript
        Return Nothing
    End Function

    Private Function SemNovoNo(a As INode, b As INode) As INode Implements INode.InsertBefore, INode.ReplaceChild
        Return Nothing
    End Function

    Private Function SemNovoNo(a As INode) As INode Implements INode.RemoveChild, INode.AppendChild
        Return Nothing
    End Function

    Private Function SemNovoElemento(a As IElement) As IElement Implements IElement.AppendChild
        Return Nothing
    End Function

    ''' <summary>
    ''' CreateElement gives Nothing here, where a browser DOM returns a new element of that tag.
    ''' </summary>
    Private Function SemNovoElemento(tagName As String) As IElement Implements IDocument.CreateElement
        Return Nothing
    End Function

    Private Function SemNovoElemento(x As Integer, y As Integer) As IElement Implements IDocument.GetElement
        Return Nothing
    End Function

    Private Function SemNovoAtributo(name As String) As IAttribute Implements IDocument.CreateAttribute
        Return Nothing
    End Function

    ''' <summary>
    ''' A browser returns a collection, which is empty when nothing matches. Here the caller gets
    ''' Nothing for any tag.
    ''' </summary>
    Private Function SemBusca(tagName As String) As IElementCollection Implements IDocument.GetElementsByTagName, IElement.GetElementsByTagName
        Return Nothing
    End Function
End Class
