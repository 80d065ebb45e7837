' Loads nz and nn values from nzOGR.xml and looks them up by IdVrstaOgreval and Visina, which the
' file must supply as columns.
Imports System.Globalization

Public Class nzOGR
    Inherits DataTable

    Public ReferencnaTemp As Integer = -1

    Public ReadOnly Property Nn(ByVal IdVrstaOgreval As Integer) As Double
        Get
            Dim sFilter As String = "IdVrstaOgreval =" & IdVrstaOgreval
            Dim row() As DataRow = Me.Select(sFilter)
            ' If no row matches, row(0) throws.
            Return CDbl(row(0).Item("nn"))
        End Get
    End Property

    Default Public ReadOnly Property Nz(ByVal IdVrstaOgreval As Integer, ByVal Visina As Double) As Double
        Get
            ' The invariant culture gives a "." separator. Visina 2.96 formats as "3.0", so the
            ' filter compares against the rounded value.
            Dim sFilter As String = "IdVrstaOgreval =" & IdVrstaOgreval & _
                   " AND Visina <" & String.Format(CultureInfo.InvariantCulture, "{0:0.0}", Visina)

            ' Picks the largest Visina strictly below the limit. With rows at 2.0, 2.5 and 3.0 and
            ' a limit of 3.0, the 2.5 row is used.
            Dim rows() As DataRow = Me.Select(sFilter, "Visina DESC")

            Return CDbl(rows(0).Item("nz"))
        End Get
    End Property
    Sub New()

        ' The path is relative and resolves against the process's current directory.
        ReadXml("nzOGR.xml")

    End Sub
End Class
