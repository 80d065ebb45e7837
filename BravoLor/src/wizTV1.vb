''' <summary>
''' Lets the user pick one hot-water system from a grid of picture buttons and returns its name,
''' key, GenCodes and image. On load, a TipiTV table is filled and one button is built per row, with
''' the row index kept in TabIndex and GenCodes kept in Tag. A click copies that row's values into
''' the public selected fields and the text box. Forward closes with OK only after a choice is
''' shown, while Cancel just closes. Images are copied into Bitmaps owned by the form and disposed
''' with it, except the selected one, which the caller keeps.
''' </summary>
Public Class wizTV1

    Dim tipiTV As TipiTV

    Public selectedGenCodes As String = ""
    Public selectedType As Integer = 0
    Public selectedImage As Image
    Private loadedImages As New System.Collections.Generic.List(Of Image)

    Private Sub btns_Click(ByVal sender As Object, ByVal e As EventArgs)


        Dim btn As Syncfusion.Windows.Forms.ButtonAdv = DirectCast(sender, Syncfusion.Windows.Forms.ButtonAdv)


        ' Each button's TabIndex is its row position, so the row is read by position and not
        ' looked up by key.
        txtIzbranSistem.Text = tipiTV.Rows.Item(btn.TabIndex).Item("Naziv")
        selectedGenCodes = btn.Tag.ToString()
        ' Takes the key of the same row as the name above, so type and name stay in step.
        selectedType = CInt(tipiTV.Rows.Item(btn.TabIndex).Item(tipiTV.PrimaryKey(0)))

        selectedImage = btn.BackgroundImage

    End Sub
    Private Sub btnNaprej_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNaprej.Click

        ' The text box is filled only by a button click, so empty means nothing was chosen yet.
        If txtIzbranSistem.Text = "" Then
            MsgBox("Pred nadaljevanjem morate izbrati sistem tople vode", MsgBoxStyle.Information, "Izbira sistema tople vode")
            Return
        End If

        ' The caller should read the selected fields only when the result is OK.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    Private Sub btnPreklici_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreklici.Click
        ' Closes without setting OK, so the caller treats this as no choice.
        Me.Close()
    End Sub

    Private Sub wizTV1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        tipiTV = New TipiTV
        tipiTV.Vrsta = TipiTV.eVrsta.ToplaVoda

        tipiTV.Pridobi()

        Dim frst As Integer = 0
        Dim lst As Integer = tipiTV.Rows.Count - 1

        With Me


            For i As Integer = frst To lst


                Dim btns As Syncfusion.Windows.Forms.ButtonAdv
                btns = New Syncfusion.Windows.Forms.ButtonAdv
                btns.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Metro
                btns.BackColor = Color.White


                btns.Name = String.Format("btn{0}", i)
                btns.Size = New Size(300, 188)
                ' This index is what btns_Click uses as the row position, so rows must keep their
                ' order after load.
                btns.TabIndex = i
                btns.Tag = tipiTV.Rows.Item(i).Item("GenCodes")
                tTipBtn.SetToolTip(btns, SplitToolTip(tipiTV.Rows.Item(i).Item("Naziv")))

                ' The file image is copied into a new Bitmap and then disposed, so the form owns
                ' only the copy.
                Using fileImage As Image = Image.FromFile(("." + tipiTV.Rows.Item(i).Item("PotSlika")))
                    btns.BackgroundImage = New Bitmap(fileImage)
                End Using
                ' Tracks every copy so the Disposed handler can free them.
                loadedImages.Add(btns.BackgroundImage)
                btns.BackgroundImageLayout = ImageLayout.Stretch
                AddHandler btns.Click, AddressOf btns_Click


                pnlSelectImages.Controls.Add(btns)

            Next

        End With

    End Sub


    Private Sub wizTV1_Disposed(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Disposed
        For Each img As Image In loadedImages
            ' The chosen image is skipped because the caller may still show it after the form is
            ' gone.
            If img IsNot selectedImage Then img.Dispose()
        Next
        loadedImages.Clear()
    End Sub

    Friend Function SplitToolTip(ByVal strOrig As String) As String
        Dim strWhitespace As String = " "
        Dim strLineBreak As String = vbNewLine
        Dim arrSplit() As String

        Dim strSplit As String
        Dim strLine As String = ""
        Dim strOut As String = ""
        Dim x As Integer = 75

        ' Text up to 80 characters is returned unchanged.
        If strOrig.Length <= (x + 5) Then
            Return strOrig
        Else
            arrSplit = strOrig.Split(CChar(strWhitespace))
            For Each strSplit In arrSplit
                ' Each word keeps a trailing space, so every output line ends with a space.
                strLine = strLine + strSplit + strWhitespace
                If Len(strLine) > x Then
                    strOut = strOut + strLine + strLineBreak
                    strLine = ""
                End If
            Next
            ' A short remainder would sit alone on the last line. For example, "end " (4 chars)
            ' loses the final two-character line break before it and joins the previous line.
            If (Len(strLine) < 8) Then
                'priredi del zadnje vrstice, da se ne obesi na začetku vrstice
                strOut = strOut.Substring(0, strOut.Length - 2)
            End If
            Return strOut + strLine
        End If
    End Function




End Class
