Partial Public Class cKonstrukcija
    Inherits System.Windows.Forms.UserControl

#Region "Dodaj, Spremeni, Briši"
    Private Sub btnNov_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNov.Click
        ' Opens the menu Novo / Qbiss One / Qbiss Air / Trimoterm / Podvoji / Shranjeno below the button.
        Dim pt As Point = btnNov.Location
        pt.Offset(0, btnNov.Height)
        btnNov.ContextMenu.Show(pnlSeznam, pt)
    End Sub

    Private Sub cmDodaj_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmDodaj.Popup
        ' Copying needs a selected construction.
        mnuPodvoji.Enabled = gridKonstrukcije.RowSel > 0
    End Sub

    Private Sub nmuNova_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nmuNova.Click
        If Not selectedData Then
            selectedData = True
            SkrijPrikaziVsebino()
        End If
        ' Remembered so that cancel can restore the previous selection.
        oldRowSel = gridKonstrukcije.RowSel

        pNacin = 1
        k = New Konstrukcija(skupni.izbraniProjekt, skupni.izbranaCona, True)
        cInputSloj = New Sloj(k.Id, True)

        PolniPodatkeOKonstrukciji()
        OmogociVnosnaPolja(True)
        gridKonstrukcije.Select(-1, 1, True)

        setDefaultVrednosti()
    End Sub

    ''' <summary>
    ''' A new construction gets a numbered name, the first type of the kind and, for the first
    ''' layer, the first kind of material.
    ''' </summary>
    Private Sub setDefaultVrednosti()
        Dim naziv As String
        Select Case pVrstaKonstrukcije
            Case eVrstaKonstrukcije.Strehe : naziv = "Streha"
            Case eVrstaKonstrukcije.Notranje : naziv = "Notranja konstrukcija"
            Case eVrstaKonstrukcije.PredeleniZid : naziv = "Predelni zid"
            Case Else : naziv = "Stena"
        End Select
        txtNaziv.Focus()
        txtNaziv.MyText = naziv & " " & gridKonstrukcije.Rows.Count
        txtNaziv.TextBox1.SelectAll()

        Dim rPrviTip As Hashtable = TipKonstrukcije.PridobiPrviTipKonstrukcije(pVrstaKonstrukcije)
        If rPrviTip IsNot Nothing Then
            For Each kljuc As String In New String() {"idTipKonstrukcije", "Opcije", "Rai", "Rae", "Udov", "PotSlika"}
                k(kljuc) = rPrviTip(kljuc)
            Next
            txtTip.MyText = rPrviTip("Naziv")
        End If

        If txtSkupinaMat.MyText = "" Then
            Dim rPrviMaterial As Hashtable = VrsteMat.PridobiVrstoMateriala(1)
            If rPrviMaterial IsNot Nothing Then
                cInputSloj("idVrstaMat") = rPrviMaterial("idVrstaMat")
                txtSkupinaMat.MyText = rPrviMaterial("Naziv")
            End If
        End If
    End Sub

    Private Sub btnUredi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUredi.Click
        cInputSloj = New Sloj(k.Id, True)
        pNacin = 0
        OmogociVnosnaPolja(True)
        txtNaziv.Focus()
    End Sub

    Private Sub btnBrisi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrisi.Click
        If MsgBox("Brisali boste izbrano konstrukcijo. Nadaljujem?", MsgBoxStyle.YesNo, "Brisanje konstrukcije") = MsgBoxResult.Yes Then
            Try
                k.Brisi()
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "Napaka")
                Return
            End Try

            konstrukcije.Rows.Remove(konstrukcije.Rows.Find(gridKonstrukcije.Rows(gridKonstrukcije.RowSel)(0)))
            ' With the last construction of the kind gone, the zone's state for it is cleared.
            If konstrukcije.Rows.Count = 0 Then
                skupni.izbranaCona.setStanje(pVrstaKonstrukcije - 1, False)
            End If

            gridKonstrukcije.Select(-1, 1, True)
            k = Nothing
            selectedData = False
            SkrijPrikaziVsebino()
            SkrijPrikaziGumbe(False)
        End If
    End Sub

    Private Sub btnAnaliza_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnaliza.Click
        Try
            k.AnalizirajKonstrukcije()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Napaka")
            Return
        End Try

        ' The analysis takes the place of the editor; its "Nazaj" puts Osnovni.comKonstrukcije back.
        Dim analiza As New cAnalizaKonstrukcije(k)
        analiza.Dock = DockStyle.Fill
        analiza.Location = New Point(0, 0)
        analiza.Name = "Analiza konstrukcije"
        analiza.TabIndex = 0

        Dim form As Osnovni = Me.ParentForm
        form.pnlBody.Controls.Clear()
        form.pnlBody.Controls.Add(analiza)
    End Sub
