' Shows a dialog where the user picks a heating system from a grid of image buttons built from
' TipiTV rows. ToplaVoda decides whether the heating-only list or the heating-and-hot-water list
' is loaded. LoadImages rebuilds the buttons on load and whenever the two labels switch lists.
' Clicking a button fills the public selected fields. Next closes with OK only once a system has
' been picked, so the caller can then read those fields.
Option Explicit On

Imports Syncfusion.Windows.Forms
Imports Syncfusion.Windows.Forms.Tools

Public Class wizOg1

    ''' <summary>
    ''' The caller reads these public fields after an OK result; switching lists resets them to
    ''' these initial values.
    ''' </summary>
    Public selectedGenCodes As String = ""
    Public selectedType As Integer = 0
    Public selectedImage As Image
    ''' <summary>
    ''' Read by LoadImages, so setting it before the form loads chooses which list appears first.
    ''' </summary>
    Public ToplaVoda As Boolean = False


    'Predstavlja bazo podatkov tipov toplotnih sistemov
    Dim podatkiTipiTV As TipiTV

#Region "Events"

    ''' <summary>
    ''' Wired to every generated button in LoadImages. TabIndex holds the row's idTipTV, which
    ''' Rows.Find uses as the key to fetch the displayed name.
    ''' </summary>
    Private Sub btns_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim btn As ButtonAdv = sender
        txtIzbranSistem.Text = podatkiTipiTV.Rows.Find(btn.TabIndex)("Naziv")
        selectedGenCodes = btn.Tag.ToString
        selectedType = btn.TabIndex
        selectedImage = btn.BackgroundImage
    End Sub

    Private Sub btnNaprej_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNaprej.Click
        ' The textbox doubles as the selection flag: it is set only by a button click and cleared
        ' when the list switches.
        If txtIzbranSistem.Text = "" Then
            MsgBox("Pred nadaljevanjem morate izbrati sistem ogrevanja", MsgBoxStyle.Information, "Izbira sistema ogrevanja")
            Return
        End If
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnPreklici_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreklici.Click
        Me.Close()
    End Sub

#End Region


#Region "Methods"

    Private Sub LoadImages()
        podatkiTipiTV = New TipiTV
        If ToplaVoda Then
            podatkiTipiTV.Vrsta = TipiTV.eVrsta.OgrevanjeInToplaVoda
        Else
            podatkiTipiTV.Vrsta = TipiTV.eVrsta.Ogrevanje
        End If
        podatkiTipiTV.Pridobi()

        ' The controls are copied out before Clear so that each old button and its image can still
        ' be disposed. Disposing the images releases the files that Image.FromFile keeps open.
        Dim oldBtns(pnlSelectImages.Controls.Count - 1) As Control
        pnlSelectImages.Controls.CopyTo(oldBtns, 0)
        pnlSelectImages.Controls.Clear()
        For Each oldBtn As Control In oldBtns
            If oldBtn.BackgroundImage IsNot Nothing Then oldBtn.BackgroundImage.Dispose()
            oldBtn.Dispose()
        Next

        Dim i As Integer = 0
        Dim btn As ButtonAdv
        For idx As Integer = i To podatkiTipiTV.Rows.Count - 1
            btn = New ButtonAdv
            btn.Appearance = ButtonAppearance.Metro
            btn.BackColor = Color.White
            btn.Name = String.Format("btn{0}", idx)
            btn.Size = New Size(300, 188)
            ' TabIndex is used to carry the row id rather than tab order; btns_Click depends on
            ' this.
            btn.TabIndex = CInt(podatkiTipiTV.Rows(idx)("idTipTV"))
            btn.Tag = podatkiTipiTV.Rows(idx)("GenCodes")
            tTipBtn.SetToolTip(btn, SplitToolTip(podatkiTipiTV.Rows(idx)("Naziv")))
            ' PotSlika is prefixed with "." so the image path is resolved against the current
            ' working directory.
            btn.BackgroundImage = Image.FromFile("." + podatkiTipiTV.Rows(idx)("PotSlika"))
            btn.BackgroundImageLayout = ImageLayout.Stretch
            AddHandler btn.Click, AddressOf btns_Click


            pnlSelectImages.Controls.Add(btn)
        Next
    End Sub

    ''' <summary>
    ''' Wraps text longer than 80 characters, breaking after the word that takes a line past 75
    ''' characters. For example, nine 9-letter words (89 characters) become one line of eight words
    ''' (80 characters with the trailing spaces) and a second line with the last word.
    ''' </summary>
    Friend Function SplitToolTip(ByVal strOrig As String) As String
        Dim Delimiters() As String, CurrentItem As String
        Dim strGlob As String = ""
        Dim strVrn As String = ""
        Dim strDelimiter As String = " "
        Dim strNewLine As String = vbNewLine
        Const maxdolzina As Integer = 75 'koliko znakov je vidnih v enem ToolTipu

        If strOrig.Length <= 80 Then Return strOrig

        'Loop through each item in the Array and  
        ' put Delimiter back in and calculate 
        'length of string. Add new line char if  
        'length>Maxdolzina ToolTip.
        Delimiters = strOrig.Split(strDelimiter)
        For Each CurrentItem In Delimiters
            strGlob = strGlob & CurrentItem & strDelimiter
            If Len(strGlob) > maxdolzina Then
                strVrn = strVrn & strGlob & strNewLine
                strGlob = ""
            End If
        Next

        ' When fewer than 8 characters remain, the last two characters (vbNewLine's CR LF) are cut
        ' so the short tail stays on the previous line.
        If Len(strGlob) < 8 Then
            strVrn = strVrn.Substring(0, strVrn.Length - 2) ' brez vbNewLine!!!
        End If

        Return strVrn & strGlob
    End Function

#End Region

    Private Sub wizOg1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadImages()
    End Sub

    ''' <summary>
    ''' Acts only when switching away from the hot-water list: it swaps the label styling, drops the
    ''' current selection and reloads the buttons.
    ''' </summary>
    Private Sub lblOgrevanje_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblOgrevanje.Click
        If ToplaVoda Then
            ToplaVoda = False
            Me.lblOgrevanje.Font = New Font(lblOgrevanje.Font, FontStyle.Bold)
            Me.lblTV.Font = New Font(lblTV.Font, FontStyle.Regular)
            Me.lblTV.BackColor = Color.White
            Me.lblOgrevanje.BackColor = Color.FromArgb(82, 138, 194)
            Me.txtIzbranSistem.Text = ""
            Me.selectedGenCodes = ""
            Me.selectedType = 0
            Me.selectedImage = Nothing
            LoadImages()
        End If
    End Sub

    ''' <summary>
    ''' Mirrors lblOgrevanje_Click: it acts only when switching from heating-only to the hot-water
    ''' list.
    ''' </summary>
    Private Sub lblTV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblTV.Click
        If ToplaVoda = False Then
            ToplaVoda = True
            Me.lblOgrevanje.Font = New Font(lblOgrevanje.Font, FontStyle.Regular)
            Me.lblTV.Font = New Font(lblTV.Font, FontStyle.Bold)
            Me.lblTV.BackColor = Color.FromArgb(82, 138, 194)
            Me.lblOgrevanje.BackColor = Color.White
            Me.txtIzbranSistem.Text = ""
            Me.selectedGenCodes = ""
            Me.selectedType = 0
            Me.selectedImage = Nothing
            LoadImages()
        End If
    End Sub

End Class
