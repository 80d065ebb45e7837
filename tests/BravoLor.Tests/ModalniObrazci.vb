' Modal forms the program shows while a test drives it: message boxes answered, dialogs filled in.
Public Module ModalniObrazci

    ''' <summary>Runs the action while a timer hands every modal form it shows to odziv.</summary>
    Public Sub MedDialogi(ByVal akcija As Action, ByVal odziv As Action(Of Form))
        Dim videni As New HashSet(Of Form)
        Dim t As New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Modal AndAlso Not videni.Contains(x)).ToList()
                                   videni.Add(f)
                                   odziv(f)
                               Next
                           End Sub
        t.Start()
        Try
            akcija()
        Finally
            t.Dispose()
        End Try
    End Sub

    ''' <summary>The texts of the message boxes the action shows, each answered with odgovor.</summary>
    Public Function Sporocila(ByVal odgovor As DialogResult, ByVal akcija As Action) As List(Of String)
        Dim besedila As New List(Of String)
        MedDialogi(akcija, Sub(f)
                               besedila.Add(CStr(f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)))
                               f.DialogResult = odgovor
                           End Sub)
        Return besedila
    End Function

End Module
