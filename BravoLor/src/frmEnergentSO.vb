''' <summary>
''' Edits a single energy-source record held in pEnergent, whose fields are read and written by
''' string key. On load, the record's values fill the controls, and fields are locked or unlocked
''' according to the record's input flags. Edits to the year amounts, the Kurilnost value or the two
''' Odvedeno values recompute the Primarna and Emisije results and write them straight back into the
''' record. A pick window can swap in a different energy type through a callback, which copies that
''' type's values over the record. Confirming validates the input, copies the edited values into the
''' record and closes the form with an OK result.
''' </summary>
Public Class frmEnergentSO

    ''' <summary>
    ''' The form changes this record while it runs, not only on confirm: recalculation, the pick
    ''' callback and the PretvorjenoT handler all write into it.
    ''' </summary>
    Public pEnergent As EnergentSO
    Private pTipEnergent As Hashtable
    ''' <summary>
    ''' Holds the last of the three years shown. PolniPodatke lowers it by 2 and then raises it
    ''' twice, so it ends at its original value.
    ''' </summary>
    Public LetoIn As Integer
    ''' <summary>
    ''' Its Energentiso rows are scanned by PreveriPodatke to reject a duplicate idEnergent.
    ''' </summary>
    Public oMei As MEI

    Private pId As Integer = -1

    Public Sub New()
        InitializeComponent()
    End Sub

#Region "Property"
    Public Property Id() As Integer
        Get
            Return pId
        End Get
        Set(ByVal value As Integer)
            pId = value
        End Set
    End Property


#End Region

#Region "Validation"

    ''' <summary>
    ''' Stops at the first failing check, shows a message and returns False. It checks for a
    ''' duplicate energy type first, then requires all three year amounts to be greater than 0.
    ''' </summary>
    Private Function PreveriPodatke() As Boolean
        Dim i As Short
        Dim res As Boolean = True
        Dim vr As Double

        If res Then
            'Preveri da se naziv ne pojavi dva krat v seznamu
            For i = 0 To oMei.Energentiso.Rows.Count - 1
                ' A row with the same id is rejected only if the id has changed since load, so a
                ' record being edited does not clash with its own row.
                If oMei.Energentiso.Rows(i)("idEnergent") = pEnergent("idEnergent") _
                    AndAlso origidEnergent <> pEnergent("idEnergent") Then
                    MsgBox("Energent že obstaja v seznamu", MsgBoxStyle.Critical, "Napaka")
                    res = False
                    Return False
                End If

            Next i

        End If
        If res Then
            ' An empty field becomes 0, which the check below then rejects.
            If String.IsNullOrEmpty(txtLeto1.MyText) Then
                vr = 0
            Else
                vr = CDbl(txtLeto1.MyText)
            End If
            If vr <= 0 Then
                MsgBox("Podatek za " + lblLeto1.Text + " mora biti večji od 0", MsgBoxStyle.Critical, "Napaka")
                txtLeto1.Focus()
                res = False
                Return False
            End If
            If String.IsNullOrEmpty(txtLeto2.MyText) Then
                vr = 0
            Else
                vr = CDbl(txtLeto2.MyText)
            End If
            If vr <= 0 Then
                MsgBox("Podatek za " + lblLeto2.Text + " mora biti večji od 0", MsgBoxStyle.Critical, "Napaka")
                txtLeto2.Focus()
                res = False
                Return False
            End If
            If String.IsNullOrEmpty(txtLeto3.MyText) Then
                vr = 0
            Else
                vr = CDbl(txtLeto3.MyText)
            End If
            If vr <= 0 Then
                MsgBox("Podatek za " + lblLeto3.Text + " mora biti večji od 0", MsgBoxStyle.Critical, "Napaka")
                txtLeto3.Focus()
                res = False
                Return False
            End If
        End If
        Return res
    End Function

