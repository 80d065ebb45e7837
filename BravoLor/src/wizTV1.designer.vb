<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class wizTV1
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
        Me.tTipBtn = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtIzbranSistem = New Syncfusion.Windows.Forms.Tools.TextBoxExt
        Me.GradientPanel1 = New Syncfusion.Windows.Forms.Tools.GradientPanel
        Me.btnPreklici = New System.Windows.Forms.Button
        Me.btnNaprej = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.pnlSelectImages = New System.Windows.Forms.Panel
        Me.FlowLayout1 = New Syncfusion.Windows.Forms.Tools.FlowLayout(Me.components)
        CType(Me.txtIzbranSistem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GradientPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GradientPanel1.SuspendLayout()
        CType(Me.FlowLayout1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtIzbranSistem
        '
        Me.txtIzbranSistem.BackColor = System.Drawing.SystemColors.Control
        Me.txtIzbranSistem.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtIzbranSistem.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtIzbranSistem.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.txtIzbranSistem.Location = New System.Drawing.Point(5, 588)
        Me.txtIzbranSistem.Multiline = True
        Me.txtIzbranSistem.Name = "txtIzbranSistem"
        Me.txtIzbranSistem.ReadOnly = True
        Me.txtIzbranSistem.Size = New System.Drawing.Size(918, 50)
        Me.txtIzbranSistem.TabIndex = 8
        Me.txtIzbranSistem.TabStop = False
        '
        'GradientPanel1
        '
        Me.GradientPanel1.Border3DStyle = System.Windows.Forms.Border3DStyle.Flat
        Me.GradientPanel1.BorderSides = System.Windows.Forms.Border3DSide.Top
        Me.GradientPanel1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.GradientPanel1.Controls.Add(Me.btnPreklici)
        Me.GradientPanel1.Controls.Add(Me.btnNaprej)
        Me.GradientPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GradientPanel1.Location = New System.Drawing.Point(5, 638)
        Me.GradientPanel1.Name = "GradientPanel1"
        Me.GradientPanel1.Size = New System.Drawing.Size(918, 40)
        Me.GradientPanel1.TabIndex = 9
        '
        'btnPreklici
        '
        Me.btnPreklici.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.btnPreklici.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnPreklici.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreklici.ForeColor = System.Drawing.Color.White
        Me.btnPreklici.Location = New System.Drawing.Point(841, 9)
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
        Me.btnNaprej.Location = New System.Drawing.Point(760, 9)
        Me.btnNaprej.Name = "btnNaprej"
        Me.btnNaprej.Size = New System.Drawing.Size(75, 23)
        Me.btnNaprej.TabIndex = 0
        Me.btnNaprej.Text = "Naprej >>"
        Me.btnNaprej.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(243, 315)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(0, 13)
        Me.Label2.TabIndex = 10
        '
        'pnlSelectImages
        '
        Me.pnlSelectImages.BackColor = System.Drawing.Color.White
        Me.pnlSelectImages.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlSelectImages.Location = New System.Drawing.Point(5, 5)
        Me.pnlSelectImages.Name = "pnlSelectImages"
        Me.pnlSelectImages.Size = New System.Drawing.Size(918, 583)
        Me.pnlSelectImages.TabIndex = 11
        '
        'FlowLayout1
        '
        Me.FlowLayout1.Alignment = Syncfusion.Windows.Forms.Tools.FlowAlignment.Center
        Me.FlowLayout1.ContainerControl = Me.pnlSelectImages
        '
        'wizTV1
        '
        Me.AcceptButton = Me.btnNaprej
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(928, 678)
        Me.ControlBox = False
        Me.Controls.Add(Me.pnlSelectImages)
        Me.Controls.Add(Me.txtIzbranSistem)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.GradientPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MinimumSize = New System.Drawing.Size(930, 680)
        Me.Name = "wizTV1"
        Me.Padding = New System.Windows.Forms.Padding(5, 5, 5, 0)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Izbira sistema tople vode"
        CType(Me.txtIzbranSistem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GradientPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GradientPanel1.ResumeLayout(False)
        CType(Me.FlowLayout1, System.ComponentModel.ISupportInitialize).EndInit()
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
End Class
