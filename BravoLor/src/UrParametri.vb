' Holds one row of hourly parameters per hour, read from the UrParameter table and keyed by Ura.
' The constructor builds the columns and primary key and then loads every row at once, so the
' shared connection skupni.con must already be open. Each property builds a column name from a
' prefix plus the numeric values of its arguments, then finds the row for the hour.
Imports System.Data.OleDb
Public Class UrParametri
   Inherits System.Data.DataTable

   Default Public ReadOnly Property Si(ByVal ura As Int16, ByVal nacGradnje As skupni.eNacinGradnje) As Double
      Get
         ' For example, a nacGradnje whose numeric value is 2 reads column Si2, which is filled
         ' from SiSg. An hour missing from the table makes Find return Nothing, and the next line
         ' then throws.
         Dim colName As String = "Si" & CShort(nacGradnje).ToString
         Dim r As System.Data.DataRow = Me.Rows.Find(ura)
         Return CDbl(r.Item(colName))
      End Get
   End Property

   Public ReadOnly Property T(ByVal ura As Int16, ByVal podnebje As Int32) As Double
      Get
         ' Podnebje 1 to 3 selects T1 to T3. Any other value names a column that does not exist,
         ' and a value above 32767 overflows CShort.
         Dim colName As String = "T" & CShort(podnebje).ToString
         Dim r As System.Data.DataRow = Me.Rows.Find(ura)
         Return CDbl(r.Item(colName))
      End Get
   End Property

   Public ReadOnly Property DtStreha(ByVal ura As Int16, ByVal nacGradnje As skupni.eNacinGradnje, ByVal prezracevanje As skupni.ePrezracevanje) As Double
      Get
         ' Both digits are appended, so nacGradnje 3 with prezracevanje 1 reads DtStreha31, which
         ' holds DtStrehaTn.
         Dim colName As String = "DtStreha" & CShort(nacGradnje).ToString & CShort(prezracevanje).ToString
         Dim r As System.Data.DataRow = Me.Rows.Find(ura)
         Return CDbl(r.Item(colName))
      End Get
   End Property

   Sub New()

      'STRUKTURA
      Dim dc As System.Data.DataColumn
      Dim prk(0) As System.Data.DataColumn

      dc = Me.Columns.Add("Ura", System.Type.GetType("System.Int32"))
      dc.AllowDBNull = False
      prk(0) = dc
      dc = Me.Columns.Add("T1", System.Type.GetType("System.Double"))
      dc = Me.Columns.Add("T2", System.Type.GetType("System.Double"))
      dc = Me.Columns.Add("T3", System.Type.GetType("System.Double"))
      dc = Me.Columns.Add("Si1", System.Type.GetType("System.Double"))
      dc = Me.Columns.Add("Si2", System.Type.GetType("System.Double"))
      dc = Me.Columns.Add("Si3", System.Type.GetType("System.Double"))
      dc = Me.Columns.Add("DtStreha11", System.Type.GetType("System.Double"))
      dc = Me.Columns.Add("DtStreha12", System.Type.GetType("System.Double"))
      dc = Me.Columns.Add("DtStreha21", System.Type.GetType("System.Double"))
      dc = Me.Columns.Add("DtStreha22", System.Type.GetType("System.Double"))
      dc = Me.Columns.Add("DtStreha31", System.Type.GetType("System.Double"))
      dc = Me.Columns.Add("DtStreha32", System.Type.GetType("System.Double"))

      Me.PrimaryKey = prk

      pridobi()
   End Sub


   Private Sub pridobi()

      Dim i As Int16
      Const selStSS As String = _
         "SELECT Ura, Tap, Tcp, Tjp," & _
         " SiLg, SiSg, SiTg," & _
         " DtStrehaLn, DtStrehaLp, DtStrehaSn, DtStrehaSp," & _
         " DtStrehaTn, DtStrehaTp" & _
         " FROM UrParameter" & _
         " order by Ura ASC "

      Dim cmdSS As New OleDbCommand(selStSS, skupni.con)

      Dim drSS As OleDbDataReader = Nothing
      Dim r As System.Data.DataRow

      Me.Rows.Clear()

      Try
         drSS = cmdSS.ExecuteReader()

         If (drSS.HasRows = True) Then

            Do While drSS.Read
               r = Me.NewRow

               ' Values are copied by position, so the SELECT list must keep the order of the
               ' columns added in New. A repeated Ura makes Rows.Add fail on the primary key, and
               ' that failure is rethrown with the tag below.
               For i = 0 To Me.Columns.Count - 1
                  r.Item(i) = drSS.GetValue(i)
               Next

               Me.Rows.Add(r)
            Loop
         End If

      Catch ex As System.Exception
         Throw New System.Exception("<Pridobi UrParametri>" & vbLf &
            ex.Message)
      Finally
         If drSS IsNot Nothing Then drSS.Close()
      End Try
   End Sub

End Class
