' Stands in for TX Text Control's Selection, ListFormat and ParagraphFormat, written from the program's
' calls. Start (0-based) and Length mark a range of the main text; Text, Bold, ForeColor and FontName
' change it, Load inserts a document at the caret. The designers build a Selection, a ListFormat and a
' ParagraphFormat with default values and hand them to the control; those values are only kept.

Public Class Selection
    Friend Owner As TextControl
    Private pStart As Integer
    Private pLength As Integer
    Private pText As String = ""
    Private pBold As Boolean
    Private pForeColor As Color = SystemColors.WindowText
    Private pFontName As String = "Arial"
    Private pFontSize As Integer = 200

    Public Property Start() As Integer
        Get
            Return pStart
        End Get
        Set(ByVal value As Integer)
            pStart = Math.Max(0, value)
        End Set
    End Property

    Public Property Length() As Integer
        Get
            Return pLength
        End Get
        Set(ByVal value As Integer)
            pLength = Math.Max(0, value)
        End Set
    End Property

    ''' <summary>The selected text; setting it replaces the selection and puts the caret after the new text.</summary>
    Public Property Text() As String
        Get
            If Owner Is Nothing Then Return pText
            Dim all As String = RtfOut.PlainText(Owner.Part(False))
            Dim s As Integer = Math.Min(pStart, all.Length)
            Return all.Substring(s, Math.Min(pLength, all.Length - s))
        End Get
        Set(ByVal value As String)
            pText = value
            If Owner IsNot Nothing AndAlso Owner.Content IsNot Nothing Then Owner.ReplaceSelection(value)
        End Set
    End Property

    Public Property Bold() As Boolean
        Get
            Return pBold
        End Get
        Set(ByVal value As Boolean)
            pBold = value
            Change(Sub(f) f.Bold = value)
        End Set
    End Property

    Public Property ForeColor() As Color
        Get
            Return pForeColor
        End Get
        Set(ByVal value As Color)
            pForeColor = value
            Change(Sub(f) f.ForeColor = value.ToArgb())
        End Set
    End Property

    Public Property FontName() As String
        Get
            Return pFontName
        End Get
        Set(ByVal value As String)
            pFontName = value
            Change(Sub(f) f.FontName = value)
        End Set
    End Property

    ''' <summary>Font size in twips (200 = 10 pt).</summary>
    Public Property FontSize() As Integer
        Get
            Return pFontSize
        End Get
        Set(ByVal value As Integer)
            pFontSize = value
            Change(Sub(f) f.Size = value / 20.0F)
        End Set
    End Property

    Public Property FormattingStyle() As String
    Public Property ListFormat() As ListFormat
    Public Property ParagraphFormat() As ParagraphFormat
    Public Property TextBackColor() As Color

    ''' <summary>Inserts a document saved by TextControl.Save(data, ...) (or a template) at the caret.</summary>
    Public Sub Load(ByVal data As Byte(), ByVal streamType As BinaryStreamType)
        Owner.InsertDoc(Doc.Read(data, Owner.BaseFormat()))
    End Sub

    Private Sub Change(ByVal action As Action(Of RunFormat))
        If Owner IsNot Nothing AndAlso Owner.Content IsNot Nothing Then Owner.ApplyFormat(action)
    End Sub
End Class

Public Class ListFormat
    Public Property CharAfterNumber() As Char
    Public Property HangingIndent() As Integer
End Class

Public Class ParagraphFormat
    Public Property AbsoluteLineSpacing() As Integer
End Class
