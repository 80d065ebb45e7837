Partial Class pickObcina
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents obcineGrid As C1.Win.C1FlexGrid.C1FlexGrid
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(pickObcina))
    Me.obcineGrid = New C1.Win.C1FlexGrid.C1FlexGrid()
    CType(Me.obcineGrid, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'pickObcina
    '
    Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
    Me.ClientSize = New System.Drawing.Size(292, 200)
    '
    'obcineGrid
    '
    Me.obcineGrid.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
    Me.obcineGrid.AllowEditing = False
    Me.obcineGrid.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None
    Me.obcineGrid.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
    Me.obcineGrid.AutoSearch = C1.Win.C1FlexGrid.AutoSearchEnum.FromStart
    Me.obcineGrid.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle
    Me.obcineGrid.ColumnInfo = "10,0,0,0,0,85,Columns:"
    Me.obcineGrid.Dock = System.Windows.Forms.DockStyle.Fill
    Me.obcineGrid.ExtendLastCol = True
    Me.obcineGrid.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
    Me.obcineGrid.KeyActionEnter = C1.Win.C1FlexGrid.KeyActionEnum.None
    Me.obcineGrid.Location = New System.Drawing.Point(0, 0)
    Me.obcineGrid.Name = "obcineGrid"
    Me.obcineGrid.Rows.DefaultSize = 19
    Me.obcineGrid.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.ListBox
    Me.obcineGrid.ShowSortPosition = C1.Win.C1FlexGrid.ShowSortPositionEnum.None
    Me.obcineGrid.Size = New System.Drawing.Size(292, 200)
    Me.obcineGrid.StyleInfo = resources.GetString("obcineGrid.StyleInfo")
    Me.obcineGrid.TabIndex = 1
    '
    'pickObcina
    '
    Me.Controls.Add(Me.obcineGrid)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
    Me.Name = "pickObcina"
    Me.ShowInTaskbar = False
    Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
    Me.Text = "pickObcina"
    CType(Me.obcineGrid, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub

End Class
