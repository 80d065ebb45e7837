''' <summary>
''' Lets the user pick one cooling system from a grid of picture buttons and hands the choice back
''' through the public fields. On load, one ButtonAdv is built per row of the cooling type list, and
''' each button stores the row's data in its own properties. A click copies that data into the
''' public fields and the text box. Naprej closes with OK only once a choice is made. On dispose,
''' every loaded image except the selected one is released.
''' </summary>
Public Class wizHla1
    Public selectedGenCodes As String = ""
    Public selectedType As Integer = 0
    Public selectedImage As Image
    Private loadedImages As New System.Collections.Generic.List(Of Image)
    Private Sub btns_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim btnClicked As Syncfusion.Windows.Forms.ButtonAdv
        btnClicked = sender
        ' The tooltip text doubles as the chosen system's name, so an empty text box is how
        ' btnNaprej_Click tells that nothing has been picked yet.
        txtIzbranSistem.Text = tTipBtn.GetToolTip(btnClicked)
        selectedGenCodes = btnClicked.Tag.ToString
        ' TabIndex holds the row's idTipTV value, set in wizHla1_Load, so it is read here as the
        ' type id.
        selectedType = btnClicked.TabIndex
        selectedImage = btnClicked.BackgroundImage
    End Sub

    Private Sub btnNaprej_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNaprej.Click
        If txtIzbranSistem.Text = "" Then
            MsgBox("Pred nadaljevanjem morate izbrati sistem hlajenja", MsgBoxStyle.Information, "Izbira sistema hlajenja")
            Return
        End If
        DialogResult = Windows.Forms.DialogResult.OK
        Close()
    End Sub

    Private Sub btnPreklici_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreklici.Click
        Close()
    End Sub
    Private Sub wizHla1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim oTipi As TipiTV = New TipiTV
        oTipi.Vrsta = TipiTV.eVrsta.Hlajenje
        oTipi.Pridobi()
        For i As Integer = 0 To oTipi.Rows.Count - 1
            Dim ENOx As Syncfusion.Windows.Forms.ButtonAdv
            ENOx = New Syncfusion.Windows.Forms.ButtonAdv
            ENOx.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Metro
            ENOx.BackColor = Color.White
            ENOx.Name = String.Format("btn{0}", i)
            ENOx.Size = New Size(300, 188)
            ENOx.TabIndex = oTipi.Rows(i).Item("idTipTV")
            ENOx.Tag = oTipi.Rows(i).Item("GenCodes")
            tTipBtn.SetToolTip(ENOx, oTipi.Rows(i).Item("Naziv"))
            ' The path from PotSlika gets "." prepended, so it resolves against the working
            ' directory. Copying into a new Bitmap lets the Using block dispose the loaded image
            ' at once.
            Using fileImage As Image = Image.FromFile("." + oTipi.Rows(i).Item("PotSlika"))
                ENOx.BackgroundImage = New Bitmap(fileImage)
            End Using
            ' Every created image is tracked here so wizHla1_Disposed can release the ones the
            ' caller does not keep.
            loadedImages.Add(ENOx.BackgroundImage)
            ENOx.BackgroundImageLayout = ImageLayout.Stretch
            AddHandler ENOx.Click, AddressOf btns_Click
            Me.pnlSelectImages.Controls.Add(ENOx)
        Next
    End Sub

    Private Sub wizHla1_Disposed(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Disposed
        For Each img As Image In loadedImages
            ' The selected image is left alone because the caller still reads selectedImage after
            ' the form is gone.
            If img IsNot selectedImage Then img.Dispose()
        Next
        loadedImages.Clear()
    End Sub
End Class
