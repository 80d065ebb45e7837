' Runs a panel for editing a project's lighting systems. A list grid (gridSistemi) is bound to a
' SistemiRazsvet collection. Selecting a row loads a SistemRazsvet into cSistem and shows it in an
' input grid (gridInput) through PolniPodatkeOsistemuGrid. New, Edit and Duplicate call
' OmogociVnosnaPoljaGrid(True), which locks the list and the host form's left panel until Confirm
' or Cancel runs. gridInput rows are found by the key string in column 0; column 2 holds the
' value, 4 the unit, 5 the allowed limit and 7 a picker flag. pNacin, oldRowSel and
' pgridEventEnabled carry state from starting an edit through to saving or cancelling it.
Imports C1.Win.C1FlexGrid
Public Class cRazsvetljava
    ''' <summary>
    ''' Created on the first load only; later loads just reassign its Projekt before fetching again.
    ''' </summary>
    Private sistemi As SistemiRazsvet       'Kolekcija vseh obstoječih sistemov
    ''' <summary>
    ''' While False, gridSistemi_AfterSelChange does nothing, so selection changes caused by
    ''' rebinding or reloading the list do not build a SistemRazsvet.
    ''' </summary>
    Private pgridEventEnabled As Boolean = True '9.10 v kodi se dogaja, da predčasni dogodki to načrtujejo periodo enable false so pa update
    Public cSistem As SistemRazsvet         'Trenutni sistem
    ''' <summary>
    ''' Stored when a new or duplicate system is started and restored by Cancel; -1 means no row was
    ''' selected, and Cancel then hides and clears the content panel.
    ''' </summary>
    Private oldRowSel As Int16              'Prejšnja izbrana vrstica v seznamu sistemov
    Private pEditMode As Boolean = False    'Način vnosa/editiranja
    ''' <summary>
    ''' btnPotrdi uses it to choose between reloading the whole list (1) and patching the bound row
    ''' in place (0); btnPreklici uses it to choose between reselecting the old row and reloading
    ''' cSistem.
    ''' </summary>
    Private pNacin As Byte                  'Način: 0 urejanje, 1 nov sistem
    ''' <summary>
    ''' Built once from imStatus with string keys "0", "1", ... and used as the ImageMap of list
    ''' column 3, so a status value matching a key is drawn as that image.
    ''' </summary>
    Private imgStatus As Hashtable          'hashtable spremenljivka
    Private plblFont As Font
    Private selectedData As Boolean = False 'ali je izbran sistem
    ''' <summary>
    ''' Set to the system's zone id when Edit is pressed; -1 until then.
    ''' </summary>
    Private pTrenutnaConaId As Integer = -1 'Trenutno izbrana cona
    Private InputNaslov As CellStyle        'stili za flexgrid
    Private InputNaslovnaVrstica As CellStyle
    Private InputEnota As CellStyle
    Private InputInfo As CellStyle
    Private InputKomentar As CellStyle
    Private InputEdit As CellStyle
    Private InputReadonly As CellStyle
    Private InputPicker As CellStyle
    ''' <summary>
    ''' Supplies PovrsinaOrig, which is copied into the systems created on selection and by New; it
    ''' is rebuilt on every PrikaziSisteme.
    ''' </summary>
    Private pAnalizastavba As AnalizaStavba

    ''' <summary>
    ''' Reloads the whole panel for the current project: hides the content, fetches the building
    ''' analysis and the systems with selection events muted, binds and formats the list, then
    ''' clears cSistem so the input grid is blanked and the Edit and Delete buttons stay hidden
    ''' until a row is picked.
    ''' </summary>
    Public Sub PrikaziSisteme()
        SetStyles()
        selectedData = False
        SkrijPrikaziVsebino()
        If sistemi Is Nothing Then
            sistemi = New SistemiRazsvet(skupni.izbraniProjekt)
        Else
            sistemi.Projekt = skupni.izbraniProjekt
        End If
        skupni.NaslovnaVrstica(Me) = skupni.eNaslovTip.Projekt

        pgridEventEnabled = False
        pAnalizastavba = New AnalizaStavba(skupni.izbraniProjekt)
        pAnalizastavba.pridobi()
        sistemi.Pridobi()

        gridSistemi.DataSource = sistemi
        formatiranjeSeznamaSistemovGrid()
        pgridEventEnabled = True
        ' With cSistem cleared, PolniPodatkeOsistemuGrid takes its empty branch and clears the
        ' value and limit columns.
        cSistem = Nothing
        PolniPodatkeOsistemuGrid()
        SkrijPrikaziGumbe(False)

    End Sub


    Private Sub SkrijPrikaziVsebino()
        If selectedData = True Then
            pnlVsebinaOut.Visible = True
        Else
            pnlVsebinaOut.Visible = False
        End If
    End Sub

    Private Sub SkrijPrikaziGumbe(ByVal prikazi As Boolean)
        btnUredi.Visible = prikazi
        btnBrisi.Visible = prikazi
    End Sub

    ''' <summary>
    ''' Column 0 holds the system id. It is hidden, but selection, save and delete still read it.
    ''' </summary>
    Private Sub formatiranjeSeznamaSistemovGrid()
        Dim i As Int16
        If imgStatus Is Nothing Then
            imgStatus = New Hashtable()
            For i = 0 To (imStatus.Images.Count - 1)
                imgStatus.Add(CStr(i), imStatus.Images(i))
            Next
        End If

        With gridSistemi
            .Redraw = False

            'skrijemo stolpce
            .Cols(0).Visible = False

            .Cols(1).Width = 170
            .Cols(2).Width = 75
            .Cols(3).Width = 20
            .Cols(3).ImageMap = imgStatus
            .Cols(3).ImageAlign = ImageAlignEnum.CenterCenter
            .Cols(3).ImageAndText = False

            'obnovimo gridcontainer nazaj
            .Redraw = True
            ' This runs before PrikaziSisteme turns events back on, so clearing the selection here
            ' does not load a system.
            .Select(-1, 1, True)
        End With
    End Sub



    ''' <summary>
    ''' Row 0 is the header row, so only RowSel &gt; 0 counts as a selection. Each selection builds
    ''' a fresh SistemRazsvet from the id in hidden column 0 instead of reading the bound row.
    ''' Losing the selection hides Edit and Delete.
    ''' </summary>
    Private Sub gridSistemi_AfterSelChange(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RangeEventArgs) Handles gridSistemi.AfterSelChange
        If pgridEventEnabled = True Then
            If gridSistemi.RowSel > 0 Then
                If selectedData = False Then
                    selectedData = True
                    SkrijPrikaziVsebino()
                End If
                cSistem = New SistemRazsvet(skupni.izbraniProjekt, gridSistemi.Rows(gridSistemi.RowSel).Item(0))
                cSistem.PovrsinaStavbe = pAnalizastavba.PovrsinaOrig
                PolniPodatkeOsistemuGrid()
                If btnUredi.Visible = False Then
                    SkrijPrikaziGumbe(True)
                End If
            Else
                If btnUredi.Visible = True Then
                    SkrijPrikaziGumbe(False)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the input grid layout on every call and then fills it. For a valid system, each
    ''' row's column 0 key is used as the property name passed to cSistem.Item, and the allowed
    ''' limit and computed results are written after that.
    ''' </summary>
    Private Sub PolniPodatkeOsistemuGrid()
        Dim i As Int16
        NapolniVnosneObrazceGrid()
        If cSistem IsNot Nothing AndAlso cSistem.Valid Then
            'namembnosti
            txtCona.MyText = cSistem.Item("NazivCone")
            txtNamembnost.MyText = cSistem.Item("Namembnost")
            For i = 0 To gridInput.Rows.Count - 2
                If gridInput.GetCellStyle(i, 2) Is Nothing OrElse gridInput.GetCellStyle(i, 2).Name IsNot "InputNaslovnaVrstica" Then
                    gridInput(i, 2) = cSistem.Item(gridInput(i, 0))
                    gridInput(i, 5) = DBNull.Value
                End If
            Next
            Cell_setComment("pSvetilk", cSistem.MocDovoljeno)
            ' CInt rounds halves to even, so an energy of 1234.5 is shown as 1234 and 1235.5 as
            ' 1236.
            Cell_setValue("Energija", CInt(cSistem.Energija))
            Cell_setValue("PrimarnaEnergija", CInt(cSistem.PrimarnaEnergija))
            Cell_setValue("CO2", cSistem.CO2)

        Else
            ' A new system that is not yet Valid still shows the zone name that btnNov put into
            ' it.
            If pNacin = 1 AndAlso cSistem IsNot Nothing Then
                txtCona.MyText = cSistem.Item("NazivCone")
            Else
                txtCona.MyText = ""
            End If
            For i = 0 To gridInput.Rows.Count - 1
                If gridInput.GetCellStyle(i, 2) Is Nothing OrElse gridInput.GetCellStyle(i, 2).Name IsNot "InputNaslovnaVrstica" Then
                    gridInput(i, 2) = DBNull.Value
                    gridInput(i, 5) = DBNull.Value
                End If
            Next
        End If
        SetStyles()
    End Sub

    ''' <summary>
    ''' Places a popup directly under the text box in screen coordinates. For example, a box at
    ''' (10,40) with height 20, inside a parent whose origin is at screen (300,200), gives
    ''' (310,260).
    ''' </summary>
    Private Function IzracunjaPozicijoZaPick(ByVal txt As cTextBox) As Point
        Dim loc As New Point
        loc = txt.Parent.PointToScreen(txt.Location)
        loc.Offset(0, txt.Height)
        Return loc
    End Function

    ''' <summary>
    ''' Adds up the offsets of the parent, the form and the panel, plus the title bar and 3 px. For
    ''' example, x=50, y=10, Parent.Left=200, form Left=100, pnlVsebina.Top=40, Parent.Top=0, form
    ''' Top=50 and a 30 px header give (353,130).
    ''' </summary>
    Private Function IzracunjaPozicijoZaPick(ByVal x As Integer, ByVal y As Integer) As Point
        Dim windowheadheight As Int16 'višina glave okna
        ' The title bar and border height is the window height minus the client height, for
        ' example 600 - 570 = 30. The form is the one holding this control.
        windowheadheight = FindForm().Height - FindForm().ClientSize.Height
        '11.1 neke spremembe zaradi boljšega okvira okna pri različnih emailiranjih okna
        Dim loc As New Point(x + Me.Parent.Left + FindForm().Left + 3, y + pnlVsebina.Top + Me.Parent.Top + FindForm().Top + windowheadheight)
        Return loc
    End Function


    ''' <summary>
    ''' Stops with a message when PridobiSamoNerazsvetljene returns no zones. Otherwise it starts a
    ''' system for the first zone it returns and takes that zone's first usage row as the default:
    ''' column 3 gives the name and column 0 the id, so the zone must have at least one usage row.
    ''' </summary>
    Private Sub btnNov_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNov.Click
        Dim cone1 As cone
        cone1 = New cone(skupni.izbraniProjekt)
        cone1.PridobiSamoNerazsvetljene(-1)
        If cone1.Rows.Count < 1 Then
            MsgBox("Vse cone že imajo sistem razsvetljave.")
            Exit Sub
        End If
        cSistem = New SistemRazsvet(skupni.izbraniProjekt, cone1.Rows(0).Item(0), True)
        cSistem.PovrsinaStavbe = pAnalizastavba.PovrsinaOrig
        cSistem.Item("idCona") = cone1.Rows(0).Item(0)
        cSistem.Item("NazivCone") = cone1.Rows(0).Item(1)
        Dim ppNamembnosti As New NamembnostCone(NamembnostCone.ePrikaz.PrikazVRazsvetljavi)
        ppNamembnosti.PridobiZaCono(cSistem.Item("idCona"))
        cSistem.Item("Namembnost") = ppNamembnosti.Rows(0).Item(3)
        cSistem.Item("idNamembnost") = ppNamembnosti.Rows(0).Item(0)
        txtNamembnost.MyText = cSistem.Item("Namembnost")
        If selectedData = False Then
            selectedData = True
            SkrijPrikaziVsebino()
        End If
        ' The selection is saved before it is cleared below, so Cancel can restore it. Clearing it
        ' sends AfterSelChange down its no-row branch, which leaves cSistem alone.
        oldRowSel = gridSistemi.RowSel
        pNacin = 1
        PolniPodatkeOsistemuGrid()
        ' This is set here because PolniPodatkeOsistemuGrid writes the limit only for a Valid
        ' system, which a new one may not be yet.
        Cell_setComment("pSvetilk", cSistem.MocDovoljeno)
        OmogociVnosnaPoljaGrid(True)
        gridSistemi.Select(-1, 1, True)
    End Sub

    ''' <summary>
    ''' Switches the whole edit mode. It shows or hides the pickers and the picker icon column, and
    ''' gives column 2 the InputEdit style (Double typed) or the readonly style. It swaps the action
    ''' buttons for Confirm and Cancel, sets pEditMode for gridInput_Click, and through Navigator
    ''' disables the list and the host's left panel during editing.
    ''' </summary>
    Private Sub OmogociVnosnaPoljaGrid(ByVal omogoci As Boolean)
        Dim i As Int16
        txtCona.Enabled = omogoci
        pickCona.Enabled = omogoci
        pickCona.Visible = omogoci
        pickNamembnost.Enabled = omogoci
        pickNamembnost.Visible = omogoci

        gridInput.Enabled = omogoci
        If omogoci = True Then
            gridInput.Cols(3).Visible = True
            For i = 0 To gridInput.Rows.Count - 1
                If gridInput.GetCellStyle(i, 2) Is Nothing OrElse gridInput.GetCellStyle(i, 2).Name IsNot "InputNaslovnaVrstica" Then
                    gridInput.SetCellStyle(i, 2, InputEdit)
                End If
            Next
        Else
            gridInput.Cols(3).Visible = False
            For i = 0 To gridInput.Rows.Count - 1
                If gridInput.GetCellStyle(i, 2) Is Nothing OrElse gridInput.GetCellStyle(i, 2).Name IsNot "InputNaslovnaVrstica" Then
                    gridInput.SetCellStyle(i, 2, InputReadonly)
                End If
            Next
        End If
        SkrijGumbeAkcija(Not omogoci)
        pEditMode = omogoci
        Navigator(Not omogoci)
    End Sub

    ''' <summary>
    ''' Starts at row 1 to skip the heading row and ignores hidden rows. DBNull.ToString is empty,
    ''' so an unset cell counts as blank. It reports only the first blank field, by its label in
    ''' column 1.
    ''' </summary>
    Private Function PreveriPodatkeGrid() As Boolean
        Dim flag As Boolean
        Dim i As Int16
        flag = True
        For i = 1 To gridInput.Rows.Count - 1
            If flag = True AndAlso gridInput.Rows(i).Visible = True AndAlso Trim(gridInput(i, 2).ToString) = "" Then
                flag = False
                MsgBox(gridInput(i, 1).ToString & " je obvezno polje.", MsgBoxStyle.Critical, "Napaka")
                Exit For
            End If
        Next
        Return (flag)
    End Function


    ''' <summary>
    ''' After validation, edit mode is left before saving, so the panel is readonly again even if
    ''' Shrani throws. Status is 1 when the installed power is at most the allowed limit, otherwise
    ''' 2: with a limit of 10, 9.5 gives 1 and 12 gives 2.
    ''' </summary>
    Private Sub btnPotrdi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPotrdi.Click
        If PreveriPodatkeGrid() = True Then
            Dim i As Int16
            OmogociVnosnaPoljaGrid(False)
            cSistem.Item("NazivCone") = txtCona.MyText
            cSistem.Item("Namembnost") = txtNamembnost.MyText
            If Cell_getValue("pSvetilk") <= cSistem.MocDovoljeno Then
                cSistem.Item("Status") = 1
            Else
                cSistem.Item("Status") = 2
            End If


            ' Each row's column 2 value is written back to the property named by its column 0 key.
            For i = 0 To gridInput.Rows.Count - 1
                cSistem.Item(gridInput(i, 0)) = gridInput(i, 2)
            Next

            Dim drv As DataRow
            Try
                cSistem.Shrani()
                ' For a new system, the list is refetched with events muted and the last row is
                ' selected, on the expectation that the new system is listed last; that selection
                ' reloads it through AfterSelChange.
                If pNacin = 1 Then
                    pgridEventEnabled = False
                    sistemi.Pridobi()
                    pgridEventEnabled = True
                    gridSistemi.Select(gridSistemi.Rows.Count - 1, 1, False)
                Else
                    drv = sistemi.Rows.Find(gridSistemi.Rows(gridSistemi.RowSel).Item(0))
                    drv.Item(1) = cSistem.Item("NazivCone")
                    drv.Item(2) = cSistem.Item("NetoPovrsina")
                    drv.Item(3) = cSistem.Item("Status")
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "Napaka")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' cSistem is set here because Edit is only visible once a row has been selected.
    ''' </summary>
    Private Sub btnUredi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUredi.Click
        pTrenutnaConaId = cSistem.Item("idCona")
        pNacin = 0
        OmogociVnosnaPoljaGrid(True)
    End Sub

    ''' <summary>
    ''' For a new system, Cancel reselects the earlier row, which reloads it through AfterSelChange;
    ''' with no earlier row (-1), it hides and clears the panel. For an edit, it reloads cSistem
    ''' from storage, dropping values that AfterEdit had already written into it.
    ''' </summary>
    Private Sub btnPreklici_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreklici.Click
        OmogociVnosnaPoljaGrid(False)
        If pNacin = 1 Then
            gridSistemi.Select(oldRowSel, 1, True)
            If oldRowSel = -1 Then
                selectedData = False
                SkrijPrikaziVsebino()
                PolniPodatkeOsistemuGrid()
                SkrijPrikaziGumbe(False)
            End If
        Else
            cSistem.Pridobi()
            PolniPodatkeOsistemuGrid()
        End If
    End Sub

    ''' <summary>
    ''' Expects this control to sit two levels below an Osnovni form, whose pnlLeft is enabled or
    ''' disabled along with the list.
    ''' </summary>
    Private Sub Navigator(ByVal omogoci As Boolean)
        gridSistemi.Enabled = omogoci
        Dim topform As Osnovni
        topform = Me.Parent.Parent
        topform.pnlLeft.Enabled = omogoci
    End Sub

    ''' <summary>
    ''' The list actions and Confirm/Cancel are always shown in opposite states.
    ''' </summary>
    Private Sub SkrijGumbeAkcija(ByVal prikazi As Boolean)
        btnNov.Visible = prikazi
        btnUredi.Visible = prikazi
        btnBrisi.Visible = prikazi
        btnPotrdi.Visible = Not prikazi
        btnPreklici.Visible = Not prikazi
    End Sub

    ''' <summary>
    ''' If Brisi throws, the method returns and the list is left unchanged. On success, the bound
    ''' row is removed by key, the selection and cSistem are cleared, and the input grid is blanked.
    ''' </summary>
    Private Sub btnBrisi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrisi.Click
        Dim odgovor As Integer
        odgovor = MsgBox("Brisali boste izbrani sistem. Nadaljujem?", MsgBoxStyle.YesNo, "Brisanje sistemov")
        If odgovor = MsgBoxResult.Yes Then
            Try
                cSistem.Brisi()
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "Napaka")
                Exit Sub
            End Try
            Dim drv As DataRow
            drv = sistemi.Rows.Find(gridSistemi.Rows(gridSistemi.RowSel).Item(0))
            sistemi.Rows.Remove(drv)
            gridSistemi.Select(-1, 1, True)
            selectedData = False
            SkrijPrikaziVsebino()
            cSistem = Nothing
            PolniPodatkeOsistemuGrid()
        End If
    End Sub

    ''' <summary>
    ''' Works like New, but the system is built with id -1 and no zone or usage is filled in
    ''' beforehand.
    ''' </summary>
    Private Sub mnuPodvoji_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If selectedData = False Then
            selectedData = True
            SkrijPrikaziVsebino()
        End If
        oldRowSel = gridSistemi.RowSel
        pNacin = 1
        cSistem = New SistemRazsvet(skupni.izbraniProjekt, -1)
        PolniPodatkeOsistemuGrid()
        OmogociVnosnaPoljaGrid(True)
        gridSistemi.Select(-1, 1, True)
    End Sub

    ''' <summary>
    ''' Sets up the fixed layout. Columns are 1 label, 2 value, 3 picker icon, 4 unit, 5 limit, 6
    ''' limit unit and 7 picker flag. The rest of the class finds rows by the column 0 keys set
    ''' here, so rows 0 to 8 must exist.
    ''' </summary>
    Private Sub NapolniVnosneObrazceGrid()
        SetStyles()

        With Me.gridInput
            .Cols(1).Width = 120
            .Cols(2).Width = 180
            .Cols(3).Width = 20
            .Cols(4).Width = 50
            .Cols(5).Width = 60
            .Cols(6).Width = 20
        End With

        gridInput(0, 0) = "NaslovnaVrstica"
        gridInput(1, 0) = "pSvetilk"
        gridInput(2, 0) = "tDan"
        gridInput(3, 0) = "tNoc"
        gridInput(4, 0) = "Fd"
        gridInput(5, 0) = "Fo"
        gridInput(6, 0) = "Energija"
        gridInput(7, 0) = "PrimarnaEnergija"
        gridInput(8, 0) = "CO2"

        gridInput.Cols(1).Style = InputNaslov
        gridInput.Cols(2).Style = InputReadonly
        gridInput.Cols(3).Style = InputPicker
        gridInput.Cols(3).Visible = False
        gridInput.Cols(4).Style = InputEnota
        gridInput.Cols(5).Style = InputEnota
        ' Only the limit cell of the installed power row gets the info style.
        gridInput.SetCellStyle(1, 5, InputInfo)
        gridInput.Cols(5).AllowEditing = False
        gridInput.Cols(6).Style = InputEnota
        gridInput.Cols(6).AllowEditing = False
        gridInput.Cols(7).Style = InputEnota
        gridInput.Cols(7).AllowEditing = False

        setNaslovnaVrstica("NaslovnaVrstica")
        setRow("pSvetilk", "Instalirana moč svetilk", "W/m²", False)
        setRow("tDan", "Uporaba prostorov podnevi", "h/a", True)
        setRow("tNoc", "Uporaba prostorov ponoči", "h/a", True)
        setRow("Fd", "Faktor dnevne osvetlitve Fd", "", True)
        setRow("Fo", "Faktor zasedenosti prostora Fo", "", True)

        ' The three result rows are computed from cSistem and cannot be edited.
        setRow("Energija", "Letna raba električne energije", "kWh/a", False, False)
        setRow("PrimarnaEnergija", "Potrebna letna primarna energija", "kWh/a", False, False)
        setRow("CO2", "Emisije CO2", "kg/a", False, False)
    End Sub

    ''' <summary>
    ''' Styles are registered by name, and the fill and edit loops test GetCellStyle(...).Name
    ''' against those names. InputEdit's Double data type lets Cell_getValue return edited cells as
    ''' numbers.
    ''' </summary>
    Private Sub SetStyles()
        InputNaslov = gridInput.Styles.Add("InputNaslov")
        InputNaslov.Font = New Font("Tahoma", 8, FontStyle.Bold)
        InputNaslov.ForeColor = Color.DimGray
        InputNaslov.TextAlign = TextAlignEnum.RightCenter
        InputNaslov.Border.Width = 0
        InputNaslov.WordWrap = True

        InputEnota = gridInput.Styles.Add("InputEnota")
        InputEnota.Font = New Font("Tahoma", 8, FontStyle.Regular)
        InputEnota.ForeColor = Color.DimGray
        InputEnota.TextAlign = TextAlignEnum.LeftBottom
        InputEnota.Border.Width = 0

        InputInfo = gridInput.Styles.Add("InputInfo")
        InputInfo.Font = New Font("Tahoma", 8, FontStyle.Regular)
        InputInfo.ForeColor = Color.DimGray
        InputInfo.TextAlign = TextAlignEnum.RightBottom
        InputInfo.Border.Direction = BorderDirEnum.Horizontal
        InputInfo.Border.Width = 1

        InputNaslovnaVrstica = gridInput.Styles.Add("InputNaslovnaVrstica")
        InputNaslovnaVrstica.Font = New Font("Tahoma", 8, FontStyle.Regular)
        InputNaslovnaVrstica.ForeColor = Color.DimGray
        InputNaslovnaVrstica.TextAlign = TextAlignEnum.RightBottom
        InputNaslovnaVrstica.Border.Width = 0

        InputEdit = gridInput.Styles.Add("InputEdit")
        InputEdit.ForeColor = Color.Black
        InputEdit.TextAlign = TextAlignEnum.RightBottom
        InputEdit.DataType = GetType(Double)

        InputReadonly = gridInput.Styles.Add("InputReadonly")
        InputReadonly.TextAlign = TextAlignEnum.RightBottom
        InputReadonly.ForeColor = Color.DimGray

        InputPicker = gridInput.Styles.Add("InputPicker")
        InputPicker.ImageAlign = C1.Win.C1FlexGrid.ImageAlignEnum.LeftCenter
        InputPicker.Display = C1.Win.C1FlexGrid.DisplayEnum.ImageOnly
        InputPicker.TextAlign = TextAlignEnum.LeftCenter
        InputPicker.Border.Width = 0

    End Sub


    ''' <summary>
    ''' Fd and Fo must lie between 0 and 1. A value outside that range, such as 1.3, is replaced by
    ''' the last value held in cSistem, while 0.8 is kept. The value is then stored in cSistem and
    ''' the energy, primary energy and CO2 rows are recomputed at once.
    ''' </summary>
    Private Sub gridInput_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles gridInput.AfterEdit
        Dim prop As String
        If gridInput(e.Row, e.Col) IsNot Nothing AndAlso gridInput(e.Row, e.Col) IsNot DBNull.Value Then

            'preverimo še dovoljene vrednosti faktorja F, pri ostalih vnosnih poljih interval ni definiran
            prop = gridInput(e.Row, 0)
            If prop = "Fd" Or prop = "Fo" AndAlso Cell_getValue(prop) <> 0 Then
                If gridInput(e.Row, e.Col) > 1 OrElse gridInput(e.Row, e.Col) < 0 Then
                    Cell_setValue(prop, cSistem.Item(prop))
                End If
            End If
            cSistem.Item(prop) = Cell_getValue(prop)

            Cell_setValue("Energija", CInt(cSistem.Energija))
            Cell_setValue("PrimarnaEnergija", CInt(cSistem.PrimarnaEnergija))
            Cell_setValue("CO2", cSistem.CO2)

        End If
    End Sub

    ''' <summary>
    ''' In edit mode, a single click on an editable value cell opens its editor straight away.
    ''' </summary>
    Private Sub gridInput_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridInput.Click
        If pEditMode = True AndAlso gridInput.Col = 2 AndAlso gridInput.Rows(gridInput.Row).AllowEditing = True Then
            gridInput.StartEditing(gridInput.Row, gridInput.Col)
        End If
    End Sub

    ''' <summary>
    ''' Finds the row by its column 0 key and writes the value into column 2.
    ''' </summary>
    Public Sub Cell_setValue(ByVal CellName As String, ByVal cellvalue As Double)
        Dim row As Int16
        row = gridInput.FindRow(CellName, 0, 0, False)
        gridInput(row, 2) = cellvalue
    End Sub

    ''' <summary>
    ''' Writes the allowed limit into column 5 and copies the unit from column 4 into column 6, so
    ''' the limit is shown with the same unit, for example W/m².
    ''' </summary>
    Private Sub Cell_setComment(ByVal CellName As String, ByVal cellComment As String)
        Dim row As Int16
        row = gridInput.FindRow(CellName, 0, 0, False)
        gridInput(row, 5) = cellComment
        gridInput(row, 6) = gridInput(row, 4)
    End Sub

    ''' <summary>
    ''' Fills a row's label, picker flag and icon, and unit. Rows without a picker can still be
    ''' edited unless AllowEdit is False.
    ''' </summary>
    Private Sub setRow(ByVal RowName As String, ByVal InputName As String, ByVal Unit As String, ByVal Picker As Boolean, Optional ByVal AllowEdit As Boolean = True)
        Dim i As Int16
        i = gridInput.FindRow(RowName, 0, 0, False)
        gridInput(i, 1) = InputName
        Cell_setPicker(RowName, Picker)
        gridInput(i, 4) = Unit
        gridInput.Rows(i).AllowEditing = AllowEdit
    End Sub

    ''' <summary>
    ''' In the heading row, the value column reads "Po projektu" and the limit column "Dovoljeno".
    ''' It is marked with the style name that the fill loops skip.
    ''' </summary>
    Private Sub setNaslovnaVrstica(ByVal RowName As String)
        Dim i As Int16
        i = gridInput.FindRow(RowName, 0, 0, False)
        gridInput.Rows(i).Style = InputNaslovnaVrstica
        gridInput.Rows(i).AllowEditing = False
        gridInput.SetCellStyle(i, 2, InputNaslovnaVrstica)
        gridInput(i, 2) = "Po projektu"
        gridInput(i, 5) = "Dovoljeno"
    End Sub

    ''' <summary>
    ''' An empty cell reads as 0, so an empty installed power passes the limit check in btnPotrdi
    ''' and gives Status 1.
    ''' </summary>
    Private Function Cell_getValue(ByVal cellname As String) As Double
        If gridInput(gridInput.FindRow(cellname, 0, 0, False), 2) Is DBNull.Value Then
            Return (0)
        Else
            Return gridInput(gridInput.FindRow(cellname, 0, 0, False), 2)
        End If
    End Function

    ''' <summary>
    ''' DBNull or False in column 7 both mean the row has no picker.
    ''' </summary>
    Private Function Cell_isPicker(ByVal cellName As String) As Boolean
        If gridInput(gridInput.FindRow(cellName, 0, 0, False), 7) Is DBNull.Value OrElse gridInput(gridInput.FindRow(cellName, 0, 0, False), 7) = False Then
            Return (False)
        Else
            Return (True)
        End If
    End Function

    ''' <summary>
    ''' Sets the column 7 flag and shows or clears the picker icon imList.Images(1) in column 3.
    ''' </summary>
    Private Sub Cell_setPicker(ByVal cellName As String, ByVal value As Boolean)
        Dim rw As Int16
        rw = gridInput.FindRow(cellName, 0, 0, False)
        gridInput(rw, 7) = value
        If value Then
            gridInput.SetCellImage(rw, 3, imList.Images(1))
        Else
            gridInput.SetCellImage(rw, 3, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Opens the usage picker just under txtNamembnost at the same width, seeded with the current
    ''' usage id and given this control as parControl.
    ''' </summary>
    Private Sub pickNamembnost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pickNamembnost.Click
        Dim pickF As New pickNamembnost(NamembnostCone.ePrikaz.PrikazVRazsvetljavi)
        pickF.parControl = Me
        pickF.IdNamembnostIn = cSistem.Item("idNamembnost")
        pickF.Location = IzracunjaPozicijoZaPick(txtNamembnost)
        pickF.Width = txtNamembnost.Width
        pickF.Show()
    End Sub

    ''' <summary>
    ''' Only clicks in column 3 of picker rows open a value popup; that column is visible only in
    ''' edit mode. The popup's Tip is the row key. For Fd, the popup is centred on the label
    ''' column's left edge: a 200 px popup is moved 100 px left. Other rows place it one column
    ''' width left of the value column.
    ''' </summary>
    Private Sub gridInput_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles gridInput.MouseClick
        If gridInput.Col = 3 AndAlso Cell_isPicker(gridInput(gridInput.Row, 0)) Then
            Dim pickF As New pickVrednostiSistemov
            pickF.parControl = Me
            pickF.Tip = gridInput(gridInput.Row, 0)
            Dim loc As Point
            If gridInput(gridInput.Row, 0) = "Fd" Then
                loc = gridInput.PointToScreen(New Point(gridInput.Cols(1).Left, gridInput.Rows(gridInput.Row).Bottom))
                loc.Offset(pickF.Width \ -2, 0)
                pickF.Location = loc
            Else
                loc = gridInput.PointToScreen(New Point(gridInput.Cols(2).Left, gridInput.Rows(gridInput.Row).Bottom))
                loc.Offset(gridInput.Cols(2).Width * -1, 0)
                pickF.Location = loc
            End If
            pickF.Show()
        End If
    End Sub


    ''' <summary>
    ''' The allowed power depends on the usage, so the limit shown next to installed power is
    ''' refreshed whenever the usage changes.
    ''' </summary>
    Private Sub txtNamembnost_ValueChanged(ByVal sender As cTextBox) Handles txtNamembnost.ValueChanged
        If cSistem IsNot Nothing Then
            Cell_setComment("pSvetilk", cSistem.MocDovoljeno)
        End If
    End Sub

    Private Sub txtCona_ValueChanged(ByVal sender As cTextBox) Handles txtCona.ValueChanged
    End Sub

    ''' <summary>
    ''' Opens the zone picker under txtCona at the same width, seeded with the current zone id; it
    ''' sets PrikaziSamoOgrevane and turns OpcijaVse off.
    ''' </summary>
    Private Sub pickCona_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pickCona.Click
        Dim pickC As New pickCone()
        pickC.PrikaziSamoOgrevane = True
        pickC.OpcijaVse = False
        pickC.parControl = Me
        pickC.IdConaIn = cSistem.Item("idCona")
        pickC.Location = IzracunjaPozicijoZaPick(txtCona)
        pickC.Width = txtCona.Width
        pickC.Show()
    End Sub


    ''' <summary>
    ''' Recomputes the three result rows from cSistem, so cSistem must be set before this is called.
    ''' </summary>
    Public Sub NapolniIzracune()
        '13.1 spremenjeno; pretvorimo v Integer saj nimajo smisla decimalke
        Cell_setValue("Energija", CInt(cSistem.Energija))
        Cell_setValue("PrimarnaEnergija", CInt(cSistem.PrimarnaEnergija))
        Cell_setValue("CO2", cSistem.CO2)
    End Sub

    ''' <summary>
    ''' A double-click runs Edit only while the Edit button is visible, that is, when a row is
    ''' selected and no edit is in progress.
    ''' </summary>
    Private Sub gridSistemi_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridSistemi.DoubleClick
        If gridSistemi.RowSel > 0 AndAlso btnUredi.Visible Then
            btnUredi_Click(btnUredi, New System.EventArgs)
        End If
    End Sub

End Class
