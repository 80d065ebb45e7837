''' <summary>
''' A form that splits a 24-hour day into day and night hours and computes the daily average as the
''' hour-weighted mean of a day value and a night value, either temperatures or W/m². The caller
''' sets SifraNamembnosti before Type, because the Viri branch of the Type setter chooses default
''' values from that code. SetZacetneVrednosti then derives the night value from a target average.
''' The text-box handlers keep the fields in step as the user edits, and the OK button recomputes
''' the average that CalculateValue returns.
''' </summary>
Public Class CalcPomoc

    Private pDanUr As Int16 = 16
    ''' <summary>
    ''' Night hours are always kept at 24 minus the day hours.
    ''' </summary>
    Private pNocUr As Int16 = 8
    Private pDanTemp As Double = 22
    Private pNocTemp As Double = 19
    Private pCalcTemp As Double = 21
    Private pType As CalcType = CalcType.Temperatura
    Private pSifraNam As String
    Private Const LabelTemperatura As String = "°C"
    Private Const LabelViri As String = "W/m²"
    Public Enum CalcType
        Temperatura = 1
        Viri = 2
    End Enum
    Public ReadOnly Property DanUr() As Int16
        Get
            Return pDanUr
        End Get

    End Property
    Public ReadOnly Property DanTemp() As Double
        Get
            Return pDanTemp
        End Get

    End Property
    Public WriteOnly Property SifraNamembnosti() As String

        Set(ByVal Value As String)
            pSifraNam = Value
        End Set
    End Property

    ''' <summary>
    ''' In Viri mode the day and night values are overwritten from the code held at that moment, so
    ''' a code that is not set, or any unlisted code, falls to 6 and 0.
    ''' </summary>
    Public Property Type() As CalcType
        Get
            Return pType
        End Get
        Set(ByVal Value As CalcType)
            pType = Value
            Select Case pType
                Case CalcType.Temperatura
                    lblEnota4.Text = LabelTemperatura
                    lblEnota5.Text = LabelTemperatura
                Case CalcType.Viri
                    lblEnota4.Text = LabelViri
                    lblEnota5.Text = LabelViri
                    Select Case pSifraNam
                        Case "000"
                            pDanTemp = 0
                            pNocTemp = 0
                        Case "111", "112"
                            pDanTemp = 4
                            pNocTemp = 0
                        Case Else
                            pDanTemp = 6
                            pNocTemp = 0
                    End Select
                    txtDanTemp.MyText = pDanTemp
                    txtNocTemp.MyText = pNocTemp
            End Select
        End Set
    End Property

    'function for setting inside values
    Public Sub SetZacetneVrednosti(ByVal danUr As Int16, ByVal danTemp As Double, ByVal calTemp As Double)
        ' Hours outside 0–24 fall back to the default of 16 day hours.
        If danUr > 24 Or danUr < 0 Then
            pDanUr = 16
        Else
            pDanUr = danUr
        End If
        pDanTemp = danTemp
        pNocUr = 24 - pDanUr
        ' If all 24 hours are day hours, the night value is forced to 0, which avoids dividing by
        ' zero night hours.
        If pNocUr = 0 Then
            pNocTemp = 0
        Else
            If pType = CalcType.Temperatura Then
                ' The night value is solved so that the weighted mean equals calTemp; for example,
                ' 16 h at 22 with an average of 21 gives (504−352)/8 = 19. Both types use the same
                ' formula.
                pNocTemp = Math.Round(((24 * calTemp) - (pDanUr * pDanTemp)) / pNocUr, 1)
            Else
                pNocTemp = Math.Round(((24 * calTemp) - (pDanUr * pDanTemp)) / pNocUr, 1)
            End If

        End If
        pCalcTemp = calTemp
    End Sub

    'get calculate value - average value
    Public ReadOnly Property CalculateValue() As Double
        Get
            Return pCalcTemp
        End Get

    End Property


    ''' <summary>
    ''' For example, 16 h at 22 plus 8 h at 19 gives 504/24 = 21.
    ''' </summary>
    Private Sub bntOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bntOK.Click
        'calculate average value
        pCalcTemp = ((pDanUr * pDanTemp) + (pNocUr * pNocTemp)) / 24

        If pType = CalcType.Viri Then
            If pSifraNam = "111" Or pSifraNam = "112" Then
                'tabele za 111 in 112 so samo do 4 W/m2
                If pCalcTemp > 4 Then
                    ' For codes 111 and 112 the day value is scaled by 4 divided by the average,
                    ' so an average of 5 with a day value of 6 gives 4.8, and the average is then
                    ' capped at 4.
                    pDanTemp = 4 * pDanTemp / pCalcTemp
                    pCalcTemp = 4
                End If
            End If
            'tabele za ostale ostale so do 6 W/m2
            'tudi ce je rez vec kot 6 se ne zmenjajo vrednosti
        End If
    End Sub

    Private Sub txtDanUr_ValueChanged(ByVal sender As BravoLor.cTextBox) Handles txtDanUr.ValueChanged
        ' An empty field means 0 day hours, and values above 24 are clamped and written back. The
        ' night hours shown are then recomputed as the remainder.
        If txtDanUr.MyText = "" Then
            pDanUr = 0
        ElseIf CType(txtDanUr.MyText, Int32) > 24 Then  'popravimo vrednost če le ta presega 24 ur
            txtDanUr.MyText = "24"
            pDanUr = 24
        Else
            pDanUr = CType(txtDanUr.MyText, Int32)
        End If
        pNocUr = 24 - pDanUr
        txtNocUr.MyText = pNocUr
    End Sub

    Private Sub CalcPomoc_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtDanUr.MyText = pDanUr
        txtNocUr.MyText = pNocUr
        ' Temperatures are shown with two decimals, while the hours are shown unformatted.
        txtDanTemp.MyText = String.Format("{0:#0.00}", pDanTemp)
        txtNocTemp.MyText = String.Format("{0:#0.00}", pNocTemp)
    End Sub

    Private Sub txtDanTemp_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDanTemp.Leave
        If pType = CalcType.Temperatura Then
            If txtDanTemp.MyText = "" Then

                pDanTemp = 0
            Else
                pDanTemp = txtDanTemp.MyText
            End If
            ' In temperature mode the night value must not exceed the day value or fall more than
            ' 3 below it; otherwise it is reset to the day value minus 3, so 22/18 becomes 22/19.
            If pDanTemp - pNocTemp > 3 Or pDanTemp < pNocTemp Then
                pNocTemp = pDanTemp - 3
                txtNocTemp.MyText = pNocTemp
            End If
        Else
            If txtDanTemp.MyText = "" Then
                pDanTemp = 0
            Else
                pDanTemp = txtDanTemp.MyText
            End If
        End If
    End Sub

    Private Sub txtNocTemp_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNocTemp.Leave
        ' The same rule applies when leaving the night field, whereas Viri mode only reads the
        ' value in.
        If pType = CalcType.Temperatura Then
            If txtNocTemp.MyText = "" Then
                pNocTemp = 0
            Else
                pNocTemp = txtNocTemp.MyText
            End If
            If pDanTemp - pNocTemp > 3 Or pDanTemp < pNocTemp Then
                pNocTemp = pDanTemp - 3
                txtNocTemp.MyText = pNocTemp
            End If
        Else
            If txtNocTemp.MyText = "" Then
                pNocTemp = 0
            Else
                pNocTemp = txtNocTemp.MyText
            End If
        End If
    End Sub
End Class
