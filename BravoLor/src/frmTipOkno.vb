''' <summary>
''' Edits one TipOkno record in a dialog. Before the form loads, the caller sets Id (-1 for a new
''' record) and Mode. Load either creates the record or loads it by Id, fills the text boxes, and
''' then decides whether input is allowed. The JeOkno radio pair shows one of two panels and zeroes
''' the values that belong to the hidden one, in both the record and the boxes. Confirm validates
''' the input, copies it into the record, saves it and closes with DialogResult.Yes. Delete checks
''' first whether the type is in use and closes with DialogResult.No.
''' </summary>
Public Class frmTipOkno
    Inherits System.Windows.Forms.Form
    Private pTipOkno As TipOkno
    ''' <summary>
    ''' -1 makes Load create a new record. After a successful save it holds the saved record's Id,
    ''' so the caller can read it through the Id property.
    ''' </summary>
    Private pId As Integer = -1
    ''' <summary>
    ''' Input is enabled only while this is True and the record is not predefined.
    ''' </summary>
    Private pMode As Boolean = True
    ''' <summary>
    ''' Appended to the delete confirmation prompt. ZamenjajOknaVrata keeps it in step with the
    ''' radio choice.
    ''' </summary>
    Private stringOV As String = "izbrano okno?"
    Private radDAchange As Boolean = True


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

    Public ReadOnly Property Podatki() As TipOkno
        Get
            Return pTipOkno
        End Get
    End Property

    ''' <summary>
    ''' Scans only the direct children of pnlVnos. It stops at the first cTextBox that has
    ''' CheckInput set and blank trimmed text, shows that box's ErrorMessage and focuses it. The
    ''' range check runs only when every required box is filled.
    ''' </summary>
    Private Function PreveriPodatke() As Boolean
        Dim ok As Boolean = True

        Dim kontrola As cTextBox

        Dim i As Short

        For i = 0 To pnlVnos.Controls.Count - 1
            If pnlVnos.Controls(i).GetType().Name = "cTextBox" Then
                kontrola = CType(pnlVnos.Controls(i), cTextBox)
                If kontrola.CheckInput Then
                    If Trim(kontrola.MyText) = "" Then
                        MsgBox(kontrola.ErrorMessage, MsgBoxStyle.Critical, "Napaka")
                        kontrola.Focus()
                        ok = False
                        Exit For
                    End If
                End If
            End If
        Next
        If ok Then
            ' Both bounds are inclusive. For example, 0.6 passes while 1.2 or -0.1 is rejected.
            If txtEnergPrehZasteklitve.MyText < 0 OrElse txtEnergPrehZasteklitve.MyText > 1 Then
                MsgBox("Energijska prehodnost zasteklitve mora biti med 0 in 1", MsgBoxStyle.Critical, "Napaka")
                txtEnergPrehZasteklitve.Focus()
                ok = False
            End If
        End If
        PreveriPodatke = ok
    End Function

    Private Sub btnPotrdi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPotrdi.Click
        ' Any exception from conversion or from Shrani is shown in a message, and the dialog stays
        ' open for correction.
        If PreveriPodatke() Then
            Try
                pTipOkno("Naziv") = txtNaziv.MyText

                ' A blank numeric box is stored as 0.
                If txtTopPrehZasteklitve.MyText = "" Then
                    pTipOkno("TopPrehZasteklitve") = 0
                Else
                    pTipOkno("TopPrehZasteklitve") = CDbl(txtTopPrehZasteklitve.MyText)
                End If

                If txtTopPrehOkvirja.MyText = "" Then
                    pTipOkno("TopPrehOkvirja") = 0
                Else
                    pTipOkno("TopPrehOkvirja") = CDbl(txtTopPrehOkvirja.MyText)
                End If

                If txtEnergPrehZasteklitve.MyText = "" Then
                    pTipOkno("EnergPrehZasteklitve") = 0
                Else
                    pTipOkno("EnergPrehZasteklitve") = CDbl(txtEnergPrehZasteklitve.MyText)
                End If

                If txtTopPrehOkna.MyText = "" Then
                    pTipOkno("TopPrehOkna") = 0
                Else
                    pTipOkno("TopPrehOkna") = CDbl(txtTopPrehOkna.MyText)
                End If

                ' Everything saved from this form is marked as not predefined, so OmogociVnos
                ' keeps it editable the next time it is opened.
                pTipOkno("Preddefiniran") = False

                pTipOkno.Shrani(False)

                ' Read back after Shrani so that a newly created record's Id reaches the caller.
                pId = pTipOkno.Id

                DialogResult = Windows.Forms.DialogResult.Yes


            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "Napaka")
            End Try

        End If
    End Sub

    Private Sub frmTipOkno_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If pId = -1 Then
            pTipOkno = New TipOkno(True)
            ' If this changes the check state, radJeOknoDA_CheckedChanged runs ZamenjajOknaVrata,
            ' which sets JeOkno and zeroes TopPrehOkna.
            radJeOknoDA.Checked = True
        Else
            Try
                pTipOkno = New TipOkno(pId)
                PolniPodatke()
            Catch ex As Exception
                MsgBox(ex.Message)
                ' A record that cannot be loaded closes the form before OmogociVnos runs.
                Me.Close()
                Exit Sub
            End Try

        End If

        OmogociVnos()

    End Sub

    Private Sub PolniPodatke()
        txtNaziv.MyText = pTipOkno("Naziv")
        txtTopPrehZasteklitve.MyText = pTipOkno("TopPrehZasteklitve")
        txtTopPrehOkvirja.MyText = pTipOkno("TopPrehOkvirja")
        txtEnergPrehZasteklitve.MyText = pTipOkno("EnergPrehZasteklitve")
        txtTopPrehOkna.MyText = pTipOkno("TopPrehOkna")
        radDAchange = False
        ' For the other case, ZamenjajOknaVrata is called directly because only radJeOknoDA has a
        ' CheckedChanged handler. It overwrites the three just-loaded glazing and frame values
        ' with 0.
        If pTipOkno("JeOkno") = True Then
            radJeOknoDA.Checked = True
        Else

            radJeOknoNE.Checked = True

            ZamenjajOknaVrata()
        End If
        radDAchange = True
    End Sub

    Private Sub OmogociVnos()
        ' When input is not allowed, the form becomes view-only: the panel is disabled and only
        ' btnOK remains visible.
        If pMode AndAlso Not pTipOkno("Preddefiniran") Then
            pnlVnos.Enabled = True
        Else
            pnlVnos.Enabled = False
            btnOK.Visible = True
            btnPotrdi.Visible = False
            btnPreklici.Visible = False
            btnBrisi.Visible = False
        End If
    End Sub

    Private Sub radJeOknoDA_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radJeOknoDA.CheckedChanged
        ZamenjajOknaVrata()

    End Sub

    ''' <summary>
    ''' Values on the hidden panel are zeroed so that they save as 0 rather than keeping stale
    ''' numbers.
    ''' </summary>
    Private Sub ZamenjajOknaVrata()
        If radJeOknoDA.Checked Then
            pnlOknoOnly.Visible = True
            pnlSplosnoSpodaj.Visible = False
            stringOV = "izbrano okno?"
            pTipOkno("TopPrehOkna") = 0
            txtTopPrehOkna.MyText = "0"
        Else
            stringOV = "izbrana vrata?"
            pnlOknoOnly.Visible = False
            pnlSplosnoSpodaj.Visible = True

            pTipOkno("TopPrehZasteklitve") = 0
            pTipOkno("EnergPrehZasteklitve") = 0
            pTipOkno("TopPrehOkvirja") = 0
            txtTopPrehOkvirja.MyText = "0"
            txtTopPrehZasteklitve.MyText = "0"
            txtEnergPrehZasteklitve.MyText = "0"
        End If
        ' JeOkno always mirrors the radio state after each switch.
        pTipOkno("JeOkno") = radJeOknoDA.Checked


    End Sub

    Private Sub btnBrisi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrisi.Click
        Dim tiposokna As New TipiOkno
        ' A type that is in use cannot be deleted. After a confirmed delete, DialogResult.No tells
        ' the caller the record was removed rather than saved.
        If tiposokna.MoznostBrisanja(pTipOkno.Id) = TipiOkno.eMoznostiBrisanja.Uporabljen Then
            MsgBox("Brisanje ni možno, ker je tip trenutno v uporabi")
        Else
            If MsgBox("Ali želite izbrisati " & stringOV, MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                pTipOkno.Brisi()
                DialogResult = Windows.Forms.DialogResult.No
            End If
        End If
    End Sub
End Class
