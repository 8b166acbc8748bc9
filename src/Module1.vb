''' <summary>
''' Holds the program's shared state as public module fields that any form can read or write, with
''' no access control or initialization order beyond the declared defaults. Fixed-size arrays are
''' allocated once at startup and keep their contents for the whole run. Sleep wraps Thread.Sleep.
''' </summary>
Module Module1
    Public resto As String
    Public ende As String
    Public axx, axy, axz, axw As String
    Public enderecox As String
    Public prox, prox3, capa, resumo As String
    Public prox2, parar, enters As String
    Public oracaopt, oracao3, oracao As String
    Public dominio_google, pais_google As String
    Public oracao2sa, oracao2, oracaob As String
    Public acabar As String
    ''' <summary>
    ''' Bound 99900 gives 99901 slots (indices 0 to 99900); vezes has the same bounds.
    ''' </summary>
    Public matri(99900) As String
    Public vezes(99900) As Integer
    Public achou(20), acaba(20) As Boolean
    Public xxx, Enter As Integer
    Public pmatri As Integer
    Public tama As Integer
    Public posicao As Integer
    Public posi As Integer
    Public espaco As Integer
    Public ofalso(200) As String
    Public contafalsos As Integer
    Public qualgoogle As Integer
    Public espa4 As Integer
    Public tcorreh, tcorrem, tcorres, tcorrido, tcorre As Integer
    Public tmedio As Double
    Public torre, torreh, torres, torrem, tempox, kk2 As Double
    Public n_encontrados As Double
    Public ultimoask As String
    Public liberatudo As Boolean
    Public cd_execucao_banco As Integer
    ''' <summary>
    ''' Declared without an As clause, so it is typed Object; it starts as "Português", and
    ''' frm_texto compares it to choose its caption.
    ''' </summary>
    Public linguas = "Português"
    Public e_encontrou As Integer
    ''' <summary>
    ''' Each of these five arrays has 100000 slots, indices 0 to 99999.
    ''' </summary>
    Public e_ini(99999) As String
    Public e_fim(99999) As String
    Public e_bus(99999) As String
    Public e_fra(99999) As String
    Public e_lin(99999) As String
    Public libera As Boolean
    Public ind_arquivos As Integer
    Public ind_indexados As Integer
    Public nome_aplicacao As String
    Public sHeaders As String
    Public o_senha As String
    ''' <summary>
    ''' Blocks the calling thread for the given milliseconds; called on the UI thread, it freezes
    ''' the form.
    ''' </summary>
    Public Sub Sleep(ByVal _
                 dwMilliseconds As Integer)
        System.Threading.Thread.Sleep(dwMilliseconds)
    End Sub
End Module
