' Popup grid listing the values a Prevodnost object loads for one VrstaPrevodnosti, Tal or
' Izolacije, and sending the picked value to a cKonstrukcijaTla parent. Vrsta, PrevodnostIn and
' parControl must be set before the form loads, since the load handler reads them. A click sets
' pPrenos and closes; the Closed handler then writes the value into the field for that kind and
' recomputes the parent's U label. Losing focus closes without any transfer.
Imports C1.Win.C1FlexGrid
Public Class pickPrevodnost

    Dim pPrevodnost As Prevodnost

    Private pPrevodnostIn As Double = 0.0
    Private pParControl As Control
    Private pPrenos As Boolean = False

    ''' <summary>
    ''' Defaults to Tal, so a caller that never sets Vrsta gets that list and writes to the Tal
    ''' fields.
    ''' </summary>
    Dim pVrsta As VrstaPrevodnosti = pickPrevodnost.VrstaPrevodnosti.Tal
    Public Enum VrstaPrevodnosti
        Tal
        Izolacije
    End Enum

    Public WriteOnly Property Vrsta() As VrstaPrevodnosti
        Set(ByVal value As VrstaPrevodnosti)
            pVrsta = value
        End Set
    End Property

    Public Property PrevodnostIn() As Double
        Get
            Return pPrevodnostIn
        End Get
        Set(ByVal Value As Double)
            pPrevodnostIn = Value
        End Set
    End Property

    Public WriteOnly Property parControl() As Control
        Set(ByVal Value As Control)
            pParControl = Value
        End Set
    End Property

    Private Sub pickPrevodnost_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        pPrevodnost = New Prevodnost(pVrsta)

        pPrevodnost.Pridobi()

        Grid.DataSource = pPrevodnost

        Grid.Cols(0).StyleDisplay.TextAlign = TextAlignEnum.LeftCenter

        ' A value of 0.0 or below skips preselection; otherwise the row whose column 0 text equals
        ' the value's string form is selected.
        If pPrevodnostIn > 0.0 Then
            Grid.Select(Grid.FindRow(CStr(pPrevodnostIn), 0, 0, False, True, False), 0)
        End If

        ' Sizes the form to fit the rows at 19 pixels each plus 2, so 8 rows give a height of 154.
        Me.Height = Grid.Rows.Count * 19 + 2
        Me.Width = 82

        Grid.Focus()
    End Sub

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

    Private Sub Grid_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.LostFocus
        Me.Close()
    End Sub

    Private Sub Grid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.Click
        If Grid.RowSel >= 0 Then
            pPrenos = True
            Me.Close()
        End If
    End Sub

    Private Sub pickNacinGradnje_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        If pPrenos = True AndAlso pParControl IsNot Nothing Then
            If pParControl.GetType.Name = "cKonstrukcijaTla" Then
                Dim oK As cKonstrukcijaTla
                oK = pParControl

                ' Any kind other than Tal goes to the Izolacije fields.
                If pVrsta = VrstaPrevodnosti.Tal Then
                    oK.cKonstrukcija.Item("PrevodnostTal") = pPrevodnost.Rows(Grid.RowSel)(0)
                    oK.txtPrevodnostTal.MyText = pPrevodnost.Rows(Grid.RowSel)(0)
                Else
                    oK.cKonstrukcija.Item("PrevodnostIzolacije") = pPrevodnost.Rows(Grid.RowSel)(0)
                    oK.txtPrevodnostIzolacije.MyText = pPrevodnost.Rows(Grid.RowSel)(0)
                End If

                ' Recomputed only after the new value is stored, so the label reflects it.
                oK.lblU.Text = formatU(oK.cKonstrukcija.IzracunajU)
            End If
        End If
    End Sub
End Class