#End Region

    ''' <summary>
    ''' PolniPodatke must run before OmogociVnos, so that the read-only colouring is applied to
    ''' fields that are already filled.
    ''' </summary>
    Private Sub frmTipOkno_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PolniPodatke()
        OmogociVnos()
    End Sub

    ''' <summary>
    ''' The idEnergent captured at load; the duplicate check compares against it.
    ''' </summary>
    Private origidEnergent As Integer
    ''' <summary>
    ''' While this is False, NapolniIzracune does nothing. This keeps fields that are filled one by
    ''' one from triggering a recalculation on half-loaded inputs, which would overwrite the stored
    ''' results.
    ''' </summary>
    Private vcEnable As Boolean = True
    Private Sub PolniPodatke()
        origidEnergent = pEnergent("idEnergent")
        vcEnable = False
        txtEnergent.MyText = pEnergent("Energent")
        'napolni podatke iz energenta
        LetoIn = LetoIn - 2
        lblLeto1.Text = LetoIn
        txtLeto1.MyText = pEnergent("Leto1")
        lblEnota1.Text = CStr(pEnergent("Enota"))

        LetoIn = LetoIn + 1
        lblLeto2.Text = LetoIn
        txtLeto2.MyText = pEnergent("Leto2")
        lblEnota2.Text = CStr(pEnergent("Enota"))

        LetoIn = LetoIn + 1
        lblLeto3.Text = LetoIn
        txtLeto3.MyText = pEnergent("Leto3")
        lblEnota3.Text = CStr(pEnergent("Enota"))

        txtKurilnost.MyText = pEnergent("Kurilnost")
        lblEnotaKurilnost.Text = pEnergent("KurilnostEnota")
        txtFaktorPrimarna.MyText = pEnergent("FaktorPrimarna")
        txtSpecificneC02.MyText = pEnergent("FaktorCO2")
        txtDelezOVE.MyText = pEnergent("OVE")

        txtPretvorjenoT.MyText = pEnergent("PretvorjenoT")
        txtPretvorjenoE.MyText = pEnergent("PretvorjenoE")
        txtOdvedenaT.MyText = pEnergent("OdvedenoT")
        txtOdvedenaE.MyText = pEnergent("OdvedenoE")
        txtPrimarna.MyText = pEnergent("Primarna")
        txtEmisije.MyText = pEnergent("Emisije")
        vcEnable = True
    End Sub


    ' Omogoci vnose v polja glede na izbran energent
    Private Sub OmogociVnos()
        ' Each field is editable only when its flag in the record is true. Locked fields are drawn
        ' in gray.
        txtKurilnost.MyReadOnly = Not pEnergent("KurilnostInput")
        txtDelezOVE.MyReadOnly = Not pEnergent("OVEInput")

        If txtKurilnost.MyReadOnly = True Then
            txtKurilnost.MyForeColor = Color.DimGray
        Else
            txtKurilnost.MyForeColor = Color.Black
        End If

        If txtDelezOVE.MyReadOnly = True Then
            txtDelezOVE.MyForeColor = Color.DimGray
        Else
            txtDelezOVE.MyForeColor = Color.Black
        End If
    End Sub

    ''' <summary>
    ''' Converts the textbox location from its parent's coordinates to screen coordinates and moves
    ''' it down by the box height, so the pop-up opens just below the box.
    ''' </summary>
    Private Function IzracunjaPozicijoZaPick(ByVal txt As cTextBox) As Point
        Dim pnt As Point = txt.Parent.PointToScreen(txt.Location)
        pnt.Offset(0, txt.Height)
        IzracunjaPozicijoZaPick = pnt
    End Function

    ''' <summary>
    ''' Averages the year amounts over the years that have a value, then multiplies by Kurilnost and
    ''' the factor and subtracts the Odvedeno terms. Non-numeric fields count as 0.
    ''' </summary>
    Private Sub NapolniIzracune()
        If Not vcEnable Then Exit Sub
        Dim k, l As Double
        Dim LetoD1, LetoD2, LetoD3 As Double
        Dim NumLet As Integer = 0
        Dim k1, p As Double
        If Not IsNumeric(txtLeto1.MyText) Then
            LetoD1 = 0
        Else
            LetoD1 = CDbl(txtLeto1.MyText)
        End If
        If Not IsNumeric(txtLeto2.MyText) Then
            LetoD2 = 0
        Else
            LetoD2 = CDbl(txtLeto2.MyText)
        End If
        If Not IsNumeric(txtLeto3.MyText) Then
            LetoD3 = 0
        Else
            LetoD3 = CDbl(txtLeto3.MyText)
        End If
        If LetoD1 > 0 Then NumLet = NumLet + 1
        If LetoD2 > 0 Then NumLet = NumLet + 1
        If LetoD3 > 0 Then NumLet = NumLet + 1
        ' If no year is positive, the divisor is forced to 1 to avoid dividing by zero; the sum is
        ' then 0 or negative.
        If NumLet = 0 Then NumLet = 1

        If Not IsNumeric(txtKurilnost.MyText) Then
            k = 0
        Else
            k = CDbl(txtKurilnost.MyText)
        End If
        If Not IsNumeric(txtOdvedenaT.MyText) Then
            l = 0
        Else
            l = CDbl(txtOdvedenaT.MyText)
        End If
        If Not IsNumeric(txtOdvedenaE.MyText) Then k1 = 0 Else k1 = CDbl(txtOdvedenaE.MyText)
        ' Example: years 100, 200 and empty give 2 counted years and an average of 150. With k=10,
        ' a factor of 1.1, l=50 and k1=20, the result is 1650 − 55 − 50 = 1545. CInt rounds the
        ' result to a whole number.
        p = CInt(((LetoD1 + LetoD2 + LetoD3) / NumLet) * k * pEnergent("FaktorPrimarna") - l * pEnergent("FaktorPrimarna") - k1 * 2.5)
        Dim emi As Double = CInt(((LetoD1 + LetoD2 + LetoD3) / NumLet) * k * pEnergent("FaktorCO2") - l * pEnergent("FaktorCO2") - k1 * 0.53)
        txtPrimarna.MyText = p
        txtEmisije.MyText = emi

        ' The results are stored in the record immediately, even if the form is later cancelled.
        pEnergent("Primarna") = p
        pEnergent("Emisije") = emi

    End Sub
