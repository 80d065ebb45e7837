''' <summary>
''' Shows the project's zones as a popup list in a grid and, when the user clicks a row, writes that
''' zone back into the control passed through parControl. Load fills the table from a cone object,
''' can drop one zone and put a combined row first, hides every column but the name, and preselects
''' IdConaIn. A click sets pPrenos and closes the form. Losing focus closes it without setting the
''' flag. Closed then picks a branch by the parent's runtime type name, and most branches reload the
''' shared izbranaCona only when the picked id differs from it.
''' </summary>
Public Class pickCone
    ''' <summary>
    ''' Table shown in the grid: column 0 holds the id and column 1 the name; columns 2 and 3 get
    ''' the totals in the combined row, and the cRazsvetljava branch reads column 3.
    ''' </summary>
    Dim pCone As cone
    ''' <summary>
    ''' -1 means no preselection; any other value is looked up in column 0 when the form loads.
    ''' </summary>
    Dim pIdConaIn As Integer = -1
    Dim pParControl As Windows.Forms.Control
    ''' <summary>
    ''' Set only by Grid_Click, so Closed writes to the parent only after a real pick.
    ''' </summary>
    Dim pPrenos As Boolean = False
    ''' <summary>
    ''' Column copied to the parent as the zone name; Load sets it to 1 before any close can read
    ''' it.
    ''' </summary>
    Dim kolona As Int16 = 2
    ''' <summary>
    ''' -1 keeps every zone; any other value removes the first row with that id.
    ''' </summary>
    Dim pNePrikaziCone As Integer = -1
    Dim pOpcijaVse As Boolean = False
    ''' <summary>
    ''' Read only in Load, so it must be set before the form is shown.
    ''' </summary>
    Public PrikaziSamoOgrevane As Boolean = False
    ''' <summary>
    ''' Consulted only when the parent is a cKonstrukcija.
    ''' </summary>
    Public PovezanaZaKonstrukcije As Boolean = False

    Public Property IdConaIn() As Integer
        Get
            Return pIdConaIn
        End Get
        Set(ByVal value As Integer)
            pIdConaIn = value
        End Set
    End Property

    ''' <summary>
    ''' Must be set before closing for any transfer to happen; its type name chooses the branch in
    ''' Closed.
    ''' </summary>
    Public WriteOnly Property parControl() As Windows.Forms.Control
        Set(ByVal value As Windows.Forms.Control)
            pParControl = value
        End Set
    End Property

    Public WriteOnly Property NePrikaziCone As Integer
        Set(ByVal value As Integer)
            pNePrikaziCone = value
        End Set
    End Property
    Public Property OpcijaVse() As Boolean
        Get
            Return pOpcijaVse
        End Get
        Set(ByVal value As Boolean)
            pOpcijaVse = value
        End Set
    End Property

    Private Sub pickCone_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        pCone = New cone(skupni.izbraniProjekt)
        If PrikaziSamoOgrevane Then
            pCone.PridobiSamoOgrevane()
        Else
            pCone.Pridobi()
        End If

        ' Removal runs before the combined row is inserted, so it never removes that row. With ids
        ' 3,5,7 and a value of 5, the rows become 3,7, and with OpcijaVse they become 0,3,7.
        If pNePrikaziCone > -1 Then
            For i As Int16 = 0 To pCone.Rows.Count - 1
                If pCone.Rows(i).Item(0) = pNePrikaziCone Then
                    ' Exit For right after RemoveAt stops the loop before it indexes past the
                    ' shortened row count.
                    pCone.Rows.RemoveAt(i)
                    Exit For
                End If
            Next
        End If

        If pOpcijaVse Then
            Dim newRow As DataRow
            newRow = pCone.NewRow
            ' Id 0 marks the combined row, whose columns 2 and 3 take the totals across all zones.
            newRow(0) = 0
            newRow(1) = "Vse cone"
            newRow(2) = pCone.NetoVolumenVseh
            newRow(3) = pCone.NetoPovrsinaVseh
            pCone.Rows.InsertAt(newRow, 0)
        End If

        Grid.DataSource = pCone
        Grid.Cols(0).Visible = False
        Grid.Cols(2).Visible = False
        Grid.Cols(3).Visible = False
        kolona = 1

        If pIdConaIn > -1 Then
            ' Finds the row whose column 0 holds the id as text and selects its visible column 1.
            Grid.Select(Grid.FindRow(CStr(pIdConaIn), 0, 0, False, True), 1)
        End If
        Grid.Focus()
    End Sub

    Private Sub Grid_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.LostFocus
        ' Clicking elsewhere closes the picker with pPrenos still False, so nothing is written
        ' back.
        If Not pPrenos Then
            Me.Close()
        End If
    End Sub

    Private Sub Grid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.Click
        ' A click with no selected row leaves the form open and transfers nothing.
        If Grid.RowSel >= 0 Then
            pPrenos = True
            Me.Close()
        End If
    End Sub

    Private Sub pickCone_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        ' Runs on every close; the Select Case matches the exact type name, so any other parent
        ' type gets no write.
        If pPrenos AndAlso Not pParControl Is Nothing Then
            Select Case pParControl.GetType().Name
                Case "cCona"
                    Dim wkCona As cCona = pParControl
                    wkCona.txtPovezanaCona.MyText = pCone.Rows(Grid.RowSel).Item(kolona)
                    wkCona.j("idPovezanaCona") = pCone.Rows(Grid.RowSel).Item(0)
                Case "cKonstrukcija"
                    ' Here only the linked-zone id and name are written, and izbranaCona is left
                    ' unchanged.
                    If PovezanaZaKonstrukcije Then
                        Dim wkObct As cKonstrukcija = pParControl
                        wkObct.k("idPovezanaCona") = pCone.Rows(Grid.RowSel).Item(0)
                        wkObct.txtPovezanaCona.MyText = pCone.Rows(Grid.RowSel).Item(kolona)
                    Else
                        ' Picking the zone that is already selected leaves both izbranaCona and
                        ' the parent unchanged.
                        If izbranaCona Is Nothing OrElse izbranaCona.Id <> CInt(pCone.Rows(Grid.RowSel).Item(0)) Then
                            Dim opc1 As Boolean = False
                            ' opc1 must be read from the old zone before it is replaced. If the
                            ' old zone has SifraN "000" and the new one has another value, opc1 is
                            ' True and opc2 is False, so the construction type is reset. If
                            ' neither has "000", the type is kept.
                            If izbranaCona IsNot Nothing AndAlso izbranaCona("SifraN").ToString.Equals("000") Then
                                opc1 = True
                            End If

                            izbranaCona = New Cona(izbraniProjekt, CInt(pCone.Rows(Grid.RowSel).Item(0)))

                            Dim opc2 As Boolean = False
                            If izbranaCona("SifraN").ToString.Equals("000") Then
                                opc2 = True
                            End If

                            Dim wkObct As cKonstrukcija = pParControl
                            If opc2 <> opc1 Then
                                wkObct.VrstaKonstrukcije = cKonstrukcija.eVrstaKonstrukcije.Nedolocena
                            End If
                            wkObct.Cona = pCone.Rows(Grid.RowSel).Item(kolona)
                        End If
                    End If
                Case "cZunanjiOvoj"
                    ' Same pattern: reload the shared zone only when the id changes, then pass the
                    ' name to the parent's Cona.
                    If izbranaCona Is Nothing OrElse izbranaCona.Id <> CInt(pCone.Rows(Grid.RowSel).Item(0)) Then
                        izbranaCona = New Cona(izbraniProjekt, CInt(pCone.Rows(Grid.RowSel).Item(0)))
                        Dim wkObct As cZunanjiOvoj = pParControl
                        wkObct.Cona = pCone.Rows(Grid.RowSel).Item(kolona)
                    End If
                Case "cToplotniMost"
                    If izbranaCona Is Nothing OrElse izbranaCona.Id <> CInt(pCone.Rows(Grid.RowSel).Item(0)) Then
                        izbranaCona = New Cona(izbraniProjekt, CInt(pCone.Rows(Grid.RowSel).Item(0)))
                        Dim wkObct As cToplotniMost = pParControl
                        wkObct.Cona = pCone.Rows(Grid.RowSel).Item(kolona)
                    End If
                Case "cKonstrukcijaTla"
                    If izbranaCona Is Nothing OrElse izbranaCona.Id <> CInt(pCone.Rows(Grid.RowSel).Item(0)) Then
                        Dim opc1 As Boolean = False
                        ' Same old-versus-new SifraN comparison as the cKonstrukcija branch, here
                        ' resetting the ground construction type.
                        If izbranaCona IsNot Nothing AndAlso izbranaCona("SifraN").ToString.Equals("000") Then
                            opc1 = True
                        End If

                        izbranaCona = New Cona(izbraniProjekt, CInt(pCone.Rows(Grid.RowSel).Item(0)))

                        Dim opc2 As Boolean = False
                        If izbranaCona("SifraN").ToString.Equals("000") Then
                            opc2 = True
                        End If

                        Dim wkObct As cKonstrukcijaTla = pParControl
                        If opc2 <> opc1 Then
                            wkObct.VrstaKonstrukcije = cKonstrukcijaTla.eVrstaKonstrukcije.Nedolocena
                        End If
                        wkObct.Cona = pCone.Rows(Grid.RowSel).Item(kolona)
                    End If
                Case "cOkno"
                    If izbranaCona Is Nothing OrElse izbranaCona.Id <> CInt(pCone.Rows(Grid.RowSel).Item(0)) Then
                        izbranaCona = New Cona(izbraniProjekt, CInt(pCone.Rows(Grid.RowSel).Item(0)))
                        Dim wkObct As cOkno = pParControl
                        wkObct.Cona = pCone.Rows(Grid.RowSel).Item(kolona)
                    End If
                Case "cAnalizaKonstrukcij"
                    If izbranaCona Is Nothing OrElse izbranaCona.Id <> CInt(pCone.Rows(Grid.RowSel).Item(0)) Then
                        izbranaCona = New Cona(izbraniProjekt, CInt(pCone.Rows(Grid.RowSel).Item(0)))
                        Dim wkObct As cAnalizaKonstrukcij = pParControl
                        wkObct.Cona = pCone.Rows(Grid.RowSel).Item(kolona)
                    End If
                Case "cAnalizaCona"
                    If izbranaCona Is Nothing OrElse izbranaCona.Id <> CInt(pCone.Rows(Grid.RowSel).Item(0)) Then
                        izbranaCona = New Cona(izbraniProjekt, CInt(pCone.Rows(Grid.RowSel).Item(0)))
                        Dim wkObct As cAnalizaCona = pParControl
                        wkObct.Cona = pCone.Rows(Grid.RowSel).Item(kolona)
                    End If
                Case "cAnalizaStavba"
                    If izbranaCona Is Nothing OrElse izbranaCona.Id <> CInt(pCone.Rows(Grid.RowSel).Item(0)) Then
                        izbranaCona = New Cona(izbraniProjekt, CInt(pCone.Rows(Grid.RowSel).Item(0)))
                        Dim wkObct As cAnalizaStavba = pParControl
                    End If
                Case "cRazsvetljava"
                    Dim wkObct As cRazsvetljava = pParControl
                    ' This branch writes on every pick, whether or not izbranaCona matches, and
                    ' the recalculation runs only after all fields are filled.
                    wkObct.cSistem("idCona") = pCone.Rows(Grid.RowSel).Item(0)
                    wkObct.cSistem("NazivCone") = pCone.Rows(Grid.RowSel).Item(kolona)
                    wkObct.cSistem("NetoPovrsina") = pCone.Rows(Grid.RowSel).Item(3)

                    wkObct.txtCona.MyText = pCone.Rows(Grid.RowSel).Item(kolona)

                    wkObct.NapolniIzracune()
            End Select
        End If
    End Sub
End Class
