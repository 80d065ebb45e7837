' Loads rows of the Namembnost table into this DataTable, keyed by idNamembnost, either as a
' filtered list or as the single record linked to one Cona. The ePrikaz value passed to the
' constructor is kept in pPrikaz and decides, in Pridobi, which PrikazVConi values are included.
' Both loaders clear the table first and fill columns by position, so the constructor's column
' order must match each SELECT list.
Imports Microsoft.VisualBasic
Imports System
Imports System.Data.OleDb

Public Class NamembnostCone
    Inherits DataTable

    Public Enum ePrikaz
        PrikazVConi = 1
        PrikazVRazsvetljavi = 2
        PrikazVTopliVodi = 3
    End Enum

    Private pPrikaz As ePrikaz
    Public Sub New(ByVal prikaz As ePrikaz)
        Dim c As DataColumn
        Dim pk(0) As DataColumn
        pPrikaz = prikaz

        c = Columns.Add("idNamembnost", Type.GetType("System.Int32"))
        c.AllowDBNull = False
        pk(0) = c

        c = Columns.Add("Sifra", Type.GetType("System.String"))
        c = Columns.Add("Sifra2010", Type.GetType("System.String"))
        c = Columns.Add("Naziv", Type.GetType("System.String"))
        c = Columns.Add("NazivCona", Type.GetType("System.String"))
        c = Columns.Add("SpecificnaToplota", Type.GetType("System.Double"))
        c = Columns.Add("RefNaziv", Type.GetType("System.String"))

        PrimaryKey = pk
    End Sub

    Public Sub Pridobi()
        Dim query As String = ""

        ' Every mode includes database value 3, so that value marks rows shown in all modes.
        ' PrikazVTopliVodi (enum 3) maps to database value 4, not 3. Any other ePrikaz value
        ' leaves query empty and loads every row.
        If pPrikaz = ePrikaz.PrikazVConi Then
            query = " WHERE PrikazVConi = 1 OR PrikazVConi = 3"
        ElseIf pPrikaz = ePrikaz.PrikazVRazsvetljavi Then
            query = " WHERE PrikazVConi = 2 OR PrikazVConi = 3"
        ElseIf pPrikaz = ePrikaz.PrikazVTopliVodi Then
            query = " WHERE PrikazVConi = 4 OR PrikazVConi = 3"
        End If

        ' Example: PrikazVRazsvetljavi gives "... from Namembnost WHERE PrikazVConi = 2 OR
        ' PrikazVConi = 3 order by ...". idNamembnost breaks ties between equal Sifra2010 values.
        Dim sqlString As String = "SELECT idNamembnost, Sifra, Sifra2010, Naziv, NazivCona, SpecificnaToplota, RefNaziv from Namembnost" & query & " order by sifra2010 asc, idNamembnost asc"
        Dim rdr As OleDbDataReader = Nothing
        Dim cmd As OleDbCommand = New OleDbCommand(sqlString, skupni.con)
        Dim row As DataRow
        Dim j As Short
        Rows.Clear()

        Try
            rdr = cmd.ExecuteReader()
            If rdr.HasRows Then
                While rdr.Read()
                    row = NewRow()

                    For j = 0 To Columns.Count - 1
                        row(j) = rdr.GetValue(j)
                    Next

                    Rows.Add(row)
                End While
            End If
        Catch exp As Exception
            Throw New Exception("<Pridobi sifrant namembnost>" + vbLf + exp.Message)
        Finally
            If rdr IsNot Nothing Then rdr.Close()
        End Try
    End Sub

    Public Sub PridobiZaCono(ByVal idCona As Integer)
        ' The WHERE on c.idCona keeps only Namembnost rows joined to that Cona, so the LEFT JOIN
        ' returns no unmatched rows.
        Dim sqlString As String = "SELECT n.idNamembnost, n.Sifra, n.Sifra2010, n.Naziv, n.NazivCona, SpecificnaToplota, RefNaziv From Namembnost n LEFT JOIN Cona c on n.idNamembnost = c.idNamembnost Where c.idCona = ?"
        Dim rdr As OleDbDataReader = Nothing
        Dim cmd As OleDbCommand = New OleDbCommand(sqlString, skupni.con)
        Dim par As OleDbParameter
        Dim row As DataRow
        Dim j As Short

        par = cmd.Parameters.Add("idCona", OleDbType.Integer)
        par.Value = idCona
        Rows.Clear()

        Try
            rdr = cmd.ExecuteReader()
            If rdr.HasRows Then
                ' Only the first matching row is read, so the table ends with at most one row, or
                ' none if no row matches the Cona.
                rdr.Read()
                row = NewRow()

                For j = 0 To Columns.Count - 1
                    row(j) = rdr.GetValue(j)
                Next

                Rows.Add(row)
            End If
        Catch exp As Exception
            Throw New Exception("<Pridobi za cono>" & vbLf & exp.Message)
        Finally
            If rdr IsNot Nothing Then rdr.Close()
        End Try
    End Sub

End Class
