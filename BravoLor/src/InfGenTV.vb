''' <summary>
''' Exposes a table read from infGenTV.xml as 1-based lookups of columns 1, 2 and 3; indexes above
''' 200 read row 200.
''' </summary>
Public Class InfGenTV
    Inherits DataTable

    Public Sub New()
        MyBase.New()
        Me.ReadXml("infGenTV.xml")
    End Sub

    Default Public ReadOnly Property Volumen(ByVal index As Integer) As Double
        Get
            ' Only this property maps index 0 to 0; MocKotla and MocGrelnika need index 1 or more.
            If index = 0 Then Return 0
            index = Math.Min(index, 200)
            Return Rows(index - 1)(1)
        End Get
    End Property

    Public ReadOnly Property MocKotla(ByVal index As Integer) As Double
        Get
            index = Math.Min(index, 200)
            Return Rows(index - 1)(2)
        End Get
    End Property


    Public ReadOnly Property MocGrelnika(ByVal index As Integer) As Double
        Get
            index = Math.Min(index, 200)
            Return Rows(index - 1)(3)
        End Get
    End Property
End Class
