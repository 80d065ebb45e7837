' A picker form lists the zones of the selected project in a checked list box, lets the user check
' several, and writes the checked ids and names back to the control that opened it. On load it
' fills the zone table with one of three fetches, can drop one zone, can add an "all zones" row,
' binds the list and pre-checks the ids in IdConaIn. On confirm, the checked ids and names are
' joined into comma-separated strings and stored in the opener's data, chosen by the opener's
' runtime type name. Callers must set the properties before showing the form, because Load reads
' them.
Imports System.Windows.Forms

Public Class pickConeMulti


    Private pCone As cone
    Private pIdConaIn As String = ""
    Private pParControl As Control
    Private pPrenos As Boolean = False

    Private kolona As Short = 2
    ''' <summary>
    ''' -1 means no zone is hidden; any other value is compared with column 0 of each row on load.
    ''' </summary>
    Private pNePrikaziCone As Int32 = -1
    Public Property IdConaIn() As String
        Get
            Return pIdConaIn
        End Get
        Set(ByVal value As String)
            pIdConaIn = value
        End Set
    End Property

    Public WriteOnly Property parControl() As Control
        Set(ByVal value As Control)
            pParControl = value
        End Set
    End Property

    Public WriteOnly Property NePrikaziCone As Int32
        Set(ByVal value As Int32)
            pNePrikaziCone = value
        End Set
    End Property

    Private pOpcijaVse As Boolean = False
    Public Property OpcijaVse() As Boolean
        Get
            Return pOpcijaVse
        End Get
        Set(ByVal value As Boolean)
            pOpcijaVse = value
        End Set
    End Property

    Private preveriVisino As Boolean = False


    ''' <summary>
    ''' Takes priority over PrikaziSamoOgrevane: when it is non-empty, only these ids are fetched
    ''' and the heated-only flag is ignored.
    ''' </summary>
    Private pPrikaziSamoNastete As String
    Public Property PrikaziSamoNastete As String
        Get
            Return pPrikaziSamoNastete
        End Get
        Set(ByVal value As String)
            pPrikaziSamoNastete = value
        End Set
    End Property

    Public PrikaziSamoOgrevane As Boolean = False

    Public PovezanaZaKonstrukcije As Boolean = False

    Private Sub pickCone_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        pCone = New cone(skupni.izbraniProjekt)

        ' In VB a Nothing string compares equal to "", so leaving this property unset falls
        ' through to the other fetches.
        If pPrikaziSamoNastete <> "" Then
            pCone.PridobiPoVecId(pPrikaziSamoNastete)
        Else
            If PrikaziSamoOgrevane Then
                pCone.PridobiSamoOgrevane()
            Else
                pCone.Pridobi()
            End If
        End If

        If pNePrikaziCone > -1 Then

            For i As Short = 0 To pCone.Rows.Count - 1
                ' Exit For stops after the first match, so at most one row is removed and the loop
                ' never reads indexes that shifted after RemoveAt.
                If pCone.Rows(i).Item(0) = pNePrikaziCone Then
                    pCone.Rows.RemoveAt(i)
                    Exit For
                End If
            Next

        End If

        If pOpcijaVse Then

            Dim drNeto As DataRow = pCone.NewRow

            ' The synthetic row has id 0 and sits at index 0; it carries the net volume and net
            ' area totals of all zones.
            drNeto.Item(0) = 0
            drNeto.Item(1) = "Vse cone"
            drNeto.Item(2) = pCone.NetoVolumenVseh
            drNeto.Item(3) = pCone.NetoPovrsinaVseh

            pCone.Rows.InsertAt(drNeto, 0)

        End If

        clbCone.DataSource = pCone
        clbCone.DisplayMember = "Naziv"
        clbCone.ValueMember = "idCona"

        kolona = 1

        If Not pIdConaIn = "" Then
            ' For example, "3,7" splits into {"3","7"}. Each list item's idCona is checked if it
            ' is in that set and unchecked otherwise.
            Dim selectedValues() As String = pIdConaIn.Split(",")

            For i = 0 To clbCone.Items.Count - 1
                If selectedValues.Contains(clbCone.Items(i).Item("idCona")) Then
                    clbCone.SetItemChecked(i, True)

                Else
                    clbCone.SetItemChecked(i, False)
                End If
            Next
        End If

    End Sub

    Private Sub btnPotrdi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPotrdi.Click

        If Not pParControl Is Nothing Then

            Dim sc As String = ""
            Dim sn As String = ""

            ' For example, checked ids 3 and 7 named A and B give sc "3,7" and sn "A,B", because a
            ' comma goes only before items after the first. With nothing checked, both strings
            ' stay empty.
            For i As Integer = 0 To clbCone.CheckedItems.Count - 1
                sc &= String.Format("{0}{1}", IIf(i = 0, "", ","), clbCone.CheckedItems.Item(i).Item("idCona"))
                sn &= String.Format("{0}{1}", IIf(i = 0, "", ","), clbCone.CheckedItems.Item(i).Item("Naziv"))
            Next


            ' Dispatch uses the type name string. An opener of any other type receives nothing,
            ' but the form still closes.
            Select Case pParControl.GetType.Name
                Case "cSistemOnly"
                    Dim parSistemc = DirectCast(pParControl, cSistemOnly)
                    parSistemc.cSistem.Item("idCona") = sc
                    parSistemc.txtCona.MyText = sn
                Case "cRSOnly"
                    Dim parRSc = DirectCast(pParControl, cRSOnly)
                    parRSc.cRS.Item("idCona") = sc
                    parRSc.txtCona.MyText = sn
                Case "cOgrevalaOnly"

                    Dim parOgrc = DirectCast(pParControl, cOgrevalaOnly)
                    parOgrc.cO.Item("idCona") = sc
                    parOgrc.txtCona.MyText = sn

                    ' Height is recomputed as the maximum over the selected zones, and the system
                    ' type is cleared so it must be chosen again for the new zones.
                    parOgrc.cO.Item("VisinaCone") = cone.PridobiMaxVisino(sc)
                    parOgrc.cO.Item("idVrstaSistema") = 0
                    parOgrc.cO.Item("VrstaSistema") = ""
                    parOgrc.txtVrstaOgreval.MyText = ""

                Case "cTVOnly"
                    Dim parTVc = DirectCast(pParControl, cTVOnly)
                    parTVc.cSistem.Item("idCona") = sc
                    parTVc.cSistem.Item("NazivCone") = sn
                    parTVc.txtCona.MyText = sn
                    ' Storage volumes depend on the zones, so they are recomputed before VolH1 and
                    ' VolH2 are shown.
                    parTVc.cSistem.InformativniVolumenHranilnika()
                    parTVc.txtVolH1.MyText = parTVc.cSistem.Item("VolH1")
                    parTVc.txtVolH2.MyText = parTVc.cSistem.Item("VolH2")

                Case "cRSTVOnly"
                    Dim parRSTVc = DirectCast(pParControl, cRSTVOnly)
                    parRSTVc.cRS.Item("idCona") = sc
                    parRSTVc.txtCona.MyText = sn

                Case "cPrezracOnly"
                    Dim parPrezrac = DirectCast(pParControl, cPrezracOnly)
                    parPrezrac.cPrezrac.Item("idCona") = sc
                    parPrezrac.txtCona.MyText = sn

                Case "cHlaOnly"
                    Dim parHla = DirectCast(pParControl, cHlaOnly)
                    parHla.cHla.Item("idCona") = sc
                    parHla.txtCona.MyText = sn

                    ' Qn is recalculated for the new zones before the cooling power is read into
                    ' grid cell (1,1). Project defaults are refilled only when cbPrivzete is
                    ' checked.
                    parHla.cHla.PridobiQn(False, False)
                    parHla.gridInput(1, 1) = parHla.cHla.MocHlajenja()

                    If parHla.cbPrivzete.Checked Then
                        parHla.NapolniPoProjektu(1)
                    End If


            End Select
        End If

        ' This also runs when parControl was never set, so the selection is then discarded.
        Me.Close()


    End Sub

    Private Sub btnPreklici_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreklici.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' Because the form closes on deactivation, clicking elsewhere discards the selection just as
    ''' btnPreklici does.
    ''' </summary>
    Private Sub pickConeMulti_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.LostFocus, Me.Deactivate
        Me.Close()
    End Sub

    Private Sub DodajConeNaList()
        For i = 0 To pCone.Rows.Count


        Next
    End Sub

End Class
