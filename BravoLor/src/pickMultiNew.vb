''' <summary>
''' Shows the rows of a caller-supplied DataTable as a checked list, with column 0 as each item's
''' value and column 1 as its text, and returns the checked rows through the RefreshPodatki
''' delegate. On load, the comma-separated IdsIn string decides which items start checked.
''' Confirming joins the checked values and texts into two comma-separated strings, passes them to
''' the delegate and closes. Cancelling, losing focus or deactivation closes without calling it.
''' </summary>
Public Class pickMultiNew
    Private pTableSource As DataTable
    Private pIdsIn As String = ""
    Private pPrenos As Boolean = False
    Private pKolona As Short = 1
    Public RefreshPodatki As skupni.RefreshPodatkiMultiDelegate
    Property TableSource() As DataTable
        Get
            Return pTableSource
        End Get
        Set(ByVal c As DataTable)
            pTableSource = c
        End Set
    End Property

    Property IdsIn() As String
        Get
            Return pIdsIn
        End Get
        Set(ByVal c As String)
            pIdsIn = c
        End Set
    End Property
    Property Kolona() As Integer
        Get
            Return pKolona
        End Get
        Set(ByVal c As Integer)
            pKolona = c
        End Set
    End Property

    Private Sub pickGT_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        clbPick.DataSource = pTableSource
        clbPick.DisplayMember = pTableSource.Columns(1).Caption
        clbPick.ValueMember = pTableSource.Columns(0).Caption
        ' An empty IdsIn leaves the items as bound. Otherwise, "3,7" checks the rows whose column
        ' 0 value is 3 or 7 and unchecks every other row.
        If Not Me.pIdsIn = "" Then
            Dim sArray As String() = Me.pIdsIn.Split(",")
            Dim i As Integer
            For i = 0 To clbPick.Items.Count - 1
                If sArray.Contains(clbPick.Items(i).Item(pTableSource.Columns(0).Caption)) Then
                    clbPick.SetItemChecked(i, True)
                Else
                    clbPick.SetItemChecked(i, False)
                End If
            Next
        End If

    End Sub



    Private Sub btnPotrdi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPotrdi.Click
        Dim cIds As String = ""
        Dim cExp As String = ""
        Dim i As Integer
        For i = 0 To clbPick.CheckedItems.Count - 1
            ' The comma goes before every value except the first, so checked ids 3 and 7 give
            ' "3,7" with no leading or trailing comma.
            cIds = cIds & String.Format("{0}{1}", IIf(i = 0, "", ","), clbPick.CheckedItems(i).Item(pTableSource.Columns(0).Caption))
            cExp = cExp & String.Format("{0}{1}", IIf(i = 0, "", ","), clbPick.CheckedItems(i).Item(pTableSource.Columns(1).Caption))
        Next
        ' RefreshPodatki must be assigned before confirming, or this call throws.
        RefreshPodatki(cIds, cExp)

        Me.Close()
    End Sub

    Private Sub btnPreklici_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreklici.Click
        Me.Close()
    End Sub

    Private Sub pickConeMulti_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.LostFocus, Me.Deactivate
        Me.Close()
    End Sub
End Class
