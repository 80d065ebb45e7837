<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class cPrezracOnly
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(cPrezracOnly))
        Me.lblVrsta = New System.Windows.Forms.Label
        Me.lblNaziv = New System.Windows.Forms.Label
        Me.lblCona = New System.Windows.Forms.Label
        Me.pickCona = New Syncfusion.Windows.Forms.ButtonAdv
        Me.pickVrsta = New Syncfusion.Windows.Forms.ButtonAdv
        Me.lblEnakihNaprav = New System.Windows.Forms.Label
        Me.txtEnakihNaprav = New cTextBox
        Me.txtVrsta = New cTextBox
        Me.txtNaziv = New cTextBox
        Me.txtCona = New cTextBox
        Me.gridInput = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.cbCeloLeto = New System.Windows.Forms.CheckBox
        CType(Me.gridInput, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblVrsta
        '
        Me.lblVrsta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblVrsta.ForeColor = System.Drawing.Color.DimGray
        Me.lblVrsta.Location = New System.Drawing.Point(8, 64)
        Me.lblVrsta.Name = "lblVrsta"
        Me.lblVrsta.Size = New System.Drawing.Size(168, 16)
        Me.lblVrsta.TabIndex = 65
        Me.lblVrsta.Text = "Tip"
        Me.lblVrsta.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblNaziv
        '
        Me.lblNaziv.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblNaziv.ForeColor = System.Drawing.Color.DimGray
        Me.lblNaziv.Location = New System.Drawing.Point(8, 16)
        Me.lblNaziv.Name = "lblNaziv"
        Me.lblNaziv.Size = New System.Drawing.Size(168, 16)
        Me.lblNaziv.TabIndex = 67
        Me.lblNaziv.Text = "Naziv"
        Me.lblNaziv.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblCona
        '
        Me.lblCona.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblCona.ForeColor = System.Drawing.Color.DimGray
        Me.lblCona.Location = New System.Drawing.Point(8, 40)
        Me.lblCona.Name = "lblCona"
        Me.lblCona.Size = New System.Drawing.Size(168, 16)
        Me.lblCona.TabIndex = 68
        Me.lblCona.Text = "Cona (e)"
        Me.lblCona.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'pickCona
        '
        Me.pickCona.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Office2007
        Me.pickCona.BorderStyleAdv = Syncfusion.Windows.Forms.ButtonAdvBorderStyle.Office2007DropDownButton
        Me.pickCona.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.pickCona.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.pickCona.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pickCona.Image = CType(resources.GetObject("pickCona.Image"), System.Drawing.Image)
        Me.pickCona.Location = New System.Drawing.Point(521, 40)
        Me.pickCona.Name = "pickCona"
        Me.pickCona.Size = New System.Drawing.Size(15, 15)
        Me.pickCona.TabIndex = 50
        Me.pickCona.UseVisualStyle = False
        Me.pickCona.Visible = False
        '
        'pickVrsta
        '
        Me.pickVrsta.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Office2007
        Me.pickVrsta.BorderStyleAdv = Syncfusion.Windows.Forms.ButtonAdvBorderStyle.Office2007DropDownButton
        Me.pickVrsta.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.pickVrsta.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.pickVrsta.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pickVrsta.Image = CType(resources.GetObject("pickVrsta.Image"), System.Drawing.Image)
        Me.pickVrsta.Location = New System.Drawing.Point(521, 64)
        Me.pickVrsta.Name = "pickVrsta"
        Me.pickVrsta.Size = New System.Drawing.Size(15, 15)
        Me.pickVrsta.TabIndex = 71
        Me.pickVrsta.UseVisualStyle = False
        Me.pickVrsta.Visible = False
        '
        'lblEnakihNaprav
        '
        Me.lblEnakihNaprav.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblEnakihNaprav.ForeColor = System.Drawing.Color.DimGray
        Me.lblEnakihNaprav.Location = New System.Drawing.Point(8, 88)
        Me.lblEnakihNaprav.Name = "lblEnakihNaprav"
        Me.lblEnakihNaprav.Size = New System.Drawing.Size(168, 16)
        Me.lblEnakihNaprav.TabIndex = 67
        Me.lblEnakihNaprav.Text = "Število enakih naprav"
        Me.lblEnakihNaprav.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtEnakihNaprav
        '
        Me.txtEnakihNaprav.BackColor = System.Drawing.SystemColors.Window
        Me.txtEnakihNaprav.CheckInput = True
        Me.txtEnakihNaprav.Enabled = False
        Me.txtEnakihNaprav.ErrorMessage = "Št enakih naprav je obvezno vnosno polje"
        Me.txtEnakihNaprav.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtEnakihNaprav.InputFormat = cTextBox.eInputFormat.SteviloBrezDecimalke
        Me.txtEnakihNaprav.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtEnakihNaprav.Location = New System.Drawing.Point(184, 88)
        Me.txtEnakihNaprav.MaxLength = 50
        Me.txtEnakihNaprav.MyBackColor = System.Drawing.Color.White
        Me.txtEnakihNaprav.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtEnakihNaprav.MyReadOnly = False
        Me.txtEnakihNaprav.MyText = ""
        Me.txtEnakihNaprav.Name = "txtEnakihNaprav"
        Me.txtEnakihNaprav.SelectOnEnter = False
        Me.txtEnakihNaprav.Size = New System.Drawing.Size(36, 16)
        Me.txtEnakihNaprav.TabIndex = 52
        Me.txtEnakihNaprav.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtVrsta
        '
        Me.txtVrsta.BackColor = System.Drawing.SystemColors.Window
        Me.txtVrsta.CheckInput = True
        Me.txtVrsta.Enabled = False
        Me.txtVrsta.ErrorMessage = "Naziv je obvezno vnosno polje"
        Me.txtVrsta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtVrsta.InputFormat = cTextBox.eInputFormat.Niz
        Me.txtVrsta.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtVrsta.Location = New System.Drawing.Point(184, 64)
        Me.txtVrsta.MaxLength = 50
        Me.txtVrsta.MyBackColor = System.Drawing.Color.White
        Me.txtVrsta.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtVrsta.MyReadOnly = False
        Me.txtVrsta.MyText = ""
        Me.txtVrsta.Name = "txtVrsta"
        Me.txtVrsta.SelectOnEnter = False
        Me.txtVrsta.Size = New System.Drawing.Size(352, 16)
        Me.txtVrsta.TabIndex = 61
        Me.txtVrsta.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtNaziv
        '
        Me.txtNaziv.BackColor = System.Drawing.SystemColors.Window
        Me.txtNaziv.CheckInput = True
        Me.txtNaziv.Enabled = False
        Me.txtNaziv.ErrorMessage = "Naziv je obvezno vnosno polje"
        Me.txtNaziv.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtNaziv.InputFormat = cTextBox.eInputFormat.Niz
        Me.txtNaziv.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtNaziv.Location = New System.Drawing.Point(184, 16)
        Me.txtNaziv.MaxLength = 50
        Me.txtNaziv.MyBackColor = System.Drawing.Color.White
        Me.txtNaziv.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNaziv.MyReadOnly = False
        Me.txtNaziv.MyText = ""
        Me.txtNaziv.Name = "txtNaziv"
        Me.txtNaziv.SelectOnEnter = False
        Me.txtNaziv.Size = New System.Drawing.Size(352, 16)
        Me.txtNaziv.TabIndex = 52
        Me.txtNaziv.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtCona
        '
        Me.txtCona.BackColor = System.Drawing.SystemColors.Window
        Me.txtCona.CheckInput = True
        Me.txtCona.Enabled = False
        Me.txtCona.ErrorMessage = "Cona je obvezno vnosno polje"
        Me.txtCona.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtCona.InputFormat = cTextBox.eInputFormat.Niz
        Me.txtCona.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtCona.Location = New System.Drawing.Point(184, 40)
        Me.txtCona.MaxLength = 50
        Me.txtCona.MyBackColor = System.Drawing.Color.White
        Me.txtCona.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCona.MyReadOnly = True
        Me.txtCona.MyText = ""
        Me.txtCona.Name = "txtCona"
        Me.txtCona.SelectOnEnter = False
        Me.txtCona.Size = New System.Drawing.Size(352, 16)
        Me.txtCona.TabIndex = 51
        Me.txtCona.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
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
        Me.gridInput.Location = New System.Drawing.Point(8, 124)
        Me.gridInput.Name = "gridInput"
        Me.gridInput.Rows.Count = 5
        Me.gridInput.Rows.DefaultSize = 20
        Me.gridInput.Rows.MaxSize = 30
        Me.gridInput.Rows.MinSize = 24
        Me.gridInput.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.gridInput.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Cell
        Me.gridInput.ShowButtons = C1.Win.C1FlexGrid.ShowButtonsEnum.Always
        Me.gridInput.ShowSortPosition = C1.Win.C1FlexGrid.ShowSortPositionEnum.None
        Me.gridInput.Size = New System.Drawing.Size(528, 314)
        Me.gridInput.StyleInfo = resources.GetString("gridInput.StyleInfo")
        Me.gridInput.TabIndex = 102
        '
        'cbCeloLeto
        '
        Me.cbCeloLeto.AutoSize = True
        Me.cbCeloLeto.Location = New System.Drawing.Point(406, 90)
        Me.cbCeloLeto.Name = "cbCeloLeto"
        Me.cbCeloLeto.Size = New System.Drawing.Size(131, 17)
        Me.cbCeloLeto.TabIndex = 103
        Me.cbCeloLeto.Text = "Sistem deluje celo leto"
        Me.cbCeloLeto.UseVisualStyleBackColor = True
        '
        'cPrezracOnly
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.cbCeloLeto)
        Me.Controls.Add(Me.gridInput)
        Me.Controls.Add(Me.pickCona)
        Me.Controls.Add(Me.pickVrsta)
        Me.Controls.Add(Me.lblCona)
        Me.Controls.Add(Me.lblEnakihNaprav)
        Me.Controls.Add(Me.lblNaziv)
        Me.Controls.Add(Me.lblVrsta)
        Me.Controls.Add(Me.txtEnakihNaprav)
        Me.Controls.Add(Me.txtVrsta)
        Me.Controls.Add(Me.txtNaziv)
        Me.Controls.Add(Me.txtCona)
        Me.Name = "cPrezracOnly"
        Me.Size = New System.Drawing.Size(544, 519)
        CType(Me.gridInput, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pickCona As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents txtNaziv As cTextBox
    Friend WithEvents txtCona As cTextBox
    Friend WithEvents txtVrsta As cTextBox
    Friend WithEvents lblVrsta As System.Windows.Forms.Label
    Friend WithEvents lblNaziv As System.Windows.Forms.Label
    Friend WithEvents lblCona As System.Windows.Forms.Label
    Friend WithEvents pickVrsta As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents txtEnakihNaprav As cTextBox
    Friend WithEvents lblEnakihNaprav As System.Windows.Forms.Label
    Friend WithEvents gridInput As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents cbCeloLeto As System.Windows.Forms.CheckBox

End Class
