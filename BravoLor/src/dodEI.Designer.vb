<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dodEI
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnIzberiSliko = New System.Windows.Forms.Button()
        Me.imgSlika = New System.Windows.Forms.PictureBox()
        Me.Izkaznica = New System.Windows.Forms.GroupBox()
        Me.dtIzVeljaDo = New System.Windows.Forms.DateTimePicker()
        Me.txtStIzkaznica = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.dtPoobIzd = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.dtPoobIzde = New System.Windows.Forms.DateTimePicker()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        CType(Me.imgSlika, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Izkaznica.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnIzberiSliko)
        Me.GroupBox1.Controls.Add(Me.imgSlika)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(316, 234)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Slika"
        '
        'btnIzberiSliko
        '
        Me.btnIzberiSliko.Location = New System.Drawing.Point(6, 205)
        Me.btnIzberiSliko.Name = "btnIzberiSliko"
        Me.btnIzberiSliko.Size = New System.Drawing.Size(75, 23)
        Me.btnIzberiSliko.TabIndex = 1
        Me.btnIzberiSliko.Text = "Izberi sliko"
        Me.btnIzberiSliko.UseVisualStyleBackColor = True
        '
        'imgSlika
        '
        Me.imgSlika.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.imgSlika.Location = New System.Drawing.Point(6, 19)
        Me.imgSlika.Name = "imgSlika"
        Me.imgSlika.Size = New System.Drawing.Size(300, 180)
        Me.imgSlika.TabIndex = 0
        Me.imgSlika.TabStop = False
        '
        'Izkaznica
        '
        Me.Izkaznica.Controls.Add(Me.dtIzVeljaDo)
        Me.Izkaznica.Controls.Add(Me.txtStIzkaznica)
        Me.Izkaznica.Controls.Add(Me.Label2)
        Me.Izkaznica.Controls.Add(Me.Label1)
        Me.Izkaznica.Location = New System.Drawing.Point(334, 12)
        Me.Izkaznica.Name = "Izkaznica"
        Me.Izkaznica.Size = New System.Drawing.Size(296, 234)
        Me.Izkaznica.TabIndex = 1
        Me.Izkaznica.TabStop = False
        Me.Izkaznica.Text = "Izkaznica"
        '
        'dtIzVeljaDo
        '
        Me.dtIzVeljaDo.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtIzVeljaDo.Location = New System.Drawing.Point(104, 57)
        Me.dtIzVeljaDo.Name = "dtIzVeljaDo"
        Me.dtIzVeljaDo.Size = New System.Drawing.Size(137, 20)
        Me.dtIzVeljaDo.TabIndex = 3
        '
        'txtStIzkaznica
        '
        Me.txtStIzkaznica.Location = New System.Drawing.Point(104, 27)
        Me.txtStIzkaznica.Name = "txtStIzkaznica"
        Me.txtStIzkaznica.Size = New System.Drawing.Size(137, 20)
        Me.txtStIzkaznica.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 57)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(45, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Velja do"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(92, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Številka izkaznice"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.dtPoobIzd)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 263)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(316, 70)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Izdajatelj"
        '
        'dtPoobIzd
        '
        Me.dtPoobIzd.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtPoobIzd.Location = New System.Drawing.Point(104, 27)
        Me.dtPoobIzd.Name = "dtPoobIzd"
        Me.dtPoobIzd.Size = New System.Drawing.Size(137, 20)
        Me.dtPoobIzd.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 27)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(68, 13)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Datum izdaje"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.dtPoobIzde)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Location = New System.Drawing.Point(334, 263)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(296, 70)
        Me.GroupBox3.TabIndex = 3
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Izdelovalec"
        '
        'dtPoobIzde
        '
        Me.dtPoobIzde.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtPoobIzde.Location = New System.Drawing.Point(104, 27)
        Me.dtPoobIzde.Name = "dtPoobIzde"
        Me.dtPoobIzde.Size = New System.Drawing.Size(137, 20)
        Me.dtPoobIzde.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 27)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(68, 13)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "Datum izdaje"
        '
        'Button1
        '
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Button1.Location = New System.Drawing.Point(253, 350)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 4
        Me.Button1.Text = "OK"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button2.Location = New System.Drawing.Point(333, 350)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 5
        Me.Button2.Text = "Prekliči"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'dodEI
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(667, 389)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Izkaznica)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "dodEI"
        Me.Text = "Dodatni podatki"
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.imgSlika, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Izkaznica.ResumeLayout(False)
        Me.Izkaznica.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnIzberiSliko As System.Windows.Forms.Button
    Friend WithEvents imgSlika As System.Windows.Forms.PictureBox
    Friend WithEvents Izkaznica As System.Windows.Forms.GroupBox
    Friend WithEvents dtIzVeljaDo As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtStIzkaznica As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents dtPoobIzd As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents dtPoobIzde As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class
