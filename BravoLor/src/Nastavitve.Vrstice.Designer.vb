Partial Public Class Nastavitve
    Inherits Global.System.Data.DataSet
    
    Partial Public Class FhRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Smer() As String
            Get
                Try 
                    Return CType(Me(Me.tableFh.SmerColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Smer' in table 'Fh' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFh.SmerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Vrednost() As Double
            Get
                Try 
                    Return CType(Me(Me.tableFh.VrednostColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Vrednost' in table 'Fh' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFh.VrednostColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKotNull() As Boolean
            Return Me.IsNull(Me.tableFh.KotColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKotNull()
            Me(Me.tableFh.KotColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSmerNull() As Boolean
            Return Me.IsNull(Me.tableFh.SmerColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSmerNull()
            Me(Me.tableFh.SmerColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVrednostNull() As Boolean
            Return Me.IsNull(Me.tableFh.VrednostColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVrednostNull()
            Me(Me.tableFh.VrednostColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class FoRow
        Inherits Global.System.Data.DataRow
        
        Private tableFo As FoDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableFo = CType(Me.Table,FoDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Kot() As Byte
            Get
                Try 
                    Return CType(Me(Me.tableFo.KotColumn),Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Kot' in table 'Fo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFo.KotColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Smer() As String
            Get
                Try 
                    Return CType(Me(Me.tableFo.SmerColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Smer' in table 'Fo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFo.SmerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Vrednost() As Double
            Get
                Try 
                    Return CType(Me(Me.tableFo.VrednostColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Vrednost' in table 'Fo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFo.VrednostColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKotNull() As Boolean
            Return Me.IsNull(Me.tableFo.KotColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKotNull()
            Me(Me.tableFo.KotColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSmerNull() As Boolean
            Return Me.IsNull(Me.tableFo.SmerColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSmerNull()
            Me(Me.tableFo.SmerColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVrednostNull() As Boolean
            Return Me.IsNull(Me.tableFo.VrednostColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVrednostNull()
            Me(Me.tableFo.VrednostColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class FfRow
        Inherits Global.System.Data.DataRow
        
        Private tableFf As FfDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableFf = CType(Me.Table,FfDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Kot() As Byte
            Get
                Try 
                    Return CType(Me(Me.tableFf.KotColumn),Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Kot' in table 'Ff' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFf.KotColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Smer() As String
            Get
                Try 
                    Return CType(Me(Me.tableFf.SmerColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Smer' in table 'Ff' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFf.SmerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Vrednost() As Double
            Get
                Try 
                    Return CType(Me(Me.tableFf.VrednostColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Vrednost' in table 'Ff' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFf.VrednostColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKotNull() As Boolean
            Return Me.IsNull(Me.tableFf.KotColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKotNull()
            Me(Me.tableFf.KotColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSmerNull() As Boolean
            Return Me.IsNull(Me.tableFf.SmerColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSmerNull()
            Me(Me.tableFf.SmerColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVrednostNull() As Boolean
            Return Me.IsNull(Me.tableFf.VrednostColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVrednostNull()
            Me(Me.tableFf.VrednostColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class NacinPrezracevanjaRow
        Inherits Global.System.Data.DataRow
        
        Private tableNacinPrezracevanja As NacinPrezracevanjaDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableNacinPrezracevanja = CType(Me.Table,NacinPrezracevanjaDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idPrezracevanje() As Long
            Get
                Return CType(Me(Me.tableNacinPrezracevanja.idPrezracevanjeColumn),Long)
            End Get
            Set
                Me(Me.tableNacinPrezracevanja.idPrezracevanjeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Naziv() As String
            Get
                Try 
                    Return CType(Me(Me.tableNacinPrezracevanja.NazivColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Naziv' in table 'NacinPrezracevanja' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNacinPrezracevanja.NazivColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNazivNull() As Boolean
            Return Me.IsNull(Me.tableNacinPrezracevanja.NazivColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNazivNull()
            Me(Me.tableNacinPrezracevanja.NazivColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class LegaStavbeRow
        Inherits Global.System.Data.DataRow
        
        Private tableLegaStavbe As LegaStavbeDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableLegaStavbe = CType(Me.Table,LegaStavbeDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Oznaka() As String
            Get
                Return CType(Me(Me.tableLegaStavbe.OznakaColumn),String)
            End Get
            Set
                Me(Me.tableLegaStavbe.OznakaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Naziv() As String
            Get
                Try 
                    Return CType(Me(Me.tableLegaStavbe.NazivColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Naziv' in table 'LegaStavbe' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLegaStavbe.NazivColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNazivNull() As Boolean
            Return Me.IsNull(Me.tableLegaStavbe.NazivColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNazivNull()
            Me(Me.tableLegaStavbe.NazivColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class ZavetrovanostRow
        Inherits Global.System.Data.DataRow
        
        Private tableZavetrovanost As ZavetrovanostDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableZavetrovanost = CType(Me.Table,ZavetrovanostDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Oznaka() As String
            Get
                Return CType(Me(Me.tableZavetrovanost.OznakaColumn),String)
            End Get
            Set
                Me(Me.tableZavetrovanost.OznakaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Naziv() As String
            Get
                Try 
                    Return CType(Me(Me.tableZavetrovanost.NazivColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Naziv' in table 'Zavetrovanost' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableZavetrovanost.NazivColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property f() As Double
            Get
                Try 
                    Return CType(Me(Me.tableZavetrovanost.fColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'f' in table 'Zavetrovanost' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableZavetrovanost.fColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNazivNull() As Boolean
            Return Me.IsNull(Me.tableZavetrovanost.NazivColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNazivNull()
            Me(Me.tableZavetrovanost.NazivColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsfNull() As Boolean
            Return Me.IsNull(Me.tableZavetrovanost.fColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetfNull()
            Me(Me.tableZavetrovanost.fColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class ERow
        Inherits Global.System.Data.DataRow
        
        Private tableE As EDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableE = CType(Me.Table,EDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OznakaLega() As String
            Get
                Return CType(Me(Me.tableE.OznakaLegaColumn),String)
            End Get
            Set
                Me(Me.tableE.OznakaLegaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OznakaZav() As String
            Get
                Return CType(Me(Me.tableE.OznakaZavColumn),String)
            End Get
            Set
                Me(Me.tableE.OznakaZavColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Vrednost() As Double
            Get
                Try 
                    Return CType(Me(Me.tableE.VrednostColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Vrednost' in table 'E' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableE.VrednostColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVrednostNull() As Boolean
            Return Me.IsNull(Me.tableE.VrednostColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVrednostNull()
            Me(Me.tableE.VrednostColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class FasadaRow
        Inherits Global.System.Data.DataRow
        
        Private tableFasada As FasadaDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableFasada = CType(Me.Table,FasadaDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Vrednost() As Double
            Get
                Try 
                    Return CType(Me(Me.tableFasada.VrednostColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Vrednost' in table 'Fasada' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFasada.VrednostColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Naziv() As String
            Get
                Try 
                    Return CType(Me(Me.tableFasada.NazivColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Naziv' in table 'Fasada' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFasada.NazivColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVrednostNull() As Boolean
            Return Me.IsNull(Me.tableFasada.VrednostColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVrednostNull()
            Me(Me.tableFasada.VrednostColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNazivNull() As Boolean
            Return Me.IsNull(Me.tableFasada.NazivColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNazivNull()
            Me(Me.tableFasada.NazivColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class PodnebjeRow
        Inherits Global.System.Data.DataRow
        
        Private tablePodnebje As PodnebjeDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablePodnebje = CType(Me.Table,PodnebjeDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Vrednost() As Double
            Get
                Try 
                    Return CType(Me(Me.tablePodnebje.VrednostColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Vrednost' in table 'Podnebje' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePodnebje.VrednostColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Naziv() As String
            Get
                Try 
                    Return CType(Me(Me.tablePodnebje.NazivColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Naziv' in table 'Podnebje' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePodnebje.NazivColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVrednostNull() As Boolean
            Return Me.IsNull(Me.tablePodnebje.VrednostColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVrednostNull()
            Me(Me.tablePodnebje.VrednostColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNazivNull() As Boolean
            Return Me.IsNull(Me.tablePodnebje.NazivColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNazivNull()
            Me(Me.tablePodnebje.NazivColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class FaktorMociRow
        Inherits Global.System.Data.DataRow
        
        Private tableFaktorMoci As FaktorMociDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableFaktorMoci = CType(Me.Table,FaktorMociDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Kot() As Byte
            Get
                Try 
                    Return CType(Me(Me.tableFaktorMoci.KotColumn),Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Kot' in table 'FaktorMoci' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFaktorMoci.KotColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Smer() As String
            Get
                Try 
                    Return CType(Me(Me.tableFaktorMoci.SmerColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Smer' in table 'FaktorMoci' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFaktorMoci.SmerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Vrednost() As Double
            Get
                Try 
                    Return CType(Me(Me.tableFaktorMoci.VrednostColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Vrednost' in table 'FaktorMoci' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFaktorMoci.VrednostColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKotNull() As Boolean
            Return Me.IsNull(Me.tableFaktorMoci.KotColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKotNull()
            Me(Me.tableFaktorMoci.KotColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSmerNull() As Boolean
            Return Me.IsNull(Me.tableFaktorMoci.SmerColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSmerNull()
            Me(Me.tableFaktorMoci.SmerColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVrednostNull() As Boolean
            Return Me.IsNull(Me.tableFaktorMoci.VrednostColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVrednostNull()
            Me(Me.tableFaktorMoci.VrednostColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class TipPrezracevanjaRow
        Inherits Global.System.Data.DataRow
        
        Private tableTipPrezracevanja As TipPrezracevanjaDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTipPrezracevanja = CType(Me.Table,TipPrezracevanjaDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Vrednost() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTipPrezracevanja.VrednostColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Vrednost' in table 'TipPrezracevanja' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTipPrezracevanja.VrednostColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NazivShort() As String
            Get
                Try 
                    Return CType(Me(Me.tableTipPrezracevanja.NazivShortColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NazivShort' in table 'TipPrezracevanja' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTipPrezracevanja.NazivShortColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NazivFull() As String
            Get
                Try 
                    Return CType(Me(Me.tableTipPrezracevanja.NazivFullColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NazivFull' in table 'TipPrezracevanja' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTipPrezracevanja.NazivFullColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVrednostNull() As Boolean
            Return Me.IsNull(Me.tableTipPrezracevanja.VrednostColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVrednostNull()
            Me(Me.tableTipPrezracevanja.VrednostColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNazivShortNull() As Boolean
            Return Me.IsNull(Me.tableTipPrezracevanja.NazivShortColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNazivShortNull()
            Me(Me.tableTipPrezracevanja.NazivShortColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNazivFullNull() As Boolean
            Return Me.IsNull(Me.tableTipPrezracevanja.NazivFullColumn)
        End Function
        
    End Class
    
End Class
