''' <summary>
''' Splits a daily air value between day and night hours and averages it back; the value is either a
''' rate in hˉ¹ or an airflow in m³/h, depending on Type, which also relabels the form.
''' SetZacetneVrednosti sets the hours and values, derives the night value from the given average
''' and writes all four boxes. The input handlers then keep the fields current as the user edits,
''' and reCalculate, run by OK, rebuilds the 24-hour average that CalculateValue returns. Night
''' hours are weighted by faktor in both directions, so setFaktor must run before
''' SetZacetneVrednosti to affect the derived night value.
''' </summary>
Public Class CalcPrezrac
    Inherits System.Windows.Forms.Form

    Private pDanUr As Short = 16
    Private pNocUr As Short = 8
    Private pAvgVrednost As Double
    Private pDanVrednost As Double
    Private pCalcVrednost As Double
    Private pNocVrednost As Double
    Private pType As CalcType = CalcType.Naravno
    Private pKolicinaZraka As Double

    Private Const LabelIzmenjava As String = "hˉ¹"
    Private Const LabelMehansko As String = "m³/h"

    ''' <summary>
    ''' Raised while code itself writes into the boxes, so the ValueChanged handlers skip those
    ''' writes and don't re-parse or overwrite state mid-update.
    ''' </summary>
    Dim ignoreValueChanged As Boolean = False
    ''' <summary>
    ''' Weight applied to night hours in both the night-value derivation and the average; it stays
    ''' 1.0 unless setFaktor picks a lower share.
    ''' </summary>
    Private faktor As Double = 1.0
    Public ReadOnly Property DanUr() As Short
        Get
            Return pDanUr
        End Get
    End Property

    Public Sub setFaktor(idNacinGradnje As Integer)
        ' For example, id 2 gives 0.8, and any id other than 1, 2 or 3 resets the weight to 1.0.
        Select Case idNacinGradnje
            Case 1
                faktor = 60.0 / 100.0
            Case 2
                faktor = 80.0 / 100.0
            Case 3
                faktor = 90.0 / 100.0
            Case Else
                faktor = 1.0
        End Select
    End Sub

    Public Enum CalcType
        Naravno = 1
        Mehansko = 2
    End Enum
    Public Property Type() As CalcType
        Get
            Return pType
        End Get
        Set(ByVal Value As CalcType)
            pType = Value

            Select Case pType
                Case CalcType.Naravno
                    lblNaslov.Text = "Izmenjava zraka"

                    lblEnota4.Text = LabelIzmenjava
                    lblEnota5.Text = LabelIzmenjava

                    Label5.Text = "Št. izmenjav"
                    Label6.Text = "Št. izmenjav"
                Case CalcType.Mehansko
                    lblNaslov.Text = "Količina zraka"

                    lblEnota4.Text = LabelMehansko
                    lblEnota5.Text = LabelMehansko

                    Label5.Text = "Kol. zraka"
                    Label6.Text = "Kol. zraka"
            End Select
        End Set
    End Property

    Public Sub SetZacetneVrednosti(ByVal danUr As Short, ByVal AvgVrednost As Double, ByVal DanVrednost As Double)
        ' Hours outside 0 to 24 fall back to 16 day hours; night hours are always the remainder of
        ' 24.
        If danUr > 24 Or danUr < 0 Then
            pDanUr = 16
        Else : pDanUr = danUr
        End If

        pNocUr = 24 - pDanUr

        ' A zero average is treated as no prior data: the average itself is left unchanged, and
        ' both values default to 0.5 in the hˉ¹ mode or 0 in the m³/h mode.
        If AvgVrednost = 0 Then
            If pType = CalcType.Naravno Then
                pDanVrednost = 0.5
                pNocVrednost = 0.5
            Else
                pDanVrednost = 0
                pNocVrednost = 0
            End If
        Else
            pAvgVrednost = AvgVrednost
            pDanVrednost = DanVrednost
            ' All 24 hours by day would leave a zero divisor, so the night value is set to 0
            ' instead.
            If pNocUr = 0 Then
                pNocVrednost = 0
            Else
                ' Solves reCalculate's formula for the night value; e.g. 16 day hours, average
                ' 0.6, day 0.5, faktor 0.8 gives (14.4 − 8) / 6.4 = 1.0, and reCalculate returns
                ' (8 + 6.4) / 24 = 0.6.
                pNocVrednost = ((24 * pAvgVrednost) - (pDanUr * pDanVrednost)) / (pNocUr * faktor)
            End If
        End If

        ignoreValueChanged = True
        txtDanUr.MyText = pDanUr
        txtNocUr.MyText = pNocUr

        txtDanTemp.MyText = pDanVrednost
        txtNocTemp.MyText = pNocVrednost
        ignoreValueChanged = False
    End Sub

    Public ReadOnly Property CalculateValue() As Double
        Get
            Return pAvgVrednost
        End Get
    End Property

    Public ReadOnly Property DanVrednost() As Double
        Get
            Return pDanVrednost
        End Get
    End Property

    Public Sub reCalculate()
        ' The night value is stored unweighted, so faktor is applied here; until this runs,
        ' CalculateValue still returns the last set or computed average.
        pAvgVrednost = ((pDanUr * pDanVrednost) + (pNocUr * pNocVrednost * faktor)) / 24
    End Sub

    Private Sub bntOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bntOK.Click
        reCalculate()
    End Sub

#Region "vnosna polja"
    Private Sub txtDanUr_ValueChanged(ByVal sender As cTextBox) Handles txtDanUr.ValueChanged
        If ignoreValueChanged Then
            Exit Sub
        End If
        ' An empty box counts as 0 day hours; values above 24 are clamped and written back, and
        ' the night box is refilled with the remainder.
        If txtDanUr.MyText = "" Then
            pDanUr = 0
        Else
            If CInt(txtDanUr.MyText) > 24 Then
                txtDanUr.MyText = "24"
                pDanUr = 24
            Else : pDanUr = CInt(txtDanUr.MyText)
            End If
        End If

        pNocUr = 24 - pDanUr
        txtNocUr.MyText = pNocUr
    End Sub

    Private Sub txtDanTemp_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDanTemp.Leave
        If txtDanTemp.MyText <> "" Then
            If pType = CalcType.Naravno Then
                ' In the hˉ¹ mode a minimum of 0.2 is enforced on leaving the field; the m³/h mode
                ' has no lower bound.
                If CDbl(txtDanTemp.MyText) < 0.2 Then
                    txtDanTemp.MyText = 0.2
                End If
            End If
            pDanVrednost = CDbl(txtDanTemp.MyText)
        End If
    End Sub

    Private Sub txtDanTemp_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDanTemp.LostFocus
        If txtDanTemp.MyText <> "" Then
            If pType = CalcType.Naravno Then
                If CDbl(txtDanTemp.MyText) < 0.2 Then
                    txtDanTemp.MyText = 0.2
                End If
            End If
            pDanVrednost = CDbl(txtDanTemp.MyText)
        End If
    End Sub

    Private Sub txtDanTemp_ValueChanged(ByVal sender As cTextBox) Handles txtDanTemp.ValueChanged
        If ignoreValueChanged Then
            Exit Sub
        End If
        ' Stores the typed value as is, with empty meaning 0; the 0.2 minimum is applied only when
        ' focus leaves.
        If txtDanTemp.MyText <> "" Then
            pDanVrednost = CDbl(txtDanTemp.MyText)
        Else : pDanVrednost = 0
        End If
    End Sub

    Private Sub txtNocTemp_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNocTemp.Leave
        If txtNocTemp.MyText <> "" Then
            If pType = CalcType.Naravno Then
                If CDbl(txtNocTemp.MyText) < 0.2 Then
                    txtNocTemp.MyText = 0.2
                End If
            End If
            pNocVrednost = CDbl(txtNocTemp.MyText)
        End If
    End Sub

    Private Sub txtNocTemp_ValueChanged(ByVal sender As cTextBox) Handles txtNocTemp.ValueChanged
        If ignoreValueChanged Then
            Exit Sub
        End If
        ' Same as the day field: raw value, empty as 0, with the minimum applied only in the Leave
        ' handler.
        If txtNocTemp.MyText <> "" Then
            pNocVrednost = CDbl(txtNocTemp.MyText)
        Else : pNocVrednost = 0
        End If
    End Sub
#End Region

End Class
