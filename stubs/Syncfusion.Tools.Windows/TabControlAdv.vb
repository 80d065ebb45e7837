' Stands in for Syncfusion's TabControlAdv, TabPageAdv and TabPageAdvCollection
' (Syncfusion.Tools.Windows): a WinForms TabControl whose pages can be hidden (TabVisible; the
' pages keep their indices, SelectedIndex among them) and disabled (TabEnabled), and whose tabs are
' drawn in the colours the designers and the code give.
Namespace Windows.Forms.Tools

    Public Class TabControlAdv
        Inherits TabControl
        Implements System.ComponentModel.ISupportInitialize

        ''' <summary>Every page in its order, the hidden ones too.</summary>
        Private ReadOnly strani As New List(Of TabPageAdv)
        Private ReadOnly pTabPages As New TabPageAdvCollection(strani)

        Public Sub New()
            DrawMode = TabDrawMode.OwnerDrawFixed
        End Sub

        ''' <summary>All pages, also those hidden with TabVisible = False.</summary>
        Public Shadows ReadOnly Property TabPages As TabPageAdvCollection
            Get
                Return pTabPages
            End Get
        End Property

        ''' <summary>The shown page's place among all pages, the hidden ones too: the sections' code
        ''' numbers its pages so while it hides one (e.g. the tanks' page).</summary>
        Public Shadows Property SelectedIndex As Integer
            Get
                Return strani.IndexOf(TryCast(SelectedTab, TabPageAdv))
            End Get
            Set(ByVal value As Integer)
                If value >= 0 AndAlso value < strani.Count Then SelectedTab = strani(value) Else MyBase.SelectedIndex = value
            End Set
        End Property

        Public Property ActiveTabColor As Color
        Public Property ActiveTabFont As Font
        Public Property InactiveTabColor As Color
        Public Property BorderStyle As BorderStyle
        Public Property BorderWidth As Integer
        Public Property FixedSingleBorderColor As Color
        Public Property FocusOnTabClick As Boolean = True
        Public Property Office2007ColorScheme As Syncfusion.Windows.Forms.Office2007Theme
        Public Property TabPanelBackColor As Color
        Public Property TabGap As Integer
        ''' <summary>The renderer type; tabs are drawn the same whatever it is.</summary>
        Public Property TabStyle As Type

        Protected Overrides Sub OnControlAdded(ByVal e As ControlEventArgs)
            MyBase.OnControlAdded(e)
            Dim stran = TryCast(e.Control, TabPageAdv)
            If stran IsNot Nothing AndAlso Not strani.Contains(stran) Then
                strani.Add(stran)
                stran.Lastnik = Me
            End If
        End Sub

        Protected Overrides Sub OnControlRemoved(ByVal e As ControlEventArgs)
            MyBase.OnControlRemoved(e)
            ' A page that is only hidden stays one of the control's pages.
            Dim stran = TryCast(e.Control, TabPageAdv)
            If stran IsNot Nothing AndAlso stran.TabVisible Then
                strani.Remove(stran)
                stran.Lastnik = Nothing
            End If
        End Sub

        ''' <summary>Takes a hidden page off the tab strip or puts it back in its place.</summary>
        Friend Sub PrikaziStran(ByVal stran As TabPageAdv)
            Dim prikazana = MyBase.TabPages.Contains(stran)
            If stran.TabVisible = prikazana Then Return
            If Not stran.TabVisible Then
                MyBase.TabPages.Remove(stran)
            Else
                Dim mesto = 0
                For Each s In strani
                    If s Is stran Then Exit For
                    If s.TabVisible Then mesto += 1
                Next
                MyBase.TabPages.Insert(mesto, stran)
            End If
        End Sub

        Protected Overrides Sub OnSelecting(ByVal e As TabControlCancelEventArgs)
            Dim stran = TryCast(e.TabPage, TabPageAdv)
            If stran IsNot Nothing AndAlso Not stran.TabEnabled Then e.Cancel = True
            MyBase.OnSelecting(e)
        End Sub

        Protected Overrides Sub OnDrawItem(ByVal e As DrawItemEventArgs)
            If e.Index < 0 OrElse e.Index >= MyBase.TabPages.Count Then Return
            Dim stran = TryCast(MyBase.TabPages(e.Index), TabPageAdv)
            Dim izbrana = (e.Index = SelectedIndex)
            Dim ozadje = If(izbrana, ActiveTabColor, InactiveTabColor)
            Dim barva = ForeColor
            Dim pisava = If(izbrana AndAlso ActiveTabFont IsNot Nothing, ActiveTabFont, Font)
            If stran IsNot Nothing Then
                If Not stran.TabBackColor.IsEmpty Then ozadje = stran.TabBackColor
                If Not stran.TabForeColor.IsEmpty Then barva = stran.TabForeColor
                If Not stran.TabEnabled Then barva = SystemColors.GrayText
            End If
            If ozadje.IsEmpty Then ozadje = SystemColors.Control
            Using b As New SolidBrush(ozadje)
                e.Graphics.FillRectangle(b, e.Bounds)
            End Using
            TextRenderer.DrawText(e.Graphics, MyBase.TabPages(e.Index).Text, pisava, e.Bounds, barva,
                                  TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter Or TextFormatFlags.SingleLine)
            MyBase.OnDrawItem(e)
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub

    End Class

    Public Class TabPageAdv
        Inherits TabPage

        Private pTabVisible As Boolean = True
        Private pTabEnabled As Boolean = True
        Private pTabForeColor As Color
        Friend Lastnik As TabControlAdv

        ''' <summary>False takes the tab off the strip; True puts it back in its place.</summary>
        Public Property TabVisible As Boolean
            Get
                Return pTabVisible
            End Get
            Set(ByVal value As Boolean)
                pTabVisible = value
                If Lastnik IsNot Nothing Then Lastnik.PrikaziStran(Me)
            End Set
        End Property

        ''' <summary>False keeps the user from switching to this tab.</summary>
        Public Property TabEnabled As Boolean
            Get
                Return pTabEnabled
            End Get
            Set(ByVal value As Boolean)
                pTabEnabled = value
                If Lastnik IsNot Nothing Then Lastnik.Invalidate()
            End Set
        End Property

        Public Property TabForeColor As Color
            Get
                Return pTabForeColor
            End Get
            Set(ByVal value As Color)
                pTabForeColor = value
                If Lastnik IsNot Nothing Then Lastnik.Invalidate()
            End Set
        End Property

        Public Property TabBackColor As Color
        Public Property Image As System.Drawing.Image
        Public Property ImageSize As Size
        Public Property ShowCloseButton As Boolean
        Public Property ThemesEnabled As Boolean

    End Class

    Public Class TabPageAdvCollection
        Implements IEnumerable(Of TabPageAdv)

        Private ReadOnly strani As List(Of TabPageAdv)

        Friend Sub New(ByVal strani As List(Of TabPageAdv))
            Me.strani = strani
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return strani.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As TabPageAdv
            Get
                Return strani(index)
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator(Of TabPageAdv) Implements IEnumerable(Of TabPageAdv).GetEnumerator
            Return strani.GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return strani.GetEnumerator()
        End Function

    End Class

    ''' <summary>Named only as the designers' TabStyle (GetType(TabRendererBlendDark)).</summary>
    Public Class TabRendererBlendDark
    End Class

End Namespace
