''' <summary>
''' A pick-list form for material kinds: Load fills a VrsteMat list with Pridobi, binds it to the
''' grid and preselects the row whose hidden column 0 matches IdVrstaMatIn. A row click sets pPrenos
''' and closes the form, while losing focus closes it without a transfer. On close, the handler
''' checks the parent control's runtime type name. For cKonstrukcija or cKonstrukcijaTla it stores
''' the chosen kind and resets that layer's group, material and material properties.
''' </summary>
Public Class pickVrstaMat
    Private pVrstaMat As VrsteMat
    ''' <summary>
    ''' A value of -1 means no row is preselected on Load.
    ''' </summary>
    Private pIdVrstaMatIn As Integer = -1
    Private pParControl As Control

    Private pPrenos As Boolean = False
    ''' <summary>
    ''' Load sets this to 1 before any close can happen, so the Closed handler reads the display
    ''' text from column 1.
    ''' </summary>
    Private kolona As Int16 = 2


    Property IdVrstaMatIn() As Integer
        Get
            Return pIdVrstaMatIn
        End Get
        Set(ByVal Value As Integer)
            pIdVrstaMatIn = Value
        End Set
    End Property


    WriteOnly Property parControl() As Control
        Set(ByVal Value As Control)
            pParControl = Value
        End Set
    End Property

    Private Sub pickVrstaMat_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        pVrstaMat = New VrsteMat
        pVrstaMat.Pridobi()
        Grid.DataSource = pVrstaMat
        Grid.Cols(0).Visible = False
        kolona = 1 'v cin kolona 1
        If pIdVrstaMatIn > -1 Then
            ' The id is matched as a string against column 0, and the found row is selected at
            ' column 1, the first visible column.
            Grid.Select(Grid.FindRow(CStr(pIdVrstaMatIn), 0, 0, False, True, False), 1)
        End If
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

    Private Sub pickVrstaMat_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        If pPrenos Then
            If Not IsNothing(pParControl) Then
                ' The parent is chosen by type name, so a parent of any other type gets nothing
                ' and the selection is dropped.
                Dim VrstaParControla As String = pParControl.GetType().Name
                Select Case VrstaParControla

                    Case "cKonstrukcija"
                        Dim lParControl As cKonstrukcija = pParControl

                        With lParControl
                            ' The id comes from column 0 and the shown text from column kolona,
                            ' both read from the bound list at the grid's selected row index.
                            .cInputSloj("idVrstaMat") = pVrstaMat.Rows(Grid.RowSel).Item(0)
                            .txtSkupinaMat.MyText = pVrstaMat.Rows(Grid.RowSel).Item(kolona)

                            ' The group is reset to -1, and the material to -1 with its numeric
                            ' properties at 0, so the layer keeps nothing chosen under the
                            ' previous kind.
                            .cInputSloj("idSkupinaMat") = -1
                            .txtMatVSkupini.MyText = ""

                            .cInputSloj("idMaterial") = -1
                            .cInputSloj("lamb") = 0
                            .cInputSloj("mi") = 0
                            .cInputSloj("ro") = 0
                            .cInputSloj("cp") = 0
                            .cInputSloj("Debelina") = 0
                            .txtMaterial.MyText = ""


                        End With


                    ' Writes and resets the same fields in the same way as the cKonstrukcija case.
                    Case "cKonstrukcijaTla"
                        Dim lParControl As cKonstrukcijaTla = pParControl

                        With lParControl
                            .cInputSloj("idVrstaMat") = pVrstaMat.Rows(Grid.RowSel).Item(0)
                            .txtSkupinaMat.MyText = pVrstaMat.Rows(Grid.RowSel).Item(kolona)

                            .cInputSloj("idSkupinaMat") = -1
                            .txtMatVSkupini.MyText = ""

                            .cInputSloj("idMaterial") = -1
                            .cInputSloj("lamb") = 0
                            .cInputSloj("mi") = 0
                            .cInputSloj("ro") = 0
                            .cInputSloj("cp") = 0
                            .cInputSloj("Debelina") = 0
                            .txtMaterial.MyText = ""


                        End With


                End Select

            End If

        End If
    End Sub

End Class
