<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' What the tests share: a click as the user gives it, and a wait that lets the forms work.
''' </summary>
Module Program

    ''' <summary>Raises the control's Click the way a mouse click does, labels included.</summary>
    Sub Clique(ByVal controle As Control)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(controle, {EventArgs.Empty})
    End Sub

End Module
