''' <summary>
''' Holds an id (default -1) and a Hashtable of named values read and written through the default
''' property; a missing name reads as Nothing.
''' </summary>
Public Class genericData
    Private pId As Integer = -1
    Private pLastnosti As New Hashtable()

    Public Property Id() As Integer
        Get
            Return pId
        End Get
        Set(ByVal value As Integer)
            pId = value
        End Set
    End Property

    Default Public Property Item(ByVal ime As String) As Object
        Get
            Return pLastnosti(ime)
        End Get
        Set(ByVal value As Object)
            pLastnosti(ime) = value
        End Set
    End Property

    Public Sub New(Optional ByVal id As Integer = -1)
        pId = id
    End Sub

End Class
