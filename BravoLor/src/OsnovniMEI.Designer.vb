<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OsnovniMEI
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
        Me.pnlLeft = New Syncfusion.Windows.Forms.Tools.GradientPanel
        Me.lblIzkaznice = New BravoLor.cLabel
        Me.pnlBody = New System.Windows.Forms.Panel
        Me.comMEI = New BravoLor.cMEI
        CType(Me.pnlLeft, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlLeft.SuspendLayout()
        Me.pnlBody.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlLeft
        '
        Me.pnlLeft.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.pnlLeft.BorderColor = System.Drawing.Color.Gray
        Me.pnlLeft.BorderSides = System.Windows.Forms.Border3DSide.Right
        Me.pnlLeft.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlLeft.Controls.Add(Me.lblIzkaznice)
        Me.pnlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlLeft.Location = New System.Drawing.Point(0, 0)
        Me.pnlLeft.Name = "pnlLeft"
        Me.pnlLeft.Padding = New System.Windows.Forms.Padding(0, 10, 0, 0)
        Me.pnlLeft.Size = New System.Drawing.Size(140, 672)
        Me.pnlLeft.TabIndex = 0
        '
        'lblIzkaznice
        '
        Me.lblIzkaznice.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblIzkaznice.InverseBackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(131, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblIzkaznice.InverseForeColor = System.Drawing.Color.White
        Me.lblIzkaznice.Name = "lblIzkaznice"
        Me.lblIzkaznice.Padding = New System.Windows.Forms.Padding(12, 0, 4, 0)
        Me.lblIzkaznice.Text = "Merjene izkaznice"
        Me.lblIzkaznice.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlBody
        '
        Me.pnlBody.Controls.Add(Me.comMEI)
        Me.pnlBody.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlBody.Location = New System.Drawing.Point(140, 0)
        Me.pnlBody.Name = "pnlBody"
        Me.pnlBody.Size = New System.Drawing.Size(982, 672)
        Me.pnlBody.TabIndex = 1
        '
        'comMEI
        '
        Me.comMEI.Dock = System.Windows.Forms.DockStyle.Fill
        Me.comMEI.Location = New System.Drawing.Point(0, 0)
        Me.comMEI.Name = "comMEI"
        Me.comMEI.Size = New System.Drawing.Size(982, 672)
        Me.comMEI.TabIndex = 0
        '
        'OsnovniMEI
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1122, 672)
        Me.Controls.Add(Me.pnlBody)
        Me.Controls.Add(Me.pnlLeft)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Name = "OsnovniMEI"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "BravoLor - Merjena energetska izkaznica"
        CType(Me.pnlLeft, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlLeft.ResumeLayout(False)
        Me.pnlBody.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlLeft As Syncfusion.Windows.Forms.Tools.GradientPanel
    Friend WithEvents lblIzkaznice As BravoLor.cLabel
    Friend WithEvents pnlBody As System.Windows.Forms.Panel
    Friend WithEvents comMEI As BravoLor.cMEI
End Class
