<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class cOgrevalaOnly_3
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(cOgrevalaOnly_3))
        Me.lblRegulacija = New System.Windows.Forms.Label
        Me.pickRegulacija = New Syncfusion.Windows.Forms.ButtonAdv
        Me.txtRegulacija = New cTextBox
        Me.gridInput = New C1.Win.C1FlexGrid.C1FlexGrid
        CType(Me.gridInput, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblRegulacija
        '
        Me.lblRegulacija.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblRegulacija.ForeColor = System.Drawing.Color.DimGray
        Me.lblRegulacija.Location = New System.Drawing.Point(7, 4)
        Me.lblRegulacija.Name = "lblRegulacija"
        Me.lblRegulacija.Size = New System.Drawing.Size(160, 16)
        Me.lblRegulacija.TabIndex = 66
        Me.lblRegulacija.Text = "Regulacija  temp. prostora"
        Me.lblRegulacija.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'pickRegulacija
        '
        Me.pickRegulacija.Appearance = CType(3, Syncfusion.Windows.Forms.ButtonAppearance)
        Me.pickRegulacija.BorderStyleAdv = CType(9, Syncfusion.Windows.Forms.ButtonAdvBorderStyle)
        Me.pickRegulacija.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.pickRegulacija.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.pickRegulacija.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pickRegulacija.Image = CType(resources.GetObject("pickRegulacija.Image"), System.Drawing.Image)
        Me.pickRegulacija.Location = New System.Drawing.Point(505, 2)
        Me.pickRegulacija.Name = "pickRegulacija"
        Me.pickRegulacija.Size = New System.Drawing.Size(15, 15)
        Me.pickRegulacija.TabIndex = 84
        Me.pickRegulacija.UseVisualStyle = False
        Me.pickRegulacija.Visible = False
        '
        'txtRegulacija
        '
        Me.txtRegulacija.BackColor = System.Drawing.SystemColors.Window
        Me.txtRegulacija.CheckInput = True
        Me.txtRegulacija.Enabled = False
        Me.txtRegulacija.ErrorMessage = ""
        Me.txtRegulacija.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtRegulacija.InputFormat = cTextBox.eInputFormat.Niz
        Me.txtRegulacija.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtRegulacija.Location = New System.Drawing.Point(172, 4)
        Me.txtRegulacija.MaxLength = 50
        Me.txtRegulacija.MyBackColor = System.Drawing.Color.White
        Me.txtRegulacija.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRegulacija.MyReadOnly = True
        Me.txtRegulacija.MyText = ""
        Me.txtRegulacija.Name = "txtRegulacija"
        Me.txtRegulacija.SelectOnEnter = False
        Me.txtRegulacija.Size = New System.Drawing.Size(344, 16)
        Me.txtRegulacija.TabIndex = 83
        Me.txtRegulacija.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'cOgrevalaOnly_3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        '
        'gridInput
        '
        Me.gridInput.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.gridInput.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None
        Me.gridInput.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.gridInput.BackColor = System.Drawing.Color.White
        Me.gridInput.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.None
        Me.gridInput.ColumnInfo = resources.GetString("gridInput.ColumnInfo")
        Me.gridInput.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.gridInput.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.gridInput.ForeColor = System.Drawing.Color.Black
        Me.gridInput.HighLight = C1.Win.C1FlexGrid.HighLightEnum.Never
        Me.gridInput.Location = New System.Drawing.Point(8, 34)
        Me.gridInput.Name = "gridInput"
        Me.gridInput.Rows.Count = 2
        Me.gridInput.Rows.DefaultSize = 20
        Me.gridInput.Rows.MaxSize = 30
        Me.gridInput.Rows.MinSize = 24
        Me.gridInput.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.gridInput.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Cell
        Me.gridInput.ShowButtons = C1.Win.C1FlexGrid.ShowButtonsEnum.Always
        Me.gridInput.ShowSortPosition = C1.Win.C1FlexGrid.ShowSortPositionEnum.None
        Me.gridInput.Size = New System.Drawing.Size(528, 327)
        Me.gridInput.StyleInfo = resources.GetString("gridInput.StyleInfo")
        Me.gridInput.TabIndex = 101
        '
        'cOgrevalaOnly_3
        '
        Me.Controls.Add(Me.gridInput)
        Me.Controls.Add(Me.pickRegulacija)
        Me.Controls.Add(Me.txtRegulacija)
        Me.Controls.Add(Me.lblRegulacija)
        Me.Name = "cOgrevalaOnly_3"
        Me.Padding = New System.Windows.Forms.Padding(8, 0, 8, 4)
        Me.Size = New System.Drawing.Size(544, 365)
        CType(Me.gridInput, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblRegulacija As System.Windows.Forms.Label
    Friend WithEvents txtRegulacija As BravoLor.cTextBox
    Friend WithEvents pickRegulacija As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents gridInput As C1.Win.C1FlexGrid.C1FlexGrid
End Class