#Region "Osvezevanje polj pri spremembah"
    ''' <summary>
    ''' The Pretvorjeno fields are not in this list; they have their own handler and do not affect
    ''' the results.
    ''' </summary>
    Private Sub txtFields_ValueChanged(ByVal sender As BravoLor.cTextBox) Handles txtLeto2.ValueChanged, txtOdvedenaE.ValueChanged, txtOdvedenaT.ValueChanged, txtLeto3.ValueChanged, txtLeto1.ValueChanged, txtKurilnost.ValueChanged
        NapolniIzracune()
    End Sub


    ''' <summary>
    ''' Opens the picker without blocking the form. The choice comes back later through
    ''' RefreshTipEnergentCallBackFn.
    ''' </summary>
    Private Sub pickEnergent_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pickEnergent.Click
        Dim frmPick As New pickEnergent
        frmPick.tip = 2
        frmPick.RefreshPodatki = New skupni.RefreshPodatkiDelegate(AddressOf RefreshTipEnergentCallBackFn)
        frmPick.OznakaIn = pEnergent("idEnergent")
        ' Postavitev okna
        frmPick.Location = IzracunjaPozicijoZaPick(txtEnergent)
        frmPick.Width = txtEnergent.Width
        frmPick.Show()
    End Sub
    ''' <summary>
    ''' Every key in the chosen type's table overwrites the record's value for that key. The year
    ''' amounts and Odvedeno values on screen are kept. The final NapolniIzracune recomputes the
    ''' results using the new factors.
    ''' </summary>
    Private Sub RefreshTipEnergentCallBackFn(ByVal Id As Integer, ByVal naziv As String)
        pTipEnergent = TipEnergent.Energent(Id)
        pEnergent("idEnergent") = Id
        Dim d As DictionaryEntry
        For Each d In pTipEnergent
            pEnergent(d.Key) = d.Value
        Next
        txtEnergent.MyText = pEnergent("Energent")
        txtKurilnost.MyText = pEnergent("Kurilnost")
        lblEnotaKurilnost.Text = pEnergent("KurilnostEnota")
        txtFaktorPrimarna.MyText = pEnergent("FaktorPrimarna")
        txtSpecificneC02.MyText = pEnergent("FaktorCO2")
        txtDelezOVE.MyText = pEnergent("OVE")
        txtPrimarna.MyText = pEnergent("Primarna")
        txtEmisije.MyText = pEnergent("Emisije")
        lblEnota1.Text = pEnergent("Enota")
        lblEnota2.Text = pEnergent("Enota")
        lblEnota3.Text = pEnergent("Enota")
        OmogociVnos()
        NapolniIzracune()
    End Sub
#End Region

    ''' <summary>
    ''' Writes back only after validation passes. Empty year and Kurilnost fields become 0. The
    ''' remaining fields go through VrednostDbl, so any non-numeric text becomes 0.
    ''' </summary>
    Private Sub btnPotrdi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPotrdi.Click

        If Not PreveriPodatke() Then Return
        'Napolni Energent objekt
        If String.IsNullOrEmpty(txtLeto1.MyText) Then
            pEnergent("Leto1") = 0
        Else
            pEnergent("Leto1") = CDbl(txtLeto1.MyText)
        End If
        If String.IsNullOrEmpty(txtLeto2.MyText) Then
            pEnergent("Leto2") = 0
        Else
            pEnergent("Leto2") = CDbl(txtLeto2.MyText)
        End If
        If String.IsNullOrEmpty(txtLeto3.MyText) Then
            pEnergent("Leto3") = 0
        Else
            pEnergent("Leto3") = CDbl(txtLeto3.MyText)
        End If
        If String.IsNullOrEmpty(txtKurilnost.MyText) Then
            pEnergent("Kurilnost") = 0
        Else
            pEnergent("Kurilnost") = CDbl(txtKurilnost.MyText)
        End If
        pEnergent("OVE") = VrednostDbl(txtDelezOVE.MyText)
        ' Porabljeno receives the same value as PretvorjenoT.
        pEnergent("Porabljeno") = VrednostDbl(txtPretvorjenoT.MyText)
        pEnergent("PretvorjenoT") = VrednostDbl(txtPretvorjenoT.MyText)
        pEnergent("PretvorjenoE") = VrednostDbl(txtPretvorjenoE.MyText)
        pEnergent("OdvedenoT") = VrednostDbl(txtOdvedenaT.MyText)
        pEnergent("OdvedenoE") = VrednostDbl(txtOdvedenaE.MyText)

        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
    ''' <summary>
    ''' Returns 0 for any text that IsNumeric rejects, including empty text.
    ''' </summary>
    Private Function VrednostDbl(ByVal s As String) As Double
        If Not IsNumeric(s) Then Return 0
        Return CDbl(s)
    End Function

    ''' <summary>
    ''' Keeps the two shares summing to 100: values above 100 are capped, and PretvorjenoE is set to
    ''' the remainder. For example, 70 gives 30.
    ''' </summary>
    Private Sub txtPretvorjenoT_ValueChanged(ByVal sender As BravoLor.cTextBox) Handles txtPretvorjenoT.ValueChanged
        If VrednostDbl(txtPretvorjenoT.MyText) > 100 Then
            pEnergent("PretvorjenoT") = 100
            txtPretvorjenoT.MyText = pEnergent("PretvorjenoT")
        Else
            pEnergent("PretvorjenoT") = VrednostDbl(txtPretvorjenoT.MyText)
        End If

        pEnergent("PretvorjenoE") = 100 - pEnergent("PretvorjenoT")
        txtPretvorjenoE.MyText = pEnergent("PretvorjenoE")
    End Sub

End Class
