<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class graf
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
<System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblDesc As System.Windows.Forms.Label
    Friend WithEvents pictureMain As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.lblDesc = New System.Windows.Forms.Label
        Me.pictureMain = New System.Windows.Forms.PictureBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.pictureMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblDesc
        '
        Me.lblDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDesc.Location = New System.Drawing.Point(172, 221)
        Me.lblDesc.Name = "lblDesc"
        Me.lblDesc.Size = New System.Drawing.Size(148, 23)
        Me.lblDesc.TabIndex = 4
        Me.lblDesc.Visible = False
        '
        'pictureMain
        '
        Me.pictureMain.BackColor = System.Drawing.Color.White
        Me.pictureMain.Location = New System.Drawing.Point(176, 125)
        Me.pictureMain.Name = "pictureMain"
        Me.pictureMain.Size = New System.Drawing.Size(140, 72)
        Me.pictureMain.TabIndex = 3
        Me.pictureMain.TabStop = False
        '
        'graf
        '
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.lblDesc)
        Me.Controls.Add(Me.pictureMain)
        Me.Name = "graf"
        Me.Size = New System.Drawing.Size(831, 296)
        CType(Me.pictureMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
