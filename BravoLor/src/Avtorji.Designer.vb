<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Avtorji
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
        Me.lblNaziv = New System.Windows.Forms.Label
        Me.lblOpis = New System.Windows.Forms.Label
        Me.lblVerzija = New System.Windows.Forms.Label
        Me.btnZapri = New Syncfusion.Windows.Forms.ButtonAdv
        Me.SuspendLayout()
        '
        'lblNaziv
        '
        Me.lblNaziv.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblNaziv.ForeColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(131, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblNaziv.Location = New System.Drawing.Point(20, 20)
        Me.lblNaziv.Name = "lblNaziv"
        Me.lblNaziv.Size = New System.Drawing.Size(340, 26)
        '
        'lblOpis
        '
        Me.lblOpis.Location = New System.Drawing.Point(20, 52)
        Me.lblOpis.Name = "lblOpis"
        Me.lblOpis.Size = New System.Drawing.Size(340, 32)
        Me.lblOpis.Text = "Izračun rabe energije po PURES-u in izdelava merjene energetske izkaznice"
        '
        'lblVerzija
        '
        Me.lblVerzija.Location = New System.Drawing.Point(20, 90)
        Me.lblVerzija.Name = "lblVerzija"
        Me.lblVerzija.Size = New System.Drawing.Size(340, 16)
        '
        'btnZapri
        '
        Me.btnZapri.BackColor = System.Drawing.Color.White
        Me.btnZapri.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.btnZapri.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnZapri.Location = New System.Drawing.Point(260, 124)
        Me.btnZapri.Name = "btnZapri"
        Me.btnZapri.Size = New System.Drawing.Size(100, 23)
        Me.btnZapri.TabIndex = 0
        Me.btnZapri.Text = "Zapri"
        '
        'Avtorji
        '
        Me.AcceptButton = Me.btnZapri
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.btnZapri
        Me.ClientSize = New System.Drawing.Size(380, 165)
        Me.Controls.Add(Me.btnZapri)
        Me.Controls.Add(Me.lblVerzija)
        Me.Controls.Add(Me.lblOpis)
        Me.Controls.Add(Me.lblNaziv)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Avtorji"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "O programu"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblNaziv As System.Windows.Forms.Label
    Friend WithEvents lblOpis As System.Windows.Forms.Label
    Friend WithEvents lblVerzija As System.Windows.Forms.Label
    Friend WithEvents btnZapri As Syncfusion.Windows.Forms.ButtonAdv
End Class
