' Answers the modal dialogs the program opens (MsgBox, ShowDialog, file dialogs) as a user would:
' while the program waits in the dialog's loop, a timer finds the dialog and gives it the next answer.
Friend Class Dialogi
    Implements IDisposable

    Private ReadOnly ura As New System.Windows.Forms.Timer With {.Interval = 10}
    Private ReadOnly odgovori As New Queue(Of Action(Of Form))
    Private ReadOnly odgovorjeni As New HashSet(Of Form)
    ''' <summary>The texts of the message boxes that opened, in order.</summary>
    Public ReadOnly Sporocila As New List(Of String)

    ''' <summary>Each dialog gets the next answer; one beyond them is cancelled.</summary>
    Public Sub New(ByVal ParamArray odgovori() As Action(Of Form))
        For Each o In odgovori
            Me.odgovori.Enqueue(o)
        Next
        AddHandler ura.Tick, AddressOf Poglej
        ura.Start()
    End Sub

    Private Sub Poglej(ByVal sender As Object, ByVal e As EventArgs)
        For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Modal AndAlso x.Visible).ToArray()
            If Not odgovorjeni.Add(f) Then Continue For
            Dim besedilo = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            If besedilo IsNot Nothing Then Sporocila.Add(CStr(besedilo.GetValue(f)))
            If odgovori.Count = 0 Then
                f.DialogResult = DialogResult.Cancel
                Continue For
            End If
            ' a dialog the answer itself opens is answered by a timer of its own
            Dim vgnezdena As New System.Windows.Forms.Timer With {.Interval = 10}
            AddHandler vgnezdena.Tick, AddressOf Poglej
            vgnezdena.Start()
            Try
                odgovori.Dequeue()(f)
            Finally
                vgnezdena.Dispose()
            End Try
        Next
    End Sub

    ''' <summary>Clicks the dialog's button with this caption (a message box's "Yes", "No", "OK").</summary>
    Public Shared Function Gumb(ByVal napis As String) As Action(Of Form)
        Return Sub(f) f.Controls.OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = napis).PerformClick()
    End Function

    ''' <summary>Types the path into a file dialog and accepts it.</summary>
    Public Shared Function Datoteka(ByVal pot As String) As Action(Of Form)
        Return Sub(f)
                   f.Controls.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = pot
                   CType(f.AcceptButton, Button).PerformClick()
               End Sub
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ura.Dispose()
    End Sub

End Class
