<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class wizOg1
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(wizOg1))
        Me.tTipBtn = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtIzbranSistem = New Syncfusion.Windows.Forms.Tools.TextBoxExt
        Me.GradientPanel1 = New Syncfusion.Windows.Forms.Tools.GradientPanel
        Me.btnPreklici = New System.Windows.Forms.Button
        Me.btnNaprej = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.pnlSelectImages = New System.Windows.Forms.Panel
        Me.FlowLayout1 = New Syncfusion.Windows.Forms.Tools.FlowLayout(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lblTV = New System.Windows.Forms.Label
        Me.lblOgrevanje = New System.Windows.Forms.Label
        CType(Me.txtIzbranSistem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GradientPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GradientPanel1.SuspendLayout()
        CType(Me.FlowLayout1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtIzbranSistem
        '
        Me.txtIzbranSistem.BackColor = System.Drawing.SystemColors.Control
        Me.txtIzbranSistem.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtIzbranSistem.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.txtIzbranSistem.Location = New System.Drawing.Point(5, 614)
        Me.txtIzbranSistem.Multiline = True
        Me.txtIzbranSistem.Name = "txtIzbranSistem"
        Me.txtIzbranSistem.ReadOnly = True
        Me.txtIzbranSistem.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtIzbranSistem.Size = New System.Drawing.Size(932, 50)
        Me.txtIzbranSistem.TabIndex = 8
        Me.txtIzbranSistem.TabStop = False
        '
        'GradientPanel1
        '
        Me.GradientPanel1.Border3DStyle = System.Windows.Forms.Border3DStyle.[Flat]
        Me.GradientPanel1.BorderSides = CType(System.Windows.Forms.Border3DSide.Top, System.Windows.Forms.Border3DSide)
        Me.GradientPanel1.Controls.Add(Me.btnPreklici)
        Me.GradientPanel1.Controls.Add(Me.btnNaprej)
        Me.GradientPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GradientPanel1.Location = New System.Drawing.Point(5, 664)
        Me.GradientPanel1.Name = "GradientPanel1"
        Me.GradientPanel1.Size = New System.Drawing.Size(932, 34)
        Me.GradientPanel1.TabIndex = 9
        '
        'btnPreklici
        '
        Me.btnPreklici.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.btnPreklici.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnPreklici.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreklici.ForeColor = System.Drawing.Color.White
        Me.btnPreklici.Location = New System.Drawing.Point(835, 4)
        Me.btnPreklici.Name = "btnPreklici"
        Me.btnPreklici.Size = New System.Drawing.Size(75, 23)
        Me.btnPreklici.TabIndex = 1
        Me.btnPreklici.Text = "Prekliči"
        Me.btnPreklici.UseVisualStyleBackColor = False
        '
        'btnNaprej
        '
        Me.btnNaprej.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.btnNaprej.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNaprej.ForeColor = System.Drawing.Color.White
        Me.btnNaprej.Location = New System.Drawing.Point(754, 4)
        Me.btnNaprej.Name = "btnNaprej"
        Me.btnNaprej.Size = New System.Drawing.Size(75, 23)
        Me.btnNaprej.TabIndex = 0
        Me.btnNaprej.Text = "Naprej >>"
        Me.btnNaprej.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(243, 310)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(0, 13)
        Me.Label2.TabIndex = 10
        '
        'pnlSelectImages
        '
        Me.pnlSelectImages.AutoScroll = True
        Me.pnlSelectImages.AutoScrollMinSize = New System.Drawing.Size(0, 300)
        Me.pnlSelectImages.AutoSize = True
        Me.pnlSelectImages.BackColor = System.Drawing.Color.White
        Me.pnlSelectImages.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlSelectImages.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlSelectImages.Location = New System.Drawing.Point(5, 35)
        Me.pnlSelectImages.Name = "pnlSelectImages"
        Me.pnlSelectImages.Size = New System.Drawing.Size(932, 579)
        Me.pnlSelectImages.TabIndex = 11
        '
        'FlowLayout1
        '
        Me.FlowLayout1.Alignment = Syncfusion.Windows.Forms.Tools.FlowAlignment.Center
        Me.FlowLayout1.ContainerControl = Me.pnlSelectImages
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.lblTV)
        Me.Panel1.Controls.Add(Me.lblOgrevanje)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(5, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(932, 35)
        Me.Panel1.TabIndex = 12
        '
        'lblTV
        '
        Me.lblTV.BackColor = System.Drawing.Color.White
        Me.lblTV.ForeColor = System.Drawing.Color.White
        Me.lblTV.Image = CType(resources.GetObject("lblTV.Image"), System.Drawing.Image)
        Me.lblTV.Location = New System.Drawing.Point(77, 8)
        Me.lblTV.Name = "lblTV"
        Me.lblTV.Size = New System.Drawing.Size(145, 20)
        Me.lblTV.TabIndex = 148
        Me.lblTV.Text = "Ogrevanje in topla voda"
        Me.lblTV.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblOgrevanje
        '
        Me.lblOgrevanje.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.lblOgrevanje.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblOgrevanje.ForeColor = System.Drawing.Color.White
        Me.lblOgrevanje.Image = CType(resources.GetObject("lblOgrevanje.Image"), System.Drawing.Image)
        Me.lblOgrevanje.Location = New System.Drawing.Point(1, 8)
        Me.lblOgrevanje.Name = "lblOgrevanje"
        Me.lblOgrevanje.Size = New System.Drawing.Size(75, 20)
        Me.lblOgrevanje.TabIndex = 147
        Me.lblOgrevanje.Text = "Ogrevanje"
        Me.lblOgrevanje.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'wizOg1
        '
        Me.AcceptButton = Me.btnNaprej
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(942, 698)
        Me.ControlBox = False
        Me.Controls.Add(Me.pnlSelectImages)
        Me.Controls.Add(Me.txtIzbranSistem)
        Me.Controls.Add(Me.GradientPanel1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MinimumSize = New System.Drawing.Size(930, 695)
        Me.Name = "wizOg1"
        Me.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Izbira sistema ogrevanja"
        CType(Me.txtIzbranSistem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GradientPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GradientPanel1.ResumeLayout(False)
        CType(Me.FlowLayout1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tTipBtn As System.Windows.Forms.ToolTip
    Friend WithEvents txtIzbranSistem As Syncfusion.Windows.Forms.Tools.TextBoxExt
    Friend WithEvents GradientPanel1 As Syncfusion.Windows.Forms.Tools.GradientPanel
    Friend WithEvents btnPreklici As System.Windows.Forms.Button
    Friend WithEvents btnNaprej As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents pnlSelectImages As System.Windows.Forms.Panel
    Friend WithEvents FlowLayout1 As Syncfusion.Windows.Forms.Tools.FlowLayout
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblTV As System.Windows.Forms.Label
    Friend WithEvents lblOgrevanje As System.Windows.Forms.Label

End Class
