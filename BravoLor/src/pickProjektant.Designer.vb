<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class pickProjektant
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents projektantiGrid As C1.Win.C1FlexGrid.C1FlexGrid

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(pickProjektant))
        Me.projektantiGrid = New C1.Win.C1FlexGrid.C1FlexGrid
        CType(Me.projektantiGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pickProjektant
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(292, 200)
        '
        'projektantiGrid
        '
        Me.projektantiGrid.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.projektantiGrid.AllowEditing = False
        Me.projektantiGrid.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None
        Me.projektantiGrid.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.projektantiGrid.AutoSearch = C1.Win.C1FlexGrid.AutoSearchEnum.FromStart
        Me.projektantiGrid.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle
        Me.projektantiGrid.ColumnInfo = "10,0,0,0,0,85,Columns:"
        Me.projektantiGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.projektantiGrid.ExtendLastCol = True
        Me.projektantiGrid.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.projektantiGrid.KeyActionEnter = C1.Win.C1FlexGrid.KeyActionEnum.None
        Me.projektantiGrid.Location = New System.Drawing.Point(0, 0)
        Me.projektantiGrid.Name = "projektantiGrid"
        Me.projektantiGrid.Rows.DefaultSize = 19
        Me.projektantiGrid.Rows.Fixed = 0
        Me.projektantiGrid.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.RowRange
        Me.projektantiGrid.ShowSortPosition = C1.Win.C1FlexGrid.ShowSortPositionEnum.None
        Me.projektantiGrid.Size = New System.Drawing.Size(292, 200)
        Me.projektantiGrid.StyleInfo = resources.GetString("projektantiGrid.StyleInfo")
        Me.projektantiGrid.TabIndex = 1
        Me.Controls.Add(Me.projektantiGrid)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "pickProjektant"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "pickObcina"
        CType(Me.projektantiGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
