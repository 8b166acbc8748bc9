' Stand-in for Microsoft Word's COM automation (Microsoft.Office.Interop.Word), which cannot be
' had here. Only the members that Plagiarism15 calls.
Imports System.Runtime.InteropServices

Namespace Microsoft.Office.Interop.Word

    Public Interface Application
        ReadOnly Property Documents As Documents
    End Interface

    <ProgId("Word.Application")>
    Public Class ApplicationClass
        Implements Application

        Public ReadOnly Property Documents As Documents Implements Application.Documents
            Get
                Return Nothing
            End Get
        End Property
    End Class

    Public Class Documents
        Public Function Open(FileName As Object, Optional ConfirmConversions As Object = Nothing, Optional [ReadOnly] As Object = Nothing) As Document
            Return Nothing
        End Function
    End Class

    Public Class Document
        Public ReadOnly Property Content As Range
            Get
                Return Nothing
            End Get
        End Property

        Public Sub Close()
        End Sub
    End Class

    Public Class Range
        Public Property Text As String
    End Class

End Namespace
