' Raising a control's protected On… methods, as a user's click or leaving a box does.
Public Module Dogodki

    ''' <summary>Raises the protected On… method of the control (declared on its own type or a base).</summary>
    Public Sub Sprozi(ByVal c As Control, ByVal metoda As String, ByVal e As EventArgs)
        c.GetType().GetMethod(metoda, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(c, {e})
    End Sub

    Public Sub Sprozi(ByVal c As Control, ByVal metoda As String)
        Sprozi(c, metoda, EventArgs.Empty)
    End Sub

End Module
