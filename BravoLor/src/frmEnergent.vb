' Edits one energy-source record, pEnergent, whose fields are read and written by name; the caller
' must set pEnergent, oMei and LetoIn before the form loads. On load the record is copied into the
' text boxes, three consecutive years ending at LetoIn are labelled, and fields the record marks
' as fixed are locked. Any change to the yearly amounts, used percentage, renewable share or
' heating value recomputes primary energy and emissions into the record. Picking another energy
' type copies that type's defaults in with change handling switched off. Confirming validates,
' stores the inputs and closes with OK.
Imports BravoLor.MEI

Public Class frmEnergent
    Inherits System.Windows.Forms.Form

    Public pEnergent As Energent
    Private pTipEnergent As Hashtable
    Public LetoIn As Integer
    ''' <summary>
    ''' Read only by PreveriPodatke, which scans its Energenti rows for a duplicate id.
    ''' </summary>
    Public oMei As MEI
    ''' <summary>
    ''' Id at load time, so a record that keeps its own id is not reported as a duplicate of itself.
    ''' </summary>
    Private origidEnergent As Integer

    Property Id() As Integer
        Get
            Return pId
        End Get
        Set(ByVal value As Integer)
            pId = value
        End Set
    End Property

    Private pId As Integer = -1


    ''' <summary>
    ''' Shows a message and returns False at the first failing check, so later checks run only when
    ''' earlier ones pass.
    ''' </summary>
    Private Function PreveriPodatke() As Boolean
        Dim vOk As Boolean = True
        Dim i As Int16
        Dim vVrednost As Double

        'preveri ce energent s tem id ze obstaja
        If vOk Then
            For i = 0 To oMei.Energenti.Rows.Count - 1
                ' Example: editing id 3 and switching to 5 fails if a row with 5 exists, but
                ' keeping 3 passes even though 3 is in the list.
                If oMei.Energenti.Rows(i)("idEnergent") = pEnergent("idEnergent") AndAlso origidEnergent <> pEnergent("idEnergent") Then
                    MsgBox("Energent že obstaja v seznamu", MsgBoxStyle.Critical, "Napaka")
                    vOk = False
                    Return False
                End If
            Next
        End If

        If vOk Then

            ' Empty text counts as 0 and so fails the greater-than-zero rule. The implicit
            ' conversion to Double expects numeric text.
            If String.IsNullOrEmpty(txtLeto1.MyText) Then
                vVrednost = 0
            Else
                vVrednost = txtLeto1.MyText
            End If
            If vVrednost <= 0 Then
                MsgBox("Podatek za " & lblLeto1.Text & " mora biti večji od 0", MsgBoxStyle.Critical, "Napaka")
                txtLeto1.Focus()
                vOk = False
                Return False
            End If

            If String.IsNullOrEmpty(txtLeto2.MyText) Then
                vVrednost = 0
            Else
                vVrednost = txtLeto2.MyText
            End If
            If vVrednost <= 0 Then
                MsgBox("Podatek za " & lblLeto2.Text & " mora biti večji od 0", MsgBoxStyle.Critical, "Napaka")
                txtLeto2.Focus()
                vOk = False
                Return False
            End If

            If String.IsNullOrEmpty(txtLeto3.MyText) Then
                vVrednost = 0
            Else
                vVrednost = txtLeto3.MyText
            End If
            If vVrednost <= 0 Then
                MsgBox("Podatek za " & lblLeto3.Text & " mora biti večji od 0", MsgBoxStyle.Critical, "Napaka")
                txtLeto3.Focus()
                vOk = False
                Return False
            End If
        End If

        Return vOk
    End Function


    Private Sub frmTipOkno_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PolniPodatke()
        OmogociVnos()
    End Sub

    ''' <summary>
    ''' False while PolniPodatke fills the boxes, so ValueChanged events cannot recompute and
    ''' overwrite the stored Primarna and Emisije mid-fill.
    ''' </summary>
    Private vcEnable As Boolean = True

    Private Sub PolniPodatke()
        origidEnergent = pEnergent("idEnergent")
        vcEnable = False

        txtEnergent.MyText = pEnergent("Energent")

        ' Example: LetoIn 2023 gives labels 2021, 2022, 2023. The two increments leave LetoIn back
        ' at its original value.
        LetoIn = LetoIn - 2
        lblLeto1.Text = LetoIn
        txtLeto1.MyText = pEnergent("Leto1")
        lblEnota1.Text = pEnergent("Enota")

        LetoIn = LetoIn + 1
        lblLeto2.Text = LetoIn
        txtLeto2.MyText = pEnergent("Leto2")
        lblEnota2.Text = pEnergent("Enota")

        LetoIn = LetoIn + 1
        lblLeto3.Text = LetoIn
        txtLeto3.MyText = pEnergent("Leto3")
        lblEnota3.Text = pEnergent("Enota")

        txtKurilnost.MyText = pEnergent("Kurilnost")
        lblEnotaKurilnost.Text = pEnergent("KurilnostEnota")

        txtFaktorPrimarna.MyText = pEnergent("FaktorPrimarna")
        txtSpecificneC02.MyText = pEnergent("FaktorCO2")
        txtDelezOVE.MyText = pEnergent("OVE")

        txtPorabljeno.MyText = pEnergent("Porabljeno")
        txtPrimarna.MyText = pEnergent("Primarna")
        txtEmisije.MyText = pEnergent("Emisije")

        setKurilnostLabel()
        vcEnable = True
    End Sub

    Private Sub setKurilnostLabel()
        ' The six listed ids get the second caption; every other id gets the first.
        If pEnergent("idEnergent") <> eEnergenti.DaljinskaToplota _
            AndAlso pEnergent("idEnergent") <> eEnergenti.DaljinskaToplotaKogeneracija _
            AndAlso pEnergent("idEnergent") <> eEnergenti.DaljinskaToplotaBiomasa _
             AndAlso pEnergent("idEnergent") <> eEnergenti.ElektricnaEnergija _
             AndAlso pEnergent("idEnergent") <> eEnergenti.SSE _
             AndAlso pEnergent("idEnergent") <> eEnergenti.PV Then
            lblKurilnost.Text = "Zgorevalna toplota"
        Else
            lblKurilnost.Text = "Ekvivalent energije"
        End If
    End Sub

    Private Sub OmogociVnos()
        ' The record's KurilnostInput and OVEInput flags decide editability, and locked boxes are
        ' greyed.
        Me.txtKurilnost.MyReadOnly = Not pEnergent("KurilnostInput")

        Me.txtDelezOVE.MyReadOnly = Not pEnergent("OVEInput")

        If Me.txtKurilnost.MyReadOnly Then
            Me.txtKurilnost.MyForeColor = Color.DimGray
        Else
            Me.txtKurilnost.MyForeColor = Color.Black
        End If

        If Me.txtDelezOVE.MyReadOnly Then
            Me.txtDelezOVE.MyForeColor = Color.DimGray
        Else
            Me.txtDelezOVE.MyForeColor = Color.Black
        End If
    End Sub

    Private Function IzracunjaPozicijoZaPick(ByVal txt As cTextBox) As Point
        ' Screen coordinates just below the text box, where the picker popup is placed.
        Dim vPT As Point = txt.Parent.PointToScreen(txt.Location)
        vPT.Offset(0, txt.Height)
        Return vPT
    End Function

    ''' <summary>
    ''' Takes the average of the years with a positive value, scales it by heating value and used
    ''' percentage, reduces it by the renewable share for two district-heat types, then applies the
    ''' factors. Example: years 100, 0, 200 average 150; heating value 10 gives 1500; 50 percent
    ''' gives 750; district heat with OVE 20 gives 600; factors 1.1 and 0.2 give 660 and 120.
    ''' </summary>
    Private Sub NapolniIzracune()
        If Not vcEnable Then Exit Sub
        Dim vEmisije As Double
        Dim vPrimarna As Double

        Dim vKurilnost As Double

        Dim vLeto1 As Double
        Dim vLeto2 As Double
        Dim vLeto3 As Double

        Dim vPorabljeno As Double
        Dim vStLet As Integer = 0

        If Not IsNumeric(txtLeto1.MyText) Then
            vLeto1 = 0
        Else
            vLeto1 = txtLeto1.MyText
        End If

        If Not IsNumeric(txtLeto2.MyText) Then
            vLeto2 = 0
        Else
            vLeto2 = txtLeto2.MyText
        End If

        If Not IsNumeric(txtLeto3.MyText) Then
            vLeto3 = 0
        Else
            vLeto3 = txtLeto3.MyText
        End If

        If (vLeto1 > 0) Then vStLet = vStLet + 1
        If (vLeto2 > 0) Then vStLet = vStLet + 1
        If (vLeto3 > 0) Then vStLet = vStLet + 1
        ' With no positive year the divisor stays 1, avoiding division by zero; the result is then
        ' 0.
        If (vStLet = 0) Then vStLet = 1

        If Not IsNumeric(txtKurilnost.MyText) Then
            vKurilnost = 0
        Else
            vKurilnost = txtKurilnost.MyText
        End If

        ' Porabljeno and OVE go into the record here on every change, while the yearly values are
        ' stored only on confirm.
        If Not IsNumeric(txtPorabljeno.MyText) Then
            pEnergent("Porabljeno") = 0
        Else
            pEnergent("Porabljeno") = CDbl(txtPorabljeno.MyText)
        End If

        If Not IsNumeric(txtDelezOVE.MyText) Then
            pEnergent("OVE") = 0
        Else
            pEnergent("OVE") = CDbl(txtDelezOVE.MyText)
        End If

        vPorabljeno = (((vLeto1 + vLeto2 + vLeto3) / vStLet * vKurilnost) * pEnergent("Porabljeno")) / 100

        If pEnergent("idEnergent") = eEnergenti.DaljinskaToplota OrElse pEnergent("idEnergent") = eEnergenti.DaljinskaToplotaKogeneracija Then
            vPorabljeno = (vPorabljeno * (100 - pEnergent("OVE"))) / 100
        End If

        ' CInt rounds primary energy to a whole number; emissions keep two decimals.
        vPrimarna = CInt(vPorabljeno * pEnergent("FaktorPrimarna"))
        vEmisije = Math.Round(vPorabljeno * pEnergent("FaktorCO2"), 2)

        txtPrimarna.MyText = vPrimarna
        txtEmisije.MyText = vEmisije

        pEnergent("Primarna") = vPrimarna
        pEnergent("Emisije") = vEmisije
    End Sub
    ''' <summary>
    ''' Turned off by the picker callback so its many field writes do not each trigger a
    ''' recomputation.
    ''' </summary>
    Private handleChangePorabljeno As Boolean = True
    Private Sub txtFields_ValueChanged(ByVal sender As BravoLor.cTextBox) Handles txtPorabljeno.ValueChanged, txtLeto2.ValueChanged, txtLeto3.ValueChanged, txtLeto1.ValueChanged, txtDelezOVE.ValueChanged, txtKurilnost.ValueChanged
        If handleChangePorabljeno Then
            NapolniIzracune()
        End If
    End Sub

    Private Sub pickEnergent_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pickEnergent.Click
        ' The picker is shown without blocking; its choice arrives later through
        ' RefreshTipEnergentCallBackFn.
        Dim frm As New pickEnergent
        frm.tip = 1
        frm.RefreshPodatki = New skupni.RefreshPodatkiDelegate(AddressOf RefreshTipEnergentCallBackFn)

        frm.OznakaIn = pEnergent("idEnergent")

        frm.Location = IzracunjaPozicijoZaPick(txtEnergent)
        frm.Width = txtEnergent.Width
        frm.Show()
    End Sub

    ''' <summary>
    ''' Sets the id before the caption so setKurilnostLabel sees the new type, then overwrites the
    ''' record with every entry of the type's defaults.
    ''' </summary>
    Private Sub RefreshTipEnergentCallBackFn(ByVal Id As Integer, ByVal naziv As String)
        handleChangePorabljeno = False

        pTipEnergent = TipEnergent.Energent(Id)

        pEnergent("idEnergent") = Id
        setKurilnostLabel()

        Dim de As DictionaryEntry
        For Each de In pTipEnergent
            pEnergent(de.Key) = de.Value
        Next

        ' Checks the box before it is refreshed, so a value the user entered is kept; only an
        ' empty or zero entry gets the default of 0 for id 11 and 100 otherwise.
        If txtPorabljeno.MyText = "" OrElse txtPorabljeno.MyText = "0" Then
            If Id = 11 Then
                pEnergent("Porabljeno") = 0
            Else
                pEnergent("Porabljeno") = 100
            End If
        End If

        txtEnergent.MyText = pEnergent("Energent")

        txtKurilnost.MyText = pEnergent("Kurilnost")
        lblEnotaKurilnost.Text = pEnergent("KurilnostEnota")

        txtFaktorPrimarna.MyText = pEnergent("FaktorPrimarna")
        txtSpecificneC02.MyText = pEnergent("FaktorCO2")
        txtDelezOVE.MyText = pEnergent("OVE")

        txtPorabljeno.MyText = pEnergent("Porabljeno")
        txtPrimarna.MyText = pEnergent("Primarna")
        txtEmisije.MyText = pEnergent("Emisije")

        lblEnota1.Text = pEnergent("Enota")
        lblEnota2.Text = pEnergent("Enota")
        lblEnota3.Text = pEnergent("Enota")

        ' Lock state must be updated because the new type's input flags may differ.
        OmogociVnos()
        ' One explicit recomputation replaces those suppressed during the field writes above,
        ' before handling is switched back on.
        NapolniIzracune()
        handleChangePorabljeno = True
    End Sub

    ''' <summary>
    ''' Values are stored only after validation passes; empty boxes become 0. Primarna and Emisije
    ''' were already written during recomputation, so they are not read back here.
    ''' </summary>
    Private Sub btnPotrdi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPotrdi.Click
        If PreveriPodatke() Then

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

            If String.IsNullOrEmpty(txtDelezOVE.MyText) Then
                pEnergent("OVE") = 0
            Else
                pEnergent("OVE") = CDbl(txtDelezOVE.MyText)
            End If
            If String.IsNullOrEmpty(txtPorabljeno.MyText) Then
                pEnergent("Porabljeno") = 0
            Else
                pEnergent("Porabljeno") = CDbl(txtPorabljeno.MyText)
            End If

            ' OK tells the caller the record now holds the confirmed values.
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

End Class
