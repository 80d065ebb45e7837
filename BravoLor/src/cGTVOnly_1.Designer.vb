<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class cGTVOnly_1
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(cGTVOnly_1))
        Me.lblNacin = New System.Windows.Forms.Label()
        Me.cbPrivzete = New System.Windows.Forms.CheckBox()
        Me.lblNamestitev = New System.Windows.Forms.Label()
        Me.pickNacin = New Syncfusion.Windows.Forms.ButtonAdv()
        Me.pickNamestitev = New Syncfusion.Windows.Forms.ButtonAdv()
        Me.txtNacin = New cTextBox()
        Me.txtNamestitev = New cTextBox()
        Me.gridInput = New C1.Win.C1FlexGrid.C1FlexGrid()
        CType(Me.gridInput, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblNacin
        '
        Me.lblNacin.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblNacin.ForeColor = System.Drawing.Color.DimGray
        Me.lblNacin.Location = New System.Drawing.Point(2, 24)
        Me.lblNacin.Name = "lblNacin"
        Me.lblNacin.Size = New System.Drawing.Size(126, 16)
        Me.lblNacin.TabIndex = 114
        Me.lblNacin.Text = "Ogrevanje hranilnika"
        Me.lblNacin.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cbPrivzete
        '
        Me.cbPrivzete.AutoSize = True
        Me.cbPrivzete.BackColor = System.Drawing.Color.Transparent
        Me.cbPrivzete.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbPrivzete.Location = New System.Drawing.Point(255, 59)
        Me.cbPrivzete.Name = "cbPrivzete"
        Me.cbPrivzete.Size = New System.Drawing.Size(273, 17)
        Me.cbPrivzete.TabIndex = 113
        Me.cbPrivzete.Text = "Privzete vrednosti glede na nazivno moč po projektu"
        Me.cbPrivzete.UseVisualStyleBackColor = False
        '
        'lblNamestitev
        '
        Me.lblNamestitev.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblNamestitev.ForeColor = System.Drawing.Color.DimGray
        Me.lblNamestitev.Location = New System.Drawing.Point(7, 0)
        Me.lblNamestitev.Name = "lblNamestitev"
        Me.lblNamestitev.Size = New System.Drawing.Size(120, 16)
        Me.lblNamestitev.TabIndex = 107
        Me.lblNamestitev.Text = "Namestitev"
        Me.lblNamestitev.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'pickNacin
        '
        Me.pickNacin.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Metro
        Me.pickNacin.BorderStyleAdv = Syncfusion.Windows.Forms.ButtonAdvBorderStyle.Metro
        Me.pickNacin.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.pickNacin.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.pickNacin.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pickNacin.Image = CType(resources.GetObject("pickNacin.Image"), System.Drawing.Image)
        Me.pickNacin.Location = New System.Drawing.Point(505, 22)
        Me.pickNacin.Name = "pickNacin"
        Me.pickNacin.Size = New System.Drawing.Size(15, 15)
        Me.pickNacin.TabIndex = 116
        Me.pickNacin.UseVisualStyle = False
        Me.pickNacin.Visible = False
        '
        'pickNamestitev
        '
        Me.pickNamestitev.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Metro
        Me.pickNamestitev.BorderStyleAdv = Syncfusion.Windows.Forms.ButtonAdvBorderStyle.Metro
        Me.pickNamestitev.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.pickNamestitev.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.pickNamestitev.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pickNamestitev.Image = CType(resources.GetObject("pickNamestitev.Image"), System.Drawing.Image)
        Me.pickNamestitev.Location = New System.Drawing.Point(505, -2)
        Me.pickNamestitev.Name = "pickNamestitev"
        Me.pickNamestitev.Size = New System.Drawing.Size(15, 15)
        Me.pickNamestitev.TabIndex = 109
        Me.pickNamestitev.UseVisualStyle = False
        Me.pickNamestitev.Visible = False
        '
        'txtNacin
        '
        Me.txtNacin.BackColor = System.Drawing.SystemColors.Window
        Me.txtNacin.CheckInput = True
        Me.txtNacin.Enabled = False
        Me.txtNacin.ErrorMessage = "Cona je obvezno vnosno polje"
        Me.txtNacin.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtNacin.InputFormat = cTextBox.eInputFormat.Niz
        Me.txtNacin.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtNacin.Location = New System.Drawing.Point(136, 24)
        Me.txtNacin.MaxLength = 50
        Me.txtNacin.MyBackColor = System.Drawing.Color.White
        Me.txtNacin.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNacin.MyReadOnly = True
        Me.txtNacin.MyText = ""
        Me.txtNacin.Name = "txtNacin"
        Me.txtNacin.SelectOnEnter = False
        Me.txtNacin.Size = New System.Drawing.Size(384, 16)
        Me.txtNacin.TabIndex = 115
        Me.txtNacin.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtNamestitev
        '
        Me.txtNamestitev.BackColor = System.Drawing.SystemColors.Window
        Me.txtNamestitev.CheckInput = True
        Me.txtNamestitev.Enabled = False
        Me.txtNamestitev.ErrorMessage = "Naziv je obvezno vnosno polje"
        Me.txtNamestitev.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtNamestitev.InputFormat = cTextBox.eInputFormat.Niz
        Me.txtNamestitev.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtNamestitev.Location = New System.Drawing.Point(136, 0)
        Me.txtNamestitev.MaxLength = 50
        Me.txtNamestitev.MyBackColor = System.Drawing.Color.White
        Me.txtNamestitev.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNamestitev.MyReadOnly = False
        Me.txtNamestitev.MyText = ""
        Me.txtNamestitev.Name = "txtNamestitev"
        Me.txtNamestitev.SelectOnEnter = False
        Me.txtNamestitev.Size = New System.Drawing.Size(384, 16)
        Me.txtNamestitev.TabIndex = 106
        Me.txtNamestitev.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'cGTVOnly_1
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
        Me.gridInput.Location = New System.Drawing.Point(8, 82)
        Me.gridInput.Name = "gridInput"
        Me.gridInput.Rows.Count = 6
        Me.gridInput.Rows.DefaultSize = 20
        Me.gridInput.Rows.MaxSize = 30
        Me.gridInput.Rows.MinSize = 24
        Me.gridInput.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.gridInput.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Cell
        Me.gridInput.ShowButtons = C1.Win.C1FlexGrid.ShowButtonsEnum.WhenEditing
        Me.gridInput.ShowSortPosition = C1.Win.C1FlexGrid.ShowSortPositionEnum.None
        Me.gridInput.Size = New System.Drawing.Size(528, 298)
        Me.gridInput.StyleInfo = resources.GetString("gridInput.StyleInfo")
        Me.gridInput.TabIndex = 112
        Me.Controls.Add(Me.pickNacin)
        Me.Controls.Add(Me.txtNacin)
        Me.Controls.Add(Me.lblNacin)
        Me.Controls.Add(Me.cbPrivzete)
        Me.Controls.Add(Me.gridInput)
        Me.Controls.Add(Me.pickNamestitev)
        Me.Controls.Add(Me.lblNamestitev)
        Me.Controls.Add(Me.txtNamestitev)
        Me.Name = "cGTVOnly_1"
        Me.Padding = New System.Windows.Forms.Padding(8, 0, 8, 0)
        Me.Size = New System.Drawing.Size(544, 380)
        CType(Me.gridInput, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pickNacin As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents txtNacin As BravoLor.cTextBox
    Friend WithEvents lblNacin As System.Windows.Forms.Label
    Friend WithEvents cbPrivzete As System.Windows.Forms.CheckBox
    Friend WithEvents pickNamestitev As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents lblNamestitev As System.Windows.Forms.Label
    Friend WithEvents txtNamestitev As BravoLor.cTextBox
    Friend WithEvents gridInput As C1.Win.C1FlexGrid.C1FlexGrid
End Class
