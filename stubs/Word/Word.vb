' Stand-in for Microsoft Word's COM automation (Microsoft.Office.Interop.Word), which cannot be
' had here. Only the members that Plagiarism15 calls. A document is its text (a paragraph ends in
' vbCr and the document ends in one, as Word gives it) with a format per character, and one
' selection. Positions count characters from 0, as Word's do. Reading and saving: Conversor.vb.
Imports System.Runtime.InteropServices

Namespace Microsoft.Office.Interop.Word

    Public Interface Application
        ReadOnly Property Documents As Documents
    End Interface

    ' Found by CreateObject("Word.Application") through its ProgId.
    <ProgId("Word.Application")>
    Public Class ApplicationClass
        Implements Application

        Private ReadOnly docs As New Documents
        Public Property Visible As Boolean

        Public ReadOnly Property Documents As Documents Implements Application.Documents
            Get
                Return docs
            End Get
        End Property

        Public ReadOnly Property Application As ApplicationClass
            Get
                Return Me
            End Get
        End Property

        Public ReadOnly Property ActiveDocument As Document
            Get
                If docs.Lista.Count = 0 Then Throw New COMException("This command is not available because no document is open.")
                Return docs.Lista(docs.Lista.Count - 1)
            End Get
        End Property

        Public ReadOnly Property Selection As Selection
            Get
                Return ActiveDocument.Selecao
            End Get
        End Property

        ' Closes every document without saving it.
        Public Sub Quit(Optional SaveChanges As Object = Nothing)
            docs.Lista.Clear()
        End Sub
    End Class

    Public Class Documents
        Friend ReadOnly Lista As New List(Of Document)

        ' The format is found from the content, not from the name (see Conversor.Le).
        Public Function Open(FileName As Object, Optional ConfirmConversions As Object = Nothing, Optional [ReadOnly] As Object = Nothing) As Document
            Dim d As New Document(Me, CStr(FileName), TypeOf [ReadOnly] Is Boolean AndAlso CBool([ReadOnly]))
            Lista.Add(d)
            Return d
        End Function
    End Class

    ' The formatting of one character. Color is Word's: &HBBGGRR, or Auto.
    Friend Structure Formato
        Public Const Auto As Integer = &HFF000000
        Public Tamanho As Single, Cor As Integer, Negrito As Boolean, Sublinhado As Boolean
        Public Shared ReadOnly Padrao As New Formato With {.Tamanho = 12, .Cor = Auto}
    End Structure

    Friend Delegate Sub Muda(ByRef f As Formato)

    Public Class Document
        Private ReadOnly colecao As Documents
        Private ReadOnly arquivo As String
        Private ReadOnly somenteLeitura As Boolean
        Friend ReadOnly Texto As New Text.StringBuilder
        Friend ReadOnly Formatos As New List(Of Formato)
        Friend ReadOnly Selecao As Selection

        Friend Sub New(c As Documents, arq As String, leitura As Boolean)
            colecao = c
            arquivo = arq
            somenteLeitura = leitura
            Conversor.Le(IO.File.ReadAllBytes(arq), Me)
            Selecao = New Selection(Me)
        End Sub

        Public ReadOnly Property Content As Range
            Get
                Return New Range(Me, 0, Texto.Length)
            End Get
        End Property

        Public Function Range(Optional Start As Integer = 0, Optional [End] As Integer = Integer.MaxValue) As Range
            Return New Range(Me, Start, [End])
        End Function

        ' Writes the document, formatting included, to the file it came from, as RTF.
        Public Sub Save()
            If somenteLeitura Then Throw New COMException("This document was opened read-only.")
            IO.File.WriteAllText(arquivo, Conversor.Rtf(Me), Text.Encoding.ASCII)
        End Sub

        Public Sub Close(Optional SaveChanges As Object = Nothing)
            colecao.Lista.Remove(Me)
        End Sub

        ' Keeps a position inside the text.
        Friend Function Limita(p As Integer) As Integer
            Return Math.Max(0, Math.Min(p, Texto.Length))
        End Function

        ' The format that text typed at p takes: that of the character before p.
        Friend Function FormatoEm(p As Integer) As Formato
            If Formatos.Count = 0 Then Return Formato.Padrao
            Return Formatos(Math.Max(0, Math.Min(p - 1, Formatos.Count - 1)))
        End Function

        ' Replaces characters a to b with s in format f; CR LF and LF become one paragraph mark, as
        ' Word makes them. Text never goes after the final paragraph mark. The selection keeps its
        ' place in the text around. Returns the position after the new text.
        Friend Function Troca(a As Integer, b As Integer, s As String, f As Formato) As Integer
            s = s.Replace(vbCrLf, vbCr).Replace(vbLf, vbCr)
            b = Math.Min(b, Texto.Length - 1)
            a = Math.Min(a, b)
            Texto.Remove(a, b - a).Insert(a, s)
            Formatos.RemoveRange(a, b - a)
            Formatos.InsertRange(a, Enumerable.Repeat(f, s.Length))
            Dim ajusta = Function(v As Integer) If(v >= b, v + s.Length - (b - a), Math.Min(v, a))
            Selecao.Start = ajusta(Selecao.Start)
            Selecao.End = ajusta(Selecao.End)
            Return a + s.Length
        End Function
    End Class

    Public Class Range
        Protected ReadOnly doc As Document
        Public Property Start As Integer
        Public Property [End] As Integer

        Friend Sub New(d As Document, a As Integer, b As Integer)
            doc = d
            Start = d.Limita(a)
            [End] = Math.Max(Start, d.Limita(b))
        End Sub

        Public ReadOnly Property Text As String
            Get
                Dim b = doc.Limita([End]), a = Math.Min(doc.Limita(Start), b)
                Return doc.Texto.ToString(a, b - a)
            End Get
        End Property

        ' The new text takes the format of the character before it; the range grows to hold it.
        Public Sub InsertAfter(Text As String)
            Dim p = doc.Limita([End])
            [End] = doc.Troca(p, p, Text, doc.FormatoEm(p))
        End Sub
    End Class

    Public Class Selection
        Inherits Range
        Private atual As Formato
        Private ReadOnly fonte As New Font(Me)
        Private ReadOnly busca As New Find(Me)
        Private ReadOnly campos As New Fields

        Friend Sub New(d As Document)
            MyBase.New(d, 0, 0)
            atual = d.FormatoEm(1)
        End Sub

        ' Moves the selection; its font becomes that of the text it now starts at.
        Friend Sub Seleciona(a As Integer, b As Integer)
            If a = Start AndAlso b = [End] Then Return
            Start = a : [End] = b
            atual = doc.FormatoEm(If(a = b, a, a + 1))
        End Sub

        Public ReadOnly Property Font As Font
            Get
                Return fonte
            End Get
        End Property

        Public ReadOnly Property Find As Find
            Get
                Return busca
            End Get
        End Property

        Public ReadOnly Property Fields As Fields
            Get
                Return campos
            End Get
        End Property

        Friend ReadOnly Property Formato As Formato
            Get
                Return atual
            End Get
        End Property

        ' Sets the font of the selected text and of what is typed next.
        Friend Sub Formata(muda As Muda)
            muda(atual)
            For i = Start To [End] - 1
                Dim f = doc.Formatos(i)
                muda(f)
                doc.Formatos(i) = f
            Next
        End Sub

        Friend ReadOnly Property Documento As Document
            Get
                Return doc
            End Get
        End Property

        ' Unit 6 is the whole document, 5 a line (here: a paragraph). Extend 1 keeps the other end.
        Public Function HomeKey(Optional Unit As Integer = 5, Optional Extend As Integer = 0) As Integer
            Dim p = If(Unit = 6, 0, doc.Texto.ToString(0, Start).LastIndexOf(vbCr) + 1)
            Dim antes = Start
            Seleciona(p, If(Extend = 1, [End], p))
            Return p - antes
        End Function

        ' Ends before the paragraph mark, as Word's does.
        Public Function EndKey(Optional Unit As Integer = 5, Optional Extend As Integer = 0) As Integer
            Dim p = doc.Texto.Length - 1
            If Unit <> 6 Then p = doc.Texto.ToString().IndexOf(vbCr, [End])
            If p < 0 Then p = doc.Texto.Length
            Dim antes = [End]
            Seleciona(If(Extend = 1, Start, p), p)
            Return p - antes
        End Function

        ' Replaces the selection with the text, in the selection's font; the selection ends after it.
        Public Sub TypeText(Text As String)
            Dim p = doc.Troca(Start, [End], Text, atual)
            Start = p : [End] = p
        End Sub

        Public Sub TypeParagraph()
            TypeText(vbCr)
        End Sub

        ' Direction 1 is the start, 0 the end.
        Public Sub Collapse(Optional Direction As Integer = 1)
            Dim p = If(Direction = 0, [End], Start)
            Seleciona(p, p)
        End Sub
    End Class

    Public Class Font
        Private ReadOnly sel As Selection

        Friend Sub New(s As Selection)
            sel = s
        End Sub

        Public Property Size As Single
            Get
                Return sel.Formato.Tamanho
            End Get
            Set(v As Single)
                sel.Formata(Sub(ByRef f As Formato) f.Tamanho = v)
            End Set
        End Property

        Public Property Color As Integer
            Get
                Return sel.Formato.Cor
            End Get
            Set(v As Integer)
                sel.Formata(Sub(ByRef f As Formato) f.Cor = v)
            End Set
        End Property

        ' Word's True is -1.
        Public Property Bold As Integer
            Get
                Return If(sel.Formato.Negrito, -1, 0)
            End Get
            Set(v As Integer)
                sel.Formata(Sub(ByRef f As Formato) f.Negrito = v <> 0)
            End Set
        End Property

        ' 0 is none; any other value is drawn as a single underline.
        Public Property Underline As Integer
            Get
                Return If(sel.Formato.Sublinhado, 1, 0)
            End Get
            Set(v As Integer)
                sel.Formata(Sub(ByRef f As Formato) f.Sublinhado = v <> 0)
            End Set
        End Property
    End Class

    ' Matches ignoring letter case (Word's MatchCase is off by default) and stops at the end of the
    ' document. Special characters (^p, wildcards) are not read.
    Public Class Find
        Private ReadOnly sel As Selection
        Private txt As String = ""
        Public Property Forward As Boolean = True

        Friend Sub New(s As Selection)
            sel = s
        End Sub

        ' Word refuses more than 255 characters.
        Public Property Text As String
            Get
                Return txt
            End Get
            Set(v As String)
                If Len(v) > 255 Then Throw New COMException("String parameter too long.")
                txt = If(v, "")
            End Set
        End Property

        ' Selects the next occurrence after the selection (or the one before it, going back).
        Public Function Execute() As Boolean
            If txt = "" Then Return False
            Dim todo = sel.Documento.Texto.ToString()
            Dim i = If(Forward, todo.IndexOf(txt, sel.End, StringComparison.OrdinalIgnoreCase),
                       todo.Substring(0, sel.Start).LastIndexOf(txt, StringComparison.OrdinalIgnoreCase))
            If i < 0 Then Return False
            sel.Seleciona(i, i + txt.Length)
            Return True
        End Function
    End Class

    ' The model has no fields: there is nothing to update, and no error (0).
    Public Class Fields
        Public Function Update() As Integer
            Return 0
        End Function
    End Class

End Namespace
