''' <summary>
''' Lists fixed Slovenian towns with coordinates and exposes the chosen one in lokacijaX and
''' lokacijaY. On load, InitTable builds a table keyed by idKraj, DodajKraj appends each town with
''' ids counting from 0, and the combo box binds to it; a selection finds the row by that id and
''' copies columns X and Y to labels and fields. DodajKraj's first number goes to column Y: Celje
''' gets X 522000, Y 121000. With btnUporabi hidden, btnOK shifts 30 pixels left and the list is
''' locked. The link label's text is started as a process, errors shown in a message box.
''' </summary>
Public Class frmLokacijaInfo
    Public lokacijaX As Double
    Public lokacijaY As Double

    Private dtLokacija As DataTable
    Private pIdKraj As Integer = 0

    Private Sub lnlNaslov_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnlNaslov.LinkClicked
        Try
            System.Diagnostics.Process.Start(lnlNaslov.Text)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, "Napaka")
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub

    Private Sub frmLokacijaInfo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim pLocation As System.Drawing.Point

        If btnUporabi.Visible = False Then
            pLocation = btnOK.Location
            btnOK.Location = New Point(pLocation.X - 30, pLocation.Y)
        End If

        InitTable()

        DodajKraj("Celje", 121000, 522000)
        DodajKraj("Jesenice", 144000, 428000)
        DodajKraj("Kočevje", 55000, 489000)
        DodajKraj("Koper", 46000, 402000)
        DodajKraj("Kranj", 122000, 450000)
        DodajKraj("Krško", 90000, 539000)
        DodajKraj("Ljubljana", 101000, 462000)
        DodajKraj("Maribor", 157000, 550000)
        DodajKraj("Murska Sobota", 169000, 589000)
        DodajKraj("Nova Gorica", 91000, 395000)
        DodajKraj("Novo mesto", 74000, 513000)
        DodajKraj("Postojna", 71000, 439000)
        DodajKraj("Velenje", 135000, 509000)

        cbLokacija.DataSource = dtLokacija
        cbLokacija.ValueMember = dtLokacija.Columns(0).Caption
        cbLokacija.DisplayMember = dtLokacija.Columns(1).Caption
        ' Index 6 is Ljubljana, the seventh town added. Chosen after ValueMember, so that
        ' SelectedIndexChanged finds its row and the coordinates are set without another choice.
        cbLokacija.SelectedIndex = 6
        If btnUporabi.Visible = False Then cbLokacija.Enabled = False
    End Sub

    '******************************************************************
    'Tabela s koordinatami nekaj slovenskih mest
    '******************************************************************
    Private Sub InitTable()
        Dim col As DataColumn, columns(0) As DataColumn

        dtLokacija = New DataTable()
        col = dtLokacija.Columns.Add("idKraj", Type.GetType("System.Int32"))
        col.AllowDBNull = False
        columns(0) = col
        col = dtLokacija.Columns.Add("Naziv", Type.GetType("System.String"))
        col = dtLokacija.Columns.Add("X", Type.GetType("System.Int32"))
        col = dtLokacija.Columns.Add("Y", Type.GetType("System.Int32"))
        dtLokacija.PrimaryKey = columns
    End Sub

    Private Sub DodajKraj(ByVal Naziv As String, ByVal y As Integer, ByVal x As Integer)
        Dim nRow As DataRow

        nRow = dtLokacija.NewRow()
        nRow(0) = pIdKraj
        nRow(1) = Naziv
        nRow(2) = x
        nRow(3) = y
        dtLokacija.Rows.Add(nRow)
        pIdKraj = pIdKraj + 1
    End Sub

    Private Sub cbLokacija_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbLokacija.SelectedIndexChanged
        Dim xRow As DataRow
        Try
            xRow = dtLokacija.Rows.Find(cbLokacija.SelectedValue)
            If Not (xRow Is Nothing) Then
                lblX.Text = xRow(2)
                lblY.Text = xRow(3)
                lokacijaX = xRow(2)
                lokacijaY = xRow(3)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnUporabi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUporabi.Click
        Me.Close()
    End Sub


End Class
