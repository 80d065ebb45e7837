Partial Class frmPrintIzkaznica
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents txPrint As TXTextControl.TextControl
    Friend WithEvents tbarPobude As System.Windows.Forms.ToolBar
    Friend WithEvents btn_preview As System.Windows.Forms.ToolBarButton
    Friend WithEvents btn_print As System.Windows.Forms.ToolBarButton
    Friend WithEvents btn_Export As System.Windows.Forms.ToolBarButton
    Friend WithEvents sep2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnEdit As System.Windows.Forms.ToolBarButton
    Friend WithEvents sep3 As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnDatum As System.Windows.Forms.ToolBarButton
    Friend WithEvents imageList1 As System.Windows.Forms.ImageList
    Friend WithEvents btnExportReg As System.Windows.Forms.ToolBarButton
    Friend WithEvents ChartControl1 As Syncfusion.Windows.Forms.Chart.ChartControl
    Friend WithEvents btn_find As System.Windows.Forms.ToolBarButton

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPrintIzkaznica))
        Dim ChartSeries3 As Syncfusion.Windows.Forms.Chart.ChartSeries = New Syncfusion.Windows.Forms.Chart.ChartSeries
        Me.txPrint = New TXTextControl.TextControl
        Me.tbarPobude = New System.Windows.Forms.ToolBar
        Me.btn_preview = New System.Windows.Forms.ToolBarButton
        Me.btn_print = New System.Windows.Forms.ToolBarButton
        Me.btn_Export = New System.Windows.Forms.ToolBarButton
        Me.sep2 = New System.Windows.Forms.ToolBarButton
        Me.btn_find = New System.Windows.Forms.ToolBarButton
        Me.btnEdit = New System.Windows.Forms.ToolBarButton
        Me.sep3 = New System.Windows.Forms.ToolBarButton
        Me.btnDatum = New System.Windows.Forms.ToolBarButton
        Me.btnExportReg = New System.Windows.Forms.ToolBarButton
        Me.imageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ChartControl1 = New Syncfusion.Windows.Forms.Chart.ChartControl
        Me.SuspendLayout()
        '
        'txPrint
        '
        Me.txPrint.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txPrint.EditMode = TXTextControl.EditMode.ReadAndSelect
        Me.txPrint.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.txPrint.Location = New System.Drawing.Point(0, 28)
        Me.txPrint.Name = "txPrint"
        Me.txPrint.PageMargins.Bottom = 79
        Me.txPrint.PageMargins.Left = 79
        Me.txPrint.PageMargins.Right = 79
        Me.txPrint.PageMargins.Top = 79
        Me.txPrint.PageSize = New System.Drawing.Size(1169, 827)
        Me.txPrint.Size = New System.Drawing.Size(851, 395)
        Me.txPrint.TabIndex = 0
        Me.txPrint.ViewMode = TXTextControl.ViewMode.PageBreaks
        '
        'tbarPobude
        '
        Me.tbarPobude.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.tbarPobude.AutoSize = False
        Me.tbarPobude.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.btn_preview, Me.btn_print, Me.btn_Export, Me.sep2, Me.btn_find, Me.btnEdit, Me.sep3, Me.btnDatum, Me.btnExportReg})
        Me.tbarPobude.DropDownArrows = True
        Me.tbarPobude.ImageList = Me.imageList1
        Me.tbarPobude.Location = New System.Drawing.Point(0, 0)
        Me.tbarPobude.Name = "tbarPobude"
        Me.tbarPobude.ShowToolTips = True
        Me.tbarPobude.Size = New System.Drawing.Size(851, 28)
        Me.tbarPobude.TabIndex = 13
        Me.tbarPobude.Tag = ""
        Me.tbarPobude.TextAlign = System.Windows.Forms.ToolBarTextAlign.Right
        '
        'btn_preview
        '
        Me.btn_preview.ImageIndex = 0
        Me.btn_preview.Name = "btn_preview"
        Me.btn_preview.Tag = "1"
        '
        'btn_print
        '
        Me.btn_print.ImageIndex = 1
        Me.btn_print.Name = "btn_print"
        Me.btn_print.Tag = "2"
        '
        'btn_Export
        '
        Me.btn_Export.ImageIndex = 2
        Me.btn_Export.Name = "btn_Export"
        Me.btn_Export.Tag = "3"
        '
        'sep2
        '
        Me.sep2.Name = "sep2"
        Me.sep2.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.sep2.Tag = "4"
        '
        'btn_find
        '
        Me.btn_find.ImageIndex = 3
        Me.btn_find.Name = "btn_find"
        Me.btn_find.Tag = "5"
        '
        'btnEdit
        '
        Me.btnEdit.ImageIndex = 4
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Tag = "6"
        '
        'sep3
        '
        Me.sep3.Name = "sep3"
        Me.sep3.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'btnDatum
        '
        Me.btnDatum.ImageIndex = 5
        Me.btnDatum.Name = "btnDatum"
        Me.btnDatum.Tag = "8"
        Me.btnDatum.Text = "Slika in manjkajoči podatki"
        '
        'btnExportReg
        '
        Me.btnExportReg.ImageIndex = 2
        Me.btnExportReg.Name = "btnExportReg"
        Me.btnExportReg.Tag = "9"
        Me.btnExportReg.Text = "Izvoz podatkov za register energetskih izkaznic"
        '
        'imageList1
        '
        Me.imageList1.ImageStream = CType(resources.GetObject("imageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imageList1.TransparentColor = System.Drawing.Color.White
        Me.imageList1.Images.SetKeyName(0, "")
        Me.imageList1.Images.SetKeyName(1, "")
        Me.imageList1.Images.SetKeyName(2, "")
        Me.imageList1.Images.SetKeyName(3, "")
        Me.imageList1.Images.SetKeyName(4, "actionEdit16.gif")
        Me.imageList1.Images.SetKeyName(5, "actn014.gif")
        '
        'ChartControl1
        '
        Me.ChartControl1.ChartArea.BackInterior = New Syncfusion.Drawing.BrushInfo(System.Drawing.Color.Transparent)
        Me.ChartControl1.ChartArea.CursorLocation = New System.Drawing.Point(0, 0)
        Me.ChartControl1.ChartArea.CursorReDraw = False
        Me.ChartControl1.ChartInterior = New Syncfusion.Drawing.BrushInfo(System.Drawing.Color.Transparent)
        Me.ChartControl1.CustomPalette = New System.Drawing.Color() {System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(196, Byte), Integer), CType(CType(223, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(72, Byte), Integer), CType(CType(90, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(94, Byte), Integer), CType(CType(123, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(166, Byte), Integer), CType(CType(79, Byte), Integer), CType(CType(158, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(172, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(130, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(38, Byte), Integer))}
        Me.ChartControl1.IsWindowLess = False
        Me.ChartControl1.Legend.Location = New System.Drawing.Point(191, 75)
        Me.ChartControl1.Legend.Visible = False
        Me.ChartControl1.Localize = Nothing
        Me.ChartControl1.Location = New System.Drawing.Point(493, 34)
        Me.ChartControl1.Name = "ChartControl1"
        Me.ChartControl1.PrimaryXAxis.Crossing = Double.NaN
        Me.ChartControl1.PrimaryXAxis.Margin = True
        Me.ChartControl1.PrimaryXAxis.TitleColor = System.Drawing.SystemColors.ControlText
        Me.ChartControl1.PrimaryYAxis.Crossing = Double.NaN
        Me.ChartControl1.PrimaryYAxis.Margin = True
        Me.ChartControl1.PrimaryYAxis.TitleColor = System.Drawing.SystemColors.ControlText
        ChartSeries3.Name = "Default0"
        ChartSeries3.StackingGroup = "Default Group"
        ChartSeries3.Style.DisplayText = True
        ChartSeries3.Text = "Default0"
        ChartSeries3.Type = Syncfusion.Windows.Forms.Chart.ChartSeriesType.Pie
        Me.ChartControl1.Series.Add(ChartSeries3)
        Me.ChartControl1.Series3D = True
        Me.ChartControl1.ShadowWidth = 3
        Me.ChartControl1.ShowScrollBars = False
        Me.ChartControl1.ShowToolbarInImage = False
        Me.ChartControl1.Size = New System.Drawing.Size(332, 289)
        Me.ChartControl1.Style3D = True
        Me.ChartControl1.TabIndex = 14
        Me.ChartControl1.Title.Name = "Default"
        Me.ChartControl1.Visible = False
        '
        'frmPrintIzkaznica
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(851, 423)
        Me.Controls.Add(Me.ChartControl1)
        Me.Controls.Add(Me.txPrint)
        Me.Controls.Add(Me.tbarPobude)
        Me.Name = "frmPrintIzkaznica"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmPrint"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ResumeLayout(False)

    End Sub

End Class
