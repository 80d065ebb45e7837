''' <summary>
''' Loads, shows and edits the solar system record of the current project (izbraniProjekt) through
''' one SolarniSistem object held in cSistem. PrikaziSistem creates and loads that object, then
''' PolniPodatkeOsistemu copies its Item values into the inputs. While editing, the change handlers
''' write each input back into cSistem.Item and refresh the heat-gain box from
''' cSistem.ToplotniDobitki. btnPotrdi validates, then saves. btnPreklici reloads the record, and
''' btnBrisi deletes it. OmogociVnosnaPolja switches between view and edit mode and locks the parent
''' navigator while editing.
''' </summary>
Public Class cSolarniSistem
    Public cSistem As SolarniSistem
    Dim pEditMode As Boolean = False
    Dim plblFont As Font
    Dim selectedData As Boolean = False

    Public Sub PrikaziSistem()
        selectedData = False
        ' A fresh object is built on every call, so any unsaved edits in the previous cSistem are
        ' discarded. Pridobi must run before Valid or Item are read.
        cSistem = New SolarniSistem(izbraniProjekt)
        cSistem.Pridobi()
        NaslovnaVrstica(Me) = eNaslovTip.Projekt
        PolniPodatkeOsistemu()
    End Sub

    Private Sub PolniPodatkeOsistemu()
        If Not cSistem Is Nothing AndAlso cSistem.Valid Then
            ' The handlers are detached so that loading the boxes does not write half-filled
            ' values back into cSistem. They are attached again after the radio buttons are set.
            RemoveHandler txtStStanovanj.ValueChanged, AddressOf txtStStanovanj_ValueChanged
            RemoveHandler txtPovrsinaSSE.ValueChanged, AddressOf txtStStanovanj_ValueChanged
            txtStStanovanj.MyText = cSistem.Item("StStanovanj")
            txtPovrsinaSSE.MyText = cSistem.Item("PovrsinaSSE")
            txtToplotniDobitki.MyText = cSistem.Item("ToplotniDobitki")
            ' An idSSE of 1 selects rbSSERavni and 2 selects rbSSEVakuumski. Any other value
            ' selects rbSSEBrez.
            If cSistem.Item("idSSE") = 1 Then
                rbSSERavni.Checked = True
            ElseIf cSistem.Item("idSSE") = 2 Then
                rbSSEVakuumski.Checked = True
            Else
                rbSSEBrez.Checked = True
            End If
            AddHandler txtStStanovanj.ValueChanged, AddressOf txtStStanovanj_ValueChanged
            AddHandler txtPovrsinaSSE.ValueChanged, AddressOf txtStStanovanj_ValueChanged
            SkrijPrikaziGumbe(True)
        Else
            SkrijPrikaziGumbe(False)
        End If
    End Sub

    ''' <summary>
    ''' btnNov is visible only when no record is shown, the opposite of the other three controls.
    ''' </summary>
    Private Sub SkrijPrikaziGumbe(ByVal omogoci As Boolean)
        pnlVsebina.Visible = omogoci
        btnUredi.Visible = omogoci
        btnNov.Visible = Not omogoci
        btnBrisi.Visible = omogoci
    End Sub

    ''' <summary>
    ''' Besides enabling the inputs, this records pEditMode and swaps Uredi/Brisi for
    ''' Potrdi/Preklici.
    ''' </summary>
    Private Sub OmogociVnosnaPolja(ByVal omogoci As Boolean)
        txtStStanovanj.Enabled = omogoci
        txtPovrsinaSSE.Enabled = omogoci
        rbSSEVakuumski.Enabled = omogoci
        rbSSERavni.Enabled = omogoci
        rbSSEBrez.Enabled = omogoci
        SkrijGumbeAkcija(Not omogoci)
        pEditMode = omogoci
        Navigator(Not omogoci)
    End Sub

    Private Function PreveriPodatke() As Boolean
        Dim i As Int16
        Dim txt As cTextBox
        Dim uspeh As Boolean = True
        ' The text boxes sit in pnlInput, which is hidden for a building without a solar system.
        For i = 0 To pnlInput.Controls.Count - 1
            ' Only controls whose runtime type name is exactly cTextBox are checked.
            If pnlInput.Controls.Item(i).GetType.Name = "cTextBox" Then
                txt = pnlInput.Controls.Item(i)
                ' Invisible boxes are skipped. Only the first empty required box is reported and
                ' focused.
                If txt.Visible And txt.CheckInput Then
                    If Trim(txt.MyText) = "" Then
                        MsgBox(txt.ErrorMessage, MsgBoxStyle.Critical, "Napaka")
                        txt.Focus()
                        uspeh = False
                        Exit For
                    End If
                End If
            End If
        Next
        ' This check runs even after a text box failed, so two messages can appear.
        If rbSSERavni.Checked = False AndAlso rbSSEVakuumski.Checked = False AndAlso rbSSEBrez.Checked = False Then
            MsgBox("Tip sistema ni izbran!", MsgBoxStyle.Critical, "Napaka")
            uspeh = False
        End If
        Return uspeh
    End Function

    Private Sub btnPotrdi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPotrdi.Click
        If PreveriPodatke() Then
            Try
                ' Shrani stores what the change handlers already wrote into cSistem.Item. If it
                ' throws, edit mode stays on.
                cSistem.Shrani()
                OmogociVnosnaPolja(False)
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "Napaka")
            End Try
        End If
    End Sub

    Private Sub btnUredi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUredi.Click

        OmogociVnosnaPolja(True)

    End Sub

    Private Sub btnPreklici_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreklici.Click
        OmogociVnosnaPolja(False)
        ' Reloading from storage undoes the edits written into cSistem while in edit mode.
        cSistem.Pridobi()
        PolniPodatkeOsistemu()
    End Sub

    Private Sub Navigator(ByVal omogoci As Boolean)
        ' Requires this control to sit two levels below an Osnovni form; otherwise the cast
        ' throws.
        Dim novi As Osnovni = CType(Me.Parent.Parent, Osnovni)
        novi.pnlLeft.Enabled = omogoci
    End Sub

    Private Sub SkrijGumbeAkcija(ByVal prikazi As Boolean)
        btnUredi.Visible = prikazi
        btnBrisi.Visible = prikazi
        btnPotrdi.Visible = Not prikazi
        btnPreklici.Visible = Not prikazi
    End Sub

    ''' <summary>
    ''' One handler serves all three buttons. It maps the checked one to idSSE 3, 1 or 2, then
    ''' reruns the area cap and heat-gain calculation for the new type.
    ''' </summary>
    Private Sub rbSSERavni_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbSSERavni.CheckedChanged, rbSSEVakuumski.CheckedChanged, rbSSEBrez.CheckedChanged
        If rbSSEBrez.Checked Then
            cSistem.Item("idSSE") = 3
            pnlInput.Visible = False
        Else
            pnlInput.Visible = True
            If rbSSERavni.Checked Then
                cSistem.Item("idSSE") = 1
            Else
                cSistem.Item("idSSE") = 2
            End If
        End If
        txtToplotniDobitki.MyText = cSistem.ToplotniDobitki
        txtStStanovanj_ValueChanged(Nothing)
    End Sub

    Private Sub btnNov_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNov.Click
        'Novi vnos
        txtStStanovanj.MyText = ""
        txtPovrsinaSSE.MyText = ""
        ' The default 12 remains only if setting rbSSEBrez below raises no CheckedChanged;
        ' otherwise it is recalculated.
        txtToplotniDobitki.MyText = "12"
        rbSSEBrez.Checked = True
        SkrijPrikaziGumbe(True)
        OmogociVnosnaPolja(True)

    End Sub

    Private Sub btnBrisi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrisi.Click
        Dim Ans As MsgBoxResult
        Ans = MsgBox("Brisali boste solarni sistem. Nadaljujem?", MsgBoxStyle.YesNo, "Brisanje solarnega sistema")
        If Ans = MsgBoxResult.Yes Then
            Try
                cSistem.Brisi()
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "Napaka")
                Exit Sub
            End Try
            SkrijPrikaziGumbe(False)
        End If
    End Sub

    Private Sub txtStStanovanj_ValueChanged(ByVal sender As cTextBox) Handles txtStStanovanj.ValueChanged, txtPovrsinaSSE.ValueChanged
        'Ko spremenimo vse tri vnosna polja avtomatizirano določimo toplotne dobitke.


        ' A blank (hidden) field is kept as 0, as a new system starts, so the row can be stored.
        cSistem.Item("StStanovanj") = IIf(txtStStanovanj.MyText = "", 0, txtStStanovanj.MyText)
        ' The collector area is capped by type: 3 for idSSE 1, 8 for idSSE 2, and 0 otherwise. For
        ' example, entering 10 with vacuum collectors resets the box to 8.
        Dim maxPovrsinaSSE As Int16 = 0
        If cSistem.Item("idSSE") = 1 Then
            maxPovrsinaSSE = 3
        ElseIf cSistem.Item("idSSE") = 2 Then
            maxPovrsinaSSE = 8
        End If

        If txtPovrsinaSSE.MyText <> "" Then
            ' The text is compared numerically with the Int16 limit through late-bound conversion.
            If txtPovrsinaSSE.MyText > maxPovrsinaSSE Then
                txtPovrsinaSSE.MyText = maxPovrsinaSSE
            End If
        End If

        cSistem.Item("PovrsinaSSE") = IIf(txtPovrsinaSSE.MyText = "", 0, txtPovrsinaSSE.MyText)

        ' The heat gain is recomputed from the StStanovanj and PovrsinaSSE values just stored.
        txtToplotniDobitki.MyText = cSistem.ToplotniDobitki
    End Sub
End Class
