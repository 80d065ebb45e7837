<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPrintStavba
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Selection1 As TXTextControl.Selection = New TXTextControl.Selection
        Dim ListFormat1 As TXTextControl.ListFormat = New TXTextControl.ListFormat
        Dim ParagraphFormat1 As TXTextControl.ParagraphFormat = New TXTextControl.ParagraphFormat
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPrintStavba))
        Me.txPrint = New TXTextControl.TextControl
        Me.imageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.tbarPobude = New System.Windows.Forms.ToolBar
        Me.btn_preview = New System.Windows.Forms.ToolBarButton
        Me.btn_print = New System.Windows.Forms.ToolBarButton
        Me.btn_Export = New System.Windows.Forms.ToolBarButton
        Me.sep2 = New System.Windows.Forms.ToolBarButton
        Me.btn_find = New System.Windows.Forms.ToolBarButton
        Me.SuspendLayout()
        '
        'txPrint
        '
        Me.txPrint.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txPrint.EditMode = TXTextControl.EditMode.ProtectedEdit
        Me.txPrint.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.txPrint.Location = New System.Drawing.Point(0, 0)
        Me.txPrint.Name = "txPrint"
        Me.txPrint.PageMargins.Left = 59
        Me.txPrint.PageMargins.Right = 59
        Me.txPrint.PageMargins.Top = 158
        Me.txPrint.PageSize = New System.Drawing.Size(1169, 827)
        Selection1.FontName = "Arial"
        Selection1.FontSize = 200
        Selection1.ForeColor = System.Drawing.SystemColors.WindowText
        Selection1.FormattingStyle = "[Normal]"
        ListFormat1.CharAfterNumber = Global.Microsoft.VisualBasic.ChrW(0)
        ListFormat1.HangingIndent = 0
        Selection1.ListFormat = ListFormat1
        ParagraphFormat1.AbsoluteLineSpacing = 228
        Selection1.ParagraphFormat = ParagraphFormat1
        Selection1.Text = ""
        Selection1.TextBackColor = System.Drawing.SystemColors.Window
        Me.txPrint.Selection = Selection1
        Me.txPrint.Size = New System.Drawing.Size(710, 318)
        Me.txPrint.TabIndex = 0
        Me.txPrint.ViewMode = TXTextControl.ViewMode.PageView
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
        Me.tbarPobude.Size = New System.Drawing.Size(710, 28)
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
        'frmPrintStavba
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(710, 318)
        Me.Controls.Add(Me.tbarPobude)
        Me.Controls.Add(Me.txPrint)
        Me.Name = "frmPrintStavba"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmPrint"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ResumeLayout(False)

    End Sub

End Class
