' Loads a table from videoURL.xml in the working directory and returns a label's second column as
' text, or an empty string.
Imports System.Data.OleDb

Public Class videoURL
    Inherits System.Data.DataTable

    Sub New()

        Me.ReadXml("videoURL.xml")

    End Sub

    Public Function GetURL(ByVal labelName As String) As String
        Dim row As System.Data.DataRow = Me.Rows.Find(labelName)

        If row Is Nothing Then
            Return ""
        Else
            Return CStr(row.Item(1))
        End If
    End Function

End Class
