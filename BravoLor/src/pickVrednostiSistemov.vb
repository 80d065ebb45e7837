''' <summary>
''' A pick-list form for system values: the caller sets Tip and parControl before showing it, and
''' Load builds a VrednostiSistemov list from pTip and binds it to the grid. Clicking a row sets
''' pPrenos and closes the form, while losing focus closes it without setting the flag. The Closed
''' handler writes back only when pPrenos is set and a parent control exists. It stores the chosen
''' value for pTip and, for tDan or tNoc, also looks up and stores the paired value before the
''' parent recalculates.
''' </summary>
Public Class pickVrednostiSistemov
    Private pVrednostiSistemov As VrednostiSistemov
    Private pParControl As cRazsvetljava

    Private pPrenos As Boolean = False

    ''' <summary>
    ''' Must be set before Load, because Load passes pTip to the VrednostiSistemov constructor;
    ''' "tDan" maps pTipInvert to "tNoc" and "tNoc" to "tDan", and any other value leaves it as it
    ''' was.
    ''' </summary>
    WriteOnly Property Tip() As String
        Set(ByVal Value As String)
            pTip = Value
            If pTip = "tDan" Then
                pTipInvert = "tNoc"
            ElseIf pTip = "tNoc" Then
                pTipInvert = "tDan"
            End If
        End Set
    End Property

    Private pTip As String 'tNoc ali tDan
    ''' <summary>
    ''' Stays empty for types other than tDan and tNoc, which makes the Closed handler skip the
    ''' paired value.
    ''' </summary>
    Private pTipInvert As String = ""
    Private pInvertVrednost As String = ""
    WriteOnly Property parControl() As cRazsvetljava
        Set(ByVal Value As cRazsvetljava)
            pParControl = Value
        End Set
    End Property

    Private Sub pickVrednostiSistemov_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        pVrednostiSistemov = New VrednostiSistemov(pTip)
        Grid.DataSource = pVrednostiSistemov
        Grid.Cols(0).Visible = False
        Grid.Cols(1).Visible = False

        ' Only the width changes by type: Fd gives a 750 form with a 650 column, Fo gives 450 and
        ' 350, and any other type gives 400 and 300.
        If pTip = "Fd" Then
            Me.Width = 750
            Grid.Cols(2).Width = 650
        ElseIf pTip = "Fo" Then
            Me.Width = 450
            Grid.Cols(2).Width = 350
        Else
            Me.Width = 400
            Grid.Cols(2).Width = 300
        End If

        Grid.Focus()
    End Sub

    ''' <summary>
    ''' Leaves pPrenos False, so the Closed handler writes nothing back.
    ''' </summary>
    Private Sub Grid_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.LostFocus
        Me.Close()
    End Sub

    Private Sub Grid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.Click
        If Grid.RowSel >= 0 Then
            pPrenos = True
            Me.Close()

        End If
    End Sub

    ''' <summary>
    ''' The selected type is written first, then the paired type, and NapolniIzracune runs last so
    ''' it sees both values.
    ''' </summary>
    Private Sub pickVrednostiSistemov_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        If pPrenos Then
            If Not IsNothing(pParControl) Then

                With pParControl
                    .Cell_setValue(pTip, Grid.Rows(Grid.RowSel).Item(3))
                    .cSistem(pTip) = Grid.Rows(Grid.RowSel).Item(3)

                    If pTipInvert <> "" Then
                        ' The paired value comes from PridobiSistem, keyed by the selected row's
                        ' column 2 rather than the column 3 value that was written above.
                        pInvertVrednost = pVrednostiSistemov.PridobiSistem(pTipInvert, Grid.Rows(Grid.RowSel).Item(2))
                        .Cell_setValue(pTipInvert, pInvertVrednost)
                        .cSistem(pTipInvert) = pInvertVrednost
                    End If

                    .NapolniIzracune()
                End With

            End If

        End If
    End Sub

End Class
