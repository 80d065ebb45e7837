' Stands in for TX Text Control's Image and ImageCollection, written from the program's calls. An image
' takes the picture's pixels when it is made (the program deletes the file right after) and goes into
' the text at the caret as one character.
Imports System.IO

Public Class Image
    Friend ReadOnly Run As DocRun

    ''' <summary>Reads a picture file (the filter index names its format; any format GDI+ reads is taken).</summary>
    Public Sub New(ByVal fileName As String, ByVal filterIndex As Integer)
        Using source As New MemoryStream(File.ReadAllBytes(fileName)), bmp As New Bitmap(source), png As New MemoryStream()
            bmp.Save(png, Imaging.ImageFormat.Png)
            Run = New DocRun With {.Text = ChrW(&HFFFC), .Picture = png.ToArray(), .PictureSize = bmp.Size}
        End Using
    End Sub

    Friend Sub New(ByVal run As DocRun)
        Me.Run = run
    End Sub

    Public Property Name() As String
        Get
            Return Run.PictureName
        End Get
        Set(ByVal value As String)
            Run.PictureName = value
        End Set
    End Property
End Class

Public Class ImageCollection
    Private ReadOnly owner As TextControl

    Friend Sub New(ByVal owner As TextControl)
        Me.owner = owner
    End Sub

    ''' <summary>Puts the image at the caret of the main text; Center centres its paragraph. The caret moves past it.</summary>
    Public Sub Add(ByVal image As Image, ByVal alignment As HorizontalAlignment, ByVal textPosition As Integer, ByVal insertionMode As ImageInsertionMode)
        Dim pp As ParaPos = owner.Part(False).Find(owner.Selection.Start)
        Dim offset As Integer = Math.Min(owner.Selection.Start - pp.Start, pp.Para.Length)
        image.Run.Format = pp.Para.FirstFormat().Copy()
        pp.Para.Runs.Insert(pp.Para.Split(offset), image.Run)
        If alignment = HorizontalAlignment.Center Then pp.Para.Align = StringAlignment.Center
        owner.Selection.Start = pp.Start + offset + 1
        owner.Selection.Length = 0
        owner.Changed()
    End Sub

    ''' <summary>The first image with this name, or Nothing.</summary>
    Public Function GetItem(ByVal name As String) As Image
        For Each kv As KeyValuePair(Of DocRun, Integer) In owner.Part(False).Runs()
            If kv.Key.Picture IsNot Nothing AndAlso kv.Key.PictureName = name Then Return New Image(kv.Key)
        Next
        Return Nothing
    End Function

    Public Sub Remove(ByVal image As Image)
        For Each pp As ParaPos In owner.Part(False).Paras()
            pp.Para.Runs.Remove(image.Run)
        Next
        owner.Changed()
    End Sub
End Class
