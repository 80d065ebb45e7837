' Builds the row skeleton of the monthly analysis table for the heating system and loads the
' system's database records for export. PripraviTabeloAnalizaSistema creates tAnaliza once, or
' empties it on later calls. It then picks one of two row builders by the toplaVoda value in
' pPodatki: heating only, or heating plus domestic hot water. Each builder adds only labelled
' rows, counted from the generator, storage and solar lists in pObjG, pObjH and pObjSol, so those
' lists and the show flags must be filled before it runs. The two export functions each read the
' rows for pId over skupni.con into a new keyed DataTable.
Imports C1.Win.C1FlexGrid
Imports TXTextControl
Partial Public Class SistemOgrevanja 
    ''' <summary>
    ''' Storage entries. The hot-water builder casts each item to HranilnikToplote, while the
    ''' heating-only builder uses only the Count.
    ''' </summary>
    Private pObjH As ArrayList
    ''' <summary>
    ''' Solar entries. The hot-water builder casts each item to GeneratorToplote and reads its
    ''' ZaOgrevanje and ZaTV flags, while the heating-only builder uses only the Count.
    ''' </summary>
    Private pObjSol As ArrayList
    ''' <summary>
    ''' Switches that decide whether the Etč, Wtč and Eg rows exist. The TV variants are read only
    ''' by the hot-water layout, where either switch of a pair is enough for the shared Wtč or Eg
    ''' row.
    ''' </summary>
    Private showETC, showETCTV, showEEG, showEEGTV As Boolean


#Region "Analiza"
    ''' <summary>
    ''' Returns the solar row label, with the entry number appended from the second entry on.
    ''' </summary>
    Private Function SolOznaka(ByVal naziv As String, ByVal n As Integer) As String
        ' For example, n = 1 gives "Qsol,h" and n = 2 gives "Qsol,h2". There is no separator, so
        ' the number follows the last character of the label directly.
        If n > 1 Then Return naziv & n
        Return naziv
    End Function
    ''' <summary>
    ''' Adds the heating-only rows in a fixed order. Generator, storage and solar rows are numbered
    ''' by their zero-based list position plus one, so two generators give G1 and G2 in every G
    ''' block. Every label becomes a Naziv primary key value, so Rows.Add throws a
    ''' ConstraintException if a label repeats.
    ''' </summary>
    Private Sub PripraviTabeloAnalizaSamoOgrevanje()
        Dim row As DataRow
        ' Toplota and, further down, Električna energija are heading rows. Only Naziv is set, and
        ' every month column and Vsota keep their default value of 0.
        row = tAnaliza.NewRow
        row(0) = "Toplota"
        tAnaliza.Rows.Add(row)
        row = tAnaliza.NewRow
        row(0) = "QNH,1"
        tAnaliza.Rows.Add(row)
        row = tAnaliza.NewRow
        row(0) = "Qf,h"
        tAnaliza.Rows.Add(row)
        row = tAnaliza.NewRow
        row(0) = "Qove"
        tAnaliza.Rows.Add(row)

        For Gnum As Integer = 0 To pObjG.Count - 1
            row = tAnaliza.NewRow
            row(0) = "Qh,f,G" & Gnum + 1
            tAnaliza.Rows.Add(row)
        Next

        ' The share row appears only when there are at least two generators. Its label stays G2
        ' whatever the count is.
        If pObjG.Count > 1 Then
            row = tAnaliza.NewRow
            row(0) = "Delež G2"
            tAnaliza.Rows.Add(row)
        End If

        row = tAnaliza.NewRow
        row(0) = "Qh,em,l"
        tAnaliza.Rows.Add(row)
        row = tAnaliza.NewRow
        row(0) = "Qh,d,l"
        tAnaliza.Rows.Add(row)

        For Hnum As Integer = 0 To pObjH.Count - 1
            row = tAnaliza.NewRow
            row(0) = "Qh,s,l,H" & Hnum + 1
            tAnaliza.Rows.Add(row)
        Next


        For Gnum As Integer = 0 To pObjG.Count - 1
            row = tAnaliza.NewRow
            ' Items are indexed late-bound by field name. A generator whose idVirEnergije equals 5
            ' gets the unnumbered label Qh,DO,l instead of its Qh,g,l,G label.
            If pObjG(Gnum)("idVirEnergije") = 5 Then
                row(0) = "Qh,DO,l"
            Else
                row(0) = "Qh,g,l,G" & Gnum + 1
            End If
            tAnaliza.Rows.Add(row)
        Next
        row = tAnaliza.NewRow
        row(0) = "Qrhh,em"
        tAnaliza.Rows.Add(row)

        row = tAnaliza.NewRow
        row(0) = "Qh,d,rhh,aux"
        tAnaliza.Rows.Add(row)

        row = tAnaliza.NewRow
        row(0) = "Qrhh,d"
        tAnaliza.Rows.Add(row)

        row = tAnaliza.NewRow
        row(0) = "Qrwh"
        tAnaliza.Rows.Add(row)

        For Hnum As Integer = 0 To pObjH.Count - 1
            row = tAnaliza.NewRow
            row(0) = "Qrhh,s,H" & Hnum + 1
            tAnaliza.Rows.Add(row)
        Next

        For Gnum As Integer = 0 To pObjG.Count - 1
            row = tAnaliza.NewRow
            row(0) = "Qrhh,s,aux,G" & Gnum + 1
            tAnaliza.Rows.Add(row)
        Next

        For Gnum As Integer = 0 To pObjG.Count - 1
            row = tAnaliza.NewRow
            row(0) = "Qrhh,g,G" & Gnum + 1
            tAnaliza.Rows.Add(row)
        Next

        ' Each solar entry adds four rows with fixed labels; entries after the first carry their number.
        For Solnum As Integer = 0 To pObjSol.Count - 1
            Row = tAnaliza.NewRow
            Row(0) = SolOznaka("Qout,h,sol", Solnum + 1)
            tAnaliza.Rows.Add(Row)
            Row = tAnaliza.NewRow
            Row(0) = SolOznaka("Qd,sol,l", Solnum + 1)
            tAnaliza.Rows.Add(Row)
            Row = tAnaliza.NewRow
            Row(0) = SolOznaka("Qd,rhw,sol", Solnum + 1)
            tAnaliza.Rows.Add(Row)
            Row = tAnaliza.NewRow
            Row(0) = SolOznaka("Qsol,h", Solnum + 1)
            tAnaliza.Rows.Add(Row)
        Next
        row = tAnaliza.NewRow
        row(0) = "Qrhh"
        tAnaliza.Rows.Add(row)
        row = tAnaliza.NewRow
        row(0) = "Električna energija"
        tAnaliza.Rows.Add(row)

        row = tAnaliza.NewRow
        row(0) = "Wf,h"
        tAnaliza.Rows.Add(row)

        ' Etč and Wtč are added together or not at all, while Eg depends on its own switch.
        If showETC Then
            row = tAnaliza.NewRow
            row(0) = "Etč"
            tAnaliza.Rows.Add(row)
            row = tAnaliza.NewRow
            row(0) = "Wtč"
            tAnaliza.Rows.Add(row)
        End If

        If showEEG Then
            row = tAnaliza.NewRow
            row(0) = "Eg"
            tAnaliza.Rows.Add(row)
        End If

        row = tAnaliza.NewRow
        row(0) = "Wh,em"
        tAnaliza.Rows.Add(row)

        row = tAnaliza.NewRow
        row(0) = "Wh,d,e"
        tAnaliza.Rows.Add(row)

        For Gnum As Integer = 0 To pObjG.Count - 1
            row = tAnaliza.NewRow
            row(0) = "Wh,s,aux,G" & Gnum + 1
            tAnaliza.Rows.Add(row)
        Next

        For Gnum As Integer = 0 To pObjG.Count - 1
            row = tAnaliza.NewRow
            row(0) = "Wh,g,aux,G" & Gnum + 1
            tAnaliza.Rows.Add(row)
        Next

        ' Solar auxiliary rows come last, one per solar entry, and SolOznaka labels them the same
        ' way as the solar block above.
        For Solnum As Integer = 0 To pObjSol.Count - 1
            row = tAnaliza.NewRow
            row(0) = SolOznaka("Wp,sol", Solnum + 1)
            tAnaliza.Rows.Add(row)
        Next
    End Sub
    ''' <summary>
    ''' Builds the heating plus hot-water layout, pairing each heating block with a hot-water block.
    ''' Generators, storage and solar entries are filtered by ZaOgrevanje or ZaTV, and every
    ''' filtered block restarts its counter at 1. A number is therefore the position among the
    ''' filtered items, not in the list. For example, with pObjG = A (heating), B (hot water), C
    ''' (both), the heating rows are Qh,f,G1 for A and Qh,f,G2 for C, and the hot-water rows are
    ''' Qw,f,G1 for B and Qw,f,G2 for C.
    ''' </summary>
    Private Sub PripraviTabeloAnalizaOgrevanjeTV()
        Dim row As DataRow
        Dim DejanskiNacinDelovanja As Double

        'Toplota
        Dim i As Integer = 0
        row = tAnaliza.NewRow
        row(0) = "Toplota"
        tAnaliza.Rows.Add(row)
        row = tAnaliza.NewRow
        row(0) = "QNH,1"
        tAnaliza.Rows.Add(row)
        row = tAnaliza.NewRow
        row(0) = "Qw"
        tAnaliza.Rows.Add(row)
        row = tAnaliza.NewRow
        row(0) = "Qf,h"
        tAnaliza.Rows.Add(row)
        row = tAnaliza.NewRow
        row(0) = "Qf,w"
        tAnaliza.Rows.Add(row)
        row = tAnaliza.NewRow
        row(0) = "Qove"
        tAnaliza.Rows.Add(row)

        i = 1
        ' For Each casts each item to GeneratorToplote, so an item of another type throws an
        ' InvalidCastException here.
        For Each generator As GeneratorToplote In pObjG
            If generator.ZaOgrevanje Then
                row = tAnaliza.NewRow
                row(0) = "Qh,f,G" & i
                tAnaliza.Rows.Add(row)
                i += 1
            End If
        Next

        i = 1
        For Each generator As GeneratorToplote In pObjG
            If generator.ZaTV Then
                row = tAnaliza.NewRow
                row(0) = "Qw,f,G" & i
                tAnaliza.Rows.Add(row)
                i += 1
            End If
        Next

        ' Unlike the numbered blocks, this test counts all generators, whatever their ZaOgrevanje
        ' and ZaTV flags are.
        If pObjG.Count > 1 Then
            row = tAnaliza.NewRow
            row(0) = "Delež G2"
            tAnaliza.Rows.Add(row)
        End If


        row = tAnaliza.NewRow
        row(0) = "Qh,em,l"
        tAnaliza.Rows.Add(row)
        row = tAnaliza.NewRow
        row(0) = "Qh,d,l"
        tAnaliza.Rows.Add(row)
        row = tAnaliza.NewRow
        row(0) = "Qw,d,l"
        tAnaliza.Rows.Add(row)

        'dejanski nacin delovanja
        i = 1 : DejanskiNacinDelovanja = 1
        ' DejanskiNacinDelovanja starts at 1 and rises by one for each heating storage whose
        ' idNacinDelovanja is 1. Storage in other modes still gets a heating label but does not
        ' move this value.
        For Each hranilnik As HranilnikToplote In pObjH
            If hranilnik.ZaOgrevanje Then
                row = tAnaliza.NewRow
                row(0) = "Qh,s,l,H" & i
                tAnaliza.Rows.Add(row)
                i += 1
                If hranilnik("idNacinDelovanja") = 1 Then DejanskiNacinDelovanja += 1
            End If
        Next
        ' Hot-water storage numbering starts at that value instead of 1. For example, heating
        ' storages A (mode 1) and B (mode 2) give Qh,s,l,H1 and Qh,s,l,H2, the value ends at 2,
        ' and the first hot-water storage becomes Qw,s,l,H2.
        i = CInt(DejanskiNacinDelovanja)
        For Each hranilnik As HranilnikToplote In pObjH
            If hranilnik.ZaTV Then
                row = tAnaliza.NewRow
                row(0) = "Qw,s,l,H" & i
                tAnaliza.Rows.Add(row)
                i += 1
            End If
        Next

        i = 1
        For Each generator As GeneratorToplote In pObjG
            If generator.ZaOgrevanje Then
                row = tAnaliza.NewRow
                ' As in the heating-only layout, idVirEnergije equal to 5 replaces the numbered
                ' label with the fixed DO label, here and in the hot-water loop below.
                If generator("idVirEnergije") = 5 Then
                    row(0) = "Qh,DO,l"
                Else
                    row(0) = "Qh,g,l,G" & i
                End If
                tAnaliza.Rows.Add(row)
                i += 1
            End If
        Next
        i = 1
        For Each generator As GeneratorToplote In pObjG
            If generator.ZaTV Then
                row = tAnaliza.NewRow
                If generator("idVirEnergije") = 5 Then
                    row(0) = "Qw,DO,l"
                Else
                    row(0) = "Qw,g,l,G" & i
                End If
                tAnaliza.Rows.Add(row)
                i += 1
            End If
        Next

        row = tAnaliza.NewRow
        row(0) = "Qrhh,em"
        tAnaliza.Rows.Add(row)

        row = tAnaliza.NewRow
        row(0) = "Qh,d,rhh,aux"
        tAnaliza.Rows.Add(row)

        row = tAnaliza.NewRow
        row(0) = "Qrhh,d"
        tAnaliza.Rows.Add(row)

        row = tAnaliza.NewRow
        row(0) = "Qrwh"
        tAnaliza.Rows.Add(row)

        row = tAnaliza.NewRow
        row(0) = "Qrww,d,aux"
        tAnaliza.Rows.Add(row)

        i = 1
        For Each hranilnik As HranilnikToplote In pObjH
            If hranilnik.ZaOgrevanje Then
                row = tAnaliza.NewRow
                row(0) = "Qrhh,s,H" & i
                tAnaliza.Rows.Add(row)
                i += 1
            End If
        Next
        i = 1
        For Each generator As GeneratorToplote In pObjG
            If generator.ZaOgrevanje Then
                row = tAnaliza.NewRow
                row(0) = "Qrhh,s,aux,G" & i
                tAnaliza.Rows.Add(row)
                i += 1
            End If
        Next
        i = 1
        For Each generator As GeneratorToplote In pObjG
            If generator.ZaTV Then
                row = tAnaliza.NewRow
                row(0) = "Qrww,s,aux,G" & i
                tAnaliza.Rows.Add(row)
                i += 1
            End If
        Next
        i = 1
        For Each generator As GeneratorToplote In pObjG
            If generator.ZaOgrevanje Then
                row = tAnaliza.NewRow
                row(0) = "Qrhh,g,G" & i
                tAnaliza.Rows.Add(row)
                i += 1
            End If
        Next
        i = 1
        For Each generator As GeneratorToplote In pObjG
            If generator.ZaTV Then
                row = tAnaliza.NewRow
                row(0) = "Qrww,g,aux,G" & i
                tAnaliza.Rows.Add(row)
                i += 1
            End If
        Next


        i = 1
        ' Solar items are also cast to GeneratorToplote and split by the same flags. SolOznaka
        ' leaves the first matching entry unnumbered, so a first heating solar entry gives
        ' Qout,h,sol and a second gives Qout,h,sol2.
        For Each sol As GeneratorToplote In pObjSol
            If sol.ZaOgrevanje Then
                row = tAnaliza.NewRow
                row(0) = SolOznaka("Qout,h,sol", i)
                tAnaliza.Rows.Add(row)
                i += 1
            End If
        Next
        i = 1
        For Each sol As GeneratorToplote In pObjSol
            If sol.ZaTV Then
                row = tAnaliza.NewRow
                row(0) = SolOznaka("Qout,w,sol", i)
                tAnaliza.Rows.Add(row)
                i += 1
            End If
        Next

        i = 1
        For Each sol As GeneratorToplote In pObjSol
            If sol.ZaOgrevanje Then
                row = tAnaliza.NewRow
                row(0) = SolOznaka("Qd,sol,l, h", i)
                tAnaliza.Rows.Add(row)
                i += 1
            End If
        Next
        i = 1
        For Each sol As GeneratorToplote In pObjSol
            If sol.ZaTV Then
                row = tAnaliza.NewRow
                row(0) = SolOznaka("Qd,sol,l, w", i)
                tAnaliza.Rows.Add(row)
                i += 1
            End If
        Next

        i = 1
        For Each sol As GeneratorToplote In pObjSol
            If sol.ZaOgrevanje Then
                row = tAnaliza.NewRow
                row(0) = SolOznaka("Qd,rhh,sol, h", i)
                tAnaliza.Rows.Add(row)
                i += 1
            End If
        Next
        i = 1
        For Each sol As GeneratorToplote In pObjSol
            If sol.ZaTV Then
                row = tAnaliza.NewRow
                row(0) = SolOznaka("Qd,rhh,sol, w", i)
                tAnaliza.Rows.Add(row)
                i += 1
            End If
        Next

        i = 1
        For Each sol As GeneratorToplote In pObjSol
            If sol.ZaOgrevanje Then
                row = tAnaliza.NewRow
                row(0) = SolOznaka("Qsol,h", i)
                tAnaliza.Rows.Add(row)
                i += 1
            End If
        Next
        i = 1
        For Each sol As GeneratorToplote In pObjSol
            If sol.ZaTV Then
                row = tAnaliza.NewRow
                row(0) = SolOznaka("Qsol,w", i)
                tAnaliza.Rows.Add(row)
                i += 1
            End If
        Next

        row = tAnaliza.NewRow
        row(0) = "Qrhh"
        tAnaliza.Rows.Add(row)
        row = tAnaliza.NewRow
        row(0) = "Električna energija"
        tAnaliza.Rows.Add(row)

        row = tAnaliza.NewRow
        row(0) = "Wf,h"
        tAnaliza.Rows.Add(row)
        row = tAnaliza.NewRow
        row(0) = "Wf,w"
        tAnaliza.Rows.Add(row)

        ' Each Etč row has its own switch, while the single Wtč row appears when either switch is
        ' on. Likewise, Eg needs only one of showEEG and showEEGTV.
        If showETC Then
            row = tAnaliza.NewRow
            row(0) = "Etč, h"
            tAnaliza.Rows.Add(row)
        End If

        If showETCTV Then
            row = tAnaliza.NewRow
            row(0) = "Etč, w"
            tAnaliza.Rows.Add(row)
        End If

        If showETC OrElse showETCTV Then
            row = tAnaliza.NewRow
            row(0) = "Wtč"
            tAnaliza.Rows.Add(row)
        End If

        If showEEG OrElse showEEGTV Then
            row = tAnaliza.NewRow
            row(0) = "Eg"
            tAnaliza.Rows.Add(row)
        End If

        row = tAnaliza.NewRow
        row(0) = "Wh,em"
        tAnaliza.Rows.Add(row)

        row = tAnaliza.NewRow
        row(0) = "Wh,d,e"
        tAnaliza.Rows.Add(row)

        row = tAnaliza.NewRow
        row(0) = "Ww,d,aux"
        tAnaliza.Rows.Add(row)

        i = 1
        For Each generator As GeneratorToplote In pObjG
            If generator.ZaOgrevanje Then
                row = tAnaliza.NewRow
                row(0) = "Wh,s,aux,G" & i
                tAnaliza.Rows.Add(row)
                i += 1
            End If
        Next

        i = 1
        For Each generator As GeneratorToplote In pObjG
            If generator.ZaTV Then
                row = tAnaliza.NewRow
                row(0) = "Ww,s,aux,G" & i
                tAnaliza.Rows.Add(row)
                i += 1
            End If
        Next

        i = 1
        For Each generator As GeneratorToplote In pObjG
            If generator.ZaOgrevanje Then
                row = tAnaliza.NewRow
                row(0) = "Wh,g,aux,G" & i
                tAnaliza.Rows.Add(row)
                i += 1
            End If
        Next

        i = 1
        For Each generator As GeneratorToplote In pObjG
            If generator.ZaTV Then
                row = tAnaliza.NewRow
                row(0) = "Ww,g,aux,G" & i
                tAnaliza.Rows.Add(row)
                i += 1
            End If
        Next

        ' The solar auxiliary rows are split by heating and hot-water flags and numbered
        ' separately within each group, like the solar heat rows above.
        i = 1
        For Each sol As GeneratorToplote In pObjSol
            If sol.ZaOgrevanje Then
                row = tAnaliza.NewRow
                row(0) = SolOznaka("Wp,sol, h", i)
                tAnaliza.Rows.Add(row)
                i += 1
            End If
        Next
        i = 1
        For Each sol As GeneratorToplote In pObjSol
            If sol.ZaTV Then
                row = tAnaliza.NewRow
                row(0) = SolOznaka("Wp,sol, w", i)
                tAnaliza.Rows.Add(row)
                i += 1
            End If
        Next

    End Sub
    ''' <summary>
    ''' Entry point for the analysis table. The schema is built once and reused, so later calls only
    ''' clear the rows and rebuild them for the current configuration. Naziv holds the row label and
    ''' is the primary key. Mes1 to Mes12 and Vsota are Double columns that default to 0, so new
    ''' rows read as zero until they are filled.
    ''' </summary>
    Private Sub PripraviTabeloAnalizaSistema()
        If tAnaliza Is Nothing Then
            tAnaliza = New DataTable("AnalizaSistema")

            Dim column As DataColumn
            column = tAnaliza.Columns.Add("Naziv", Type.GetType("System.String"))
            tAnaliza.PrimaryKey = New DataColumn() {column}

            For i As Int16 = 1 To 12
                column = tAnaliza.Columns.Add("Mes" & i, Type.GetType("System.Double"))
                column.DefaultValue = 0
            Next
            column = tAnaliza.Columns.Add("Vsota", Type.GetType("System.Double"))
            column.DefaultValue = 0
        Else
            ' Clearing keeps the columns and the key. A call after the lists change, for example
            ' after a generator is added, therefore yields the new row set without clashing with
            ' the old labels.
            tAnaliza.Rows.Clear()

        End If

        ' Only a toplaVoda value equal to False chooses the heating-only layout; any other value
        ' builds the hot-water layout.
        If pPodatki("toplaVoda") = False Then
            PripraviTabeloAnalizaSamoOgrevanje()
        Else
            PripraviTabeloAnalizaOgrevanjeTV()
        End If

    End Sub

