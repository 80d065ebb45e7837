' Declares the child controls of a user control, releases its designer component container on
' dispose, and holds the state fields that the control's other partial parts work with. The
' constructor builds the controls through InitializeComponent. Event handlers that name these
' fields in Handles clauses attach when those fields are assigned.
Imports C1.Win.C1FlexGrid

Partial Public Class cCona
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container stays Nothing when no designer component needed one, so the null check
        ' prevents a NullReferenceException. Managed parts are released only when disposing is
        ' True.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs in every case, so the control's own handle and its child controls are
        ' still released.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are declared WithEvents, assigning a new control to one of them moves
    ''' its Handles-clause handlers to the new instance.
    ''' </summary>
    Friend WithEvents pnlVsebinaOut As System.Windows.Forms.Panel
    Friend WithEvents pnlVsebina As System.Windows.Forms.Panel
    Friend WithEvents pnlSeznam As Syncfusion.Windows.Forms.Tools.GradientPanel
    Friend WithEvents btnUredi As System.Windows.Forms.Button
    Friend WithEvents btnNov As System.Windows.Forms.Button
    Friend WithEvents btnBrisi As System.Windows.Forms.Button
    Friend WithEvents btnPotrdi As System.Windows.Forms.Button
    Friend WithEvents btnPreklici As System.Windows.Forms.Button
    Friend WithEvents lblNacinGradnje As System.Windows.Forms.Label
    Friend WithEvents lblNotranjiViri As System.Windows.Forms.Label
    Friend WithEvents lblRefPovrsina As System.Windows.Forms.Label
    Friend WithEvents lblNotranjaTemp As System.Windows.Forms.Label
    Friend WithEvents lblOgrevano As System.Windows.Forms.Label
    Friend WithEvents lblNetoPovrsina As System.Windows.Forms.Label
    Friend WithEvents lblNetoProstor As System.Windows.Forms.Label
    Friend WithEvents lblBrutoProstor As System.Windows.Forms.Label
    Friend WithEvents lblVisinaEtaze As System.Windows.Forms.Label
    Friend WithEvents lblVisinaEnota As System.Windows.Forms.Label
    Friend WithEvents txtNamembnost As cTextBox
    Friend WithEvents lblNaziv As System.Windows.Forms.Label
    Friend WithEvents lblNamembnost As System.Windows.Forms.Label
    Friend WithEvents txtNetoProstor As cTextBox
    Friend WithEvents txtBrutoProstor As cTextBox
    Friend WithEvents txtVisina As cTextBox
    Friend WithEvents lblEnota1 As System.Windows.Forms.Label
    Friend WithEvents lblEnota2 As System.Windows.Forms.Label
    Friend WithEvents lblEnota3 As System.Windows.Forms.Label
    Friend WithEvents lblEnota4 As System.Windows.Forms.Label
    Friend WithEvents txtNetoPovrsina As cTextBox
    Friend WithEvents txtRefPovrsina As cTextBox
    Friend WithEvents rbOgrevanaDa As System.Windows.Forms.RadioButton
    Friend WithEvents rbOgrevanaNe As System.Windows.Forms.RadioButton
    Friend WithEvents lblEnota5 As System.Windows.Forms.Label
    Friend WithEvents txtNacinGradnje As cTextBox
    Friend WithEvents txtNaziv As cTextBox
    Friend WithEvents txtNotranjaTemp As cTextBox
    Friend WithEvents txtNotranjiViri As cTextBox
    Friend WithEvents lblPovezanaCona As System.Windows.Forms.Label
    Friend WithEvents txtPovezanaCona As cTextBox

    ''' <summary>
    ''' A class-level Dim declares a private field, here with the same name as its type.
    ''' </summary>
    Dim cone As cone

    ''' <summary>
    ''' Field initializers run before the constructor body, so these defaults are already set when
    ''' InitializeComponent creates the controls.
    ''' </summary>
    Private pgridEventEnabled As Boolean = True
    Public j As Cona
    ''' <summary>
    ''' Int16 limits a stored row index to 32767.
    ''' </summary>
    Private oldRowSel As Int16
    Private pEditMode As Boolean = False
    Private pNacin As Byte
    Private idPrikazanProjekt As Integer

    Private selectedData As Boolean = False

    ''' <summary>
    ''' InitializeComponent must run first, because every control field stays Nothing until it is
    ''' assigned there.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
