''' <summary>
''' Editor of the opaque constructions of the selected zone, one kind at a time (walls, roofs,
''' internal walls, partitions): the list, the construction's data and its layers, with the
''' U-value against the limit, the manufacturer-panel wizards and the opener of the condensation
''' analysis.
''' </summary>
Partial Public Class cKonstrukcija
    Inherits System.Windows.Forms.UserControl

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents pnlVsebina As System.Windows.Forms.Panel
    Friend WithEvents pnlPodatki As System.Windows.Forms.Panel
    Friend WithEvents pickConaPovezana As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents txtPovrsina As BravoLor.cTextBox
    Friend WithEvents pickTip As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents txtPovezanaCona As BravoLor.cTextBox
    Friend WithEvents lblPovezanaCona As System.Windows.Forms.Label
    Friend WithEvents lblEnota1 As System.Windows.Forms.Label
    Friend WithEvents lblPovrsina As System.Windows.Forms.Label
    Friend WithEvents txtNaziv As BravoLor.cTextBox
    Friend WithEvents txtTip As BravoLor.cTextBox
    Friend WithEvents lblNaziv As System.Windows.Forms.Label
    Friend WithEvents lblTip As System.Windows.Forms.Label
    Friend WithEvents gbSloji As System.Windows.Forms.Panel
    Friend WithEvents lblUmax As System.Windows.Forms.Label
    Friend WithEvents pickMaterial As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents pickMatVSkupini As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents lblU As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnBrisiSloj As System.Windows.Forms.Button
    Friend WithEvents btnPopraviSloj As System.Windows.Forms.Button
    Friend WithEvents btnVstaviSloj As System.Windows.Forms.Button
    Friend WithEvents btnDodajSloj As System.Windows.Forms.Button
    Friend WithEvents lblEnota5 As System.Windows.Forms.Label
    Friend WithEvents txtDebelina As BravoLor.cTextBox
    Friend WithEvents lblDebelina As System.Windows.Forms.Label
    Friend WithEvents txtMaterial As BravoLor.cTextBox
    Friend WithEvents lblMaterial As System.Windows.Forms.Label
    Friend WithEvents lblMatVSkupini As System.Windows.Forms.Label
    Friend WithEvents txtMatVSkupini As BravoLor.cTextBox
    Friend WithEvents txtSkupinaMat As BravoLor.cTextBox
    Friend WithEvents lblSkupinaMat As System.Windows.Forms.Label
    Friend WithEvents pnlHeader As System.Windows.Forms.Panel
    Friend WithEvents lblKonstrukcija As BravoLor.cNaziv
    Friend WithEvents cmDodaj As System.Windows.Forms.ContextMenu
    Friend WithEvents nmuNova As System.Windows.Forms.MenuItem
    Friend WithEvents mnuShranjena As System.Windows.Forms.MenuItem
    Friend WithEvents btnPotrdi As System.Windows.Forms.Button
    Friend WithEvents btnPreklici As System.Windows.Forms.Button
    Friend WithEvents pnlSeznam As Syncfusion.Windows.Forms.Tools.GradientPanel
    Friend WithEvents btnAnaliza As System.Windows.Forms.Button
    Friend WithEvents btnBrisi As System.Windows.Forms.Button
    Friend WithEvents btnNov As System.Windows.Forms.Button
    Friend WithEvents btnUredi As System.Windows.Forms.Button
    Friend WithEvents imList As System.Windows.Forms.ImageList

#Region "Class level declarations"
    Private konstrukcije As Konstrukcije
    Private pgridEventEnabled As Boolean = True
    Private pgridEventSlojiEnabled As Boolean = True

    ''' <summary>The construction shown; Nothing while no row is selected.</summary>
    Public k As Konstrukcija
    ''' <summary>The layer being entered; the material pickers write into it.</summary>
    Public cInputSloj As Sloj
    ''' <summary>The layer selected in the layer grid.</summary>
    Private cSloj As Sloj

    Private oldRowSel As Integer
    Private pEditMode As Boolean = False
    ''' <summary>1 while a new construction is entered, 0 while the selected one is edited.</summary>
    Private pNacin As Byte
    Private imgStatus As Hashtable
    Private pVrstaKonstrukcije As eVrstaKonstrukcije = eVrstaKonstrukcije.Nedolocena
    Private selectedData As Boolean = False
    Private pCona As String
#End Region

    ''' <summary>
    ''' The numbering is the zone's eStanje plus one (setStanje(VrstaKonstrukcije - 1)) and the
    ''' idVrstaKonstrukcije of TipKonstrukcije; it equals cKonstrukcijaTla.eVrstaKonstrukcije.
    ''' </summary>
    Enum eVrstaKonstrukcije As Long
        Nedolocena = 0
        Zunanje = 1
        Strehe = 2
        Tla = 3
        OknaInVrata = 4
        ToplotniMostovi = 5
        Notranje = 6
        PredeleniZid = 7
        OknaInVrataVpredelnemZidu = 8
        ZunanjiOvojNeogrevanegaProstora = 9
    End Enum

    Public Sub New()
        InitializeComponent()
    End Sub

    'UserControl overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
