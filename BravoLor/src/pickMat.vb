''' <summary>
''' A pop-up list of the materials in one group: clicking a row hands the chosen material back to
''' whoever opened the form. Load fills a Materiali table for pIdSkupinaMat, binds it to the grid,
''' leaves only the name column visible and preselects IdMaterialIn. A click marks the choice for
''' transfer and closes the form, while losing focus closes it without a transfer. The Closed
''' handler writes the chosen row into a cKonstrukcija or cKonstrukcijaTla parent, or otherwise
''' passes id and name to RefreshPodatki. The write-only properties and tipIzbire are read in Load,
''' so they must be set before the form is shown.
''' </summary>
Public Class pickMat

    Private pMateriali As Materiali
    ''' <summary>
    ''' -1 means no preselection, because Load searches the grid only for values above -1.
    ''' </summary>
    Private pIdMaterialIn As Integer = -1
    Private pParControl As System.Windows.Forms.Control
    ''' <summary>
    ''' Only Grid_Click sets this, and the Closed handler transfers data only when it is True, so
    ''' every other way of closing discards the choice.
    ''' </summary>
    Private pPrenos As Boolean = False
    ''' <summary>
    ''' Index of the column whose value is returned as the material name. Load sets it to 1, the
    ''' single visible data column, before any click can happen.
    ''' </summary>
    Private kolona As Int16 = 2
    Private pIdSkupinaMat As Integer
    Private pIdVrstaMat As Integer
    ''' <summary>
    ''' Invoked in the Closed handler with the row's column 0 value and its name column whenever the
    ''' parent is Nothing or of another type, so it must be assigned in those cases or Invoke fails
    ''' on Nothing.
    ''' </summary>
    Public RefreshPodatki As skupni.RefreshPodatkiDelegate
    ''' <summary>
    ''' 0 fills the table through Pridobi; any other value uses PridobiIme2.
    ''' </summary>
    Public tipIzbire As Integer = 0

