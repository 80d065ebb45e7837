''' <summary>
''' Dialog that copies values from cGT into row 1 of a grid, one cell per column, using each
''' column's name as the key. Mode picks the layout: editable with confirm and cancel buttons, or
''' read-only with a single OK button. On confirm, each cell is converted to Double and written back
''' into cGT under the same column name, and the dialog returns Yes. Both cGT and Mode must be set
''' before the form loads.
''' </summary>
Public Class frmDelovanje

    ''' <summary>
    ''' Defaults to editable; only read during Load, so changing it later has no effect on the shown
    ''' form.
    ''' </summary>
    Private pMode As Boolean = True
    Public Property Mode() As Boolean
        Get
            Return pMode
        End Get
        Set(ByVal value As Boolean)
            pMode = value
        End Set
    End Property

    Private pVrstaTC As Integer = 0
    ''' <summary>
    ''' Declared without a type, so indexing it by column name is late-bound.
    ''' </summary>
    Public cGT

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub frmCasDelovanja_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        NapolniVnosneObrazceGrid()
        OmogociVnos()
        FormatGridCells()
    End Sub
    Private Sub FormatGridCells()
        'nastavitev trenutne celice v gridu
        gridInput.Select(-1, -1, True)
    End Sub
    Private Sub OmogociVnos()
        If pMode = True Then 'omogoči vnos in popravek podatkov
            gridInput.Enabled = True
            btnOK.Visible = False
            btnPotrdi.Visible = True
            btnPreklici.Visible = True
        Else 'vnosi so onemogočeni, uporabnik lahko samo pregleda podatke
            gridInput.Enabled = False
            btnOK.Visible = True
            btnPotrdi.Visible = False
            btnPreklici.Visible = False
        End If
    End Sub
    Public Sub NapolniVnosneObrazceGrid()
        Dim i As Short
        For i = 0 To gridInput.Cols.Count - 1
            'polje vsebuje stanje vrednosti
            gridInput(1, i) = cGT(gridInput.Cols(i).Name)
        Next i
    End Sub
    Private Sub btnPotrdi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPotrdi.Click
        Dim i As Int16
        For i = 0 To gridInput.Cols.Count - 1
            ' Text that CDbl cannot convert throws here, so earlier columns are already written
            ' back and DialogResult is never set.
            cGT(gridInput.Cols(i).Name) = CDbl(gridInput.Item(1, i))
        Next i
        ' Setting DialogResult on a modal dialog closes it and returns Yes to the caller.
        Me.DialogResult = System.Windows.Forms.DialogResult.Yes
    End Sub
End Class
