<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ZacetniEkran
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ZacetniEkran))
        Me.lbl1 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.ButtonAdv1 = New Syncfusion.Windows.Forms.ButtonAdv
        Me.ButtonAdv2 = New Syncfusion.Windows.Forms.ButtonAdv
        Me.ButtonAdv3 = New Syncfusion.Windows.Forms.ButtonAdv
        Me.pnlUpdater = New System.Windows.Forms.Panel
        Me.WyUpdater = New wyDay.Controls.AutomaticUpdater
        Me.pnlUpdater.SuspendLayout()
        CType(Me.WyUpdater, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lbl1
        '
        Me.lbl1.BackColor = System.Drawing.Color.Transparent
        Me.lbl1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl1.ForeColor = System.Drawing.Color.White
        Me.lbl1.Location = New System.Drawing.Point(306, 373)
        Me.lbl1.Name = "lbl1"
        Me.lbl1.Size = New System.Drawing.Size(136, 43)
        Me.lbl1.TabIndex = 0
        Me.lbl1.Text = "Izračun rabe energije po PURES-u"
        Me.lbl1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.BackgroundImage = My.Resources.Resources.List
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Panel1.Location = New System.Drawing.Point(343, 419)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(48, 48)
        Me.Panel1.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(588, 373)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(136, 43)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Izdelava merjene energetske izkaznice"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.Panel2.BackgroundImage = My.Resources.Resources.Chart
        Me.Panel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Panel2.Location = New System.Drawing.Point(631, 419)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(48, 48)
        Me.Panel2.TabIndex = 3
        '
        'ButtonAdv1
        '
        Me.ButtonAdv1.BackColor = System.Drawing.Color.White
        Me.ButtonAdv1.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.ButtonAdv1.FlatAppearance.BorderSize = 0
        Me.ButtonAdv1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonAdv1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ButtonAdv1.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.ButtonAdv1.Location = New System.Drawing.Point(618, 654)
        Me.ButtonAdv1.Name = "ButtonAdv1"
        Me.ButtonAdv1.Size = New System.Drawing.Size(200, 23)
        Me.ButtonAdv1.TabIndex = 4
        Me.ButtonAdv1.Text = "Izhod"
        '
        'ButtonAdv2
        '
        Me.ButtonAdv2.BackColor = System.Drawing.Color.White
        Me.ButtonAdv2.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.ButtonAdv2.FlatAppearance.BorderSize = 0
        Me.ButtonAdv2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonAdv2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ButtonAdv2.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.ButtonAdv2.Location = New System.Drawing.Point(412, 654)
        Me.ButtonAdv2.Name = "ButtonAdv2"
        Me.ButtonAdv2.Size = New System.Drawing.Size(200, 23)
        Me.ButtonAdv2.TabIndex = 5
        Me.ButtonAdv2.Text = "O programu"
        '
        'ButtonAdv3
        '
        Me.ButtonAdv3.BackColor = System.Drawing.Color.White
        Me.ButtonAdv3.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.ButtonAdv3.FlatAppearance.BorderSize = 0
        Me.ButtonAdv3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonAdv3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ButtonAdv3.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.ButtonAdv3.Location = New System.Drawing.Point(206, 654)
        Me.ButtonAdv3.Name = "ButtonAdv3"
        Me.ButtonAdv3.Size = New System.Drawing.Size(200, 23)
        Me.ButtonAdv3.TabIndex = 6
        Me.ButtonAdv3.Text = "www.proizvajalec.example"
        '
        'pnlUpdater
        '
        Me.pnlUpdater.BackColor = System.Drawing.Color.Transparent
        Me.pnlUpdater.Controls.Add(Me.WyUpdater)
        Me.pnlUpdater.Location = New System.Drawing.Point(706, 12)
        Me.pnlUpdater.Name = "pnlUpdater"
        Me.pnlUpdater.Size = New System.Drawing.Size(296, 28)
        Me.pnlUpdater.TabIndex = 7
        '
        'WyUpdater
        '
        Me.WyUpdater.BackColor = System.Drawing.Color.Transparent
        Me.WyUpdater.ContainerForm = Me
        Me.WyUpdater.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.WyUpdater.ForeColor = System.Drawing.Color.White
        Me.WyUpdater.GUID = ""
        Me.WyUpdater.KeepHidden = True
        Me.WyUpdater.Location = New System.Drawing.Point(4, 7)
        Me.WyUpdater.Name = "WyUpdater"
        Me.WyUpdater.Size = New System.Drawing.Size(16, 16)
        Me.WyUpdater.TabIndex = 7
        Me.WyUpdater.UpdateType = wyDay.Controls.UpdateType.DoNothing
        Me.WyUpdater.Visible = False
        Me.WyUpdater.WaitBeforeCheckSecs = 5
        Me.WyUpdater.wyUpdateCommandline = Nothing
        '
        'ZacetniEkran
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.BravoLor__06_Page_2
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(1014, 706)
        Me.Controls.Add(Me.pnlUpdater)
        Me.Controls.Add(Me.ButtonAdv3)
        Me.Controls.Add(Me.ButtonAdv2)
        Me.Controls.Add(Me.ButtonAdv1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lbl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(1024, 738)
        Me.MinimumSize = New System.Drawing.Size(1024, 738)
        Me.Name = "ZacetniEkran"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "BravoLor"
        Me.pnlUpdater.ResumeLayout(False)
        CType(Me.WyUpdater, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lbl1 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents ButtonAdv1 As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents ButtonAdv2 As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents ButtonAdv3 As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents pnlUpdater As System.Windows.Forms.Panel
    Friend WithEvents WyUpdater As wyDay.Controls.AutomaticUpdater
End Class
