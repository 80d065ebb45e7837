' Declares the state of a Windows Forms user control, which holds a KonstrukcijeTla collection, a
' current KonstrukcijaTla, Sloj layers, an entry mode and flags for grid events, and provides its
' constructor and disposal.
Imports C1.Win.C1FlexGrid

Partial Public Class cKonstrukcijaTla
    Inherits System.Windows.Forms.UserControl

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

#Region "Class level declarations"

    Private konstrukcije As KonstrukcijeTla
    Private pgridEventEnabled As Boolean = True
    Private pgridEventSlojiEnabled As Boolean = True

    Public cKonstrukcija As KonstrukcijaTla
    Private oldRowSel As Short
    Private pEditMode As Boolean = False
    Private pNacin As Byte
    ''' <summary>
    ''' Its Byte base type lets its values, 0 for Uredi and 1 for Novo, be stored in the Byte field
    ''' pNacin.
    ''' </summary>
    Private Enum enuNacinVnosa As Byte
        Uredi = 0
        Novo = 1
    End Enum
    Private imgStatus As Hashtable
    Private pVrstaKonstrukcije As eVrstaKonstrukcije = eVrstaKonstrukcije.Nedolocena
    Public cInputSloj As Sloj
    Private cSloj As Sloj

    Private selectedData As Boolean = False
    Private pCona As String
#End Region

    ''' <summary>
    ''' InitializeComponent creates the designer's controls, so it must run before any of them is
    ''' used.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'UserControl overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The component list is released only when disposing is True, meaning Dispose was called
        ' directly rather than from a finalizer.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
