<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPrintAnalizaKonst
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents txPrint As TXTextControl.TextControl
    Friend WithEvents imageList1 As System.Windows.Forms.ImageList
    Friend WithEvents tbarPobude As System.Windows.Forms.ToolBar
    Friend WithEvents btn_preview As System.Windows.Forms.ToolBarButton
    Friend WithEvents btn_print As System.Windows.Forms.ToolBarButton
    Friend WithEvents btn_Export As System.Windows.Forms.ToolBarButton
    Friend WithEvents sep2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents btn_find As System.Windows.Forms.ToolBarButton
    Friend WithEvents tmpRT As TXTextControl.TextControl

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPrintAnalizaKonst))
        Me.txPrint = New TXTextControl.TextControl
        Me.imageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.tbarPobude = New System.Windows.Forms.ToolBar
        Me.btn_preview = New System.Windows.Forms.ToolBarButton
        Me.btn_print = New System.Windows.Forms.ToolBarButton
        Me.btn_Export = New System.Windows.Forms.ToolBarButton
        Me.sep2 = New System.Windows.Forms.ToolBarButton
        Me.btn_find = New System.Windows.Forms.ToolBarButton
        Me.tmpRT = New TXTextControl.TextControl
        Me.SuspendLayout()
        '
        'txPrint
        '
        Me.txPrint.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txPrint.EditMode = TXTextControl.EditMode.ReadOnlyAndSelectable
        Me.txPrint.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.txPrint.Location = New System.Drawing.Point(0, 28)
        Me.txPrint.Name = "txPrint"
        Me.txPrint.PageMargins.Bottom = 79
        Me.txPrint.PageMargins.Left = 79
        Me.txPrint.PageMargins.Right = 79
        Me.txPrint.PageMargins.Top = 79
        Me.txPrint.PageSize = New System.Drawing.Size(1169, 827)
        Me.txPrint.Size = New System.Drawing.Size(704, 290)
        Me.txPrint.TabIndex = 0
        Me.txPrint.ViewMode = TXTextControl.ViewMode.NoTextBounds
        '
        'imageList1
        '
        Me.imageList1.ImageStream = CType(resources.GetObject("imageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imageList1.TransparentColor = System.Drawing.Color.White
        Me.imageList1.Images.SetKeyName(0, "")
        Me.imageList1.Images.SetKeyName(1, "")
        Me.imageList1.Images.SetKeyName(2, "")
        Me.imageList1.Images.SetKeyName(3, "")
        '
        'tbarPobude
        '
        Me.tbarPobude.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.tbarPobude.AutoSize = False
        Me.tbarPobude.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.btn_preview, Me.btn_print, Me.btn_Export, Me.sep2, Me.btn_find})
        Me.tbarPobude.DropDownArrows = True
        Me.tbarPobude.ImageList = Me.imageList1
        Me.tbarPobude.Location = New System.Drawing.Point(0, 0)
        Me.tbarPobude.Name = "tbarPobude"
        Me.tbarPobude.ShowToolTips = True
        Me.tbarPobude.Size = New System.Drawing.Size(704, 28)
        Me.tbarPobude.TabIndex = 13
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
        'tmpRT
        '
        Me.tmpRT.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.tmpRT.Location = New System.Drawing.Point(600, 96)
        Me.tmpRT.Name = "tmpRT"
        Me.tmpRT.PageSize = New System.Drawing.Size(1100, 850)
        Me.tmpRT.Size = New System.Drawing.Size(75, 23)
        Me.tmpRT.TabIndex = 14
        Me.tmpRT.Text = "TextControl1"
        '
        'frmPrintAnalizaKonst
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(704, 318)
        Me.Controls.Add(Me.txPrint)
        Me.Controls.Add(Me.tmpRT)
        Me.Controls.Add(Me.tbarPobude)
        Me.Name = "frmPrintAnalizaKonst"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmPrint"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ResumeLayout(False)

    End Sub
End Class
