''' <summary>
''' Energent and EnergentSO each keep a record's fields in a Hashtable keyed by column name, so
''' values move to and from any DataRow without fixed properties. Each starts from the defaults in
''' init. The DataRow constructor then overwrites every key that matches one of the row's columns.
''' PopulateRow writes the values back into a row and rebuilds two display columns from the other
''' fields. EnergentSO differs from Energent only in its defaults: it has no Porabljeno and adds the
''' four Pretvorjeno and Odvedeno keys.
''' </summary>
Public Class Energent
    Private p_Lastnosti As New Hashtable
    ''' <summary>
    ''' Reading a name that was never set returns Nothing instead of raising an error, and setting
    ''' an unknown name adds it, because that is how Hashtable indexing works.
    ''' </summary>
    Default Public Property Item(ByVal ime As String) As Object
        Get
            Return p_Lastnosti(ime)
        End Get
        Set(ByVal Value As Object)
            p_Lastnosti(ime) = Value
        End Set
    End Property
    Public Sub New()
        init()
    End Sub
    Public Sub New(ByVal dr As DataRow)
        ' Defaults load first, so keys that are missing from the row keep them. Every row column,
        ' including ones init does not know, is then copied by name, and DBNull values are copied
        ' too.
        Me.New()
        Dim i As Integer
        For i = 0 To dr.Table.Columns.Count - 1
            p_Lastnosti(dr.Table.Columns(i).ColumnName) = dr.Item(dr.Table.Columns(i).ColumnName)
        Next
    End Sub
    Private Sub init()
        p_Lastnosti("idEnergent") = 0
        p_Lastnosti("Energent") = ""
        p_Lastnosti("Enota") = ""
        p_Lastnosti("EnergentInEnota") = ""
        p_Lastnosti("Leto1") = 0
        p_Lastnosti("Leto2") = 0
        p_Lastnosti("Leto3") = 0
        p_Lastnosti("Kurilnost") = ""
        p_Lastnosti("KurilnostEnota") = ""
        p_Lastnosti("KurilnostInEnota") = ""
        p_Lastnosti("FaktorPrimarna") = 0
        p_Lastnosti("FaktorCO2") = 0
        p_Lastnosti("OVE") = 0
        p_Lastnosti("Porabljeno") = 100
        p_Lastnosti("Primarna") = 0
        p_Lastnosti("Emisije") = 0
        p_Lastnosti("KurilnostInput") = False
        p_Lastnosti("OVEInput") = False
        p_Lastnosti("NazivInput") = False
    End Sub
    Public Sub PopulateRow(ByVal dr As DataRow)
        Dim i As Integer
        For i = 0 To dr.Table.Columns.Count - 1
            dr.Item(dr.Table.Columns(i).ColumnName) = p_Lastnosti(dr.Table.Columns(i).ColumnName)
        Next
        ' The derived columns are rebuilt after the copy, so whatever the bag held for them is
        ' replaced. For example, Energent "X" and Enota "kg" give "X (kg)".
        dr.Item("EnergentInEnota") = dr.Item("Energent") + " (" + dr.Item("Enota") + ")"
        ' With a numeric Kurilnost, #0.## keeps one integer digit and at most two decimals, so 0.5
        ' gives "0.5" and 3 gives "3". A string value, such as the "" default, is inserted
        ' unformatted.
        dr.Item("KurilnostInEnota") = String.Format("{0:#0.##} {1}", dr.Item("Kurilnost"), dr.Item("KurilnostEnota"))
    End Sub
End Class


Public Class EnergentSO
    Private p_Lastnosti As New Hashtable
    Default Public Property Item(ByVal ime As String) As Object
        Get
            Return p_Lastnosti(ime)
        End Get
        Set(ByVal Value As Object)
            p_Lastnosti(ime) = Value
        End Set
    End Property
    Public Sub New()
        init()
    End Sub
    Public Sub New(ByVal dr As DataRow)
        Me.New()
        Dim i As Integer
        For i = 0 To dr.Table.Columns.Count - 1
            p_Lastnosti(dr.Table.Columns(i).ColumnName) = dr.Item(dr.Table.Columns(i).ColumnName)
        Next
    End Sub
    Private Sub init()
        p_Lastnosti("idEnergent") = 0
        p_Lastnosti("Energent") = ""
        p_Lastnosti("Enota") = ""
        p_Lastnosti("EnergentInEnota") = ""
        p_Lastnosti("Leto1") = 0
        p_Lastnosti("Leto2") = 0
        p_Lastnosti("Leto3") = 0
        p_Lastnosti("Kurilnost") = ""
        p_Lastnosti("KurilnostEnota") = ""
        p_Lastnosti("KurilnostInEnota") = ""
        p_Lastnosti("FaktorPrimarna") = 0
        p_Lastnosti("FaktorCO2") = 0
        p_Lastnosti("OVE") = 0
        p_Lastnosti("PretvorjenoT") = 100
        ' PretvorjenoE is computed once, as 100 minus PretvorjenoT, which gives 0. Later changes
        ' to PretvorjenoT do not update it.
        p_Lastnosti("PretvorjenoE") = 100 - p_Lastnosti("PretvorjenoT")
        p_Lastnosti("OdvedenoT") = 0
        p_Lastnosti("OdvedenoE") = 0
        p_Lastnosti("Primarna") = 0
        p_Lastnosti("Emisije") = 0
        p_Lastnosti("KurilnostInput") = False
        p_Lastnosti("OVEInput") = False
        p_Lastnosti("NazivInput") = False
    End Sub
    Public Sub PopulateRow(ByVal dr As DataRow)
        Dim i As Integer
        For i = 0 To dr.Table.Columns.Count - 1
            dr.Item(dr.Table.Columns(i).ColumnName) = p_Lastnosti(dr.Table.Columns(i).ColumnName)
        Next
        dr.Item("EnergentInEnota") = dr.Item("Energent") + " (" + dr.Item("Enota") + ")"
        dr.Item("KurilnostInEnota") = String.Format("{0:#0.##} {1}", dr.Item("Kurilnost"), dr.Item("KurilnostEnota"))
    End Sub
End Class
