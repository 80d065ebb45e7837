<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class pickPrevodnost
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(pickPrevodnost))
        Me.gridPrevodnost = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.btnSprejmi = New System.Windows.Forms.Button
        CType(Me.gridPrevodnost, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gridPrevodnost
        '
        Me.gridPrevodnost.ColumnInfo = "10,1,0,0,0,95,Columns:"
        Me.gridPrevodnost.Location = New System.Drawing.Point(7, 12)
        Me.gridPrevodnost.Name = "gridPrevodnost"
        Me.gridPrevodnost.Rows.Count = 1
        Me.gridPrevodnost.Rows.DefaultSize = 19
        Me.gridPrevodnost.Size = New System.Drawing.Size(95, 181)
        Me.gridPrevodnost.StyleInfo = resources.GetString("gridPrevodnost.StyleInfo")
        Me.gridPrevodnost.TabIndex = 6
        '
        'btnSprejmi
        '
        Me.btnSprejmi.Location = New System.Drawing.Point(7, 199)
        Me.btnSprejmi.Name = "btnSprejmi"
        Me.btnSprejmi.Size = New System.Drawing.Size(95, 23)
        Me.btnSprejmi.TabIndex = 7
        Me.btnSprejmi.Text = "Sprejmi"
        Me.btnSprejmi.UseVisualStyleBackColor = True
        '
        'pickPrevodnost
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(112, 232)
        Me.Controls.Add(Me.btnSprejmi)
        Me.Controls.Add(Me.gridPrevodnost)
        Me.Name = "pickPrevodnost"
        Me.Text = "pickPrevodnost"
        CType(Me.gridPrevodnost, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Protected WithEvents gridPrevodnost As C1.Win.C1FlexGrid.C1FlexGrid
    Protected WithEvents btnSprejmi As System.Windows.Forms.Button
End Class
