''' <summary>
''' Shows one SkupinaMat record for adding, editing or read-only viewing, with a name text box and a
''' colour panel. The caller sets Id, Mode and idVrstaMat before the form loads. On load, the form
''' either builds a new record (Id -1) or loads the existing one and copies its values into the
''' controls, then locks or unlocks input by Mode. Confirming checks the required boxes, writes the
''' name and colour back, saves, and exposes the saved Id and the record through Id and Podatki.
''' </summary>
Public Class frmSkupinaMat

    Private pSkupinaMat As SkupinaMat
    ''' <summary>
    ''' -1 means a new record; after a successful save it holds the record's Id for the caller.
    ''' </summary>
    Private pId As Integer = -1
    Private pMode As Boolean = True 'True - zapis,  ; False - read only;  V readonly na vse kontrole set .Enable=false
    ''' <summary>
    ''' Write-only, so it must be set before Load, which passes it to both SkupinaMat constructors.
    ''' </summary>
    Private pIdVrstaMat As Integer = -1 

    Public Property Id() As Integer
        Get
            Return pId
        End Get
        Set(ByVal Value As Integer)
            pId = Value
        End Set
    End Property

    Public Property Mode() As Boolean
        Get
            Return pMode
        End Get
        Set(ByVal Value As Boolean)
            pMode = Value
        End Set
    End Property

    Public ReadOnly Property Podatki() As SkupinaMat
        Get
            Return pSkupinaMat
        End Get
    End Property

    Public WriteOnly Property idVrstaMat() As Integer
        Set(ByVal Value As Integer)
            pIdVrstaMat = Value
        End Set
    End Property

#Region "Private funkcije"
    'De:Preveri ali je uporabnik izpolnil vsa vnosna polja, ki so obvezna
    'Re:true - vsa polja so izpolnjena, false - eno ali vec polj ki so obvezna ni izpolnjenih
    'Pa:-
    Private Function PreveriPodatke() As Boolean
        Dim txtBox As cTextBox
        Dim i As Short
        Dim kontrolaOK As Boolean = True

        For i = 0 To pnlVnos.Controls.Count - 1
            ' Matches the exact type name only, so controls derived from cTextBox are not checked.
            If pnlVnos.Controls.Item(i).GetType.Name = "cTextBox" Then
                'txtBox, ker mocna kontrola vrne cTextBox ne object
                txtBox = CType(pnlVnos.Controls.Item(i), cTextBox)
                ' Only boxes flagged CheckInput are required; whitespace-only text counts as
                ' empty, and the first empty box stops the loop after its message and focus.
                If txtBox.CheckInput Then
                    If Trim(txtBox.MyText) = "" Then
                        MsgBox(txtBox.ErrorMessage, MsgBoxStyle.Critical, "Napaka")
                        txtBox.Focus()
                        kontrolaOK = False
                        Exit For
                    End If
                End If
            End If
        Next i

        Return kontrolaOK

    End Function

#End Region

#Region "Events"

    Private Sub btnPotrdi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPotrdi.Click
        If Not PreveriPodatke() Then Exit Sub

        Try
            pSkupinaMat.Item("Naziv") = txtNaziv.MyText
            ' Stored as a signed ARGB integer; opaque colours come out negative because alpha 255
            ' sets the top bit, and PolniPodatke reverses it with FromArgb.
            pSkupinaMat.Item("RGB") = pnlBarva.BackColor.ToArgb

            pSkupinaMat.Shrani()
            ' Read after Shrani so a newly inserted record reports its Id.
            pId = pSkupinaMat.Id

            ' Setting DialogResult closes the modal form; if an exception occurs, the form stays
            ' open with the entered values.
            Me.DialogResult = DialogResult.Yes

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Napaka")
        End Try


    End Sub

    Private Sub frmSkupinaMat_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'instanciiraj objekt

        If pId = -1 Then
            pSkupinaMat = New SkupinaMat(True, pIdVrstaMat)
        Else
            Try
                pSkupinaMat = New SkupinaMat(pId, pIdVrstaMat)
                PolniPodatke()

            Catch ex As Exception
                MsgBox(ex.Message)
                Me.Close()
            End Try

        End If

        OmogociVnos()

    End Sub

    Private Sub PolniPodatke()
        txtNaziv.MyText = CStr(pSkupinaMat.Item("Naziv"))

        ' A record with no stored colour shows gray, which is saved as gray on the next confirm.
        If IsDBNull(pSkupinaMat.Item("RGB")) Then
            pnlBarva.BackColor = Color.Gray
        Else
            pnlBarva.BackColor = Color.FromArgb(CInt(pSkupinaMat.Item("RGB")))
        End If

    End Sub

    ' Omogoči oz. onemogoči vnos glede na to, ali je vnos namenjen samo pregledu podatkov ali tudi vnosu.
    Private Sub OmogociVnos()

        If pMode Then
            pnlVnos.Enabled = True
        Else
            ' In read-only mode, only the OK button is left to close the form.
            btnOK.Visible = True
            btnPotrdi.Visible = False
            btnPreklici.Visible = False

            pnlVnos.Enabled = False
        End If

    End Sub
#End Region

    Private Sub pickTip_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pickTip.Click
        ' Starts the dialog on the current colour; cancelling leaves the panel unchanged.
        ColorDialog1.Color = pnlBarva.BackColor

        If ColorDialog1.ShowDialog = DialogResult.OK Then
            pnlBarva.BackColor = ColorDialog1.Color
        End If
    End Sub
End Class
