Partial Class pickKatalogTM
	Inherits System.Windows.Forms.Form

	'Form overrides dispose to clean up the component list.
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing AndAlso components IsNot Nothing Then
			components.Dispose()
		End If
		MyBase.Dispose(disposing)
	End Sub

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	Friend WithEvents listTM As System.Windows.Forms.ListView
    Friend WithEvents imList As System.Windows.Forms.ImageList
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Me.listTM = New System.Windows.Forms.ListView
        Me.imList = New System.Windows.Forms.ImageList(Me.components)
        Me.SuspendLayout()
        '
        'listTM
        '
        Me.listTM.Activation = System.Windows.Forms.ItemActivation.OneClick
        Me.listTM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.listTM.Dock = System.Windows.Forms.DockStyle.Fill
        Me.listTM.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.listTM.FullRowSelect = True
        Me.listTM.GridLines = True
        Me.listTM.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.listTM.HoverSelection = True
        Me.listTM.LargeImageList = Me.imList
        Me.listTM.Location = New System.Drawing.Point(0, 0)
        Me.listTM.MultiSelect = False
        Me.listTM.Name = "listTM"
        Me.listTM.ShowItemToolTips = True
        Me.listTM.Size = New System.Drawing.Size(292, 200)
        Me.listTM.TabIndex = 0
        Me.listTM.UseCompatibleStateImageBehavior = False
        '
        'imList
        '
        Me.imList.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.imList.ImageSize = New System.Drawing.Size(60, 60)
        Me.imList.TransparentColor = System.Drawing.Color.Transparent
        '
        'pickKatalogTM
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(292, 200)
        Me.ControlBox = False
        Me.Controls.Add(Me.listTM)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "pickKatalogTM"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "pickObcina"
        Me.ResumeLayout(False)

    End Sub

End Class