#End Region

#Region "Podvoji, Shranjeno"
    Private Sub mnuPodvoji_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPodvoji.Click, PodvojiToolStripMenuItem.Click
        ' Only a saved construction can be copied.
        If k Is Nothing OrElse k.Id < 1 Then Exit Sub

        Dim pick As New KonstrukcijePick(pVrstaKonstrukcije)
        Dim idKopija As Integer = pick.KopijaKonstrukcije(k.Id, CStr(k("Naziv")) & " (Kopija)")
        DodajKopijoKonstrukcije(idKopija)
    End Sub

    Private Sub mnuShranjena_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShranjena.Click
        Dim pick As New pickKonstrukcije
        pick.parControl = Me
        pick.VrstaKonstrukcije = pVrstaKonstrukcije
        pick.Location = btnNov.PointToScreen(New Point(0, btnNov.Height))
        pick.Show()
    End Sub

    ''' <summary>
    ''' Called after a copy was stored (Podvoji, or pickKonstrukcije): reloads the list, selects the
    ''' copy and opens it for editing.
    ''' </summary>
    Public Sub DodajKopijoKonstrukcije(ByVal idKopija As Integer)
        pgridEventEnabled = False
        konstrukcije.Pridobi()
        pgridEventEnabled = True
        skupni.izbranaCona.setStanje(pVrstaKonstrukcije - 1, True)

        gridKonstrukcije.Select(gridKonstrukcije.FindRow(CStr(idKopija), 0, 0, False, True, False), 1, False)
        btnUredi_Click(btnUredi, New EventArgs)
    End Sub
#End Region

