<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ManageDorvinoPanel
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ManageDorvinoPanel))
        Me.lblTip = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.gridSloji = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.cbPrezrac = New System.Windows.Forms.CheckBox
        Me.txtResult = New System.Windows.Forms.TextBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.btnInsertEmpty = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Button4 = New System.Windows.Forms.Button
        Me.txtSirina = New BravoLor.cTextBox
        Me.txtVisina = New BravoLor.cTextBox
        Me.txtidPropustnost = New BravoLor.cTextBox
        Me.txtidDimenzija = New BravoLor.cTextBox
        Me.txtidVrstePanela = New BravoLor.cTextBox
        Me.txtTip = New BravoLor.cTextBox
        Me.txtDebelina = New BravoLor.cTextBox
        Me.txtDebeline = New BravoLor.cTextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        CType(Me.gridSloji, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblTip
        '
        Me.lblTip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblTip.ForeColor = System.Drawing.Color.DimGray
        Me.lblTip.Location = New System.Drawing.Point(12, 20)
        Me.lblTip.Name = "lblTip"
        Me.lblTip.Size = New System.Drawing.Size(152, 16)
        Me.lblTip.TabIndex = 117
        Me.lblTip.Text = "Vrsta panela"
        Me.lblTip.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.DimGray
        Me.Label1.Location = New System.Drawing.Point(12, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(152, 16)
        Me.Label1.TabIndex = 119
        Me.Label1.Text = "Možne debeline panela"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.DimGray
        Me.Label2.Location = New System.Drawing.Point(14, 76)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(152, 16)
        Me.Label2.TabIndex = 121
        Me.Label2.Text = "Privzeta debelina"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.DimGray
        Me.Label3.Location = New System.Drawing.Point(382, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(32, 16)
        Me.Label3.TabIndex = 123
        Me.Label3.Text = "Sloji"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'gridSloji
        '
        Me.gridSloji.ColumnInfo = resources.GetString("gridSloji.ColumnInfo")
        Me.gridSloji.EditOptions = CType(64, C1.Win.C1FlexGrid.EditFlags)
        Me.gridSloji.Location = New System.Drawing.Point(385, 39)
        Me.gridSloji.Name = "gridSloji"
        Me.gridSloji.Rows.Count = 9
        Me.gridSloji.Rows.DefaultSize = 19
        Me.gridSloji.Size = New System.Drawing.Size(480, 176)
        Me.gridSloji.StyleInfo = resources.GetString("gridSloji.StyleInfo")
        Me.gridSloji.TabIndex = 124
        '
        'cbPrezrac
        '
        Me.cbPrezrac.AutoSize = True
        Me.cbPrezrac.Location = New System.Drawing.Point(172, 108)
        Me.cbPrezrac.Name = "cbPrezrac"
        Me.cbPrezrac.Size = New System.Drawing.Size(92, 17)
        Me.cbPrezrac.TabIndex = 125
        Me.cbPrezrac.Text = "Prezračevana"
        Me.cbPrezrac.UseVisualStyleBackColor = True
        '
        'txtResult
        '
        Me.txtResult.Location = New System.Drawing.Point(17, 272)
        Me.txtResult.Multiline = True
        Me.txtResult.Name = "txtResult"
        Me.txtResult.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtResult.Size = New System.Drawing.Size(848, 122)
        Me.txtResult.TabIndex = 127
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(385, 221)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 128
        Me.Button1.Text = "Generiraj"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(466, 221)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(115, 23)
        Me.Button2.TabIndex = 129
        Me.Button2.Text = "Napolni iz XML"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(587, 221)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(75, 23)
        Me.Button3.TabIndex = 130
        Me.Button3.Text = "Briši grid"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'btnInsertEmpty
        '
        Me.btnInsertEmpty.Location = New System.Drawing.Point(668, 221)
        Me.btnInsertEmpty.Name = "btnInsertEmpty"
        Me.btnInsertEmpty.Size = New System.Drawing.Size(75, 23)
        Me.btnInsertEmpty.TabIndex = 131
        Me.btnInsertEmpty.Text = "Vstavi prazno vrstico"
        Me.btnInsertEmpty.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.DimGray
        Me.Label4.Location = New System.Drawing.Point(12, 142)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(152, 16)
        Me.Label4.TabIndex = 132
        Me.Label4.Text = "Vrsta jedra"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.DimGray
        Me.Label5.Location = New System.Drawing.Point(14, 170)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(152, 16)
        Me.Label5.TabIndex = 134
        Me.Label5.Text = "Dimenzija"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.DimGray
        Me.Label6.Location = New System.Drawing.Point(14, 195)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(152, 16)
        Me.Label6.TabIndex = 136
        Me.Label6.Text = "Propustnost"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.DimGray
        Me.Label7.Location = New System.Drawing.Point(14, 217)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(152, 16)
        Me.Label7.TabIndex = 138
        Me.Label7.Text = "Višina"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.DimGray
        Me.Label8.Location = New System.Drawing.Point(14, 244)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(152, 16)
        Me.Label8.TabIndex = 140
        Me.Label8.Text = "Širina"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(267, 221)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(75, 23)
        Me.Button4.TabIndex = 142
        Me.Button4.Text = "GenerirajOkno"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'txtSirina
        '
        Me.txtSirina.BackColor = System.Drawing.SystemColors.Window
        Me.txtSirina.CheckInput = False
        Me.txtSirina.ErrorMessage = ""
        Me.txtSirina.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtSirina.InputFormat = BravoLor.cTextBox.eInputFormat.Niz
        Me.txtSirina.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtSirina.Location = New System.Drawing.Point(172, 244)
        Me.txtSirina.MaxLength = 32767
        Me.txtSirina.MyBackColor = System.Drawing.Color.White
        Me.txtSirina.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSirina.MyReadOnly = False
        Me.txtSirina.MyText = ""
        Me.txtSirina.Name = "txtSirina"
        Me.txtSirina.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSirina.SelectOnEnter = False
        Me.txtSirina.Size = New System.Drawing.Size(67, 19)
        Me.txtSirina.TabIndex = 141
        Me.txtSirina.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtVisina
        '
        Me.txtVisina.BackColor = System.Drawing.SystemColors.Window
        Me.txtVisina.CheckInput = False
        Me.txtVisina.ErrorMessage = ""
        Me.txtVisina.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtVisina.InputFormat = BravoLor.cTextBox.eInputFormat.Niz
        Me.txtVisina.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtVisina.Location = New System.Drawing.Point(172, 217)
        Me.txtVisina.MaxLength = 32767
        Me.txtVisina.MyBackColor = System.Drawing.Color.White
        Me.txtVisina.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtVisina.MyReadOnly = False
        Me.txtVisina.MyText = ""
        Me.txtVisina.Name = "txtVisina"
        Me.txtVisina.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtVisina.SelectOnEnter = False
        Me.txtVisina.Size = New System.Drawing.Size(67, 19)
        Me.txtVisina.TabIndex = 139
        Me.txtVisina.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtidPropustnost
        '
        Me.txtidPropustnost.BackColor = System.Drawing.SystemColors.Window
        Me.txtidPropustnost.CheckInput = False
        Me.txtidPropustnost.ErrorMessage = ""
        Me.txtidPropustnost.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtidPropustnost.InputFormat = BravoLor.cTextBox.eInputFormat.Niz
        Me.txtidPropustnost.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtidPropustnost.Location = New System.Drawing.Point(172, 192)
        Me.txtidPropustnost.MaxLength = 32767
        Me.txtidPropustnost.MyBackColor = System.Drawing.Color.White
        Me.txtidPropustnost.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtidPropustnost.MyReadOnly = False
        Me.txtidPropustnost.MyText = ""
        Me.txtidPropustnost.Name = "txtidPropustnost"
        Me.txtidPropustnost.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtidPropustnost.SelectOnEnter = False
        Me.txtidPropustnost.Size = New System.Drawing.Size(193, 19)
        Me.txtidPropustnost.TabIndex = 137
        Me.txtidPropustnost.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtidDimenzija
        '
        Me.txtidDimenzija.BackColor = System.Drawing.SystemColors.Window
        Me.txtidDimenzija.CheckInput = False
        Me.txtidDimenzija.ErrorMessage = ""
        Me.txtidDimenzija.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtidDimenzija.InputFormat = BravoLor.cTextBox.eInputFormat.Niz
        Me.txtidDimenzija.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtidDimenzija.Location = New System.Drawing.Point(172, 170)
        Me.txtidDimenzija.MaxLength = 32767
        Me.txtidDimenzija.MyBackColor = System.Drawing.Color.White
        Me.txtidDimenzija.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtidDimenzija.MyReadOnly = False
        Me.txtidDimenzija.MyText = ""
        Me.txtidDimenzija.Name = "txtidDimenzija"
        Me.txtidDimenzija.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtidDimenzija.SelectOnEnter = False
        Me.txtidDimenzija.Size = New System.Drawing.Size(193, 16)
        Me.txtidDimenzija.TabIndex = 135
        Me.txtidDimenzija.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtidVrstePanela
        '
        Me.txtidVrstePanela.BackColor = System.Drawing.SystemColors.Window
        Me.txtidVrstePanela.CheckInput = False
        Me.txtidVrstePanela.ErrorMessage = ""
        Me.txtidVrstePanela.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtidVrstePanela.InputFormat = BravoLor.cTextBox.eInputFormat.Niz
        Me.txtidVrstePanela.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtidVrstePanela.Location = New System.Drawing.Point(172, 142)
        Me.txtidVrstePanela.MaxLength = 32767
        Me.txtidVrstePanela.MyBackColor = System.Drawing.Color.White
        Me.txtidVrstePanela.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtidVrstePanela.MyReadOnly = False
        Me.txtidVrstePanela.MyText = ""
        Me.txtidVrstePanela.Name = "txtidVrstePanela"
        Me.txtidVrstePanela.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtidVrstePanela.SelectOnEnter = False
        Me.txtidVrstePanela.Size = New System.Drawing.Size(193, 16)
        Me.txtidVrstePanela.TabIndex = 133
        Me.txtidVrstePanela.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtTip
        '
        Me.txtTip.BackColor = System.Drawing.SystemColors.Window
        Me.txtTip.CheckInput = False
        Me.txtTip.ErrorMessage = ""
        Me.txtTip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtTip.InputFormat = BravoLor.cTextBox.eInputFormat.Niz
        Me.txtTip.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtTip.Location = New System.Drawing.Point(172, 20)
        Me.txtTip.MaxLength = 32767
        Me.txtTip.MyBackColor = System.Drawing.Color.White
        Me.txtTip.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTip.MyReadOnly = False
        Me.txtTip.MyText = ""
        Me.txtTip.Name = "txtTip"
        Me.txtTip.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTip.SelectOnEnter = False
        Me.txtTip.Size = New System.Drawing.Size(193, 16)
        Me.txtTip.TabIndex = 126
        Me.txtTip.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtDebelina
        '
        Me.txtDebelina.BackColor = System.Drawing.SystemColors.Window
        Me.txtDebelina.CheckInput = False
        Me.txtDebelina.ErrorMessage = ""
        Me.txtDebelina.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtDebelina.InputFormat = BravoLor.cTextBox.eInputFormat.Niz
        Me.txtDebelina.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtDebelina.Location = New System.Drawing.Point(172, 76)
        Me.txtDebelina.MaxLength = 32767
        Me.txtDebelina.MyBackColor = System.Drawing.Color.White
        Me.txtDebelina.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDebelina.MyReadOnly = False
        Me.txtDebelina.MyText = ""
        Me.txtDebelina.Name = "txtDebelina"
        Me.txtDebelina.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDebelina.SelectOnEnter = False
        Me.txtDebelina.Size = New System.Drawing.Size(193, 16)
        Me.txtDebelina.TabIndex = 122
        Me.txtDebelina.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtDebeline
        '
        Me.txtDebeline.BackColor = System.Drawing.SystemColors.Window
        Me.txtDebeline.CheckInput = False
        Me.txtDebeline.ErrorMessage = ""
        Me.txtDebeline.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtDebeline.InputFormat = BravoLor.cTextBox.eInputFormat.Niz
        Me.txtDebeline.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtDebeline.Location = New System.Drawing.Point(172, 48)
        Me.txtDebeline.MaxLength = 32767
        Me.txtDebeline.MyBackColor = System.Drawing.Color.White
        Me.txtDebeline.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDebeline.MyReadOnly = False
        Me.txtDebeline.MyText = ""
        Me.txtDebeline.Name = "txtDebeline"
        Me.txtDebeline.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDebeline.SelectOnEnter = False
        Me.txtDebeline.Size = New System.Drawing.Size(193, 16)
        Me.txtDebeline.TabIndex = 120
        Me.txtDebeline.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Image = CType(resources.GetObject("Label9.Image"), System.Drawing.Image)
        Me.Label9.Location = New System.Drawing.Point(51, 436)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(52, 23)
        Me.Label9.TabIndex = 143
        Me.Label9.Text = "Analiza"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Image = CType(resources.GetObject("Label10.Image"), System.Drawing.Image)
        Me.Label10.Location = New System.Drawing.Point(106, 436)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(52, 23)
        Me.Label10.TabIndex = 144
        Me.Label10.Text = "Slika"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel1
        '
        Me.Panel1.BackgroundImage = CType(resources.GetObject("Panel1.BackgroundImage"), System.Drawing.Image)
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel1.Location = New System.Drawing.Point(210, 436)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(57, 20)
        Me.Panel1.TabIndex = 145
        '
        'Panel2
        '
        Me.Panel2.BackgroundImage = CType(resources.GetObject("Panel2.BackgroundImage"), System.Drawing.Image)
        Me.Panel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel2.Location = New System.Drawing.Point(273, 436)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(57, 19)
        Me.Panel2.TabIndex = 146
        '
        'ManageDorvinoPanel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(950, 537)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.txtSirina)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtVisina)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtidPropustnost)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtidDimenzija)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtidVrstePanela)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.btnInsertEmpty)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.txtResult)
        Me.Controls.Add(Me.txtTip)
        Me.Controls.Add(Me.cbPrezrac)
        Me.Controls.Add(Me.gridSloji)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtDebelina)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtDebeline)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblTip)
        Me.Name = "ManageDorvinoPanel"
        Me.Text = "ManageDorvinoPanel"
        CType(Me.gridSloji, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblTip As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtDebeline As BravoLor.cTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtDebelina As BravoLor.cTextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents gridSloji As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents cbPrezrac As System.Windows.Forms.CheckBox
    Friend WithEvents txtTip As BravoLor.cTextBox
    Friend WithEvents txtResult As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents btnInsertEmpty As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtidVrstePanela As BravoLor.cTextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtidDimenzija As BravoLor.cTextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtidPropustnost As BravoLor.cTextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtVisina As BravoLor.cTextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtSirina As BravoLor.cTextBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
End Class
