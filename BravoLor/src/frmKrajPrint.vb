''' <summary>
''' Holds a place name and a date that callers set before showing the form and read back after it.
''' Datum gives the date as dd.MM.yyyy text; an empty value means today, and any other value must
''' match that format exactly or parsing throws. Load copies both into the controls, and only OK
''' copies edits back.
''' </summary>
Public Class frmKrajPrint
    Public lokacijaX As Double
    Public lokacijaY As Double

    Private dtLokacija As DataTable
    Private pIdKraj As Integer = 0

    Private pDt As DateTime
    Private pKraj As String

    Public Property Datum() As String
        Get
            Return (pDt.ToString("dd.MM.yyyy"))
        End Get
        Set(ByVal Value As String)
            If Value = "" Then
                pDt = Today
            Else
                pDt = Date.ParseExact(Value, "dd.MM.yyyy", Nothing)
            End If
        End Set
    End Property
    Public Property Kraj() As String
        Get
            Return (pKraj)
        End Get
        Set(ByVal Value As String)
            pKraj = Value
        End Set
    End Property

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        pKraj = txtKraj.Text
        pDt = dtIzpis.Value
    End Sub

    Private Sub frmKrajPrint_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtKraj.Text = pKraj
        dtIzpis.Value = pDt
    End Sub
End Class
