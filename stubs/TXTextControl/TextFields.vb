' Stands in for TX Text Control's text fields and page header (TextField, TextFieldCollection,
' TextFieldEventArgs, HeaderFooter, HeaderFooterCollection), written from the program's calls. Fields
' are found by integer id; the header's fields have ids of their own. A loop over the fields may set
' their text (and empty the cells that hold them): it walks the fields there were when it started.

Public Class TextFieldCollection
    Implements IEnumerable

    Private ReadOnly owner As TextControl
    Private ReadOnly header As Boolean

    Friend Sub New(ByVal owner As TextControl, ByVal header As Boolean)
        Me.owner = owner
        Me.header = header
    End Sub

    Private Function All() As List(Of TextField)
        Dim part As DocPart = owner.Part(header)
        Dim list As New List(Of TextField)
        For Each kv As KeyValuePair(Of DocRun, Integer) In part.Runs()
            If kv.Key.Field Then list.Add(New TextField(owner, part, kv.Key))
        Next
        Return list
    End Function

    ''' <summary>The first field with this id, or Nothing.</summary>
    Public Function GetItem(ByVal id As Integer) As TextField
        Return All().Find(Function(f) f.ID = id)
    End Function

    Public Function GetEnumerator() As TextFieldEnumerator
        Return New TextFieldEnumerator(All())
    End Function

    Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
        Return GetEnumerator()
    End Function

    Public Class TextFieldEnumerator
        Implements IEnumerator

        Private ReadOnly fields As List(Of TextField)
        Private index As Integer = -1

        Friend Sub New(ByVal fields As List(Of TextField))
            Me.fields = fields
        End Sub

        Public ReadOnly Property Current() As TextField
            Get
                Return fields(index)
            End Get
        End Property

        Private ReadOnly Property Current1() As Object Implements IEnumerator.Current
            Get
                Return Current
            End Get
        End Property

        Public Function MoveNext() As Boolean Implements IEnumerator.MoveNext
            index += 1
            Return index < fields.Count
        End Function

        Public Sub Reset() Implements IEnumerator.Reset
            index = -1
        End Sub
    End Class
End Class

Public Class TextField
    Private ReadOnly owner As TextControl
    Private ReadOnly part As DocPart
    Friend ReadOnly Run As DocRun

    Friend Sub New(ByVal owner As TextControl, ByVal part As DocPart, ByVal run As DocRun)
        Me.owner = owner
        Me.part = part
        Me.Run = run
    End Sub

    Public ReadOnly Property ID() As Integer
        Get
            Return Run.FieldId
        End Get
    End Property

    Public Property Text() As String
        Get
            Return Run.Text
        End Get
        Set(ByVal value As String)
            Run.Text = TextControl.Normal(value)
            owner.Changed()
        End Set
    End Property

    ''' <summary>Whether the user may type in the field while the control is not in Edit mode.</summary>
    Public Property Editable() As Boolean
        Get
            Return Run.Editable
        End Get
        Set(ByVal value As Boolean)
            Run.Editable = value
            owner.Changed()
        End Set
    End Property

    ''' <summary>Position of the field's first character, counted from 1 (0 when the field is gone).</summary>
    Public ReadOnly Property Start() As Integer
        Get
            Return part.RunStart(Run) + 1
        End Get
    End Property

    Public ReadOnly Property Length() As Integer
        Get
            Return Run.Text.Length
        End Get
    End Property
End Class

Public Class TextFieldEventArgs
    Inherits EventArgs

    Private ReadOnly field As TextField

    Public Sub New(ByVal field As TextField)
        Me.field = field
    End Sub

    Public ReadOnly Property TextField() As TextField
        Get
            Return field
        End Get
    End Property
End Class

Public Class HeaderFooterCollection
    Private ReadOnly owner As TextControl

    Friend Sub New(ByVal owner As TextControl)
        Me.owner = owner
    End Sub

    Public Function GetItem(ByVal type As HeaderFooterType) As HeaderFooter
        Return New HeaderFooter(owner)
    End Function
End Class

''' <summary>The page header, printed at the top of every page.</summary>
Public Class HeaderFooter
    Private ReadOnly owner As TextControl

    Friend Sub New(ByVal owner As TextControl)
        Me.owner = owner
    End Sub

    Public ReadOnly Property TextFields() As TextFieldCollection
        Get
            Return New TextFieldCollection(owner, True)
        End Get
    End Property
End Class
