' Fills the shared ofalso array with URL fragments that mark reference-file links to disregard,
' and records in contafalsos how far the list reaches, so the table is loaded once per form.
Partial Public Class frm_processa
    Inherits System.Windows.Forms.Form

    Sub confere_falsos()
        ' A count below 5 means the table has not been loaded yet. After one pass the count is 41,
        ' so later calls change nothing.
        If contafalsos < 5 Then

            '''' LINKS PARA DESCONSIDERAR DO ARQUIVO DE REFERÊNCIA (campo ofalso)

            ofalso(0) = "/SCHOLAR?"
            ' Entries without surrounding dots, such as this one, match the text anywhere, not
            ' just a dotted host segment.
            ofalso(1) = "GOOGLE" 'todas as buscas do google
            ofalso(2) = ".ORKUT."
            ofalso(3) = ".FACEBOOK."
            ofalso(4) = ".ALLTHEWEB."
            ofalso(5) = ".IMAGES."
            ofalso(6) = ".LYGO."
            ofalso(7) = ".OPERA."
            ofalso(8) = ".CNET."
            ofalso(9) = ".REFERENCE."
            ofalso(10) = ".WIKI."
            ofalso(11) = "YAHOO"
            ofalso(12) = ".EBAY."
            ofalso(13) = ".YOUTUBE."
            ofalso(14) = ".CATHO."
            ofalso(15) = ".MERCADOLIVRE."
            ofalso(16) = "EMBEDIT.IN/"
            ofalso(17) = "/WORLDWIDE.ASPX?SCOPE="
            ofalso(18) = "CC.BINGJ.COM/CACHE.ASPX?"
            ofalso(19) = ".GMAIL."
            ofalso(20) = "/ADVANCED_SEARCH?Q="
            ofalso(21) = "AMAZON.COM"
            ofalso(22) = "LYCOS"
            ofalso(23) = ".ENTIREWEB."
            ofalso(24) = "/SEARCH?HL"
            ofalso(25) = "/INTL/PT-BR/"
            ofalso(26) = ".WHOWHERE."
            ofalso(27) = ".BLOGGER."
            ofalso(28) = ".TWITTER."
            ofalso(29) = "/HELP/"
            ofalso(30) = ".BING."
            ofalso(31) = ".WOW."
            ofalso(32) = ".INFO."
            ofalso(33) = ".ITAU."
            ofalso(34) = ".ASK."
            ofalso(35) = ".MICROSOFT."
            ofalso(36) = ".SOUNDCLOUD."
            ofalso(37) = ".CPXINTERACTIVE."
            ofalso(38) = "THUMBSHOTS.ORG"
            ofalso(38) = "/IMAGES/"
            ofalso(39) = "SOUNDCLOUD"
            ofalso(40) = "NOKIA"
            ofalso(41) = ".SEX."
            ' Set to the highest index filled, 41, which also closes the guard above for every
            ' later call.
            contafalsos = 41



        End If

    End Sub

End Class
