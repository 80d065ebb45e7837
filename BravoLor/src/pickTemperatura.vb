''' <summary>
''' Offers a two-row pick list of fixed temperatures whose values depend on the eTemperatura set
''' before the form is shown: 10 and 15 for TemperaturaVira, 35 and 50 for IzstopnaTemepratura. The
''' value equal to TemperaturaIn is preselected, and the form width is set from FixedWidth. Clicking
''' a row closes the form and reports that value through RefreshPodatki. Losing focus closes the
''' form without a report.
''' </summary>
Public Class pickTemperatura

    Enum eTemperatura
        TemperaturaVira = 1
        IzstopnaTemepratura = 2
    End Enum

    Dim pTemperatura As eTemperatura
    Dim pFixedWidth As Integer = Me.Width 'Setter Width atributa

    Dim pTemperaturaIn As Integer = 0 'Vhodna vrednost
    Dim pPrenos As Boolean = False

    Public RefreshPodatki As skupni.RefreshPodatkiDelegate
    Public WriteOnly Property Temperatura() As eTemperatura
        Set(ByVal Value As eTemperatura)
            pTemperatura = Value
        End Set
    End Property
    Public Property TemperaturaIn() As String
        Get
            TemperaturaIn = pTemperaturaIn
        End Get
        Set(ByVal Value As String)
            pTemperaturaIn = Value
        End Set
    End Property
    Public WriteOnly Property FixedWidth() As Integer
        Set(ByVal Value As Integer)
            pFixedWidth = Value
        End Set
    End Property

    Private Sub pickTemeperatura_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' With no Temperatura set, the field stays 0 and matches neither case, so the cells keep
        ' whatever they already hold.
        Select Case pTemperatura
            Case eTemperatura.TemperaturaVira
                Grid(0, 0) = 10
                Grid(1, 0) = 15

            Case eTemperatura.IzstopnaTemepratura
                Grid(0, 0) = 35
                Grid(1, 0) = 50

        End Select

        Me.Width = pFixedWidth
        If pTemperaturaIn > 0 Then Grid.Select(Grid.FindRow(CStr(pTemperaturaIn), 0, 0, False, True, False), 0)
        Grid.Focus()
    End Sub

    Private Sub Grid_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.LostFocus
        Me.Close()
    End Sub

    Private Sub Grid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.Click

        If Grid.RowSel >= 0 Then
            pPrenos = True
            Me.Close()
        End If
    End Sub

    Private Sub pickTemperatura_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        If pPrenos = False Then Exit Sub

        ' Both callback arguments come from column 0, so the code and the label are the same
        ' temperature value.
        If RefreshPodatki IsNot Nothing Then RefreshPodatki(Grid(Grid.RowSel, 0), Grid(Grid.RowSel, 0))
    End Sub
End Class
