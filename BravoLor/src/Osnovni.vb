''' <summary>
''' Glavno okno izračuna po PURES-u. Levo je navigacija (pnlLeft), zgoraj naslovna vrstica z
''' izbranim projektom in cono, v telo (pnlBody) pa se postavi kontrolnik izbranega razdelka.
''' Kontrolniki sedijo neposredno v pnlBody, zato je njihov Parent.Parent to okno.
''' </summary>
Public Class Osnovni
    ' Kontrolniki, v katere se vračajo analize z gumbom Nazaj.
    Public comKonstrukcije As cKonstrukcija
    Public comOgrevanje As cSistemOgrevanje
    Public comToplaVoda As cSistemTV
    Public comHlajenje As cSistemHla
    ''' <summary>Sistem prezračevanja, ki je bil zadnji prikazan (cSistemPrezrac ali cSistemMoj).</summary>
    Public comPrezracevanje As UserControl
    Public comOVE As cSistemOVE

    Private comProjekt As cProjekt
    Private comCona As cCona
    Private comTla As cKonstrukcijaTla
    Private comOkna As cOkno
    Private comToplotniMostovi As cToplotniMost
    Private comZunanjiOvoj As cZunanjiOvoj
    Private comAnalizaKonstrukcij As cAnalizaKonstrukcij
    Private comAnalizaCona As cAnalizaCona
    Private comAnalizaStavba As cAnalizaStavba
    Private comPrezrac As cSistemPrezrac
    Private comMojSistem As cSistemMoj
    Private comSolarniSistem As cSolarniSistem
    Private comRazsvetljava As cRazsvetljava
    Private comIzkaz As cIzkazStavbe

    ' Zadnja vrsta naslovne vrstice in kontrolnik, ki jo je nastavil (njemu izbira cone vrne cono).
    Private naslovTip As skupni.eNaslovTip = skupni.eNaslovTip.Prazno
    Private naslovKontrolnik As Control
    ' Kontrolnik naslovne vrstice, ko je zapustil telo (zamenjala ga je analiza), in njegova vrsta.
    Private odsotenKontrolnik As Control
    Private odsotenTip As skupni.eNaslovTip

    ''' <summary>
    ''' Začetek seje (tudi za OsnovniMEI): odpre povezavo na bazo, naloži nastavitve, izvede čakajoče
    ''' zagonske metode in določi predlogo projekta. -1 v LastSelected pomeni, da ni zapomnjene izbire.
    ''' </summary>
    Friend Shared Sub ZacniSejo()
        skupni.con = New OleDb.OleDbConnection(skupni.sConStr)
        skupni.con.Open()
        skupni.NaloziNastavitve()
        Dim zagon As New ZagonMetod()
        skupni.idProjektTERMO = skupni.sTermo
        skupni.LastSelected("Projekt") = -1
        skupni.LastSelected("Cona") = -1
    End Sub

    Private Sub Osnovni_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ZacniSejo()
        AddHandler skupni.IzbraniProjektChanged, AddressOf IzbiraSpremenjena
        AddHandler skupni.IzbranaConaChanged, AddressOf IzbiraSpremenjena
        AddHandler skupni.NaslovnaVrsticaChanged, AddressOf NaslovnaVrsticaSpremenjena

        ' Razdelki s "S" v Tag so sistemi (nastavitev eSistemi), z "D" razvojna orodja (devMode).
        For Each p As cLabel In pnlLeft.Controls
            p.Padding = New Padding(12, 0, 4, 0)
            p.TextAlign = ContentAlignment.MiddleLeft
            p.ImageAlign = ContentAlignment.MiddleRight
            p.InverseBackColor = p.InitForeColor
            p.InverseForeColor = Color.White
            p.Cursor = Cursors.Hand
            p.cameraOn = skupni.videoURL.GetURL(p.Name) <> ""
            p.Visible = (InStr(p.Tag, "S") = 0 OrElse skupni.omogociSisteme) AndAlso (InStr(p.Tag, "D") = 0 OrElse skupni.devMode)
            AddHandler p.MouseClick, AddressOf Postavka_MouseClick
        Next
        OmogociPostavke()
        Izberi(lblProjekt)
    End Sub

    Private Sub Osnovni_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        RemoveHandler skupni.IzbraniProjektChanged, AddressOf IzbiraSpremenjena
        RemoveHandler skupni.IzbranaConaChanged, AddressOf IzbiraSpremenjena
        RemoveHandler skupni.NaslovnaVrsticaChanged, AddressOf NaslovnaVrsticaSpremenjena
    End Sub

    ''' <summary>Klik na ikono videa odpre posnetek pomoči, klik drugje izbere razdelek.</summary>
    Private Sub Postavka_MouseClick(ByVal sender As Object, ByVal e As MouseEventArgs)
        Dim p As cLabel = sender
        If p.cameraOn AndAlso e.X >= p.Width - p.Padding.Right - p.Image.Width Then
            Process.Start(skupni.videoURL.GetURL(p.Name))
        Else
            Izberi(p)
        End If
    End Sub

    ''' <summary>
    ''' Razdelki s "P" v Tag potrebujejo izbran projekt, s "C" izbrano cono.
    ''' </summary>
    Private Sub OmogociPostavke()
        For Each p As cLabel In pnlLeft.Controls
            p.Enabled = Not ((InStr(p.Tag, "P") > 0 AndAlso skupni.izbraniProjekt Is Nothing) OrElse
                             (InStr(p.Tag, "C") > 0 AndAlso skupni.izbranaCona Is Nothing))
        Next
    End Sub

    ''' <summary>
    ''' Postavi kontrolnik v telo okna. Vrne True, če je bil že prikazan: takrat ga mora naložiti
    ''' klicatelj, sicer to ob prvem prikazu naredi njegov Load.
    ''' </summary>
    Private Function Prikazi(ByVal c As UserControl) As Boolean
        Dim prikazan As Boolean = c.Created
        pnlBody.Controls.Clear()
        c.Dock = DockStyle.Fill
        pnlBody.Controls.Add(c)
        Return prikazan
    End Function

    ''' <summary>
    ''' Kontrolnik, ki pride v telo (iz Prikazi ali z gumbom Nazaj analize), se pokaže, da teče njegov
    ''' VisibleChanged (Mono ga ob Add ne sproži); razdelek, ki se vrača, dobi nazaj svojo naslovno vrstico.
    ''' </summary>
    Private Sub pnlBody_ControlAdded(ByVal sender As Object, ByVal e As ControlEventArgs) Handles pnlBody.ControlAdded
        If e.Control Is odsotenKontrolnik Then NaslovnaVrsticaSpremenjena(Nothing, Nothing, odsotenTip, e.Control)
        e.Control.Hide()
        e.Control.Show()
    End Sub

    Private Sub pnlBody_ControlRemoved(ByVal sender As Object, ByVal e As ControlEventArgs) Handles pnlBody.ControlRemoved
        If e.Control Is naslovKontrolnik Then odsotenKontrolnik = e.Control : odsotenTip = naslovTip
    End Sub

    Private Sub Izberi(ByVal p As cLabel)
        If p Is lblDorvinoPanel Then
            Dim generator As New ManageDorvinoPanel
            generator.Show()
            Return
        End If
        For Each q As cLabel In pnlLeft.Controls
            q.Selected = q Is p
        Next

        Select Case p.Name
            Case "lblProjekt"
                If comProjekt Is Nothing Then comProjekt = New cProjekt
                Prikazi(comProjekt)
                comProjekt.PrikaziProjekte()
            Case "lblCona"
                If comCona Is Nothing Then
                    comCona = New cCona
                    Prikazi(comCona)
                    comCona.PrikaziCone()
                Else
                    Prikazi(comCona)
                    comCona.SamoOznaciTrenutnoCono()
                End If
            Case "lblKonstrukcije"
                PrikaziKonstrukcije(cKonstrukcija.eVrstaKonstrukcije.Zunanje)
            Case "lblStrehe"
                PrikaziKonstrukcije(cKonstrukcija.eVrstaKonstrukcije.Strehe)
            Case "lblNotranje"
                PrikaziKonstrukcije(cKonstrukcija.eVrstaKonstrukcije.Notranje)
            Case "lblPredelniZid"
                PrikaziKonstrukcije(cKonstrukcija.eVrstaKonstrukcije.PredeleniZid)
            Case "lblTla"
                If comTla Is Nothing Then comTla = New cKonstrukcijaTla
                comTla.VrstaKonstrukcije = cKonstrukcijaTla.eVrstaKonstrukcije.Tla
                If Prikazi(comTla) Then comTla.LoadIzbranaCona()
            Case "lblOkna"
                If comOkna Is Nothing Then comOkna = New cOkno
                comOkna.VrstaKonstrukcije = VrstaOken()
                If Prikazi(comOkna) Then comOkna.LoadIzbranaCona()
            Case "lblToplotniMostovi"
                If comToplotniMostovi Is Nothing Then comToplotniMostovi = New cToplotniMost
                comToplotniMostovi.VrstaKonstrukcije = cKonstrukcija.eVrstaKonstrukcije.ToplotniMostovi
                If Prikazi(comToplotniMostovi) Then comToplotniMostovi.LoadIzbranaCona()
            Case "lblZunanjiOvoj"
                If comZunanjiOvoj Is Nothing Then comZunanjiOvoj = New cZunanjiOvoj
                comZunanjiOvoj.VrstaKonstrukcije = cKonstrukcija.eVrstaKonstrukcije.ZunanjiOvojNeogrevanegaProstora
                If Prikazi(comZunanjiOvoj) Then comZunanjiOvoj.LoadIzbranaCona()
            Case "lblAnalizaKonstrukcij"
                If comAnalizaKonstrukcij Is Nothing Then comAnalizaKonstrukcij = New cAnalizaKonstrukcij
                If Prikazi(comAnalizaKonstrukcij) Then comAnalizaKonstrukcij.NapolniAnalizo()
            Case "lblAnalizaCona"
                If comAnalizaCona Is Nothing Then comAnalizaCona = New cAnalizaCona
                If Prikazi(comAnalizaCona) Then comAnalizaCona.NapolniAnalizo()
            Case "lblAnalizaStavba"
                If comAnalizaStavba Is Nothing Then comAnalizaStavba = New cAnalizaStavba
                Prikazi(comAnalizaStavba)
                comAnalizaStavba.NapolniAnalizo()
            Case "lblOgrevanje"
                If comOgrevanje Is Nothing Then comOgrevanje = New cSistemOgrevanje
                Prikazi(comOgrevanje)
                comOgrevanje.PrikaziSisteme()
            Case "lblToplaVoda"
                If comToplaVoda Is Nothing Then comToplaVoda = New cSistemTV
                Prikazi(comToplaVoda)
                comToplaVoda.PrikaziSisteme()
            Case "lblHlajenje"
                If comHlajenje Is Nothing Then comHlajenje = New cSistemHla
                Prikazi(comHlajenje)
                comHlajenje.PrikaziSisteme()
            Case "lblPrezracevanje"
                If comPrezrac Is Nothing Then comPrezrac = New cSistemPrezrac
                comPrezracevanje = comPrezrac
                Prikazi(comPrezrac)
                comPrezrac.PrikaziSisteme()
            Case "lblMojSistem"
                If comMojSistem Is Nothing Then comMojSistem = New cSistemMoj
                comPrezracevanje = comMojSistem
                Prikazi(comMojSistem)
                comMojSistem.PrikaziSisteme()
            Case "lblOVE"
                If comOVE Is Nothing Then comOVE = New cSistemOVE
                Prikazi(comOVE)
                comOVE.PrikaziSisteme()
            Case "lblSolarniSistem"
                If comSolarniSistem Is Nothing Then comSolarniSistem = New cSolarniSistem
                Prikazi(comSolarniSistem)
                comSolarniSistem.PrikaziSistem()
            Case "lblRazsvetljava"
                If comRazsvetljava Is Nothing Then comRazsvetljava = New cRazsvetljava
                Prikazi(comRazsvetljava)
                comRazsvetljava.PrikaziSisteme()
            Case "lblIzkaz"
                ' Izkaz izračuna svoje podatke ob nastanku, zato je vsakič nov; naloži ga njegov Load.
                If comIzkaz IsNot Nothing Then comIzkaz.Dispose()
                comIzkaz = New cIzkazStavbe
                Prikazi(comIzkaz)
        End Select
    End Sub

    Private Sub PrikaziKonstrukcije(ByVal vrsta As cKonstrukcija.eVrstaKonstrukcije)
        If comKonstrukcije Is Nothing Then comKonstrukcije = New cKonstrukcija
        comKonstrukcije.VrstaKonstrukcije = vrsta
        If Prikazi(comKonstrukcije) Then comKonstrukcije.LoadIzbranaCona()
    End Sub

    ''' <summary>Neogrevana cona (šifra "000") ima okna v predelnem zidu, ogrevana okna in vrata.</summary>
    Private Function VrstaOken() As cKonstrukcija.eVrstaKonstrukcije
        If skupni.izbranaCona IsNot Nothing AndAlso skupni.izbranaCona("SifraN").ToString.Equals("000") Then
            Return cKonstrukcija.eVrstaKonstrukcije.OknaInVrataVpredelnemZidu
        End If
        Return cKonstrukcija.eVrstaKonstrukcije.OknaInVrata
    End Function

#Region "Naslovna vrstica"
    Private Sub IzbiraSpremenjena()
        ' pickCone najprej zamenja cono, nato oknom naloži seznam, ki mora že imeti pravo vrsto.
        If comOkna IsNot Nothing Then comOkna.VrstaKonstrukcije = VrstaOken()
        OmogociPostavke()
        OsveziNaslov()
    End Sub

    Private Sub NaslovnaVrsticaSpremenjena(ByVal projekt As Projekt, ByVal cona As Cona, ByVal tip As skupni.eNaslovTip, ByVal parentControl As Control)
        naslovTip = tip
        naslovKontrolnik = parentControl
        OsveziNaslov()
    End Sub

    Private Sub OsveziNaslov()
        Dim projekt As Projekt = skupni.izbraniProjekt
        Dim cona As Cona = skupni.izbranaCona
        If naslovTip = skupni.eNaslovTip.Prazno OrElse projekt Is Nothing Then
            lblNaslovProjekt.Text = ""
        Else
            lblNaslovProjekt.Text = "Projekt: " & projekt("Stavba")
        End If
        If naslovTip >= skupni.eNaslovTip.Cona AndAlso cona IsNot Nothing Then
            lblNaslovCona.Text = "Cona: " & cona("Cona")
        Else
            lblNaslovCona.Text = ""
        End If
        btnCona.Visible = naslovTip = skupni.eNaslovTip.ConaPick AndAlso projekt IsNot Nothing
    End Sub

    ''' <summary>Izbira cone za prikazani razdelek; pickCone ob zaprtju zamenja cono in ga osveži.</summary>
    Private Sub btnCona_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCona.Click
        Dim pick As New pickCone
        pick.parControl = naslovKontrolnik
        If skupni.izbranaCona IsNot Nothing Then pick.IdConaIn = skupni.izbranaCona.Id
        pick.Location = lblNaslovCona.PointToScreen(New Point(0, lblNaslovCona.Height))
        pick.Width = lblNaslovCona.Width
        pick.Show()
    End Sub
#End Region

End Class
