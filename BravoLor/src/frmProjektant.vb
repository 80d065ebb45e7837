''' <summary>
''' A dialog that creates, edits or only shows one Projektant record. On load, an Id of -1 starts a
''' new record; any other Id loads that record and copies its fields into the text boxes, and if
''' loading fails an error is shown and the form closes. Mode then either unlocks the entry panel or
''' makes the form read-only. On confirm, required boxes are checked, the field values are copied
''' into the record and saved, and the saved record's Id is kept for the caller. The caller must set
''' Id and Mode before the form loads.
''' </summary>
Public Class frmProjektant

#Region "Lastnosti"
    Private pProjektant As Projektant
    ''' <summary>
    ''' -1 means a new record; after a successful save it holds the saved record's Id.
    ''' </summary>
    Private pId As Integer = -1
    ''' <summary>
    ''' True allows editing; False makes the form view-only.
    ''' </summary>
    Private pMode As Boolean = True

    Public Property Id() As Integer
        Get
            Return Me.pId
        End Get
        Set(ByVal value As Integer)
            Me.pId = value
        End Set
    End Property

    Public Property Mode() As Boolean
        Get
            Return Me.pMode
        End Get
        Set(ByVal value As Boolean)
            Me.pMode = value
        End Set
    End Property

    Public ReadOnly Property Podatki() As Projektant
        Get
            Return pProjektant
        End Get
    End Property

#End Region

#Region "Metode"
    ''' <summary>
    ''' Checks only cTextBox controls placed directly in pnlVnos. At the first one marked CheckInput
    ''' whose trimmed text is empty, it shows that box's ErrorMessage, focuses it and returns False.
    ''' </summary>
    Private Function PreveriPodatke() As Boolean
        Dim ok As Boolean = True
        Dim i As Short
        Dim t As cTextBox

        For i = 0 To pnlVnos.Controls.Count - 1
            ' The exact type name is compared, so classes derived from cTextBox are not checked.
            If pnlVnos.Controls(i).GetType().Name = "cTextBox" Then
                t = CType(pnlVnos.Controls(i), cTextBox)
                If t.CheckInput Then
                    If Trim(t.MyText) = "" Then
                        MsgBox(t.ErrorMessage, MsgBoxStyle.Critical, "Napaka")
                        t.Focus()
                        ok = False
                        Exit For
                    End If
                End If
            End If
        Next
        Return ok
    End Function


#End Region

#Region "Dogodki"

    Private Sub btnPotrdi_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPotrdi.Click
        If Me.PreveriPodatke Then
            Try
                pProjektant("Sifra") = txtSifra.MyText
                pProjektant("ImePriimek") = txtImePriimek.MyText
                pProjektant("Naslov") = txtNaslov.MyText
                pProjektant("Kraj") = txtKraj.MyText
                pProjektant("Telefon") = txtTelefon.MyText
                pProjektant("GSM") = txtGSM.MyText
                pProjektant("Fax") = txtFax.MyText
                pProjektant.Shrani()
                ' Read back after Shrani so a newly created record's Id reaches the caller.
                Me.pId = Me.pProjektant.Id
                ' On an exception this line is skipped, so the dialog stays open with its entries
                ' intact.
                Me.DialogResult = Windows.Forms.DialogResult.Yes
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "Napaka")
            End Try
        End If
    End Sub

    Private Sub frmProjektant_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Me.pId = -1 Then
            pProjektant = New Projektant(True)
        Else
            Try
                pProjektant = New Projektant(Me.pId)
                Me.PolniPodatke()
            Catch ex As Exception
                MsgBox(ex.Message)
                Me.Close()
            End Try
        End If
        Me.OmogociVnos()
    End Sub

#End Region

#Region "Pomozne Metode"
    Private Sub PolniPodatke()
        txtSifra.MyText = CStr(pProjektant("Sifra"))
        txtImePriimek.MyText = CStr(pProjektant("ImePriimek"))
        txtNaslov.MyText = CStr(pProjektant("Naslov"))
        txtKraj.MyText = CStr(pProjektant("Kraj"))
        txtTelefon.MyText = CStr(pProjektant("Telefon"))
        txtGSM.MyText = CStr(pProjektant("GSM"))
        txtFax.MyText = CStr(pProjektant("Fax"))
    End Sub
    Private Sub OmogociVnos()
        If pMode Then
            Me.pnlVnos.Enabled = True
        Else
            ' In view-only mode btnOK is the only button left visible.
            btnOK.Visible = True
            btnPotrdi.Visible = False
            btnPreklici.Visible = False
            Me.pnlVnos.Enabled = False
        End If
    End Sub

#End Region

End Class
