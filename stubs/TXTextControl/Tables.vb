' Stands in for TX Text Control's tables (TableCollection, Table, TableRow, TableCell and their
' collections), written from the program's calls. Tables are found by their integer id in the main
' text; rows and cells count from 1. Rows.Add inserts empty rows, formatted like the row that holds the
' caret, before or after it; Rows.Remove removes the rows the selection touches.

Public Class TableCollection
    Private ReadOnly owner As TextControl

    Friend Sub New(ByVal owner As TextControl)
        Me.owner = owner
    End Sub

    ''' <summary>The first table with this id, or Nothing.</summary>
    Public Function GetItem(ByVal id As Integer) As Table
        Dim t As DocTable = owner.Part(False).Table(id)
        Return If(t Is Nothing, Nothing, New Table(owner, t))
    End Function

    ''' <summary>Whether tables without borders show grid lines on screen; the printed page never does.</summary>
    Public Property GridLines() As Boolean
        Get
            Return owner.GridLines
        End Get
        Set(ByVal value As Boolean)
            owner.GridLines = value
        End Set
    End Property
End Class

Public Class Table
    Private ReadOnly owner As TextControl
    Private ReadOnly t As DocTable

    Friend Sub New(ByVal owner As TextControl, ByVal t As DocTable)
        Me.owner = owner
        Me.t = t
    End Sub

    Public ReadOnly Property Cells() As TableCellCollection
        Get
            Return New TableCellCollection(owner, t)
        End Get
    End Property

    Public ReadOnly Property Rows() As TableRowCollection
        Get
            Return New TableRowCollection(owner, t)
        End Get
    End Property
End Class

Public Class TableCellCollection
    Private ReadOnly owner As TextControl
    Private ReadOnly t As DocTable

    Friend Sub New(ByVal owner As TextControl, ByVal t As DocTable)
        Me.owner = owner
        Me.t = t
    End Sub

    Public Function GetItem(ByVal row As Integer, ByVal column As Integer) As TableCell
        Return New TableCell(owner, t, t.Rows(row - 1), column - 1)
    End Function
End Class

Public Class TableCell
    Private ReadOnly owner As TextControl
    Private ReadOnly t As DocTable
    Private ReadOnly row As DocRow
    Private ReadOnly col As Integer

    Friend Sub New(ByVal owner As TextControl, ByVal t As DocTable, ByVal row As DocRow, ByVal col As Integer)
        Me.owner = owner
        Me.t = t
        Me.row = row
        Me.col = col
    End Sub

    Private ReadOnly Property Place() As ParaPos
        Get
            Return owner.Part(False).FindCell(t, t.Rows.IndexOf(row), col)
        End Get
    End Property

    ''' <summary>The cell's text; setting it replaces fields and images in the cell, keeping the text's format.</summary>
    Public Property Text() As String
        Get
            Return row.Cells(col).Text
        End Get
        Set(ByVal value As String)
            row.Cells(col).SetText(TextControl.Normal(value))
            owner.Changed()
        End Set
    End Property

    ''' <summary>Position of the cell's first character, counted from 1.</summary>
    Public ReadOnly Property Start() As Integer
        Get
            Return Place.Start + 1
        End Get
    End Property

    Public Sub [Select]()
        Dim pp As ParaPos = Place
        owner.Selection.Start = pp.Start
        owner.Selection.Length = pp.Para.Length
    End Sub
End Class

Public Class TableRowCollection
    Private ReadOnly owner As TextControl
    Private ReadOnly t As DocTable

    Friend Sub New(ByVal owner As TextControl, ByVal t As DocTable)
        Me.owner = owner
        Me.t = t
    End Sub

    Public ReadOnly Property Count() As Integer
        Get
            Return t.Rows.Count
        End Get
    End Property

    Public Function GetItem(ByVal row As Integer) As TableRow
        Return New TableRow(owner, t, t.Rows(row - 1))
    End Function

    ''' <summary>Inserts count empty rows after (After, AfterRow) or before (Before) the row that holds the caret.</summary>
    Public Sub Add(ByVal position As TableAddPosition, ByVal count As Integer)
        Dim pp As ParaPos = owner.Part(False).Find(owner.Selection.Start)
        If pp Is Nothing OrElse pp.Table IsNot t Then Throw New InvalidOperationException("The caret is not in this table.")
        Dim model As DocRow = t.Rows(pp.Row)
        For k As Integer = 1 To count
            Dim r As New DocRow With {.BackColor = model.BackColor}
            For Each c As DocPara In model.Cells
                r.Cells.Add(New DocPara(c.FirstFormat().Copy()) With {.Align = c.Align})
            Next
            t.Rows.Insert(If(position = TableAddPosition.Before, pp.Row, pp.Row + 1), r)
        Next
        owner.Changed()
    End Sub

    ''' <summary>Removes every row of this table that the selection touches (the caret's row when nothing is selected).</summary>
    Public Sub Remove()
        Dim s As Integer = owner.Selection.Start
        Dim en As Integer = s + Math.Max(owner.Selection.Length, 1)
        Dim gone As New List(Of DocRow)
        Dim first As Integer = -1
        For Each pp As ParaPos In owner.Part(False).Paras()
            If pp.Table Is t AndAlso pp.Start < en AndAlso pp.Start + pp.Para.Length + 1 > s Then
                If Not gone.Contains(t.Rows(pp.Row)) Then gone.Add(t.Rows(pp.Row))
                If first < 0 Then first = pp.Start
            End If
        Next
        For Each r As DocRow In gone
            t.Rows.Remove(r)
        Next
        If first >= 0 Then owner.Selection.Start = first
        owner.Selection.Length = 0
        owner.Changed()
    End Sub
End Class

Public Class TableRow
    Private ReadOnly owner As TextControl
    Private ReadOnly t As DocTable
    Private ReadOnly row As DocRow

    Friend Sub New(ByVal owner As TextControl, ByVal t As DocTable, ByVal row As DocRow)
        Me.owner = owner
        Me.t = t
        Me.row = row
    End Sub

    ''' <summary>Selects the row's cells, from the first cell's text to the last cell's.</summary>
    Public Sub [Select]()
        Dim index As Integer = t.Rows.IndexOf(row)
        Dim part As DocPart = owner.Part(False)
        Dim a As ParaPos = part.FindCell(t, index, 0)
        Dim b As ParaPos = part.FindCell(t, index, row.Cells.Count - 1)
        owner.Selection.Start = a.Start
        owner.Selection.Length = b.Start + b.Para.Length - a.Start
    End Sub

    Public ReadOnly Property CellFormat() As TableCellFormat
        Get
            Return New TableCellFormat(owner, row)
        End Get
    End Property
End Class

Public Class TableCellFormat
    Private ReadOnly owner As TextControl
    Private ReadOnly row As DocRow

    Friend Sub New(ByVal owner As TextControl, ByVal row As DocRow)
        Me.owner = owner
        Me.row = row
    End Sub

    ''' <summary>The shading of the row's cells.</summary>
    Public Property BackColor() As Color
        Get
            Return Color.FromArgb(row.BackColor)
        End Get
        Set(ByVal value As Color)
            row.BackColor = value.ToArgb()
            owner.Changed()
        End Set
    End Property
End Class
