' Lists records in gridMEI and shows the selected one as an MEI in the text boxes and in the two
' grids bound to its Energenti and Energentiso tables. It also lets the user create, edit, cancel,
' delete and print a record. PrikaziProjekte must run first so that MEISeznam exists. Selecting a
' row builds a fresh MEI from the hidden id in column 0 and passes it to PolniPodatkeOProjektu.
' OmogociVnosnaPolja switches between browsing and editing, and pNacin tells save and cancel
' whether a new or an existing record is open. The pgridEventEnabled and polniPodatke flags mute
' event handlers while the code itself rebinds data or fills fields.
Imports Syncfusion.Windows.Forms

Public Class cMEI
    ''' <summary>
    ''' Created only in PrikaziProjekte and bound to gridMEI; the save and delete handlers use it
    ''' without a null check.
    ''' </summary>
    Dim MEISeznam As MEISeznam
    ''' <summary>
    ''' When False, gridMEI_AfterSelChange returns at once, so rebinding or reloading the list
    ''' cannot load a record as a side effect.
    ''' </summary>
    Dim pgridEventEnabled As Boolean = True
    ''' <summary>
    ''' The record on screen; replaced on every selection and on btnNov, and set to Nothing after a
    ''' delete.
    ''' </summary>
    Public oMEI As MEI
    ''' <summary>
    ''' gridMEI.RowSel saved when btnNov starts, so cancel can return to it; -1 means no row was
    ''' selected.
    ''' </summary>
    Dim oldRowSel As Int16
    ''' <summary>
    ''' Mirrors the enabled state of the input fields; the location dialog reads it to decide
    ''' whether its apply button is shown.
    ''' </summary>
    Dim pEditMode As Boolean = False
    ''' <summary>
    ''' 1 while creating a record (btnNov), 0 while editing one (btnUredi); save and cancel branch
    ''' on it.
    ''' </summary>
    Dim pNacin As Byte
    Private plblFont As Font
    Dim tipiEnergentov As TipEnergent
    ''' <summary>
    ''' True while PolniPodatkeOProjektu writes to the fields, so the ValueChanged handlers of
    ''' txtZadnjeLeto and txtPovrsina neither write back to oMEI nor relabel the grids.
    ''' </summary>
    Dim polniPodatke As Boolean = False


    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()


    End Sub

    ''' <summary>
    ''' Loads and binds the list only on the first call; later calls leave the existing binding
    ''' untouched.
    ''' </summary>
    Public Sub PrikaziProjekte()
        If MEISeznam Is Nothing Then
            ' Binding and formatting move the selection, which would otherwise construct and
            ' display an MEI before the user picks anything.
            pgridEventEnabled = False
            MEISeznam = New MEISeznam
            MEISeznam.PridobiIzkaznice()
            gridMEI.DataSource = MEISeznam
            formatiranjeSeznamaMEI()
            pgridEventEnabled = True
        End If
    End Sub

    ''' <summary>
    ''' Hides the id column, which later code still reads through Item(0). Drawing is paused while
    ''' the layout changes, and the selection is then cleared so that no record is loaded at start.
    ''' </summary>
    Private Sub formatiranjeSeznamaMEI()
        With gridMEI
            .Redraw = False
            .Cols(0).Visible = False
            .Cols(1).Width = 210
            .Redraw = True
            .Select(-1, 1, True)
        End With

    End Sub

    ''' <summary>
    ''' Row 0 is the header, so only RowSel &gt; 0 is a real record; selecting nothing hides the
    ''' edit and delete buttons.
    ''' </summary>
    Private Sub gridMEI_AfterSelChange(ByVal sender As System.Object, ByVal e As C1.Win.C1FlexGrid.RangeEventArgs) Handles gridMEI.AfterSelChange
        If Not pgridEventEnabled Then Return
        If gridMEI.RowSel > 0 Then
            If Not pnlVsebina.Visible Then pnlVsebina.Visible = True
            ' The id is read from the hidden column 0 of the selected grid row, and a new MEI is
            ' constructed on every selection.
            oMEI = New MEI(CInt(gridMEI.Rows(gridMEI.RowSel).Item(0)))

            PolniPodatkeOProjektu(oMEI)

            If Not btnUredi.Visible Then
                btnUredi.Visible = True
                btnBrisi.Visible = True
            End If
        Else
            If btnUredi.Visible Then
                btnUredi.Visible = False
                btnBrisi.Visible = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' Copies a record into the fields and then rebinds both grids. The grid formatting reads
    ''' txtZadnjeLeto, so the fields must be filled before the format calls. A record that is not
    ''' Valid clears every field and sets the last year to one less than the current year.
    ''' </summary>
    Private Sub PolniPodatkeOProjektu(ByVal pMEI As MEI)
        polniPodatke = True
        ' Each load returns to the first tab.
        tabProjekt.SelectedIndex = 0
        If pMEI.Valid Then
            txtNaziv.MyText = pMEI("Stavba")
            txtLeto.MyText = pMEI("Leto")
            txtUlica.MyText = pMEI("Ulica")
            txtKraj.MyText = pMEI("Kraj")
            txtKatastrskaObcina.MyText = pMEI("KatastrskaObcina")
            ' Database nulls in the optional fields become empty text; btnPotrdi_Click turns empty
            ' text back into DBNull.
            txtLokacijaX.MyText = IIf(pMEI("LokacijaX") Is DBNull.Value, "", pMEI("LokacijaX"))
            txtLokacijaY.MyText = IIf(pMEI("LokacijaY") Is DBNull.Value, "", pMEI("LokacijaY"))
            txtNamembnost.MyText = pMEI("Namembnost")
            txtParcelnaSt.MyText = pMEI("Parcela")
            txtPovrsina.MyText = pMEI("Povrsina")
            txtStElaborata.MyText = pMEI("StElaborata")
            txtIzdelovalec.MyText = pMEI("Izdelovalec")
            txtIzd.MyText = IIf(IsDBNull(pMEI("IzdEI")), "", pMEI("IzdEI"))
            txtIzdOdg.MyText = IIf(IsDBNull(pMEI("IzdOdgEI")), "", pMEI("IzdOdgEI"))
            txtIzdSt.MyText = IIf(IsDBNull(pMEI("IzdOdgStEI")), "", pMEI("IzdOdgStEI"))
            txtIzde.MyText = IIf(IsDBNull(pMEI("IzdeEI")), "", pMEI("IzdeEI"))
            txtIzdeSt.MyText = IIf(IsDBNull(pMEI("IzdeStEI")), "", pMEI("IzdeStEI"))
            txtZadnjeLeto.MyText = pMEI("ZadnjeLetoVnos")

            ' Run only for a valid record, after its fields are shown; every later change to
            ' either table runs it again.
            pMEI.AnalizaPodatkov()
        Else
            txtNaziv.MyText = ""
            txtLeto.MyText = ""
            txtUlica.MyText = ""
            txtKraj.MyText = ""
            txtKatastrskaObcina.MyText = ""
            txtLokacijaX.MyText = ""
            txtLokacijaY.MyText = ""
            txtNamembnost.MyText = ""
            txtParcelnaSt.MyText = ""
            txtPovrsina.MyText = ""
            txtStElaborata.MyText = ""
            txtIzdelovalec.MyText = ""
            txtIzd.MyText = ""
            txtIzdOdg.MyText = ""
            txtIzdSt.MyText = ""
            txtIzde.MyText = ""
            txtIzdeSt.MyText = ""
            txtZadnjeLeto.MyText = CStr(Year(Today) - 1)
        End If


        ' Every rebinding is followed by its format call, which addresses the bound columns by
        ' position.
        gridEnergenti.DataSource = pMEI.Energenti
        formatGridEnergenti()
        gridEnergentiSo.DataSource = pMEI.Energentiso
        formatGridEnergentiSo()
        polniPodatke = False
    End Sub

    ''' <summary>
    ''' Builds a two-row header. Columns 3 and 9 to 15 merge down both header rows, and columns 4 to
    ''' 6 share a group caption in row 0 with year labels in row 1. Columns 0 to 2, 7, 8 and 16 to
    ''' 18 are hidden; column 0 holds the key used by Rows.Find. The indexes must match the column
    ''' order of Energenti.
    ''' </summary>
    Private Sub formatGridEnergenti()
        With Me.gridEnergenti
            .Rows(1).Height = 25
            .Rows(1).Height = 25
            ' Merging must be allowed on row 0, otherwise the group caption over columns 4 to 6
            ' would not span them.
            .Rows(0).AllowMerging = True


            .Cols(0).Visible = False
            .Cols(1).Visible = False
            .Cols(2).Visible = False
            .Cols(3).Width = 120
            .Cols(3).AllowMerging = True
            Dim r As C1.Win.C1FlexGrid.CellRange = .GetCellRange(0, 3, 1, 3)
            r.StyleDisplay.TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.LeftTop
            r.Data = "Energent"
            ' Labels the three quantity columns with the last entered year and the two before it:
            ' 2023 in txtZadnjeLeto gives 2021, 2022, 2023. CInt throws if the field is not
            ' numeric.
            Dim leto As Integer = CInt(txtZadnjeLeto.MyText) - 2
            For col As Integer = 4 To 6
                .Cols(col).Width = 60
                .Cols(col).Caption = leto
                .Item(1, col) = CStr(leto)
                leto += 1

            Next
            .Cols(7).Visible = False
            .Cols(8).Visible = False
            .Cols(9).Width = 80
            .Cols(9).AllowMerging = True
            r = .GetCellRange(0, 9, 1, 9)
            r.Data = "Zgorevalna toplota"

            .Cols(10).Width = 55
            .Cols(10).AllowMerging = True
            r = .GetCellRange(0, 10, 1, 10)
            r.StyleDisplay.WordWrap = True
            r.Data = "Faktor primarne energije"

            .Cols(11).Width = 60
            .Cols(11).AllowMerging = True
            r = .GetCellRange(0, 11, 1, 11)
            r.Data = "Specifične emisije CO2"

            .Cols(12).Width = 50
            .Cols(12).AllowMerging = True
            r = .GetCellRange(0, 12, 1, 12)
            r.Data = "Delež OVE" & vbLf & "%"

            .Cols(13).Width = 60
            .Cols(13).AllowMerging = True
            r = .GetCellRange(0, 13, 1, 13)
            r.Data = "Porabljeno na stavbi" & vbLf & "%"

            .Cols(14).Width = 65
            ' The "#0" format shows the computed totals as whole numbers.
            .Cols(14).Format = "#0"

            .Cols(14).AllowMerging = True
            r = .GetCellRange(0, 14, 1, 14)
            r.Data = "Primarna energija kWh/a"

            .Cols(15).Width = 63
            .Cols(15).Format = "#0"
            .Cols(15).AllowMerging = True
            r = .GetCellRange(0, 15, 1, 15)
            r.Data = "Emisije CO2" & vbLf & "kg/a"


            .Cols(16).Visible = False
            .Cols(17).Visible = False
            .Cols(18).Visible = False
            ' Written last so that the row 0 span over columns 4 to 6 carries the group caption.
            r = .GetCellRange(0, 4, 0, 6)
            r.Data = "Količina porabljena energenta"
            .Select(-1, 1, True)
        End With
    End Sub

    ''' <summary>
    ''' Same header scheme as formatGridEnergenti, but this table has six result columns (13 to 18),
    ''' so the trailing hidden columns are 19 to 21.
    ''' </summary>
    Private Sub formatGridEnergentiSo()
        With Me.gridEnergentiSo
            .Rows(1).Height = 25
            .Rows(1).Height = 25
            .Rows(0).AllowMerging = True

            .Cols(0).Visible = False
            .Cols(1).Visible = False
            .Cols(2).Visible = False
            .Cols(3).Width = 120
            .Cols(3).AllowMerging = True
            Dim r As C1.Win.C1FlexGrid.CellRange = .GetCellRange(0, 3, 1, 3)
            r.StyleDisplay.TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.LeftTop
            r.Data = "Energent"
            ' Same year labelling as in formatGridEnergenti, so both tables show the same three
            ' years.
            Dim leto As Integer = CInt(txtZadnjeLeto.MyText) - 2
            For col As Integer = 4 To 6
                .Cols(col).Width = 60
                .Cols(col).Caption = leto
                .Item(1, col) = CStr(leto)
                leto += 1
            Next
            .Cols(7).Visible = False
            .Cols(8).Visible = False
            .Cols(9).Width = 80
            .Cols(9).AllowMerging = True
            r = .GetCellRange(0, 9, 1, 9)
            r.Data = "Zgorevalna toplota"

            .Cols(10).Width = 55
            .Cols(10).AllowMerging = True
            r = .GetCellRange(0, 10, 1, 10)
            r.StyleDisplay.WordWrap = True
            r.Data = "Faktor primarne energije"

            .Cols(11).Width = 60
            .Cols(11).AllowMerging = True
            r = .GetCellRange(0, 11, 1, 11)
            r.Data = "Specifične emisije CO2"

            .Cols(12).Width = 50
            .Cols(12).AllowMerging = True
            r = .GetCellRange(0, 12, 1, 12)
            r.Data = "Delež OVE" & vbLf & "%"

            .Cols(13).Width = 65
            .Cols(13).AllowMerging = True
            r = .GetCellRange(0, 13, 1, 13)
            r.Data = "Pretvorjeno v toploto %"

            .Cols(14).Width = 65
            .Cols(14).AllowMerging = True
            r = .GetCellRange(0, 14, 1, 14)
            r.Data = "Pretvorjeno v elektriko %"

            .Cols(15).Width = 65
            .Cols(15).AllowMerging = True
            r = .GetCellRange(0, 15, 1, 15)
            r.Data = "Iz stavbe odvedena toplota"

            .Cols(16).Width = 65
            .Cols(16).AllowMerging = True
            r = .GetCellRange(0, 16, 1, 16)
            r.Data = "Iz stavbe odvedena elektrika"

            .Cols(17).Width = 65
            .Cols(17).Format = "#0"
            .Cols(17).AllowMerging = True
            r = .GetCellRange(0, 17, 1, 17)

            r.Data = "Primarna energija kWh"

            .Cols(18).Width = 63
            .Cols(18).Format = "#0"

            .Cols(18).AllowMerging = True
            r = .GetCellRange(0, 18, 1, 18)
            r.Data = "Emisije CO2" & vbLf & "kg"


            .Cols(19).Visible = False
            .Cols(20).Visible = False
            .Cols(21).Visible = False
            r = .GetCellRange(0, 4, 0, 6)
            r.Data = "Količina porabljena energenta"
            .Select(-1, 1, True)

        End With

    End Sub

    ''' <summary>
    ''' Returns the screen point just below the lower-left corner of the text box. Location is
    ''' relative to the parent, so the parent converts it; this point places the picker popups under
    ''' their field.
    ''' </summary>
    Private Function IzracunjaPozicijoZaPick(ByVal txt As cTextBox) As Point
        Dim p As Point = txt.Parent.PointToScreen(txt.Location)
        p.Offset(0, txt.Height)
        Return p
    End Function


    ''' <summary>
    ''' Opens a non-modal picker that starts from the current id. The choice comes back through
    ''' RefreshObcinaCallBackFn rather than a return value, and the popup is as wide as the text
    ''' box.
    ''' </summary>
    Private Sub pickObcina_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pickObcina.Click
        Dim frm As pickObcina = New pickObcina
        frm.RefreshPodatki = AddressOf RefreshObcinaCallBackFn
        frm.IdKatastrskaObcinaIn = CInt(oMEI("idKatastrskaObcina"))
        frm.Location = Me.IzracunjaPozicijoZaPick(txtKatastrskaObcina)
        frm.Width = txtKatastrskaObcina.Width
        frm.Show()

    End Sub

    ''' <summary>
    ''' Stores the picked id on the record and shows the name; the rest is saved only by
    ''' btnPotrdi_Click.
    ''' </summary>
    Private Sub RefreshObcinaCallBackFn(ByVal Id As Integer, ByVal naziv As String)
        oMEI("idKatastrskaObcina") = Id
        txtKatastrskaObcina.MyText = naziv
    End Sub

    ''' <summary>
    ''' Starts a new record. The current row is remembered for cancel, the blank MEI fills the
    ''' fields, and edit mode is entered. Clearing the list selection then fires AfterSelChange,
    ''' which finds no row and leaves the edit and delete buttons hidden.
    ''' </summary>
    Private Sub btnNov_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNov.Click
        oldRowSel = CShort(gridMEI.RowSel)
        pNacin = 1
        oMEI = New MEI(True)
        PolniPodatkeOProjektu(oMEI)
        OmogociVnosnaPolja(True)
        If Not pnlVsebina.Visible Then pnlVsebina.Visible = True
        txtNaziv.Focus()
        gridMEI.Select(-1, 1, True)
    End Sub

    ''' <summary>
    ''' Enables or disables all inputs, the picker buttons and the table buttons together. It
    ''' records the mode in pEditMode, shows either the browse or the save/cancel buttons, and locks
    ''' the list and the parent's left panel while editing so that no other record can be opened
    ''' mid-edit.
    ''' </summary>
    Private Sub OmogociVnosnaPolja(ByVal omogoci As Boolean)
        txtNaziv.Enabled = omogoci
        txtLeto.Enabled = omogoci
        txtUlica.Enabled = omogoci
        txtKraj.Enabled = omogoci
        txtKatastrskaObcina.Enabled = omogoci
        txtNamembnost.Enabled = omogoci
        txtLokacijaX.Enabled = omogoci
        txtLokacijaY.Enabled = omogoci
        txtLokacijaX.Enabled = omogoci
        txtLokacijaY.Enabled = omogoci
        txtParcelnaSt.Enabled = omogoci
        pickObcina.Visible = omogoci
        pickNamembnost.Visible = omogoci
        txtStElaborata.Enabled = omogoci
        txtIzdelovalec.Enabled = omogoci
        txtIzd.Enabled = omogoci
        txtIzdOdg.Enabled = omogoci
        txtIzdSt.Enabled = omogoci
        txtIzde.Enabled = omogoci
        txtIzdeSt.Enabled = omogoci
        txtPovrsina.Enabled = omogoci
        txtZadnjeLeto.Enabled = omogoci

        pEditMode = omogoci

        gridEnergenti.Enabled = omogoci
        ' Column 0 gets a ComboList only while editing and loses it when editing ends.
        If omogoci Then
            gridEnergenti.Cols(0).ComboList = "..."
        Else
            gridEnergenti.Cols(0).ComboList = ""
        End If


        btnDodajE.Visible = omogoci
        btnBrisiE.Visible = omogoci
        btnDodajESO.Visible = omogoci
        btnBrisiESO.Visible = omogoci
        btnUrediE.Visible = omogoci
        btnUrediESO.Visible = omogoci
        SkrijGumbeAkcija(Not omogoci)
        Navigator(Not omogoci)
    End Sub

    ''' <summary>
    ''' Checks only direct children of tPageProjekt whose runtime type name is exactly "cTextBox"
    ''' and that have CheckInput set. The first one that is empty or all spaces shows its
    ''' ErrorMessage, takes focus and ends the scan, so at most one message appears.
    ''' </summary>
    Private Function PreveriPodatke() As Boolean
        Dim txtBox As cTextBox
        Dim PodatkiOK As Boolean = True
        For i As Int16 = 0 To tPageProjekt.Controls.Count - 1
            If tPageProjekt.Controls(i).GetType.Name = "cTextBox" Then
                txtBox = CType(tPageProjekt.Controls(i), cTextBox)
                If txtBox.CheckInput Then
                    If Trim(txtBox.MyText) = "" Then
                        MsgBox(txtBox.ErrorMessage, MsgBoxStyle.Critical, "Napaka")
                        txtBox.Focus()
                        PodatkiOK = False
                        Exit For
                    End If
                End If
            End If
        Next
        Return PodatkiOK
    End Function

    ''' <summary>
    ''' After validation, copies the fields into oMEI and stores both tables as XML strings, then
    ''' saves. A new record reloads the whole list, while an edited one only updates the name cell
    ''' of its list row. Edit mode ends only if Shrani succeeds; on an exception the user stays in
    ''' edit mode with the data intact.
    ''' </summary>
    Private Sub btnPotrdi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPotrdi.Click
        If PreveriPodatke() Then
            oMEI("Stavba") = txtNaziv.MyText
            oMEI("Leto") = txtLeto.MyText
            oMEI("Ulica") = txtUlica.MyText
            oMEI("Kraj") = txtKraj.MyText
            oMEI("Parcela") = txtParcelnaSt.MyText
            oMEI("StElaborata") = txtStElaborata.MyText
            oMEI("Izdelovalec") = txtIzdelovalec.MyText
            oMEI("Povrsina") = CDbl(txtPovrsina.MyText)
            oMEI("ZadnjeLetoVnos") = txtZadnjeLeto.MyText
            oMEI("Datum") = Today

            ' Empty optional coordinates are saved as database nulls, and anything else goes
            ' through CInt.
            If txtLokacijaX.MyText = "" Then
                oMEI("LokacijaX") = DBNull.Value
            Else
                oMEI("LokacijaX") = CInt(txtLokacijaX.MyText)
            End If

            If txtLokacijaY.MyText = "" Then
                oMEI("LokacijaY") = DBNull.Value
            Else
                oMEI("LokacijaY") = CInt(txtLokacijaY.MyText)
            End If

            oMEI("IzdEI") = txtIzd.MyText
            oMEI("IzdOdgEI") = txtIzdOdg.MyText
            oMEI("IzdOdgStEI") = txtIzdSt.MyText
            oMEI("IzdeEI") = txtIzde.MyText
            oMEI("IzdeStEI") = txtIzdeSt.MyText

            Dim serializer As System.Xml.Serialization.XmlSerializer
            Dim settings As System.Xml.XmlWriterSettings = New System.Xml.XmlWriterSettings
            ' Without indentation or newline handling the serialized table stays a single-line
            ' string in the XML field.
            settings.Indent = False
            settings.NewLineHandling = Xml.NewLineHandling.None
            Dim sw As New System.IO.StringWriter
            Dim xw As Xml.XmlWriter = Xml.XmlWriter.Create(sw, settings)


            serializer = New System.Xml.Serialization.XmlSerializer(GetType(DataTable))
            serializer.Serialize(xw, oMEI.Energenti)
            oMEI("XML") = sw.ToString()


            ' A fresh writer is needed because the first one already holds the complete document
            ' for Energenti; the serializer is reused since the type is the same.
            sw = New System.IO.StringWriter
            xw = Xml.XmlWriter.Create(sw, settings)
            serializer.Serialize(xw, oMEI.Energentiso)
            oMEI("XMLSO") = sw.ToString()


            Try
                oMEI.Shrani()
                If pNacin = 1 Then
                    ' The reload would otherwise fire selection events mid-rebind; the Select
                    ' afterwards runs with events on, so row 1, the first data row, loads whatever
                    ' record the reloaded list places there.
                    pgridEventEnabled = False
                    MEISeznam.PridobiIzkaznice()
                    pgridEventEnabled = True
                    gridMEI.Select(1, 1, False)
                Else
                    ' Rows.Find needs a primary key on MEISeznam; the key is the id from the
                    ' hidden column 0 of the selected row.
                    Dim row As DataRow = MEISeznam.Rows.Find(gridMEI.Rows(gridMEI.RowSel)(0))
                    row(1) = oMEI("Stavba")

                End If
                OmogociVnosnaPolja(False)
            Catch Ex As Exception
                MsgBox(Ex.Message, MsgBoxStyle.Critical, "Napaka")
            End Try

        End If
    End Sub

    ''' <summary>
    ''' Same popup pattern as pickObcina_Click, with the picker opened in PrikazVConi mode and its
    ''' result returned through RefreshNamembnostCallBackFn.
    ''' </summary>
    Private Sub pickNamembnost_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pickNamembnost.Click
        Dim frm As pickNamembnost = New pickNamembnost(NamembnostCone.ePrikaz.PrikazVConi)
        frm.RefreshPodatki = AddressOf RefreshNamembnostCallBackFn
        frm.IdNamembnostIn = CInt(oMEI("idNamembnost"))
        frm.Location = Me.IzracunjaPozicijoZaPick(txtNamembnost)
        frm.Width = txtNamembnost.Width
        frm.Show()


    End Sub

    Private Sub RefreshNamembnostCallBackFn(ByVal Id As Integer, ByVal naziv As String)
        oMEI("idNamembnost") = Id
        txtNamembnost.MyText = naziv
    End Sub

    ''' <summary>
    ''' The label changes colour on hover and back on leave, which marks it as clickable.
    ''' </summary>
    Private Sub lblLokacija_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblLokacija.MouseEnter
        lblLokacija.ForeColor = Color.FromArgb(82, 138, 194)
    End Sub

    Private Sub lblLokacija_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblLokacija.MouseLeave
        lblLokacija.ForeColor = Color.DimGray
    End Sub

    ''' <summary>
    ''' Opens the location dialog modally. Its apply button appears only in edit mode, and a Yes
    ''' result copies the coordinates into the text boxes only, so they reach the record on save.
    ''' </summary>
    Private Sub lblLokacija_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblLokacija.Click
        Dim frm As New frmLokacijaInfo
        frm.btnUporabi.Visible = pEditMode
        Dim res As DialogResult = frm.ShowDialog()
        If res = System.Windows.Forms.DialogResult.Yes Then
            txtLokacijaX.MyText = frm.lokacijaX.ToString
            txtLokacijaY.MyText = frm.lokacijaY.ToString
        End If
    End Sub

    ''' <summary>
    ''' Edits the record already loaded; pNacin 0 makes save update one list row and makes cancel
    ''' reload from the store.
    ''' </summary>
    Private Sub btnUredi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUredi.Click
        pNacin = 0
        OmogociVnosnaPolja(True)
        txtNaziv.Focus()
    End Sub

    ''' <summary>
    ''' For a new record, reselecting the old row fires AfterSelChange, which builds that record
    ''' again and drops the unsaved one; with no old row the panel is hidden. For an edit,
    ''' PonovnoPridobi reloads the record, which is then shown again.
    ''' </summary>
    Private Sub btnPreklici_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreklici.Click
        If pNacin = 1 Then
            If oldRowSel < 0 Then
                pnlVsebina.Visible = False
            End If
            gridMEI.Select(oldRowSel, 1, True)
        Else
            oMEI.PonovnoPridobi()
            PolniPodatkeOProjektu(oMEI)
        End If

        OmogociVnosnaPolja(False)
        ' OmogociVnosnaPolja(False) shows the edit and delete buttons unconditionally, so they are
        ' hidden again when no record ended up selected.
        If pNacin = 1 AndAlso oldRowSel < 0 Then
            btnUredi.Visible = False
            btnBrisi.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Casts the grandparent to OsnovniMEI; the cast throws if the control is hosted anywhere else.
    ''' </summary>
    Private Sub Navigator(ByVal omogoci As Boolean)
        gridMEI.Enabled = omogoci

        Dim nav As OsnovniMEI = CType(Parent.Parent, OsnovniMEI)
        nav.pnlLeft.Enabled = omogoci
    End Sub


    ''' <summary>
    ''' True shows the browse buttons and hides save and cancel; False does the reverse, so exactly
    ''' one set is visible.
    ''' </summary>
    Private Sub SkrijGumbeAkcija(ByVal prikazi As Boolean)
        btnNov.Visible = prikazi
        btnUredi.Visible = prikazi
        btnBrisi.Visible = prikazi
        btnPotrdi.Visible = Not prikazi
        btnPreklici.Visible = Not prikazi
    End Sub

    ''' <summary>
    ''' Deletes in storage first; if that throws, the message is shown and the list is left as it
    ''' was. Only after success is the list row removed by its id, the selection cleared, oMEI
    ''' dropped and the panel hidden.
    ''' </summary>
    Private Sub btnBrisi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrisi.Click
        If MsgBox("Brisali boste izbran projekt. Nadaljujem?", MsgBoxStyle.YesNo, "Brisanje projekta") = MsgBoxResult.Yes Then
            Try
                oMEI.Brisi()
            Catch Ex As Exception
                MsgBox(Ex.Message, MsgBoxStyle.Critical, "Napaka")
                Return
            End Try

            Dim row As DataRow = MEISeznam.Rows.Find(gridMEI.Rows(gridMEI.RowSel)(0))
            MEISeznam.Rows.Remove(row)
            gridMEI.Select(-1, -1, True)
            oMEI = Nothing
            pnlVsebina.Visible = False
        End If

    End Sub


    Private Sub cMEI_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


    End Sub


    ''' <summary>
    ''' Sorting moves rows, so the current record's row is found again by searching column 0 for its
    ''' id and reselected.
    ''' </summary>
    Private Sub gridProjekti_AfterSort(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.SortColEventArgs) Handles gridMEI.AfterSort
        If oMEI Is Nothing Then Return
        Dim rowIndex As Integer
        rowIndex = gridMEI.FindRow(oMEI.Id, 0, 0, False)
        gridMEI.Select(rowIndex, 1, False)

    End Sub


    Private Sub gridEnergenti_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles gridEnergenti.AfterEdit

    End Sub

    ''' <summary>
    ''' Edits a new Energent in a modal dialog that also gets the record and the last year. Only on
    ''' OK is a row created from it, added to Energenti and the analysis rerun; cancelling adds
    ''' nothing.
    ''' </summary>
    Private Sub btnDodajE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDodajE.Click
        Dim frmE As New frmEnergent
        Dim oE As New Energent
        frmE.pEnergent = oE
        frmE.oMei = oMEI
        frmE.LetoIn = CInt(txtZadnjeLeto.MyText)
        Dim res As DialogResult = frmE.ShowDialog
        If res = Windows.Forms.DialogResult.OK Then
            Dim row As DataRow = oMEI.Energenti.NewRow
            oE.PopulateRow(row)
            oMEI.Energenti.Rows.Add(row)
            autoSizeRows()
            oMEI.AnalizaPodatkov()
        End If
    End Sub

    ''' <summary>
    ''' Sizes every data row, starting at row 2 to skip the two header rows.
    ''' </summary>
    Private Sub autoSizeRows()
        gridEnergenti.AutoSizeRows(2, 0, gridEnergenti.Rows.Count - 1, gridEnergenti.Cols.Count - 1, 0, C1.Win.C1FlexGrid.AutoSizeFlags.None)

    End Sub

    Private Sub autoSizeRowsSO()
        gridEnergentiSo.AutoSizeRows(2, 0, gridEnergentiSo.Rows.Count - 1, gridEnergentiSo.Cols.Count - 1, 0, C1.Win.C1FlexGrid.AutoSizeFlags.None)

    End Sub

    ''' <summary>
    ''' Row 0 is a header, so RowSel &lt; 1 means no data row. The row is found by the key in column
    ''' 0, and a key that is not found deletes nothing.
    ''' </summary>
    Private Sub btnBrisiE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrisiE.Click
        If gridEnergenti.RowSel < 1 Then Return
        Dim row As DataRow = oMEI.Energenti.Rows.Find(gridEnergenti.Item(gridEnergenti.RowSel, 0))
        If row Is Nothing Then Return

        oMEI.Energenti.Rows.Remove(row)
        oMEI.AnalizaPodatkov()
    End Sub

    ''' <summary>
    ''' Same flow as btnDodajE_Click, for EnergentSO rows in Energentiso.
    ''' </summary>
    Private Sub btnDodajESO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDodajESO.Click
        Dim frmE As New frmEnergentSO
        Dim oE As New EnergentSO
        frmE.pEnergent = oE
        frmE.oMei = oMEI
        frmE.LetoIn = CInt(txtZadnjeLeto.MyText)
        Dim res As DialogResult = frmE.ShowDialog
        If res = Windows.Forms.DialogResult.OK Then
            Dim row As DataRow = oMEI.Energentiso.NewRow
            oE.PopulateRow(row)
            oMEI.Energentiso.Rows.Add(row)
            autoSizeRowsSO()
            oMEI.AnalizaPodatkov()
        End If
    End Sub

    ''' <summary>
    ''' Same guard and lookup as btnBrisiE_Click, on Energentiso.
    ''' </summary>
    Private Sub btnBrisiESO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrisiESO.Click
        If gridEnergentiSo.RowSel < 1 Then Return
        Dim row As DataRow = oMEI.Energentiso.Rows.Find(gridEnergentiSo.Item(gridEnergentiSo.RowSel, 0))
        If row Is Nothing Then Return

        oMEI.Energentiso.Rows.Remove(row)
        oMEI.AnalizaPodatkov()
    End Sub

    ''' <summary>
    ''' Relabels the row 1 year cells of columns 4 to 6 in both grids while the user types, without
    ''' reformatting. It is skipped during loading and for text that is not an integer; "2024" gives
    ''' 2022, 2023, 2024.
    ''' </summary>
    Private Sub txtZadnjeLeto_ValueChanged(ByVal sender As cTextBox) Handles txtZadnjeLeto.ValueChanged
        If polniPodatke Then Return
        Dim leto As Integer
        If Not Integer.TryParse(txtZadnjeLeto.MyText, leto) Then Return
        leto -= 2
        For col As Integer = 4 To 6
            gridEnergenti.Item(1, col) = CStr(leto)
            gridEnergentiSo.Item(1, col) = CStr(leto)
            leto += 1

        Next
    End Sub

    ''' <summary>
    ''' Printing needs a non-zero area. The analysis is rerun first so the non-modal print form gets
    ''' current figures.
    ''' </summary>
    Private Sub btnTiskaj_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTiskaj.Click
        If oMEI("Povrsina") = 0 Then
            MsgBox("Kondicionirana površina mora biti večja od 0", MsgBoxStyle.Information, "Napaka")
            Return
        End If
        oMEI.AnalizaPodatkov()
        Dim frm As New frmPrintMEI(oMEI)
        frm.Show()
    End Sub

    ''' <summary>
    ''' Wraps the selected row in an Energent for the dialog and, on OK, writes the result back into
    ''' the same row, so no row is added or removed.
    ''' </summary>
    Private Sub btnUrediE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUrediE.Click
        If gridEnergenti.RowSel < 1 Then Return
        Dim row As DataRow = oMEI.Energenti.Rows.Find(gridEnergenti.Item(gridEnergenti.RowSel, 0))
        Dim frmE As New frmEnergent
        Dim oE As New Energent(row)
        frmE.pEnergent = oE
        frmE.oMei = oMEI
        frmE.LetoIn = CInt(txtZadnjeLeto.MyText)
        Dim res As DialogResult = frmE.ShowDialog
        If res = Windows.Forms.DialogResult.OK Then
            oE.PopulateRow(row)
            oMEI.AnalizaPodatkov()
        End If
    End Sub

    ''' <summary>
    ''' Same as btnUrediE_Click, for Energentiso with EnergentSO.
    ''' </summary>
    Private Sub btnUrediESO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUrediESO.Click
        If gridEnergentiSo.RowSel < 1 Then Return
        Dim row As DataRow = oMEI.Energentiso.Rows.Find(gridEnergentiSo.Item(gridEnergentiSo.RowSel, 0))
        Dim frmE As New frmEnergentSO
        Dim oE As New EnergentSO(row)
        frmE.pEnergent = oE
        frmE.oMei = oMEI
        frmE.LetoIn = CInt(txtZadnjeLeto.MyText)
        Dim res As DialogResult = frmE.ShowDialog
        If res = Windows.Forms.DialogResult.OK Then
            oE.PopulateRow(row)
            oMEI.AnalizaPodatkov()
        End If
    End Sub

    ''' <summary>
    ''' Writes the area straight into oMEI while typing, so printing and the analysis see it before
    ''' saving. Text that is not numeric stores 0, which btnTiskaj_Click rejects.
    ''' </summary>
    Private Sub txtPovrsina_ValueChanged(ByVal sender As cTextBox) Handles txtPovrsina.ValueChanged
        If polniPodatke Then Return
        If IsNumeric(txtPovrsina.MyText) Then
            oMEI("Povrsina") = txtPovrsina.MyText
        Else
            oMEI("Povrsina") = 0
        End If
    End Sub

    ''' <summary>
    ''' The edit buttons are visible only in edit mode, so a double-click opens the editor only
    ''' while editing.
    ''' </summary>
    Private Sub gridEnergenti_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridEnergenti.DoubleClick
        If btnUrediE.Visible Then
            btnUrediE_Click(btnUrediE, e)
        End If
    End Sub

    Private Sub gridEnergentiSo_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridEnergentiSo.DoubleClick
        If btnUrediESO.Visible Then
            btnUrediESO_Click(btnUrediESO, e)
        End If
    End Sub
End Class
