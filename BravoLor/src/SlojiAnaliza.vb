' Defines a column-only table for a per-layer analysis of one construction: six layer columns,
' then six values for each of the twelve months, then mvl. It has no primary key and loads no rows
' itself, and its rows are shown through DefaultView sorted by Pozicija.
Imports System.Data.OleDb

Public Class SlojiAnaliza
    Inherits DataTable

    Private pKonstrukcija As Object

    Public Property Konstrukcija() As Konstrukcija
        Set(ByVal Value As Konstrukcija)
            pKonstrukcija = Value
        End Set
        Get
            Konstrukcija = pKonstrukcija
        End Get
    End Property

    Private pTempIdSloj As Integer = 0

    Private pIdMode As Integer = 0

    Public Property idMode() As Integer
        Get
            idMode = pIdMode
        End Get
        Set(ByVal Value As Integer)
            'kadar pridobim analizo, ne smem spreminjati IDModa, 
            'oziroma v analizo vzamemo vedno mode1
            pIdMode = 0
        End Set
    End Property

    ''' <summary>
    ''' The constructor is the only place where a mode other than 0 can be stored.
    ''' </summary>
    Sub New(ByVal Konstrukcija As Object, Optional ByVal idMode As Integer = 0)
        pIdMode = idMode
        Dim column As DataColumn

        column = Columns.Add("Pozicija", Type.GetType("System.Int32"))
        column = Columns.Add("Ime", Type.GetType("System.String"))
        column = Columns.Add("d", Type.GetType("System.Double"))
        column = Columns.Add("r", Type.GetType("System.Double"))
        column = Columns.Add("lamb", Type.GetType("System.Double"))
        column = Columns.Add("idSkupinaMat", Type.GetType("System.Int32"))
        Dim i As Int32
        ' Month suffixes come from {0:00}, so month 1 gives T01, Pdej01, Pnas01, Qm01, Qt01 and
        ' Pod01, and month 12 gives T12 and so on. That makes 6 + 72 + 1 = 79 columns in all, with
        ' mvl last.
        For i = 1 To 12
            Dim mesec As String
            mesec = String.Format("{0:00}", i)
            column = Columns.Add("T" & mesec, Type.GetType("System.Double"))
            column = Columns.Add("Pdej" & mesec, Type.GetType("System.Double"))
            column = Columns.Add("Pnas" & mesec, Type.GetType("System.Double"))
            column = Columns.Add("Qm" & mesec, Type.GetType("System.Double"))
            column = Columns.Add("Qt" & mesec, Type.GetType("System.Double"))
            column = Columns.Add("Pod" & mesec, Type.GetType("System.String"))
        Next
        column = Columns.Add("mvl", Type.GetType("System.Double"))
        pKonstrukcija = Konstrukcija
        DefaultView.Sort = "Pozicija"
    End Sub

End Class
