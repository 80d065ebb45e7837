''' <summary>
''' A user control that shows, creates, edits and deletes the Ucalc and Povrsina values of a
''' ZunanjiOvoj record for the selected zone, using the shared izbraniProjekt and izbranaCona. On
''' load, or when Cona is set, PrikaziKonstrukcije decides whether the data panel appears, and
''' NapolniZunanjiOvoj then rebuilds the record and sets which buttons show. New and Edit switch
''' into entry mode, which locks the list and the parent form's left panel. Confirm validates the
''' fields, writes and saves the record, then marks the zone's state. Cancel and Delete return to
''' the read-only view.
''' </summary>
Public Class cZunanjiOvoj

#Region " Globalne spremenljivke "

    Private pZunanjiOvoj As ZunanjiOvoj
    ''' <summary>
    ''' Set only by OmogociVnosnaPolja, and true while the input fields are enabled.
    ''' </summary>
    Private pEditMode As Boolean = False
    ''' <summary>
    ''' Turned into a Cona.eStanje by subtracting one when the zone state is set after a save or
    ''' delete.
    ''' </summary>
    Private pVrstaKonstrukcije As cKonstrukcija.eVrstaKonstrukcije = cKonstrukcija.eVrstaKonstrukcije.Nedolocena
    Private pCona As String

#End Region

#Region " Lastnosti "
    Public Property Cona() As String
        Get
            Return pCona
        End Get
        Set(ByVal Value As String)
            pCona = Value
            ' Setting the property refreshes the display, but LoadIzbranaCona writes pCona
            ' directly and refreshes on its own.
            PrikaziKonstrukcije()
        End Set
    End Property

    Public Property VrstaKonstrukcije() As cKonstrukcija.eVrstaKonstrukcije
        Get
            Return pVrstaKonstrukcije
        End Get
        Set(ByVal Value As cKonstrukcija.eVrstaKonstrukcije)
            pVrstaKonstrukcije = Value
        End Set
    End Property
#End Region

#Region "Public metode"
    Public Sub NapolniZunanjiOvoj()
        NaslovnaVrstica(Me) = eNaslovTip.ConaPick
        ' A fresh object is built on every call, so the displayed values always come from the
        ' record loaded for the current project and zone.
        pZunanjiOvoj = New ZunanjiOvoj(izbraniProjekt, izbranaCona)
        If pZunanjiOvoj.Nov Then
            lblZunanjiOvoj.LabelText = "     Zunanji ovoj (<ŠE NI DOLOČEN>)"
        Else
            lblZunanjiOvoj.LabelText = "     Zunanji ovoj"
        End If

        PrikaziPodatke()
        SkrijPrikaziGumbe()
        pnlPodatki.Visible = True
    End Sub

    Public Sub LoadIzbranaCona()
        If Not izbranaCona Is Nothing Then
            pCona = CStr(izbranaCona("Cona"))
            PrikaziKonstrukcije()
        End If
    End Sub
#End Region

#Region "Privatne metode"
    Private Sub PrikaziPodatke()
        txtUcalc.MyText = pZunanjiOvoj("Ucalc")
        txtPovrsina.MyText = pZunanjiOvoj("Povrsina")

    End Sub
    Private Sub SkrijPrikaziGumbe()
        If pZunanjiOvoj.Nov = True Then
            btnNov.Visible = True
            btnUredi.Visible = False
            btnBrisi.Visible = False
        Else
            btnNov.Visible = False
            btnUredi.Visible = True
            btnBrisi.Visible = True
        End If
    End Sub
    Private Sub Navigator(ByVal omogoci As Boolean)
        pnlSeznam.Enabled = omogoci
        ' This cast assumes the control sits two levels below an Osnovni form. Disabling that
        ' form's left panel stops the user from changing the selection while editing.
        Dim osnovniForm As Osnovni = Me.Parent.Parent
        osnovniForm.pnlLeft.Enabled = omogoci
    End Sub
    Private Sub OmogociVnosnaPolja(ByVal omogoci As Boolean)
        txtUcalc.Enabled = omogoci
        txtPovrsina.Enabled = omogoci
        btnPotrdi.Visible = omogoci
        btnPreklici.Visible = omogoci
        pEditMode = omogoci
        ' Navigation is enabled exactly when entry is disabled.
        Navigator(Not omogoci)
        If omogoci Then
            btnNov.Visible = False
            btnUredi.Visible = False
            btnBrisi.Visible = False
        Else
            SkrijPrikaziGumbe()
        End If
    End Sub

    Private Sub btnNov_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNov.Click
        OmogociVnosnaPolja(True)
    End Sub

    Private Sub btnUredi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUredi.Click
        OmogociVnosnaPolja(True)
    End Sub

    Private Function PreveriPodatke() As Boolean
        Dim txt As cTextBox
        PreveriPodatke = True
        Dim b As Short
        ' Only controls whose runtime type name is exactly cTextBox are checked. The first
        ' required field that is empty or only spaces shows its message, takes focus and ends the
        ' loop.
        For b = 0 To pnlPodatki.Controls.Count - 1
            If pnlPodatki.Controls(b).GetType.Name = "cTextBox" Then
                txt = pnlPodatki.Controls(b)
                If txt.CheckInput Then
                    If Trim(txt.MyText) = "" Then
                        MsgBox(txt.ErrorMessage, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Napaka")
                        txt.Focus()
                        PreveriPodatke = False
                        Exit For
                    End If
                End If
            End If
        Next b
    End Function


    Private Sub btnPotrdi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPotrdi.Click
        If PreveriPodatke() Then
            Try
                ' A non-numeric entry makes CDbl throw. The catch below reports it, nothing is
                ' saved, and the form stays in entry mode.
                pZunanjiOvoj("Ucalc") = CDbl(txtUcalc.MyText)
                pZunanjiOvoj("Povrsina") = CDbl(txtPovrsina.MyText)
                pZunanjiOvoj.Shrani()
                OmogociVnosnaPolja(False)
                lblZunanjiOvoj.LabelText = "     Zunanji ovoj"
                ' Runs only after Shrani succeeds. A construction kind with value n sets state n-1
                ' to True.
                izbranaCona.setStanje(CType(pVrstaKonstrukcije - 1, Cona.eStanje), True)
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Napaka")
            End Try
        End If
    End Sub

    Private Sub btnPreklici_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreklici.Click
        ' Reloading from the unchanged object discards whatever was typed.
        PrikaziPodatke()
        OmogociVnosnaPolja(False)
    End Sub

    Private Sub btnBrisi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrisi.Click
        Try
            pZunanjiOvoj.Brisi()
            izbranaCona.setStanje(CType(pVrstaKonstrukcije - 1, Cona.eStanje), False)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Napaka")
        End Try
        ' Reached whether or not Brisi succeeded, so the rebuilt record shows whatever is actually
        ' stored.
        pZunanjiOvoj = Nothing
        NapolniZunanjiOvoj()
    End Sub

    Private Sub PrikaziKonstrukcije()
        ' Only a zone whose SifraN is "000" gets the data panel. For any other zone the panel is
        ' hidden and the label cleared.
        If izbranaCona("SifraN") = "000" Then
            NapolniZunanjiOvoj()
        Else
            pnlPodatki.Visible = False
            lblZunanjiOvoj.LabelText = ""
        End If
    End Sub

    Private Sub cZunanjiOvoj_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadIzbranaCona()
    End Sub

    Private Sub cZunanjiOvoj_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        ' Resets the title bar each time the control becomes visible again.
        If Me.Visible Then skupni.NaslovnaVrstica(Me) = eNaslovTip.ConaPick
    End Sub

#End Region

End Class
