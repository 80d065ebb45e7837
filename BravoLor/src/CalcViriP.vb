' Splits a 24-hour average value into a day part and a night part behind a form.
' SetZacetneVrednosti seeds all fields, computes the day value from three inputs scaled by area,
' then solves for the night value so the hour-weighted average equals the given total. The text
' box handlers update fields and recompute the day value, and the OK button rebuilds the total
' from the day and night values. Load only copies fields into the text boxes, so seeding must
' happen before the form loads.
Option Explicit On
Option Strict On

Public Class CalcViriP
    Dim pDanUr As Short = 12
    Dim pNocUr As Short = 12

    Dim pDanViri As Double = 0
    Dim pNocViri As Double = 0
    Dim pCalcViri As Double = 20.5

    Dim pRazsvetljava As Double = 0
    Dim pNaprave As Double = 0
    Dim pStLjudi As Integer = 0
    Dim pPovrsina As Double = 0

    Dim pSifraNam As String

    ReadOnly Property DanUr() As Short
        Get
            Return pDanUr
        End Get
    End Property
    ReadOnly Property Razsvetljava() As Double
        Get
            Return pRazsvetljava
        End Get
    End Property
    ReadOnly Property Naprave() As Double
        Get
            Return pNaprave
        End Get
    End Property
    ReadOnly Property StLjudi() As Integer
        Get
            Return pStLjudi
        End Get
    End Property
    ReadOnly Property NocViri() As Double
        Get
            Return pNocViri
        End Get
    End Property
    WriteOnly Property SifraNamembnosti() As String
        Set(ByVal value As String)
            pSifraNam = value
        End Set
    End Property
    WriteOnly Property Povrsina() As Double
        Set(ByVal value As Double)
            pPovrsina = value
        End Set
    End Property

  
    Sub SetZacetneVrednosti(ByVal danUr As Short, ByVal calViri As Double, ByVal razsvetljava As Double, _
                            ByVal naprave As Double, ByVal stLjudi As Integer, ByVal netoPovrsina As Double)
        ' Hours outside 0 to 24 fall back to 16.
        If danUr > 24 Or danUr < 0 Then
            danUr = 16
        End If

        pDanUr = danUr
        pNocUr = CShort(24 - pDanUr)
        pCalcViri = calViri
        pRazsvetljava = razsvetljava
        pNaprave = naprave
        pStLjudi = stLjudi
        pPovrsina = netoPovrsina

        ' Cleared first, so the night text box written during the day recompute shows 0 until Load
        ' refreshes it.
        pNocViri = 0

        txtDanViri_izracunaj()

        ' With 24 day hours there are no night hours, so the division is skipped.
        If pNocUr = 0 Then
            pNocViri = 0
        Else
            ' For example, 16 day hours, total 20.5 and day value 22 give (492 - 352) / 8 = 17.5,
            ' and (16 × 22 + 8 × 17.5) / 24 gives back 20.5.
            pNocViri = (24 * pCalcViri - pDanViri * pDanUr) / (pNocUr)
        End If


    End Sub
    ReadOnly Property CalculateValue() As Double
        Get
            ' Rounds to at most three decimals by formatting and parsing again in the same
            ' culture.
            Dim pom As Double = CDbl(Format(pCalcViri, "#0.###"))
            Return pom
        End Get
    End Property
    ReadOnly Property ReCalculateValue() As Double
        Get

            Dim pom As Double
            ' Hour-weighted mean of the day and night values, which matches pCalcViri right after
            ' seeding.
            pom = ((pDanUr * pDanViri) + (pNocUr * pNocViri)) / 24
            Return pom
        End Get
    End Property
    Private Sub bntOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bntOK.Click

        ' A blank night entry keeps the previous night value.
        If Not String.IsNullOrEmpty(txtNocViri.MyText) Then pNocViri = CDbl(txtNocViri.MyText)
        pCalcViri = ((pDanUr * pDanViri) + (pNocUr * pNocViri)) / 24

    End Sub
    Private Sub txtDanUr_ValueChanged(ByVal sender As cTextBox) Handles txtDanUr.ValueChanged
        ' Empty text means 0 day hours, which is 24 night hours. Values above 24 are clamped and
        ' written back. The night value is not recomputed here.
        If txtDanUr.MyText = "" Then
            pDanUr = 0
        ElseIf CInt(txtDanUr.MyText) > 24 Then
            txtDanUr.MyText = "24"
            pDanUr = 24
        Else
            pDanUr = CShort(CInt(txtDanUr.MyText))
        End If
        pNocUr = CShort(24 - pDanUr)
        txtNocUr.MyText = CStr(pNocUr)


    End Sub

    Private Sub CalcPomoc_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtDanUr.MyText = CStr(pDanUr)
        txtNocUr.MyText = CStr(pNocUr)
        txtDanViri.MyText = String.Format("{0:#0.00}", pDanViri)
        txtNocViri.MyText = String.Format("{0:#0.00}", pNocViri)
        txtRazsvetljava.MyText = CStr(pRazsvetljava)
        txtMocNaprav.MyText = CStr(pNaprave)
        txtStLjudi.MyText = CStr(pStLjudi)


    End Sub
    Private Sub txtDanViri_izracunaj()


        ' For example, 5 + 1000/100 + (115 × 2)/100 = 17.3.
        pDanViri = pRazsvetljava + (pNaprave / pPovrsina) + ((115 * pStLjudi) / pPovrsina)

        txtDanViri.MyText = String.Format("{0:#0.00}", pDanViri)
        txtNocViri.MyText = String.Format("{0:#0.00}", pNocViri)

    End Sub
    Private Sub txtRazsvetljava_ValueChanged(ByVal sender As cTextBox) Handles txtRazsvetljava.ValueChanged
        ' Empty or missing text keeps the previous value and skips the recompute.
        If Not (txtRazsvetljava.MyText Is Nothing) Then
            If txtRazsvetljava.MyText.Length > 0 Then
                pRazsvetljava = CDbl(txtRazsvetljava.MyText)
                txtDanViri_izracunaj()
            End If
        End If
    End Sub
    Private Sub txtMocNaprav_ValueChanged(ByVal sender As cTextBox) Handles txtMocNaprav.ValueChanged
        ' Unlike the handler above, this recomputes even when the text is empty, using the
        ' previous value.
        If Not String.IsNullOrEmpty(txtMocNaprav.MyText) Then pNaprave = CDbl(txtMocNaprav.MyText)
        txtDanViri_izracunaj()
    End Sub
    Private Sub txtStLjudi_ValueChanged(ByVal sender As cTextBox) Handles txtStLjudi.ValueChanged
        If Not String.IsNullOrEmpty(txtStLjudi.MyText) Then pStLjudi = CInt(txtStLjudi.MyText)
        txtDanViri_izracunaj()
    End Sub
End Class
