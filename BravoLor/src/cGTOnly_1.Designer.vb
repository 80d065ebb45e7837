<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class cGTOnly_1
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(cGTOnly_1))
        Me.lblNamestitev = New System.Windows.Forms.Label()
        Me.lblRegulacija = New System.Windows.Forms.Label()
        Me.cbPrivzete = New System.Windows.Forms.CheckBox()
        Me.pickRegulacija = New Syncfusion.Windows.Forms.ButtonAdv()
        Me.pickNamestitev = New Syncfusion.Windows.Forms.ButtonAdv()
        Me.pnlGrid = New System.Windows.Forms.Panel()
        Me.gridInput = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.pnlRegulacija = New System.Windows.Forms.Panel()
        Me.txtRegulacija = New BravoLor.cTextBox()
        Me.pnlBottom = New System.Windows.Forms.Panel()
        Me.pnlNacinOgrevanja = New System.Windows.Forms.Panel()
        Me.pickNacin = New Syncfusion.Windows.Forms.ButtonAdv()
        Me.txtNacin = New BravoLor.cTextBox()
        Me.lblNacin = New System.Windows.Forms.Label()
        Me.txtNamestitev = New BravoLor.cTextBox()
        CType(Me.gridInput, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlGrid.SuspendLayout()
        Me.pnlRegulacija.SuspendLayout()
        Me.pnlBottom.SuspendLayout()
        Me.pnlNacinOgrevanja.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblNamestitev
        '
        Me.lblNamestitev.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblNamestitev.ForeColor = System.Drawing.Color.DimGray
        Me.lblNamestitev.Location = New System.Drawing.Point(7, 0)
        Me.lblNamestitev.Name = "lblNamestitev"
        Me.lblNamestitev.Size = New System.Drawing.Size(120, 16)
        Me.lblNamestitev.TabIndex = 65
        Me.lblNamestitev.Text = "Namestitev"
        Me.lblNamestitev.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblRegulacija
        '
        Me.lblRegulacija.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblRegulacija.ForeColor = System.Drawing.Color.DimGray
        Me.lblRegulacija.Location = New System.Drawing.Point(0, 2)
        Me.lblRegulacija.Name = "lblRegulacija"
        Me.lblRegulacija.Size = New System.Drawing.Size(120, 16)
        Me.lblRegulacija.TabIndex = 66
        Me.lblRegulacija.Text = "Regulacija kotla"
        Me.lblRegulacija.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cbPrivzete
        '
        Me.cbPrivzete.AutoSize = True
        Me.cbPrivzete.BackColor = System.Drawing.Color.Transparent
        Me.cbPrivzete.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbPrivzete.Location = New System.Drawing.Point(245, 6)
        Me.cbPrivzete.Name = "cbPrivzete"
        Me.cbPrivzete.Size = New System.Drawing.Size(273, 17)
        Me.cbPrivzete.TabIndex = 102
        Me.cbPrivzete.Text = "Privzete vrednosti glede na nazivno moč po projektu"
        Me.cbPrivzete.UseVisualStyleBackColor = False
        '
        'pickRegulacija
        '
        Me.pickRegulacija.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Office2007
        Me.pickRegulacija.BorderStyleAdv = Syncfusion.Windows.Forms.ButtonAdvBorderStyle.Bump
        Me.pickRegulacija.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.pickRegulacija.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.pickRegulacija.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pickRegulacija.Image = CType(resources.GetObject("pickRegulacija.Image"), System.Drawing.Image)
        Me.pickRegulacija.Location = New System.Drawing.Point(497, 0)
        Me.pickRegulacija.Name = "pickRegulacija"
        Me.pickRegulacija.Size = New System.Drawing.Size(15, 15)
        Me.pickRegulacija.TabIndex = 84
        Me.pickRegulacija.UseVisualStyle = False
        Me.pickRegulacija.Visible = False
        '
        'pickNamestitev
        '
        Me.pickNamestitev.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Office2007
        Me.pickNamestitev.BorderStyleAdv = Syncfusion.Windows.Forms.ButtonAdvBorderStyle.Bump
        Me.pickNamestitev.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.pickNamestitev.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.pickNamestitev.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pickNamestitev.Image = CType(resources.GetObject("pickNamestitev.Image"), System.Drawing.Image)
        Me.pickNamestitev.Location = New System.Drawing.Point(505, -2)
        Me.pickNamestitev.Name = "pickNamestitev"
        Me.pickNamestitev.Size = New System.Drawing.Size(15, 15)
        Me.pickNamestitev.TabIndex = 71
        Me.pickNamestitev.UseVisualStyle = False
        Me.pickNamestitev.Visible = False
        '
        'pnlGrid
        '
        Me.pnlGrid.Controls.Add(Me.cbPrivzete)
        Me.pnlGrid.Controls.Add(Me.gridInput)
        Me.pnlGrid.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlGrid.Location = New System.Drawing.Point(0, 48)
        Me.pnlGrid.Name = "pnlGrid"
        Me.pnlGrid.Size = New System.Drawing.Size(528, 310)
        Me.pnlGrid.TabIndex = 103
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
        Me.gridInput.Location = New System.Drawing.Point(0, 27)
        Me.gridInput.Name = "gridInput"
        Me.gridInput.Rows.Count = 10
        Me.gridInput.Rows.DefaultSize = 20
        Me.gridInput.Rows.MaxSize = 30
        Me.gridInput.Rows.MinSize = 24
        Me.gridInput.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.gridInput.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Cell
        Me.gridInput.ShowButtons = C1.Win.C1FlexGrid.ShowButtonsEnum.Never
        Me.gridInput.ShowSortPosition = C1.Win.C1FlexGrid.ShowSortPositionEnum.None
        Me.gridInput.Size = New System.Drawing.Size(528, 285)
        Me.gridInput.StyleInfo = resources.GetString("gridInput.StyleInfo")
        Me.gridInput.TabIndex = 101
        '
        'pnlRegulacija
        '
        Me.pnlRegulacija.Controls.Add(Me.pickRegulacija)
        Me.pnlRegulacija.Controls.Add(Me.txtRegulacija)
        Me.pnlRegulacija.Controls.Add(Me.lblRegulacija)
        Me.pnlRegulacija.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlRegulacija.Location = New System.Drawing.Point(0, 0)
        Me.pnlRegulacija.Name = "pnlRegulacija"
        Me.pnlRegulacija.Size = New System.Drawing.Size(528, 24)
        Me.pnlRegulacija.TabIndex = 104
        '
        'txtRegulacija
        '
        Me.txtRegulacija.BackColor = System.Drawing.SystemColors.Window
        Me.txtRegulacija.CheckInput = True
        Me.txtRegulacija.Enabled = False
        Me.txtRegulacija.ErrorMessage = "Cona je obvezno vnosno polje"
        Me.txtRegulacija.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtRegulacija.InputFormat = BravoLor.cTextBox.eInputFormat.Niz
        Me.txtRegulacija.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtRegulacija.Location = New System.Drawing.Point(128, 2)
        Me.txtRegulacija.MaxLength = 50
        Me.txtRegulacija.MyBackColor = System.Drawing.Color.White
        Me.txtRegulacija.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRegulacija.MyReadOnly = True
        Me.txtRegulacija.MyText = ""
        Me.txtRegulacija.Name = "txtRegulacija"
        Me.txtRegulacija.SelectOnEnter = False
        Me.txtRegulacija.Size = New System.Drawing.Size(384, 16)
        Me.txtRegulacija.TabIndex = 83
        Me.txtRegulacija.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'pnlBottom
        '
        Me.pnlBottom.Controls.Add(Me.pnlGrid)
        Me.pnlBottom.Controls.Add(Me.pnlNacinOgrevanja)
        Me.pnlBottom.Controls.Add(Me.pnlRegulacija)
        Me.pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottom.Location = New System.Drawing.Point(8, 22)
        Me.pnlBottom.Name = "pnlBottom"
        Me.pnlBottom.Size = New System.Drawing.Size(528, 358)
        Me.pnlBottom.TabIndex = 105
        '
        'pnlNacinOgrevanja
        '
        Me.pnlNacinOgrevanja.Controls.Add(Me.pickNacin)
        Me.pnlNacinOgrevanja.Controls.Add(Me.txtNacin)
        Me.pnlNacinOgrevanja.Controls.Add(Me.lblNacin)
        Me.pnlNacinOgrevanja.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlNacinOgrevanja.Location = New System.Drawing.Point(0, 24)
        Me.pnlNacinOgrevanja.Name = "pnlNacinOgrevanja"
        Me.pnlNacinOgrevanja.Size = New System.Drawing.Size(528, 24)
        Me.pnlNacinOgrevanja.TabIndex = 105
        '
        'pickNacin
        '
        Me.pickNacin.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Office2007
        Me.pickNacin.BorderStyleAdv = Syncfusion.Windows.Forms.ButtonAdvBorderStyle.Bump
        Me.pickNacin.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.pickNacin.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.pickNacin.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pickNacin.Image = CType(resources.GetObject("pickNacin.Image"), System.Drawing.Image)
        Me.pickNacin.Location = New System.Drawing.Point(497, 0)
        Me.pickNacin.Name = "pickNacin"
        Me.pickNacin.Size = New System.Drawing.Size(15, 15)
        Me.pickNacin.TabIndex = 84
        Me.pickNacin.UseVisualStyle = False
        Me.pickNacin.Visible = False
        '
        'txtNacin
        '
        Me.txtNacin.BackColor = System.Drawing.SystemColors.Window
        Me.txtNacin.CheckInput = True
        Me.txtNacin.Enabled = False
        Me.txtNacin.ErrorMessage = "Cona je obvezno vnosno polje"
        Me.txtNacin.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtNacin.InputFormat = BravoLor.cTextBox.eInputFormat.Niz
        Me.txtNacin.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtNacin.Location = New System.Drawing.Point(128, 2)
        Me.txtNacin.MaxLength = 50
        Me.txtNacin.MyBackColor = System.Drawing.Color.White
        Me.txtNacin.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNacin.MyReadOnly = True
        Me.txtNacin.MyText = ""
        Me.txtNacin.Name = "txtNacin"
        Me.txtNacin.SelectOnEnter = False
        Me.txtNacin.Size = New System.Drawing.Size(384, 16)
        Me.txtNacin.TabIndex = 83
        Me.txtNacin.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'lblNacin
        '
        Me.lblNacin.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblNacin.ForeColor = System.Drawing.Color.DimGray
        Me.lblNacin.Location = New System.Drawing.Point(0, 2)
        Me.lblNacin.Name = "lblNacin"
        Me.lblNacin.Size = New System.Drawing.Size(120, 16)
        Me.lblNacin.TabIndex = 66
        Me.lblNacin.Text = "Ogrev. hranilnika"
        Me.lblNacin.TextAlign = System.Drawing.ContentAlignment.TopRight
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
        Me.txtNamestitev.Location = New System.Drawing.Point(136, 0)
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
        'cGTOnly_1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.pnlBottom)
        Me.Controls.Add(Me.pickNamestitev)
        Me.Controls.Add(Me.lblNamestitev)
        Me.Controls.Add(Me.txtNamestitev)
        Me.Name = "cGTOnly_1"
        Me.Padding = New System.Windows.Forms.Padding(8, 0, 8, 0)
        Me.Size = New System.Drawing.Size(544, 380)
        CType(Me.gridInput, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlGrid.ResumeLayout(False)
        Me.pnlGrid.PerformLayout()
        Me.pnlRegulacija.ResumeLayout(False)
        Me.pnlBottom.ResumeLayout(False)
        Me.pnlNacinOgrevanja.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents txtNamestitev As BravoLor.cTextBox
    Friend WithEvents lblNamestitev As System.Windows.Forms.Label
    Friend WithEvents lblRegulacija As System.Windows.Forms.Label
    Friend WithEvents pickNamestitev As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents txtRegulacija As BravoLor.cTextBox
    Friend WithEvents pickRegulacija As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents cbPrivzete As System.Windows.Forms.CheckBox
    Friend WithEvents pnlGrid As System.Windows.Forms.Panel
    Friend WithEvents pnlRegulacija As System.Windows.Forms.Panel
    Friend WithEvents pnlBottom As System.Windows.Forms.Panel
    Friend WithEvents pnlNacinOgrevanja As System.Windows.Forms.Panel
    Friend WithEvents pickNacin As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents txtNacin As BravoLor.cTextBox
    Friend WithEvents lblNacin As System.Windows.Forms.Label
    Friend WithEvents gridInput As C1.Win.C1FlexGrid.C1FlexGrid

End Class
