<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class cHTVOnly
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(cHTVOnly))
        Me.lblNamestitev = New System.Windows.Forms.Label()
        Me.lblGT = New System.Windows.Forms.Label()
        Me.lblNaziv = New System.Windows.Forms.Label()
        Me.pickNamestitev = New Syncfusion.Windows.Forms.ButtonAdv()
        Me.pickGT = New Syncfusion.Windows.Forms.ButtonAdv()
        Me.cbPrivzete = New System.Windows.Forms.CheckBox()
        Me.txtGT = New BravoLor.cTextBox()
        Me.txtNamestitev = New BravoLor.cTextBox()
        Me.txtNaziv = New BravoLor.cTextBox()
        Me.gridInput = New C1.Win.C1FlexGrid.C1FlexGrid()
        CType(Me.gridInput, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblNamestitev
        '
        Me.lblNamestitev.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblNamestitev.ForeColor = System.Drawing.Color.DimGray
        Me.lblNamestitev.Location = New System.Drawing.Point(7, 40)
        Me.lblNamestitev.Name = "lblNamestitev"
        Me.lblNamestitev.Size = New System.Drawing.Size(120, 16)
        Me.lblNamestitev.TabIndex = 65
        Me.lblNamestitev.Text = "Namestitev"
        Me.lblNamestitev.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblGT
        '
        Me.lblGT.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblGT.ForeColor = System.Drawing.Color.DimGray
        Me.lblGT.Location = New System.Drawing.Point(8, 64)
        Me.lblGT.Name = "lblGT"
        Me.lblGT.Size = New System.Drawing.Size(120, 16)
        Me.lblGT.TabIndex = 66
        Me.lblGT.Text = "Generatorji toplote"
        Me.lblGT.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblNaziv
        '
        Me.lblNaziv.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblNaziv.ForeColor = System.Drawing.Color.DimGray
        Me.lblNaziv.Location = New System.Drawing.Point(8, 16)
        Me.lblNaziv.Name = "lblNaziv"
        Me.lblNaziv.Size = New System.Drawing.Size(120, 16)
        Me.lblNaziv.TabIndex = 67
        Me.lblNaziv.Text = "Naziv"
        Me.lblNaziv.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'pickNamestitev
        '
        Me.pickNamestitev.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Metro
        Me.pickNamestitev.BorderStyleAdv = Syncfusion.Windows.Forms.ButtonAdvBorderStyle.Metro
        Me.pickNamestitev.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.pickNamestitev.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.pickNamestitev.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pickNamestitev.Image = CType(resources.GetObject("pickNamestitev.Image"), System.Drawing.Image)
        Me.pickNamestitev.Location = New System.Drawing.Point(505, 38)
        Me.pickNamestitev.Name = "pickNamestitev"
        Me.pickNamestitev.Size = New System.Drawing.Size(15, 15)
        Me.pickNamestitev.TabIndex = 71
        Me.pickNamestitev.UseVisualStyle = False
        Me.pickNamestitev.Visible = False
        '
        'pickGT
        '
        Me.pickGT.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Metro
        Me.pickGT.BorderStyleAdv = Syncfusion.Windows.Forms.ButtonAdvBorderStyle.Metro
        Me.pickGT.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.pickGT.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.pickGT.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pickGT.Image = CType(resources.GetObject("pickGT.Image"), System.Drawing.Image)
        Me.pickGT.Location = New System.Drawing.Point(505, 62)
        Me.pickGT.Name = "pickGT"
        Me.pickGT.Size = New System.Drawing.Size(15, 15)
        Me.pickGT.TabIndex = 84
        Me.pickGT.UseVisualStyle = False
        Me.pickGT.Visible = False
        '
        'cbPrivzete
        '
        Me.cbPrivzete.AutoSize = True
        Me.cbPrivzete.BackColor = System.Drawing.Color.Transparent
        Me.cbPrivzete.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbPrivzete.Location = New System.Drawing.Point(220, 109)
        Me.cbPrivzete.Name = "cbPrivzete"
        Me.cbPrivzete.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbPrivzete.Size = New System.Drawing.Size(308, 17)
        Me.cbPrivzete.TabIndex = 102
        Me.cbPrivzete.Text = "Privzete vrednosti glede na nazivno  prostornino po projektu"
        Me.cbPrivzete.UseVisualStyleBackColor = False
        '
        'txtGT
        '
        Me.txtGT.BackColor = System.Drawing.SystemColors.Window
        Me.txtGT.CheckInput = True
        Me.txtGT.Enabled = False
        Me.txtGT.ErrorMessage = "Cona je obvezno vnosno polje"
        Me.txtGT.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtGT.InputFormat = BravoLor.cTextBox.eInputFormat.Niz
        Me.txtGT.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtGT.Location = New System.Drawing.Point(136, 64)
        Me.txtGT.MaxLength = 50
        Me.txtGT.MyBackColor = System.Drawing.Color.White
        Me.txtGT.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtGT.MyReadOnly = True
        Me.txtGT.MyText = ""
        Me.txtGT.Name = "txtGT"
        Me.txtGT.SelectOnEnter = False
        Me.txtGT.Size = New System.Drawing.Size(384, 16)
        Me.txtGT.TabIndex = 83
        Me.txtGT.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtNamestitev
        '
        Me.txtNamestitev.BackColor = System.Drawing.SystemColors.Window
        Me.txtNamestitev.CheckInput = True
        Me.txtNamestitev.Enabled = False
        Me.txtNamestitev.ErrorMessage = "Naziv je obvezno vnosno polje"
        Me.txtNamestitev.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtNamestitev.InputFormat = BravoLor.cTextBox.eInputFormat.Niz
        Me.txtNamestitev.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtNamestitev.Location = New System.Drawing.Point(136, 40)
        Me.txtNamestitev.MaxLength = 50
        Me.txtNamestitev.MyBackColor = System.Drawing.Color.White
        Me.txtNamestitev.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNamestitev.MyReadOnly = False
        Me.txtNamestitev.MyText = ""
        Me.txtNamestitev.Name = "txtNamestitev"
        Me.txtNamestitev.SelectOnEnter = False
        Me.txtNamestitev.Size = New System.Drawing.Size(384, 16)
        Me.txtNamestitev.TabIndex = 61
        Me.txtNamestitev.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtNaziv
        '
        Me.txtNaziv.BackColor = System.Drawing.SystemColors.Window
        Me.txtNaziv.CheckInput = True
        Me.txtNaziv.Enabled = False
        Me.txtNaziv.ErrorMessage = "Naziv je obvezno vnosno polje"
        Me.txtNaziv.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtNaziv.InputFormat = BravoLor.cTextBox.eInputFormat.Niz
        Me.txtNaziv.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtNaziv.Location = New System.Drawing.Point(136, 16)
        Me.txtNaziv.MaxLength = 50
        Me.txtNaziv.MyBackColor = System.Drawing.Color.White
        Me.txtNaziv.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNaziv.MyReadOnly = False
        Me.txtNaziv.MyText = ""
        Me.txtNaziv.Name = "txtNaziv"
        Me.txtNaziv.SelectOnEnter = False
        Me.txtNaziv.Size = New System.Drawing.Size(384, 16)
        Me.txtNaziv.TabIndex = 52
        Me.txtNaziv.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'cHTVOnly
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
        Me.gridInput.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.gridInput.ForeColor = System.Drawing.Color.Black
        Me.gridInput.HighLight = C1.Win.C1FlexGrid.HighLightEnum.Never
        Me.gridInput.Location = New System.Drawing.Point(8, 132)
        Me.gridInput.Name = "gridInput"
        Me.gridInput.Rows.Count = 3
        Me.gridInput.Rows.DefaultSize = 20
        Me.gridInput.Rows.MaxSize = 30
        Me.gridInput.Rows.MinSize = 24
        Me.gridInput.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.gridInput.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Cell
        Me.gridInput.ShowButtons = C1.Win.C1FlexGrid.ShowButtonsEnum.Always
        Me.gridInput.ShowSortPosition = C1.Win.C1FlexGrid.ShowSortPositionEnum.None
        Me.gridInput.Size = New System.Drawing.Size(528, 84)
        Me.gridInput.StyleInfo = resources.GetString("gridInput.StyleInfo")
        Me.gridInput.TabIndex = 101
        Me.Controls.Add(Me.cbPrivzete)
        Me.Controls.Add(Me.gridInput)
        Me.Controls.Add(Me.pickGT)
        Me.Controls.Add(Me.txtGT)
        Me.Controls.Add(Me.pickNamestitev)
        Me.Controls.Add(Me.lblNaziv)
        Me.Controls.Add(Me.lblGT)
        Me.Controls.Add(Me.lblNamestitev)
        Me.Controls.Add(Me.txtNamestitev)
        Me.Controls.Add(Me.txtNaziv)
        Me.Name = "cHTVOnly"
        Me.Padding = New System.Windows.Forms.Padding(8, 0, 8, 0)
        Me.Size = New System.Drawing.Size(544, 492)
        CType(Me.gridInput, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtNaziv As BravoLor.cTextBox
    Friend WithEvents txtNamestitev As BravoLor.cTextBox
    Friend WithEvents lblNamestitev As System.Windows.Forms.Label
    Friend WithEvents lblGT As System.Windows.Forms.Label
    Friend WithEvents lblNaziv As System.Windows.Forms.Label
    Friend WithEvents pickNamestitev As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents txtGT As BravoLor.cTextBox
    Friend WithEvents pickGT As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents cbPrivzete As System.Windows.Forms.CheckBox
    Friend WithEvents gridInput As C1.Win.C1FlexGrid.C1FlexGrid
End Class
