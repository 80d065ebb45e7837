''' <summary>
''' Dialog that edits or displays a single Material record. On Load, a fresh Material is created
''' when Id is -1; otherwise the existing record is loaded by Id and its values are copied into the
''' fields. Mode then either enables the input panel or switches the form to a read-only view with
''' only an OK button. Confirming validates the required text boxes, converts the fields back into
''' the Material, saves it, stores the resulting Id and closes with DialogResult.Yes. Id, Mode and
''' idSkupinaMat are read in Load, so set them before showing the form.
''' </summary>
Public Class frmMaterial

#Region " Notranje spremenljivke "

    Private pMaterial As Material
    ''' <summary>
    ''' -1 marks a new record. After a successful save it holds the saved Id so the caller can read
    ''' it back.
    ''' </summary>
    Private pId As Integer = -1
    Private pMode As Boolean = True         'False = Ogled, True = Vnos
    ''' <summary>
    ''' Passed to whichever Material constructor Load uses.
    ''' </summary>
    Private pIdSkupinaMat As Integer = -1

#End Region

#Region " Zunanje spremenljivke "

    'Pridobivanje Id-ja materiala
    Public Property Id() As Integer
        Get
            Return pId
        End Get
        Set(ByVal Value As Integer)
            pId = Value
        End Set
    End Property

    'Način delovanja maske
    Public Property Mode() As Boolean
        Get
            Return pMode
        End Get
        Set(ByVal Value As Boolean)
            pMode = Value
        End Set
    End Property

    'Podatki, ki so bili vneseni posameznim poljem na masko
    Public ReadOnly Property Podatki() As Material
        Get
            ' Stays Nothing until Load has run.
            Return pMaterial
        End Get
    End Property

    'Id skupine materialov
    Public WriteOnly Property idSkupinaMat() As Integer
        Set(ByVal Value As Integer)
            pIdSkupinaMat = Value
        End Set
    End Property

#End Region

#Region " Metode dialoga "

    'Preverjanje vnosnih polj
    Private Function PreveriPodatke() As Boolean
        Dim ctrl As cTextBox
        Dim i As Int16
        Dim OK As Boolean = True
        ' Only direct children of pnlVnos are checked, and the type is matched by name string. The
        ' loop stops at the first empty required box in Controls order, so only one message
        ' appears.
        For i = 0 To pnlVnos.Controls.Count - 1
            If pnlVnos.Controls(i).GetType.Name = "cTextBox" Then
                ctrl = pnlVnos.Controls(i)
                If ctrl.CheckInput Then
                    ' Text made only of spaces counts as empty.
                    If Trim(ctrl.MyText) = "" Then
                        MsgBox(ctrl.ErrorMessage, MsgBoxStyle.Critical, "Napaka")
                        ctrl.Focus()
                        OK = False
                        Exit For
                    End If
                End If
            End If
        Next i
        Return OK
    End Function

    'Potrjevanje vnesenih podatkov
    Private Sub btnPotrdi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPotrdi.Click
        If Not PreveriPodatke() Then Exit Sub
        Try
            pMaterial.Item("ime") = txtNaziv.MyText
            ' CDbl throws on non-numeric text. The Catch shows the message, Shrani is skipped and
            ' the dialog stays open.
            pMaterial.Item("ro") = CDbl(txtRo.MyText)
            pMaterial.Item("cp") = CDbl(txtCp.MyText)
            pMaterial.Item("lamb") = CDbl(txtLamb.MyText)
            pMaterial.Item("mi") = CDbl(txtMi.MyText)
            ' An empty mvl box is stored as 0.
            If txtMvl.MyText = "" Then
                pMaterial.Item("mvl") = 0
            Else
                pMaterial.Item("mvl") = CDbl(txtMvl.MyText)
            End If
            pMaterial.Item("mmvl") = 0
            pMaterial.Item("dr") = CDbl(txtdr.MyText)
            pMaterial.Item("dopkon") = cbKondenzacija.Checked
            pMaterial.Item("kontrolavl") = cbLes.Checked
            pMaterial.Shrani()
            pId = pMaterial.Id
            ' Setting DialogResult closes a modally shown form.
            Me.DialogResult = DialogResult.Yes
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Napaka")
        End Try

    End Sub

    'Ob Load-u naloži vrednosti
    Private Sub frmMaterial_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If pId = -1 Then
            ' The Boolean overload is used for a new record, and the Id overload below for an
            ' existing one.
            pMaterial = New Material(True, pIdSkupinaMat)
        Else
            Try
                pMaterial = New Material(pId, pIdSkupinaMat)
                PolniPodatke()
            Catch ex As Exception
                MsgBox(ex.Message)
                ' On a load error the form closes, but OmogociVnos below still runs.
                Me.Close()
            End Try
        End If
        OmogociVnos()
    End Sub

    'Izpolnjevanje dialoga z podatki
    Private Sub PolniPodatke()
        txtNaziv.MyText = pMaterial.Item("ime")
        txtRo.MyText = pMaterial.Item("ro")
        txtCp.MyText = pMaterial.Item("cp")
        txtLamb.MyText = pMaterial.Item("lamb")
        txtMi.MyText = pMaterial.Item("mi")
        txtMvl.MyText = pMaterial.Item("mvl")
        txtdr.MyText = pMaterial.Item("dr")
        cbKondenzacija.Checked = pMaterial.Item("dopkon")
        ' For example, mvl 5 ticks cbLes, whose handler writes 5 back to txtMvl. A value of 3
        ' ticks cbIzdelkiLes, and any other value clears both boxes.
        Select Case CInt(pMaterial.Item("mvl"))
            Case eXdov.Les
                cbLes.Checked = True
            Case eXdov.LesniIzdelek
                cbIzdelkiLes.Checked = True
            Case Else
                cbLes.Checked = False
                cbIzdelkiLes.Checked = False
        End Select

    End Sub

    'Glede na Mode omogoča vnos ali pa spremeni dialog za pregled
    Private Sub OmogociVnos()
        If pMode Then
            pnlVnos.Enabled = True
        Else
            btnOK.Visible = True
            btnPotrdi.Visible = False
            btnPreklici.Visible = False
            pnlVnos.Enabled = False
        End If

    End Sub

#End Region

    ''' <summary>
    ''' These are the numeric codes written to the mvl field. Their values do not follow declaration
    ''' order.
    ''' </summary>
    Public Enum eXdov
        NiDefiniran = 0
        Les = 5
        LesniIzdelek = 3
    End Enum

    Private Sub cbLes_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbLes.CheckedChanged
        If cbLes.Checked Then
            txtMvl.MyText = eXdov.Les
            cbIzdelkiLes.Checked = False
        ElseIf cbIzdelkiLes.Checked = False AndAlso cbLes.Checked = False Then
            txtMvl.MyText = eXdov.NiDefiniran
        End If
    End Sub

    Private Sub cbIzdelkiLes_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbIzdelkiLes.CheckedChanged
        If cbIzdelkiLes.Checked Then
            txtMvl.MyText = eXdov.LesniIzdelek
            cbLes.Checked = False
        ElseIf cbIzdelkiLes.Checked = False AndAlso cbLes.Checked = False Then
            txtMvl.MyText = eXdov.NiDefiniran
        End If
    End Sub
End Class
