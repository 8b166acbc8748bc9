''' <summary>
''' Cycles the preset button of frm_buscadores through its six labels and checks the engine boxes
''' each click sets.
''' </summary>
Public Class BuscadoresTests

    ''' <summary>
    ''' Gives one character per box in Caixas order, 1 for checked, so each expected pattern reads
    ''' left to right in box order.
    ''' </summary>
    Private Shared Function Marcados() As String
        Return String.Concat(Caixas().Select(Function(c) If(c.Checked, "1", "0")))
    End Function

    <Fact>
    Public Sub O_botao_de_preset_percorre_os_seis_conjuntos_de_buscadores()
        Dim f = Forms.frm_buscadores
        f.Show()
        Assert.Equal("Nenhum", f.bt_todos.Text)
        Dim passos = {
            ("Todos", "000000000000000000"),
            ("Alguns", "111111111111111111"),
            ("Varios", "010101010101010101"),
            ("Muitos", "010111110101110101"),
            ("Poucos", "111010110101111100"),
            ("Nenhum", "010110010101100101")}
        For Each passo In passos
            Clique(f.bt_todos)
            Assert.Equal(passo.Item1, f.bt_todos.Text)
            Assert.Equal(passo.Item2, Marcados())
        Next
        ' The Local box ends unchecked after the full cycle.
        Assert.False(f.cklocal.Checked)
        f.Close()
    End Sub

End Class
