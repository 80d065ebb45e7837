''' <summary>
''' A zone picker form. On load it reads the zones of skupni.izbraniProjekt into a cone table, which
''' can be narrowed to listed ids or to heated zones. It then drops one excluded zone, may prepend
''' an all-zones row, binds the table to Grid and preselects the ids from IdConaIn. On confirm, the
''' ids and names of the selected rows are joined with commas and written into the data object and
''' zone text box of the control given through parControl; the runtime type name of that control
''' decides which fields are written. Callers set these properties before the form loads, and set
''' parControl before confirming. Cancel, loss of focus and deactivation close the form without
''' writing anything.
''' </summary>
Public Class pickConeMultiOld

  Private pCone As cone
  Private pIdConaIn As String = ""
  Private pParControl As Control
  Private pPrenos As Boolean = False
  Private kolona As Short = 2
  ''' <summary>
  ''' A value of -1 means no zone is excluded; any other value is compared with column 0 of the zone
  ''' rows.
  ''' </summary>
  Private pNePrikaziCone As Integer = -1
  Private pOpcijaVse As Boolean = False
  Private preveriVisino As Boolean = False
  ''' <summary>
  ''' This is Nothing until set, and VB compares Nothing as equal to "", so an unset value falls
  ''' through to the other filters in the load handler.
  ''' </summary>
  Private pPrikaziSamoNastete As String

  Public PrikaziSamoOgrevane As Boolean = False
  Public PovezanaZaKonstrukcije As Boolean = False

  Public Property IdConaIn() As String ' uporablja se pri vmesnih host elementih za obstoječe cone
    Get
      Return pIdConaIn
    End Get
    Set(ByVal NewVal As String)
      pIdConaIn = NewVal
    End Set
  End Property
  ''' <summary>
  ''' The runtime type name of this control selects which branch of btnPotrdi_Click writes the
  ''' result; if it is left unset, confirming just closes the form.
  ''' </summary>
  Public WriteOnly Property parControl() As Control
    Set(ByVal NewVal As Control)
      pParControl = NewVal
    End Set
  End Property

  Public WriteOnly Property NePrikaziCone() As Integer
    Set(ByVal NewVal As Integer)
      pNePrikaziCone = NewVal
    End Set
  End Property
  Public Property OpcijaVse() As Boolean
    Get
      Return pOpcijaVse
    End Get
    Set(ByVal NewVal As Boolean)
      pOpcijaVse = NewVal
    End Set
  End Property
  Public Property PrikaziSamoNastete() As String
    Get
      Return pPrikaziSamoNastete
    End Get
    Set(ByVal NewVal As String)
      pPrikaziSamoNastete = NewVal
    End Set
  End Property

  Private Sub pickCone_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    ' pridobimo matični id Projekta ( spremenljivko imamo definirano v skupni.vb)
    pCone = New cone(skupni.izbraniProjekt)

    ' An id list takes precedence over PrikaziSamoOgrevane; with neither set, the full zone list
    ' is loaded.
    If pPrikaziSamoNastete <> "" Then
      pCone.PridobiPoVecId(pPrikaziSamoNastete)
    ElseIf PrikaziSamoOgrevane Then
      pCone.PridobiSamoOgrevane()
    Else
      pCone.Pridobi()
    End If

    Dim i, j As Short
    Dim novaVrstica As DataRow ' dodatna landavica

    If (pNePrikaziCone > -1) Then
      For i = 0 To pCone.Rows.Count - 1
        If (pCone.Rows(i)(0) = pNePrikaziCone) Then
          ' Only the first matching row is removed; Exit For is needed because RemoveAt shifts the
          ' later rows while the loop bound stays at the original count.
          pCone.Rows.RemoveAt(i)
          Exit For
        End If
      Next
    End If

    ' zložimo dodatno vrstico
    If (pOpcijaVse = True) Then
      novaVrstica = pCone.NewRow
      ' The synthetic row gets id 0 and sits at index 0, so choosing it writes "0" as the zone id.
      novaVrstica.Item(0) = 0
      novaVrstica.Item(1) = "Vse cone"
      novaVrstica.Item(2) = pCone.NetoVolumenVseh
      novaVrstica.Item(3) = pCone.NetoPovrsinaVseh
      pCone.Rows.InsertAt(novaVrstica, 0)
    End If

    Grid.DataSource = pCone

    Grid.Cols(0).Visible = False
    Grid.Cols(2).Visible = False
    Grid.Cols(3).Visible = False
    ' The name column is 1 here, so the initial value 2 is never used by the confirm handler.
    kolona = 1

    If pIdConaIn <> "" Then
      ' This clears any default selection so that only the ids from pIdConaIn end up selected.
      For i = 0 To Grid.Rows.Count - 1
        Grid.Rows(i).Selected = False
      Next
      ' 2) selektirani red povemo, katerega imamo pridobljenega v pIdConaIn spremenljivki ... 
      Dim t() = pIdConaIn.Split(",")
      For j = 0 To t.Count - 1
        ' Each comma-separated entry of pIdConaIn must parse as an integer; entries that match no
        ' value in hidden column 0 are skipped.
        Dim r As Integer = Grid.FindRow(CInt(t(j)), 0, 0, False, True, False)
        If r >= 0 Then Grid.Rows(r).Selected = True
      Next
    End If

    Grid.Focus()
  End Sub


  Private Sub btnPotrdi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPotrdi.Click
    Dim sistem As cSistemOnly
    Dim RS As cRSOnly
    Dim ogreval As cOgrevalaOnly
    Dim tV As cTVOnly
    Dim RStV As cRSTVOnly
    Dim prezrac As cPrezracOnly
    Dim hla As cHlaOnly

    Dim i As Short
    Dim IdLn, nazivCone As String
    Dim c As String

    If Not pParControl Is Nothing Then
      c = pParControl.GetType.Name
      ' A parent of any type not listed here writes nothing, and the form still closes below.
      Select Case c
        Case "cSistemOnly"
          sistem = pParControl
          IdLn = "" : nazivCone = ""
          For i = 0 To Grid.Rows.Selected.Count - 1
            ' For selected rows with ids 3 and 7 and names A and B, IdLn becomes "3,7" and
            ' nazivCone becomes "A,B". With no selection, both stay "".
            IdLn += String.Format("{0}{1}", IIf(i = 0, "", ","), Grid.Rows.Selected(i).Item(0))
            nazivCone += String.Format("{0}{1}", IIf(i = 0, "", ","), Grid.Rows.Selected(i).Item(Me.kolona))
          Next i
          sistem.cSistem("idCona") = IdLn
          sistem.txtCona.MyText = nazivCone
        Case "cRSOnly"
          RS = pParControl
          IdLn = "" : nazivCone = ""
          For i = 0 To Grid.Rows.Selected.Count - 1
            IdLn += String.Format("{0}{1}", IIf(i = 0, "", ","), Grid.Rows.Selected(i).Item(0))
            nazivCone += String.Format("{0}{1}", IIf(i = 0, "", ","), Grid.Rows.Selected(i).Item(Me.kolona))
          Next i
          RS.cRS("idCona") = IdLn
          RS.txtCona.MyText = nazivCone
        Case "cOgrevalaOnly"
          ogreval = pParControl
          IdLn = "" : nazivCone = ""
          For i = 0 To Grid.Rows.Selected.Count - 1
            IdLn += String.Format("{0}{1}", IIf(i = 0, "", ","), Grid.Rows.Selected(i).Item(0))
            nazivCone += String.Format("{0}{1}", IIf(i = 0, "", ","), Grid.Rows.Selected(i).Item(Me.kolona))
          Next i
          ogreval.cO("idCona") = IdLn
          ogreval.txtCona.MyText = nazivCone

          ' The zone height is recomputed from the whole comma-separated id string, so it reflects
          ' all selected zones.
          ogreval.cO("VisinaCone") = cone.PridobiMaxVisino(IdLn)

          ogreval.cO("idVrstaSistema") = 0 ' brišemo id tipa, ker smo spremenili cono in s tem tudi id tipa ...
          ogreval.cO("VrstaSistema") = ""
          ogreval.txtVrstaOgreval.MyText = ""
        Case "cTVOnly"
          tV = pParControl
          IdLn = "" : nazivCone = ""
          For i = 0 To Grid.Rows.Selected.Count - 1
            IdLn += String.Format("{0}{1}", IIf(i = 0, "", ","), Grid.Rows.Selected(i).Item(0))
            nazivCone += String.Format("{0}{1}", IIf(i = 0, "", ","), Grid.Rows.Selected(i).Item(Me.kolona))
          Next i
          tV.cSistem("idCona") = IdLn
          tV.cSistem("NazivCone") = nazivCone
          tV.txtCona.MyText = nazivCone
          ' The storage volumes are recalculated first so that VolH1 and VolH2 are current when
          ' they are copied into the text boxes.
          tV.cSistem.InformativniVolumenHranilnika()
          tV.txtVolH1.MyText = tV.cSistem("VolH1")
          tV.txtVolH2.MyText = tV.cSistem("VolH2")
        Case "cRSTVOnly"
          RStV = pParControl
          IdLn = "" : nazivCone = ""
          For i = 0 To Grid.Rows.Selected.Count - 1
            IdLn += String.Format("{0}{1}", IIf(i = 0, "", ","), Grid.Rows.Selected(i).Item(0))
            nazivCone += String.Format("{0}{1}", IIf(i = 0, "", ","), Grid.Rows.Selected(i).Item(Me.kolona))
          Next i
          RStV.cRS("idCona") = IdLn
          RStV.txtCona.MyText = nazivCone
        Case "cPrezracOnly"
          prezrac = pParControl
          IdLn = "" : nazivCone = ""
          For i = 0 To Grid.Rows.Selected.Count - 1
            IdLn += String.Format("{0}{1}", IIf(i = 0, "", ","), Grid.Rows.Selected(i).Item(0))
            nazivCone += String.Format("{0}{1}", IIf(i = 0, "", ","), Grid.Rows.Selected(i).Item(Me.kolona))
          Next i
          prezrac.cPrezrac("idCona") = IdLn
          prezrac.txtCona.MyText = nazivCone
        Case "cHlaOnly"
          hla = pParControl
          IdLn = "" : nazivCone = ""
          For i = 0 To Grid.Rows.Selected.Count - 1
            IdLn += String.Format("{0}{1}", IIf(i = 0, "", ","), Grid.Rows.Selected(i).Item(0))
            nazivCone += String.Format("{0}{1}", IIf(i = 0, "", ","), Grid.Rows.Selected(i).Item(Me.kolona))
          Next i
          hla.cHla("idCona") = IdLn
          hla.txtCona.MyText = nazivCone
          ' PridobiQn runs before MocHlajenja is read, so the cooling power shown in gridInput(1,
          ' 1) is based on the newly assigned zones.
          hla.cHla.PridobiQn(False, False)
          hla.gridInput(1, 1) = hla.cHla.MocHlajenja()
      End Select
    End If

    Me.Close()

  End Sub

  ' zapremo brez upeljave izbire ...
  Private Sub btnPreklici_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreklici.Click
    Me.Close()
  End Sub

  ' zapremo brez upeljave izbire ...
  Private Sub pickConeMulti_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.LostFocus, MyBase.Deactivate
    ' Deactivate is also handled, so switching to another window discards the selection just like
    ' the cancel button.
    Me.Close()
  End Sub

End Class
