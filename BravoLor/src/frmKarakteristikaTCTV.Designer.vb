<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmKarakteristikaTCTV
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents pnlVnosTV As System.Windows.Forms.Panel
    Friend WithEvents btnPreklici As System.Windows.Forms.Button
    Friend WithEvents btnPotrdi As System.Windows.Forms.Button
    Friend WithEvents gridInputTV As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents pnlVnos As System.Windows.Forms.Panel
    Friend WithEvents gridInput As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents btnOK As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmKarakteristikaTCTV))
        Me.pnlVnosTV = New System.Windows.Forms.Panel
        Me.gridInputTV = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.btnPreklici = New System.Windows.Forms.Button
        Me.btnPotrdi = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.pnlVnos = New System.Windows.Forms.Panel
        Me.gridInput = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.pnlVnosTV.SuspendLayout()
        CType(Me.gridInputTV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridInput, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlVnos.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlVnosTV
        '
        Me.pnlVnosTV.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.pnlVnosTV.Controls.Add(Me.gridInputTV)
        Me.pnlVnosTV.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlVnosTV.Location = New System.Drawing.Point(0, 99)
        Me.pnlVnosTV.Name = "pnlVnosTV"
        Me.pnlVnosTV.Size = New System.Drawing.Size(378, 78)
        Me.pnlVnosTV.TabIndex = 0
        '
        'gridInputTV
        '
        Me.gridInputTV.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.gridInputTV.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None
        Me.gridInputTV.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.gridInputTV.BackColor = System.Drawing.Color.White
        Me.gridInputTV.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.None
        Me.gridInputTV.ColumnInfo = resources.GetString("gridInputTV.ColumnInfo")
        Me.gridInputTV.Dock = System.Windows.Forms.DockStyle.Top
        Me.gridInputTV.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.gridInputTV.ForeColor = System.Drawing.Color.Black
        Me.gridInputTV.HighLight = C1.Win.C1FlexGrid.HighLightEnum.Never
        Me.gridInputTV.Location = New System.Drawing.Point(0, 0)
        Me.gridInputTV.Name = "gridInputTV"
        Me.gridInputTV.Rows.Count = 3
        Me.gridInputTV.Rows.DefaultSize = 20
        Me.gridInputTV.Rows.MaxSize = 30
        Me.gridInputTV.Rows.MinSize = 24
        Me.gridInputTV.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.gridInputTV.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Cell
        Me.gridInputTV.ShowButtons = C1.Win.C1FlexGrid.ShowButtonsEnum.Always
        Me.gridInputTV.ShowSortPosition = C1.Win.C1FlexGrid.ShowSortPositionEnum.[False]
        Me.gridInputTV.Size = New System.Drawing.Size(378, 93)
        Me.gridInputTV.StyleInfo = resources.GetString("gridInputTV.StyleInfo")
        Me.gridInputTV.TabIndex = 113
        '
        'btnPreklici
        '
        Me.btnPreklici.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnPreklici.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnPreklici.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreklici.Location = New System.Drawing.Point(191, 198)
        Me.btnPreklici.Name = "btnPreklici"
        Me.btnPreklici.Size = New System.Drawing.Size(75, 22)
        Me.btnPreklici.TabIndex = 30
        Me.btnPreklici.Text = "Prekliči"
        '
        'btnPotrdi
        '
        Me.btnPotrdi.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnPotrdi.DialogResult = System.Windows.Forms.DialogResult.Yes
        Me.btnPotrdi.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPotrdi.Location = New System.Drawing.Point(111, 198)
        Me.btnPotrdi.Name = "btnPotrdi"
        Me.btnPotrdi.Size = New System.Drawing.Size(75, 22)
        Me.btnPotrdi.TabIndex = 29
        Me.btnPotrdi.Text = "Potrdi"
        '
        'btnOK
        '
        Me.btnOK.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOK.Location = New System.Drawing.Point(151, 198)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 22)
        Me.btnOK.TabIndex = 31
        Me.btnOK.Text = "OK"
        Me.btnOK.Visible = False
        '
        'pnlVnos
        '
        Me.pnlVnos.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        '
        'gridInput
        '
        Me.gridInput.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.gridInput.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None
        Me.gridInput.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.gridInput.BackColor = System.Drawing.Color.White
        Me.gridInput.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.None
        Me.gridInput.ColumnInfo = resources.GetString("gridInput.ColumnInfo")
        Me.gridInput.Dock = System.Windows.Forms.DockStyle.Top
        Me.gridInput.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.gridInput.ForeColor = System.Drawing.Color.Black
        Me.gridInput.HighLight = C1.Win.C1FlexGrid.HighLightEnum.Never
        Me.gridInput.Location = New System.Drawing.Point(0, 0)
        Me.gridInput.Name = "gridInput"
        Me.gridInput.Rows.Count = 3
        Me.gridInput.Rows.DefaultSize = 20
        Me.gridInput.Rows.MaxSize = 30
        Me.gridInput.Rows.MinSize = 24
        Me.gridInput.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.gridInput.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Cell
        Me.gridInput.ShowButtons = C1.Win.C1FlexGrid.ShowButtonsEnum.Always
        Me.gridInput.ShowSortPosition = C1.Win.C1FlexGrid.ShowSortPositionEnum.[False]
        Me.gridInput.Size = New System.Drawing.Size(378, 76)
        Me.gridInput.StyleInfo = resources.GetString("gridInput.StyleInfo")
        Me.gridInput.TabIndex = 113
        '
        'pnlVnos
        '
        Me.pnlVnos.Controls.Add(Me.gridInput)
        Me.pnlVnos.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlVnos.Location = New System.Drawing.Point(0, 0)
        Me.pnlVnos.Name = "pnlVnos"
        Me.pnlVnos.Size = New System.Drawing.Size(378, 99)
        Me.pnlVnos.TabIndex = 32
        '
        'frmKarakteristikaTCTV
        '
        Me.AcceptButton = Me.btnPotrdi
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.CancelButton = Me.btnPreklici
        Me.ClientSize = New System.Drawing.Size(378, 240)
        Me.Controls.Add(Me.pnlVnosTV)
        Me.Controls.Add(Me.pnlVnos)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnPreklici)
        Me.Controls.Add(Me.btnPotrdi)
        Me.MinimizeBox = False
        Me.Name = "frmKarakteristikaTCTV"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Temperatura vira toplote"
        Me.pnlVnosTV.ResumeLayout(False)
        CType(Me.gridInputTV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridInput, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlVnos.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