#Region "Osnovni podatki"
    Private Sub pickTip_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pickTip.Click
        Dim pick As New pickTipKonstrukcije
        pick.parControl = Me
        pick.VrstaKonstrukcije = pVrstaKonstrukcije
        pick.IdTipKonstrukcijeIn = k("idTipKonstrukcije")
        pick.Location = IzracunjaPozicijoZaPick(txtTip)
        pick.Width = txtTip.Width
        pick.Show()
    End Sub

    Private Sub txtTip_ValueChanged(ByVal sender As cTextBox) Handles txtTip.ValueChanged
        ' pickTipKonstrukcije has written the type's Opcije, Rai, Rae and Udov into k.
        If pEditMode Then
            PrikaziPoOpcijah()
            lblUmax.Text = IzpisU(k("Udov"))
            lblU.Text = formatU(k.IzracunajU)
        End If
    End Sub

    Private Sub pickSmer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pickSmer.Click
        Dim pick As New pickSmer
        pick.parControl = Me
        pick.IdSmerIn = txtSmer.MyText
        pick.Location = IzracunjaPozicijoZaPick(txtSmer)
        pick.Show()
    End Sub

    Private Sub pickConaPovezana_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pickConaPovezana.Click
        ' pickCone writes the id into k("idPovezanaCona") and the name into txtPovezanaCona.
        Dim pick As New pickCone
        pick.parControl = Me
        pick.PovezanaZaKonstrukcije = True
        pick.NePrikaziCone = skupni.izbranaCona.Id
        pick.IdConaIn = k("idPovezanaCona")
        pick.Location = IzracunjaPozicijoZaPick(txtPovezanaCona)
        pick.Width = txtPovezanaCona.Width
        pick.Show()
    End Sub

    Private Sub pickTempVlaznost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pickTempVlaznost.Click
        ' The form edits k.MesecniPodatki in place; Potrdi stores them with the construction.
        Dim frm As New frmTempVlaznost
        frm.pkonstrukcija = k
        frm.ShowDialog()
    End Sub

    Private Function PreveriOsnovnePodatke() As Boolean
        ' Visible required text boxes of the data panel must not be empty.
        For Each c As Control In pnlPodatki.Controls
            If TypeOf c Is cTextBox Then
                Dim txt As cTextBox = c
                If txt.CheckInput AndAlso txt.Visible AndAlso Trim(txt.MyText) = "" Then
                    MsgBox(txt.ErrorMessage, MsgBoxStyle.Critical, "Napaka")
                    txt.Focus()
                    Return False
                End If
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' Fields the type does not show are cleared, so a construction whose type changed does not
    ''' keep a direction or a bordering zone.
    ''' </summary>
    Private Sub PolniOsnovnePodatke()
        k("Naziv") = txtNaziv.MyText
        k("TipKonstrukcije") = txtTip.MyText
        If txtPovrsina.MyText = "" Then
            k("Povrsina") = 0
        Else
            k("Povrsina") = CDbl(txtPovrsina.MyText)
        End If
        k("Smer") = IIf(txtSmer.Visible, txtSmer.MyText, "")
        If Not txtPovezanaCona.Visible Then
            k("idPovezanaCona") = -1
            k("PovezanaCona") = ""
        End If
    End Sub
#End Region

#Region "Potrdi, Prekliči"
    Private Sub btnPotrdi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPotrdi.Click
        If Not PreveriOsnovnePodatke() Then Exit Sub
        If k.Sloji.Rows.Count = 0 Then
            MsgBox("Določiti je potrebno vsaj en sloj", MsgBoxStyle.Critical, "Napaka")
            Exit Sub
        End If

        PolniOsnovnePodatke()
        Try
            k.Shrani()
            lblU.Text = formatU(k("Ucalc"))
            ' The zone's state slot is one less than the kind.
            skupni.izbranaCona.setStanje(pVrstaKonstrukcije - 1, True)

            If pNacin = 1 Then
                pgridEventEnabled = False
                konstrukcije.Pridobi()
                pgridEventEnabled = True
                gridKonstrukcije.Select(gridKonstrukcije.FindRow(CStr(k.Id), 0, 0, False, True, False), 1, False)
            Else
                ' The list row is updated in place: Naziv, Ucalc, Povrsina, Status.
                Dim r As DataRow = konstrukcije.Rows.Find(k.Id)
                r(1) = k("Naziv")
                r(2) = k("Ucalc")
                r(3) = k("Povrsina")
                r(4) = k("Status")
            End If

            ClearInputSloj()
            gridSloji.Select(-1, 1, True)
            OmogociVnosnaPolja(False)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Napaka")
        End Try
    End Sub

    ''' <summary>
    ''' A new construction is dropped and the previous selection restored; an edited one is loaded
    ''' again from the database.
    ''' </summary>
    Private Sub btnPreklici_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreklici.Click
        OmogociVnosnaPolja(False)
        If pNacin = 1 Then
            k = Nothing
            If oldRowSel > 0 Then
                gridKonstrukcije.Select(oldRowSel, 1, True)
            Else
                PolniPodatkeOKonstrukciji()
                selectedData = False
                SkrijPrikaziVsebino()
                SkrijPrikaziGumbe(False)
            End If
        Else
            k.Pridobi()
            PolniPodatkeOKonstrukciji()
        End If
        If cInputSloj IsNot Nothing Then ClearInputSloj()
    End Sub
#End Region

End Class
