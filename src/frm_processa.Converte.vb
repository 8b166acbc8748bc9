Partial Public Class frm_processa
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds a form-style percent-encoded copy of orara one character at a time and stores it in
    ''' oracao2 rather than returning it. Accented Portuguese letters become one Latin-1 byte each,
    ''' so "ç" becomes "%E7". orara is only read, so passing it ByRef leaves the caller's string
    ''' unchanged.
    ''' </summary>
    Function converte2(ByRef orara As String)
        Dim cnt As Object
        Dim car
        Dim i As Object

        ' Starts empty, so an empty orara leaves "" in oracao2.
        cnt = ""
        ' Mid is one-based, so positions run from 1 to Len(orara) inclusive.
        For i = 1 To Len(orara)
            car = Mid(orara, i, 1)
            Select Case car
                ' A space becomes "+", the form-encoding convention. A literal "+" is escaped
                ' below as "%2B", so the two stay distinguishable after decoding.
                Case " " : cnt = cnt + "+"
                Case "!" : cnt = cnt + "%21"
                Case """"c : cnt = cnt + "%22"
                Case "#" : cnt = cnt + "%23"
                Case "$" : cnt = cnt + "%24"
                Case "%" : cnt = cnt + "%25"
                Case "&" : cnt = cnt + "%26"
                Case "'" : cnt = cnt + "%27"
                Case "(" : cnt = cnt + "%28"
                Case ")" : cnt = cnt + "%29"
                Case "+" : cnt = cnt + "%2B"
                ' A comma turns into a plain space, not "+", so "a,b" comes out as "a b".
                Case "," : cnt = cnt + " "
                ' Periods are dropped entirely, so "Ação 1.5" becomes "A%E7%E3o+15".
                Case "." : cnt = cnt + ""
                Case "/" : cnt = cnt + "%2F"
                Case ":" : cnt = cnt + "%3A"
                Case ";" : cnt = cnt + "%3B"
                Case "<" : cnt = cnt + "%3C"
                Case "=" : cnt = cnt + "%3D"
                Case ">" : cnt = cnt + "%3E"
                Case "?" : cnt = cnt + "%3F"
                Case "[" : cnt = cnt + "%5B"
                Case "\" : cnt = cnt + "%5C"
                Case "]" : cnt = cnt + "%5D"
                Case "^" : cnt = cnt + "%5E"
                Case "`" : cnt = cnt + "%60"
                Case "{" : cnt = cnt + "%7B"
                Case "|" : cnt = cnt + "%7C"
                Case "}" : cnt = cnt + "%7D"
                Case "~" : cnt = cnt + "%7e"
                ' From here on, each accented letter maps to its single-byte Latin-1 code, written
                ' as two uppercase hex digits.
                Case "á" : cnt = cnt + "%E1"
                Case "é" : cnt = cnt + "%E9"
                Case "í" : cnt = cnt + "%ED"
                Case "ó" : cnt = cnt + "%F3"
                Case "ú" : cnt = cnt + "%FA"
                Case "ç" : cnt = cnt + "%E7"
                Case "Ç" : cnt = cnt + "%C7"
                Case "Á" : cnt = cnt + "%C1"
                Case "É" : cnt = cnt + "%C9"
                Case "Í" : cnt = cnt + "%CD"
                Case "Ó" : cnt = cnt + "%D3"
                Case "Ú" : cnt = cnt + "%DA"
                Case "à" : cnt = cnt + "%E0"
                Case "À" : cnt = cnt + "%C0"
                Case "Â" : cnt = cnt + "%C2"
                Case "Ê" : cnt = cnt + "%CA"
                Case "Î" : cnt = cnt + "%CE"
                Case "Ô" : cnt = cnt + "%D4"
                Case "Û" : cnt = cnt + "%DB"
                Case "â" : cnt = cnt + "%E2"
                Case "ê" : cnt = cnt + "%EA"
                Case "î" : cnt = cnt + "%EE"
                Case "ô" : cnt = cnt + "%F4"
                Case "û" : cnt = cnt + "%FB"
                Case "ü" : cnt = cnt + "%FC"
                Case "Ü" : cnt = cnt + "%DC"
                Case "ã" : cnt = cnt + "%E3"
                Case "õ" : cnt = cnt + "%F5"
                Case "Ã" : cnt = cnt + "%C3"
                Case "Õ" : cnt = cnt + "%D5"
                ' Anything not listed passes through unchanged. That includes unaccented letters,
                ' digits, "-", "_", "*", "@" and any accented character missing from this table.
                Case Else : cnt = cnt + car
            End Select
        Next i
        ' Callers must read oracao2 after the call to get the encoded text.
        oracao2 = cnt

    End Function
    ''' <summary>
    ''' Walks orara the same way as converte2 and stores the result in oracao. Here, accented
    ''' letters are written as their two-byte UTF-8 sequences and periods become spaces instead of
    ''' vanishing.
    ''' </summary>
    Function converte(ByRef orara As String)
        Dim cnt As Object
        Dim car
        Dim i As Object

        cnt = ""
        For i = 1 To Len(orara)
            car = Mid(orara, i, 1)
            Select Case car
                Case " " : cnt = cnt + "+"
                Case "!" : cnt = cnt + "%21"
                Case """"c : cnt = cnt + "%22"
                Case "#" : cnt = cnt + "%23"
                Case "$" : cnt = cnt + "%24"
                Case "%" : cnt = cnt + "%25"
                Case "&" : cnt = cnt + "%26"
                Case "'" : cnt = cnt + "%27"
                Case "(" : cnt = cnt + "%28"
                Case ")" : cnt = cnt + "%29"
                Case "+" : cnt = cnt + "%2B"
                Case "," : cnt = cnt + " "
                ' Unlike converte2, a period becomes a space, so "1.5" gives "1 5".
                Case "." : cnt = cnt + " "
                Case "/" : cnt = cnt + "%2F"
                Case ":" : cnt = cnt + "%3A"
                Case ";" : cnt = cnt + "%3B"
                Case "<" : cnt = cnt + "%3C"
                Case "=" : cnt = cnt + "%3D"
                Case ">" : cnt = cnt + "%3E"
                Case "?" : cnt = cnt + "%3F"
                Case "[" : cnt = cnt + "%5B"
                Case "\" : cnt = cnt + "%5C"
                Case "]" : cnt = cnt + "%5D"
                Case "^" : cnt = cnt + "%5E"
                Case "`" : cnt = cnt + "%60"
                Case "{" : cnt = cnt + "%7B"
                Case "|" : cnt = cnt + "%7C"
                Case "}" : cnt = cnt + "%7D"
                Case "~" : cnt = cnt + "%7e"
                ' Every accented letter in this table starts with the lead byte %C3, followed by a
                ' second byte. For example, "ç" becomes "%C3%A7", and "Ação 1.5" becomes
                ' "A%C3%A7%C3%A3o+1 5".
                Case "á" : cnt = cnt + "%C3%A1"
                Case "é" : cnt = cnt + "%C3%A9"
                Case "í" : cnt = cnt + "%C3%AD"
                Case "ó" : cnt = cnt + "%C3%B3"
                Case "ú" : cnt = cnt + "%C3%BA"
                Case "ç" : cnt = cnt + "%C3%A7"
                Case "Ç" : cnt = cnt + "%C3%87"
                Case "Á" : cnt = cnt + "%C3%81"
                Case "É" : cnt = cnt + "%C3%89"
                Case "Í" : cnt = cnt + "%C3%8D"
                Case "Ó" : cnt = cnt + "%C3%93"
                Case "Ú" : cnt = cnt + "%C3%9A"
                Case "à" : cnt = cnt + "%C3%A0"
                Case "À" : cnt = cnt + "%C3%80"
                Case "Â" : cnt = cnt + "%C3%82"
                Case "Ê" : cnt = cnt + "%C3%8A"
                Case "Î" : cnt = cnt + "%C3%8E"
                Case "Ô" : cnt = cnt + "%C3%94"
                Case "Û" : cnt = cnt + "%C3%9B"
                Case "â" : cnt = cnt + "%C3%A2"
                Case "ê" : cnt = cnt + "%C3%AA"
                Case "î" : cnt = cnt + "%C3%AE"
                Case "ô" : cnt = cnt + "%C3%B4"
                Case "û" : cnt = cnt + "%C3%BB"
                Case "ü" : cnt = cnt + "%C3%BC"
                Case "Ü" : cnt = cnt + "%C3%9C"
                Case "ã" : cnt = cnt + "%C3%A3"
                Case "õ" : cnt = cnt + "%C3%B5"
                Case "Ã" : cnt = cnt + "%C3%83"
                Case "Õ" : cnt = cnt + "%C3%95"
                Case Else : cnt = cnt + car
            End Select
        Next i
        ' The encoded text is stored in oracao rather than returned, so callers read that member
        ' after the call.
        oracao = cnt

    End Function
End Class
