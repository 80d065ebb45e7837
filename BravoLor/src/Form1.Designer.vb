<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Me.tabAnaliza = New Syncfusion.Windows.Forms.Tools.TabControlAdv
        Me.TabPageAdv1 = New Syncfusion.Windows.Forms.Tools.TabPageAdv
        Me.cbQt = New System.Windows.Forms.CheckBox
        Me.btnPrint = New System.Windows.Forms.Button
        Me.cbPNas = New System.Windows.Forms.CheckBox
        Me.cbPDej = New System.Windows.Forms.CheckBox
        Me.cbKondenzat = New System.Windows.Forms.CheckBox
        Me.cbTemp = New System.Windows.Forms.CheckBox
        Me.TabPageAdv2 = New Syncfusion.Windows.Forms.Tools.TabPageAdv
        CType(Me.tabAnaliza, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabAnaliza.SuspendLayout()
        Me.TabPageAdv1.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabAnaliza
        '
        Me.tabAnaliza.ActiveTabColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.tabAnaliza.ActiveTabFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.tabAnaliza.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tabAnaliza.Controls.Add(Me.TabPageAdv1)
        Me.tabAnaliza.Controls.Add(Me.TabPageAdv2)
        Me.tabAnaliza.FocusOnTabClick = False
        Me.tabAnaliza.InactiveTabColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.tabAnaliza.ItemSize = New System.Drawing.Size(130, 22)
        Me.tabAnaliza.Location = New System.Drawing.Point(29, 58)
        Me.tabAnaliza.Name = "tabAnaliza"
        Me.tabAnaliza.Size = New System.Drawing.Size(943, 175)
        Me.tabAnaliza.TabGap = 1
        Me.tabAnaliza.TabIndex = 39
        Me.tabAnaliza.TabPanelBackColor = System.Drawing.Color.White
        Me.tabAnaliza.TabStyle = GetType(Syncfusion.Windows.Forms.Tools.TabRendererBlendDark)
        '
        'TabPageAdv1
        '
        Me.TabPageAdv1.Controls.Add(Me.cbQt)
        Me.TabPageAdv1.Controls.Add(Me.btnPrint)
        Me.TabPageAdv1.Controls.Add(Me.cbPNas)
        Me.TabPageAdv1.Controls.Add(Me.cbPDej)
        Me.TabPageAdv1.Controls.Add(Me.cbKondenzat)
        Me.TabPageAdv1.Controls.Add(Me.cbTemp)
        Me.TabPageAdv1.Image = Nothing
        Me.TabPageAdv1.ImageSize = New System.Drawing.Size(16, 16)
        Me.TabPageAdv1.Location = New System.Drawing.Point(0, 21)
        Me.TabPageAdv1.Name = "TabPageAdv1"
        Me.TabPageAdv1.ShowCloseButton = True
        Me.TabPageAdv1.Size = New System.Drawing.Size(943, 154)
        Me.TabPageAdv1.TabBackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.TabPageAdv1.TabForeColor = System.Drawing.Color.Black
        Me.TabPageAdv1.TabIndex = 1
        Me.TabPageAdv1.Text = "Ogrevanje"
        Me.TabPageAdv1.ThemesEnabled = False
        '
        'cbQt
        '
        Me.cbQt.AutoSize = True
        Me.cbQt.Location = New System.Drawing.Point(322, 562)
        Me.cbQt.Name = "cbQt"
        Me.cbQt.Size = New System.Drawing.Size(219, 17)
        Me.cbQt.TabIndex = 146
        Me.cbQt.Tag = "10"
        Me.cbQt.Text = "mesečna količina kondenzata gc [kg/m²]"
        Me.cbQt.UseVisualStyleBackColor = True
        '
        'btnPrint
        '
        Me.btnPrint.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.btnPrint.FlatAppearance.BorderSize = 0
        Me.btnPrint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrint.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnPrint.ForeColor = System.Drawing.Color.White
        Me.btnPrint.Location = New System.Drawing.Point(0, 594)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(62, 20)
        Me.btnPrint.TabIndex = 145
        Me.btnPrint.Text = "Tiskaj"
        Me.btnPrint.UseVisualStyleBackColor = False
        '
        'cbPNas
        '
        Me.cbPNas.AutoSize = True
        Me.cbPNas.Location = New System.Drawing.Point(620, 562)
        Me.cbPNas.Name = "cbPNas"
        Me.cbPNas.Size = New System.Drawing.Size(71, 17)
        Me.cbPNas.TabIndex = 144
        Me.cbPNas.Tag = "8"
        Me.cbPNas.Text = "pnas [Pa]"
        Me.cbPNas.UseVisualStyleBackColor = True
        '
        'cbPDej
        '
        Me.cbPDej.AutoSize = True
        Me.cbPDej.Location = New System.Drawing.Point(542, 562)
        Me.cbPDej.Name = "cbPDej"
        Me.cbPDej.Size = New System.Drawing.Size(68, 17)
        Me.cbPDej.TabIndex = 143
        Me.cbPDej.Tag = "7"
        Me.cbPDej.Text = "pdej [Pa]"
        Me.cbPDej.UseVisualStyleBackColor = True
        '
        'cbKondenzat
        '
        Me.cbKondenzat.AutoSize = True
        Me.cbKondenzat.Checked = True
        Me.cbKondenzat.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbKondenzat.Location = New System.Drawing.Point(107, 562)
        Me.cbKondenzat.Name = "cbKondenzat"
        Me.cbKondenzat.Size = New System.Drawing.Size(214, 17)
        Me.cbKondenzat.TabIndex = 142
        Me.cbKondenzat.Tag = "9"
        Me.cbKondenzat.Text = "skupna količina kondenzata Ma [kg/m²]"
        Me.cbKondenzat.UseVisualStyleBackColor = True
        '
        'cbTemp
        '
        Me.cbTemp.AutoSize = True
        Me.cbTemp.Checked = True
        Me.cbTemp.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbTemp.Location = New System.Drawing.Point(0, 562)
        Me.cbTemp.Name = "cbTemp"
        Me.cbTemp.Size = New System.Drawing.Size(102, 17)
        Me.cbTemp.TabIndex = 141
        Me.cbTemp.Tag = "6"
        Me.cbTemp.Text = "temperatura [°C]"
        Me.cbTemp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbTemp.UseVisualStyleBackColor = True
        '
        'TabPageAdv2
        '
        Me.TabPageAdv2.Image = Nothing
        Me.TabPageAdv2.ImageSize = New System.Drawing.Size(16, 16)
        Me.TabPageAdv2.Location = New System.Drawing.Point(0, 21)
        Me.TabPageAdv2.Name = "TabPageAdv2"
        Me.TabPageAdv2.ShowCloseButton = True
        Me.TabPageAdv2.Size = New System.Drawing.Size(943, 154)
        Me.TabPageAdv2.TabBackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.TabPageAdv2.TabForeColor = System.Drawing.Color.Black
        Me.TabPageAdv2.TabIndex = 2
        Me.TabPageAdv2.Text = "Hlajenje"
        Me.TabPageAdv2.ThemesEnabled = False
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(972, 607)
        Me.Controls.Add(Me.tabAnaliza)
        Me.Name = "Form1"
        Me.Text = "Form1"
        CType(Me.tabAnaliza, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabAnaliza.ResumeLayout(False)
        Me.TabPageAdv1.ResumeLayout(False)
        Me.TabPageAdv1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tabAnaliza As Syncfusion.Windows.Forms.Tools.TabControlAdv
    Friend WithEvents TabPageAdv1 As Syncfusion.Windows.Forms.Tools.TabPageAdv
    Friend WithEvents cbQt As System.Windows.Forms.CheckBox
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents cbPNas As System.Windows.Forms.CheckBox
    Friend WithEvents cbPDej As System.Windows.Forms.CheckBox
    Friend WithEvents cbKondenzat As System.Windows.Forms.CheckBox
    Friend WithEvents cbTemp As System.Windows.Forms.CheckBox
    Friend WithEvents TabPageAdv2 As Syncfusion.Windows.Forms.Tools.TabPageAdv
End Class