#End Region

#Region "Export"
    ''' <summary>
    ''' Returns the SistemOgrevanje rows for the current pId as a new DataTable keyed on idSistem.
    ''' The query uses a positional ? placeholder, so the single OleDb parameter binds by position,
    ''' not by the name given to it. skupni.con must already be open, because ExecuteReader fails on
    ''' a closed OleDb connection.
    ''' </summary>
    Private Function PridobiSistemZaExport() As DataTable
        Dim sqlSistem As String = "SELECT * from SistemOgrevanje where idSistem = ?"
        Dim cmdSistem As OleDb.OleDbCommand
        Dim parSistem As OleDb.OleDbParameter
        Dim readerSistem As OleDb.OleDbDataReader = Nothing

        'podatki sistema
        cmdSistem = New OleDb.OleDbCommand(sqlSistem, skupni.con)
        parSistem = cmdSistem.Parameters.Add("idSistem", OleDb.OleDbType.Integer)
        parSistem.Value = pId
        Dim tSistem As New DataTable("SistemOgrevanje")
        Try
            readerSistem = cmdSistem.ExecuteReader
            ' Load with OverwriteChanges takes its schema from the reader. The key is set
            ' afterwards, so duplicate idSistem values in the result make the PrimaryKey
            ' assignment throw, and the Catch block wraps that error.
            tSistem.Load(readerSistem, LoadOption.OverwriteChanges)
            tSistem.PrimaryKey = New DataColumn() {tSistem.Columns("idSistem")}
            Return tSistem
        Catch ex As Exception
            ' Failures from the query, the load or the key are rethrown as a plain Exception. Its
            ' message is the tag line followed by the message of the caught exception.
            Throw New Exception("<Pridobi SistemOgrevanje za export>" & vbLf & ex.Message)
        Finally
            ' The Finally block closes the reader on both the return path and the error path, so
            ' no open reader is left on skupni.con.
            If readerSistem IsNot Nothing Then readerSistem.Close()
        End Try
    End Function

    ''' <summary>
    ''' Follows the same pattern as PridobiSistemZaExport, here for the SistemCona rows of pId. The
    ''' table is keyed on three columns, so one system may have several rows that differ by
    ''' idProjekt or idCona.
    ''' </summary>
    Private Function PridobiSistemConaZaExport() As DataTable
        Dim sqlCon As String = "SELECT * from SistemCona where idSistem = ?"
        Dim cmdCon As OleDb.OleDbCommand
        Dim parCon As OleDb.OleDbParameter
        Dim readerCon As OleDb.OleDbDataReader = Nothing

        'podatki consa
        cmdCon = New OleDb.OleDbCommand(sqlCon, skupni.con)
        parCon = cmdCon.Parameters.Add("idSistem", OleDb.OleDbType.Integer)
        parCon.Value = pId
        Dim tSistemCona As New DataTable("SistemCona")
        Try
            readerCon = cmdCon.ExecuteReader
            tSistemCona.Load(readerCon, LoadOption.OverwriteChanges)
            ' The composite key needs all three columns to be present in the result. A repeated
            ' idProjekt, idSistem and idCona triple makes this assignment throw, and the error is
            ' wrapped with the SistemCona tag.
            tSistemCona.PrimaryKey = New DataColumn() {tSistemCona.Columns("idProjekt"), _
                                                          tSistemCona.Columns("idSistem"), _
                                                       tSistemCona.Columns("idCona")}
            Return tSistemCona
        Catch ex As Exception
            Throw New Exception("<Pridobi SistemCona za export>" & vbLf & ex.Message)
        Finally
            If readerCon IsNot Nothing Then readerCon.Close()
        End Try
    End Function

#End Region


End Class