#Region " Properties "
    Public Property IdMaterialIn() As Integer
        Get
            Return pIdMaterialIn
        End Get
        Set(ByVal Value As Integer)
            pIdMaterialIn = Value
        End Set
    End Property

    ''' <summary>
    ''' Its runtime type name decides, in the Closed handler, where the chosen material is written.
    ''' </summary>
    Public WriteOnly Property parControl() As System.Windows.Forms.Control
        Set(ByVal Value As System.Windows.Forms.Control)
            pParControl = Value

        End Set
    End Property

    Public WriteOnly Property IdSkupinaMat() As Integer
        Set(ByVal Value As Integer)
            ' Also passed to frmMaterial when a new material is created from the list.
            pIdSkupinaMat = Value
        End Set
    End Property

    Public WriteOnly Property IdVrstaMat() As Integer
        Set(ByVal Value As Integer)
            pIdVrstaMat = Value
        End Set
    End Property

#End Region

#Region " Form events "
    Private Sub pickVrstaMat_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The Boolean argument is a comparison, not an assignment: it is True only when
        ' pIdVrstaMat equals skupni.idVrstaMatMoji.
        pMateriali = New Materiali(pIdSkupinaMat)
        If tipIzbire = 0 Then
            pMateriali.Pridobi(pIdVrstaMat = skupni.idVrstaMatMoji)
        Else
            pMateriali.PridobiIme2(pIdVrstaMat = skupni.idVrstaMatMoji)
        End If

        ' Column 0 holds the id and columns 2 to 12 hold the values copied back on close, so they
        ' are hidden but stay in the table.
        Grid.DataSource = pMateriali
        Grid.Cols(0).Visible = False
        For ii As Int16 = 2 To 12
            Grid.Cols(ii).Visible = False
        Next
        kolona = 1
        If pIdMaterialIn > -1 Then
            ' The id is turned into text and looked up in column 0 from row 0, and the hit is
            ' selected in column 1; for example IdMaterialIn 17 searches for "17".
            Grid.Select(Grid.FindRow("" & pIdMaterialIn, 0, 0, False, True, False), 1)
        End If
        Grid.Focus()
    End Sub

    ''' <summary>
    ''' pPrenos is still False here, so nothing is handed back.
    ''' </summary>
    Private Sub Grid_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.LostFocus
        Me.Close()
    End Sub

    Private Sub Grid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.Click
        ' A negative RowSel means no row is selected, and then the form stays open.
        If Grid.RowSel >= 0 Then
            pPrenos = True
            Me.Close()
        End If
    End Sub

    Private Sub pickSkupinaMat_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        If pPrenos Then
            If pParControl IsNot Nothing Then
                ' The match is on the type name string, so a subclass with a different name falls
                ' to Case Else.
                Select Case pParControl.GetType.Name
                    Case "cKonstrukcija"

                        Dim cKonstrukt As cKonstrukcija = pParControl
                        ' A row whose id is 0 acts as a "new material" entry: frmMaterial opens
                        ' for a new record in this group at this form's position, and values are
                        ' copied only if it returns Yes. It is disposed either way.
                        If Grid.Rows(Grid.RowSel).Item(0) = 0 Then
                            Dim frmMaterial As New frmMaterial()
                            frmMaterial.Id = -1
                            frmMaterial.idSkupinaMat = pIdSkupinaMat
                            frmMaterial.Location = Me.Location
                            If frmMaterial.ShowDialog = Windows.Forms.DialogResult.Yes Then

                                cKonstrukt.cInputSloj.Item("idMaterial") = frmMaterial.Id
                                cKonstrukt.cInputSloj.Item("lamb") = frmMaterial.Podatki.Item("lamb")
                                cKonstrukt.cInputSloj.Item("mi") = frmMaterial.Podatki.Item("mi")
                                cKonstrukt.cInputSloj.Item("ro") = frmMaterial.Podatki.Item("ro")
                                cKonstrukt.cInputSloj.Item("cp") = frmMaterial.Podatki.Item("cp")
                                cKonstrukt.cInputSloj.Item("mvl") = frmMaterial.Podatki.Item("mvl")
                                cKonstrukt.cInputSloj.Item("mmvl") = frmMaterial.Podatki.Item("mmvl")
                                cKonstrukt.cInputSloj.Item("dopkon") = frmMaterial.Podatki.Item("dopkon")
                                cKonstrukt.cInputSloj.Item("kontrolavl") = frmMaterial.Podatki.Item("kontrolavl")
                                cKonstrukt.cInputSloj.Item("dr") = frmMaterial.Podatki.Item("dr")
                                ' An empty thickness becomes 0 in both the layer data and the text
                                ' box; other text goes through CDbl, which throws on text that is
                                ' not a number.
                                If cKonstrukt.txtDebelina.MyText = "" Then
                                    cKonstrukt.cInputSloj.Item("Debelina") = 0
                                    cKonstrukt.txtDebelina.MyText = "0"
                                Else
                                    cKonstrukt.cInputSloj.Item("Debelina") = CDbl(cKonstrukt.txtDebelina.MyText)
                                End If
                                cKonstrukt.txtMaterial.MyText = frmMaterial.Podatki.Item("ime")
                            End If
                            frmMaterial.Dispose()
                        Else
                            ' Column layout used here: 0 id, 2 lamb, 3 mi, 4 ro, 5 cp, 6 default
                            ' thickness, 7 thickness lock, 8 to 12 mvl, mmvl, dopkon, kontrolavl
                            ' and dr.
                            cKonstrukt.cInputSloj.Item("idMaterial") = pMateriali.Rows(Grid.RowSel).Item(0)
                            cKonstrukt.cInputSloj.Item("lamb") = pMateriali.Rows(Grid.RowSel).Item(2)
                            cKonstrukt.cInputSloj.Item("mi") = pMateriali.Rows(Grid.RowSel).Item(3)
                            cKonstrukt.cInputSloj.Item("ro") = pMateriali.Rows(Grid.RowSel).Item(4)
                            cKonstrukt.cInputSloj.Item("cp") = pMateriali.Rows(Grid.RowSel).Item(5)
                            cKonstrukt.cInputSloj.Item("DebelinaLock") = pMateriali.Rows(Grid.RowSel).Item(7)
                            ' With the lock set, the listed thickness replaces whatever the user
                            ' typed. Without it, the typed value wins, and an empty box takes the
                            ' listed value; for example text "12" gives Debelina 12, while ""
                            ' gives column 6.
                            If cKonstrukt.cInputSloj.Item("DebelinaLock") Then
                                cKonstrukt.cInputSloj.Item("Debelina") = pMateriali.Rows(Grid.RowSel).Item(6)
                                cKonstrukt.txtDebelina.MyText = pMateriali.Rows(Grid.RowSel).Item(6)
                            Else
                                If cKonstrukt.txtDebelina.MyText = "" Then
                                    cKonstrukt.cInputSloj.Item("Debelina") = pMateriali.Rows(Grid.RowSel).Item(6)
                                    cKonstrukt.txtDebelina.MyText = pMateriali.Rows(Grid.RowSel).Item(6)

                                Else
                                    cKonstrukt.cInputSloj.Item("Debelina") = CDbl(cKonstrukt.txtDebelina.MyText)
                                End If

                            End If
                            cKonstrukt.cInputSloj.Item("mvl") = pMateriali.Rows(Grid.RowSel).Item(8)
                            cKonstrukt.cInputSloj.Item("mmvl") = pMateriali.Rows(Grid.RowSel).Item(9)
                            cKonstrukt.cInputSloj.Item("dopkon") = pMateriali.Rows(Grid.RowSel).Item(10)
                            cKonstrukt.cInputSloj.Item("kontrolavl") = pMateriali.Rows(Grid.RowSel).Item(11)
                            cKonstrukt.cInputSloj.Item("dr") = pMateriali.Rows(Grid.RowSel).Item(12)
                            ' Because kolona is 1 after Load, the parent shows the visible name
                            ' column.
                            cKonstrukt.txtMaterial.MyText = pMateriali.Rows(Grid.RowSel).Item(kolona)
                        End If
                        ' Selecting the thickness text and focusing it lets the user type over the
                        ' value right after picking.
                        cKonstrukt.txtDebelina.TextBox1.SelectAll()
                        cKonstrukt.txtDebelina.Focus()


                    ' Same transfer as the cKonstrukcija branch, applied to the ground
                    ' construction control, which exposes the same members.
                    Case "cKonstrukcijaTla"
                        Dim cKonstrukt As cKonstrukcijaTla = pParControl
                        If Grid.Rows(Grid.RowSel).Item(0) = 0 Then
                            Dim frmMaterial As New frmMaterial()
                            frmMaterial.Id = -1
                            frmMaterial.idSkupinaMat = pIdSkupinaMat
                            frmMaterial.Location = Me.Location
                            If frmMaterial.ShowDialog = Windows.Forms.DialogResult.Yes Then

                                cKonstrukt.cInputSloj.Item("idMaterial") = frmMaterial.Id
                                cKonstrukt.cInputSloj.Item("lamb") = frmMaterial.Podatki.Item("lamb")
                                cKonstrukt.cInputSloj.Item("mi") = frmMaterial.Podatki.Item("mi")
                                cKonstrukt.cInputSloj.Item("ro") = frmMaterial.Podatki.Item("ro")
                                cKonstrukt.cInputSloj.Item("cp") = frmMaterial.Podatki.Item("cp")
                                cKonstrukt.cInputSloj.Item("mvl") = frmMaterial.Podatki.Item("mvl")
                                cKonstrukt.cInputSloj.Item("mmvl") = frmMaterial.Podatki.Item("mmvl")
                                cKonstrukt.cInputSloj.Item("dopkon") = frmMaterial.Podatki.Item("dopkon")
                                cKonstrukt.cInputSloj.Item("kontrolavl") = frmMaterial.Podatki.Item("kontrolavl")
                                cKonstrukt.cInputSloj.Item("dr") = frmMaterial.Podatki.Item("dr")
                                If cKonstrukt.txtDebelina.MyText = "" Then
                                    cKonstrukt.cInputSloj.Item("Debelina") = 0
                                    cKonstrukt.txtDebelina.MyText = "0"
                                Else
                                    cKonstrukt.cInputSloj.Item("Debelina") = CDbl(cKonstrukt.txtDebelina.MyText)
                                End If
                                cKonstrukt.txtMaterial.MyText = frmMaterial.Podatki.Item("ime")
                            End If
                            frmMaterial.Dispose()
                        Else
                            cKonstrukt.cInputSloj.Item("idMaterial") = pMateriali.Rows(Grid.RowSel).Item(0)
                            cKonstrukt.cInputSloj.Item("lamb") = pMateriali.Rows(Grid.RowSel).Item(2)
                            cKonstrukt.cInputSloj.Item("mi") = pMateriali.Rows(Grid.RowSel).Item(3)
                            cKonstrukt.cInputSloj.Item("ro") = pMateriali.Rows(Grid.RowSel).Item(4)
                            cKonstrukt.cInputSloj.Item("cp") = pMateriali.Rows(Grid.RowSel).Item(5)
                            cKonstrukt.cInputSloj.Item("DebelinaLock") = pMateriali.Rows(Grid.RowSel).Item(7)
                            If cKonstrukt.cInputSloj.Item("DebelinaLock") Then
                                cKonstrukt.cInputSloj.Item("Debelina") = pMateriali.Rows(Grid.RowSel).Item(6)
                                cKonstrukt.txtDebelina.MyText = pMateriali.Rows(Grid.RowSel).Item(6)
                            Else

                                If cKonstrukt.txtDebelina.MyText = "" Then
                                    cKonstrukt.cInputSloj.Item("Debelina") = pMateriali.Rows(Grid.RowSel).Item(6)
                                    cKonstrukt.txtDebelina.MyText = pMateriali.Rows(Grid.RowSel).Item(6)
                                Else
                                    cKonstrukt.cInputSloj.Item("Debelina") = CDbl(cKonstrukt.txtDebelina.MyText)
                                End If
                            End If
                            cKonstrukt.cInputSloj.Item("mvl") = pMateriali.Rows(Grid.RowSel).Item(8)
                            cKonstrukt.cInputSloj.Item("mmvl") = pMateriali.Rows(Grid.RowSel).Item(9)
                            cKonstrukt.cInputSloj.Item("dopkon") = pMateriali.Rows(Grid.RowSel).Item(10)
                            cKonstrukt.cInputSloj.Item("kontrolavl") = pMateriali.Rows(Grid.RowSel).Item(11)
                            cKonstrukt.cInputSloj.Item("dr") = pMateriali.Rows(Grid.RowSel).Item(12)
                            cKonstrukt.txtMaterial.MyText = pMateriali.Rows(Grid.RowSel).Item(kolona)
                        End If
                        cKonstrukt.txtDebelina.TextBox1.SelectAll()
                        cKonstrukt.txtDebelina.Focus()

                    Case Else
                        ' Other parent types receive only the id and name through the delegate,
                        ' without any layer values.
                        RefreshPodatki.Invoke(pMateriali.Rows(Grid.RowSel).Item(0), pMateriali.Rows(Grid.RowSel).Item(kolona))
                End Select


            Else
                ' With no parent control, the choice is returned only through RefreshPodatki.
                RefreshPodatki.Invoke(pMateriali.Rows(Grid.RowSel).Item(0), pMateriali.Rows(Grid.RowSel).Item(kolona))
            End If
        End If
    End Sub


#End Region

End Class
