' Stand-in for the ComponentOne C1FlexGrid grid control, written from the program's calls: how the
' cells are drawn (styles, selection, merged cells, images, outline nodes, the fixed rows in the
' header band).
Imports System.Drawing.Drawing2D
Imports System.Globalization
Imports GridRow = C1.Win.C1FlexGrid.Row

Partial Public Class C1FlexGrid

    Protected Overrides Sub OnCellPainting(ByVal e As DataGridViewCellPaintingEventArgs)
        MyBase.OnCellPainting(e)
        If e.ColumnIndex < 0 OrElse e.ColumnIndex >= pCols.Count Then Return
        If e.RowIndex < 0 Then
            ' the header band holds the fixed rows
            Dim y As Integer = e.CellBounds.Y
            For i As Integer = 0 To FixedRows - 1
                If Not pRows(i).pVisible Then Continue For
                Dim h As Integer = RowHeight(pRows(i))
                PaintCell(e.Graphics, New Rectangle(e.CellBounds.X, y, e.CellBounds.Width, h), i, e.ColumnIndex)
                y += h
            Next
        ElseIf e.RowIndex + FixedRows < pRows.Count Then
            PaintCell(e.Graphics, e.CellBounds, e.RowIndex + FixedRows, e.ColumnIndex)
        End If
        e.Handled = True
    End Sub

    Private Function RowShown(ByVal r As Integer) As Boolean
        Return pRows(r).pVisible AndAlso Not pRows(r).pTreeHidden
    End Function

    ''' <summary>The text a cell shows: its value with the style's format.</summary>
    Friend Function CellText(ByVal r As Integer, ByVal c As Integer, ByVal st As CellStyle) As String
        Dim v As Object = pRows(r).GetValue(c)
        If v Is Nothing OrElse v Is DBNull.Value Then Return ""
        If st.pFormat IsNot Nothing AndAlso TypeOf v Is IFormattable Then Return CType(v, IFormattable).ToString(st.pFormat, CultureInfo.CurrentCulture)
        Return CStr(v)
    End Function

    Private Function MergeText(ByVal r As Integer, ByVal c As Integer) As String
        Dim v As Object = pRows(r).GetValue(c)
        Return If(v Is Nothing OrElse v Is DBNull.Value, "", CStr(v))
    End Function

    Private Function CanMerge(ByVal r As Integer, ByVal c As Integer) As Boolean
        Dim fixedCell As Boolean = r < FixedRows OrElse c < pColColl.pFixed
        ' Only Free and FixedOnly are handled. Any other AllowMerging value (RestrictRows,
        ' RestrictCols, RestrictAll, Spill, Nodes) merges no data cell in this stub, whereas
        ' C1FlexGrid merges or spills data cells under those settings.
        Select Case AllowMerging
            Case AllowMergingEnum.Free : Return True
            Case AllowMergingEnum.FixedOnly : Return fixedCell
        End Select
        Return fixedCell AndAlso AllowMergingFixed = AllowMergingEnum.Free
    End Function

    ''' <summary>
    ''' The block a cell is drawn as part of: neighbours with the same text merge across a row
    ''' whose AllowMerging is on, else down a column whose AllowMerging is on. Returned as
    ''' Rectangle.FromLTRB(c1, r1, c2, r2).
    ''' </summary>
    Private Function MergedRange(ByVal r As Integer, ByVal c As Integer) As Rectangle
        Dim c1 As Integer = c, c2 As Integer = c, r1 As Integer = r, r2 As Integer = r
        If (pRows(r).pAllowMerging OrElse pCols(c).pAllowMerging) AndAlso CanMerge(r, c) Then
            Dim txt As String = MergeText(r, c)
            If txt <> "" Then
                Dim fixedCol As Boolean = c < pColColl.pFixed
                Dim fixedRow As Boolean = r < FixedRows
                If pRows(r).pAllowMerging Then
                    For k As Integer = c - 1 To 0 Step -1
                        If Not pCols(k).pVisible Then Continue For
                        If (k < pColColl.pFixed) <> fixedCol OrElse Not CanMerge(r, k) OrElse MergeText(r, k) <> txt Then Exit For
                        c1 = k
                    Next
                    For k As Integer = c + 1 To pCols.Count - 1
                        If Not pCols(k).pVisible Then Continue For
                        If (k < pColColl.pFixed) <> fixedCol OrElse Not CanMerge(r, k) OrElse MergeText(r, k) <> txt Then Exit For
                        c2 = k
                    Next
                End If
                If c1 = c2 AndAlso pCols(c).pAllowMerging Then
                    For k As Integer = r - 1 To 0 Step -1
                        If Not RowShown(k) Then Continue For
                        If (k < FixedRows) <> fixedRow OrElse Not CanMerge(k, c) OrElse MergeText(k, c) <> txt Then Exit For
                        r1 = k
                    Next
                    For k As Integer = r + 1 To pRows.Count - 1
                        If Not RowShown(k) Then Continue For
                        If (k < FixedRows) <> fixedRow OrElse Not CanMerge(k, c) OrElse MergeText(k, c) <> txt Then Exit For
                        r2 = k
                    Next
                End If
            End If
        End If
        Return Rectangle.FromLTRB(c1, r1, c2, r2)
    End Function

    Private Sub PaintCell(ByVal g As Graphics, ByVal cell As Rectangle, ByVal r As Integer, ByVal c As Integer)
        Dim rng As Rectangle = MergedRange(r, c)
        ' the whole block, from the sizes of the cells beside this one
        Dim area As Rectangle = cell
        For k As Integer = rng.Left To c - 1
            If pCols(k).pVisible Then area.X -= MyBase.Columns(k).Width : area.Width += MyBase.Columns(k).Width
        Next
        For k As Integer = c + 1 To rng.Right
            If pCols(k).pVisible Then area.Width += MyBase.Columns(k).Width
        Next
        For k As Integer = rng.Top To r - 1
            If RowShown(k) Then area.Y -= RowHeight(pRows(k)) : area.Height += RowHeight(pRows(k))
        Next
        For k As Integer = r + 1 To rng.Bottom
            If RowShown(k) Then area.Height += RowHeight(pRows(k))
        Next

        Dim st As CellStyle = ResolveStyle(rng.Top, rng.Left)
        Dim back As Color = st.pBack.Value
        Dim fore As Color = st.pFore.Value
        Dim focus As CellStyle = pStyles.Find("Focus")
        If IsSelected(r, c) Then
            back = pStyles("Highlight").pBack.GetValueOrDefault(SystemColors.Highlight)
            fore = pStyles("Highlight").pFore.GetValueOrDefault(SystemColors.HighlightText)
        ElseIf r = pRow AndAlso c = pCol AndAlso r >= FixedRows AndAlso ContainsFocus AndAlso focus IsNot Nothing AndAlso focus.pBack.HasValue Then
            ' the cursor cell
            back = focus.pBack.Value
            fore = focus.pFore.GetValueOrDefault(fore)
        End If
        Dim state As GraphicsState = g.Save()
        g.SetClip(cell, CombineMode.Intersect)
        If back.A < 255 Then
            Using b As New SolidBrush(BackColor)
                g.FillRectangle(b, cell)
            End Using
        End If
        Using b As New SolidBrush(back)
            g.FillRectangle(b, cell)
        End Using
        PaintContent(g, area, rng.Top, rng.Left, st, fore)

        If r = FixedRows - 1 AndAlso c = pSortCol AndAlso ShowSortPosition <> ShowSortPositionEnum.None Then
            Dim x As Integer = cell.Right - 10, y As Integer = cell.Top + cell.Height \ 2
            Dim tri() As Point = If(pSortDesc,
                New Point() {New Point(x - 4, y - 2), New Point(x + 4, y - 2), New Point(x, y + 2)},
                New Point() {New Point(x - 4, y + 2), New Point(x + 4, y + 2), New Point(x, y - 2)})
            g.FillPolygon(SystemBrushes.ControlDark, tri)
        End If

        Dim bw As Integer = st.pBorder.Width
        If bw > 0 Then
            Using p As New Pen(st.pBorder.pColor.Value, bw)
                If c = rng.Right AndAlso st.pBorder.Direction <> BorderDirEnum.Horizontal Then g.DrawLine(p, cell.Right - 1, cell.Top, cell.Right - 1, cell.Bottom - 1)
                If r = rng.Bottom AndAlso st.pBorder.Direction <> BorderDirEnum.Vertical Then g.DrawLine(p, cell.Left, cell.Bottom - 1, cell.Right - 1, cell.Bottom - 1)
            End Using
        End If
        If FocusRect <> FocusRectEnum.None AndAlso r = pRow AndAlso c = pCol AndAlso Focused Then
            ControlPaint.DrawFocusRectangle(g, Rectangle.Inflate(cell, -1, -1))
        End If
        g.Restore(state)
    End Sub

    Private Sub PaintContent(ByVal g As Graphics, ByVal area As Rectangle, ByVal r As Integer, ByVal c As Integer, ByVal st As CellStyle, ByVal fore As Color)
        Dim rw As GridRow = pRows(r)
        Dim col As Column = pCols(c)
        Dim m As Padding = st.pMargins.GetValueOrDefault(New Padding(2))
        ' (text lines may use the whole height)
        Dim inner As New Rectangle(area.X + m.Left, area.Y, area.Width - m.Horizontal, area.Height)

        ' outline: indent by level, a +/- box on node rows
        If c = pTree.Column AndAlso r >= FixedRows AndAlso (rw.pIsNode OrElse rw.pLevel > 0) Then
            Dim indent As Integer = 12 * If(rw.pIsNode, rw.pLevel, rw.pLevel - 1)
            If rw.pIsNode Then
                Dim box As New Rectangle(inner.X + indent, inner.Y + (inner.Height - 9) \ 2, 8, 8)
                g.DrawRectangle(SystemPens.ControlDark, box)
                g.DrawLine(SystemPens.ControlText, box.X + 2, box.Y + 4, box.X + 6, box.Y + 4)
                If rw.pCollapsed Then g.DrawLine(SystemPens.ControlText, box.X + 4, box.Y + 2, box.X + 4, box.Y + 6)
            End If
            indent += 14
            inner.X += indent
            inner.Width -= indent
        End If

        Dim v As Object = rw.GetValue(c)
        Dim txt As String = CellText(r, c, st)
        Dim img As Image = Nothing
        If rw.pImages IsNot Nothing Then rw.pImages.TryGetValue(c, img)
        If img Is Nothing AndAlso col.pImageMap IsNot Nothing AndAlso r >= FixedRows AndAlso v IsNot Nothing AndAlso v IsNot DBNull.Value Then
            img = TryCast(col.pImageMap(v), Image)
            If img Is Nothing Then img = TryCast(col.pImageMap(CStr(v)), Image)
            If img IsNot Nothing AndAlso Not col.pImageAndText Then txt = ""
        End If
        If st.pDisplay.GetValueOrDefault() = DisplayEnum.ImageOnly Then txt = ""

        If TypeOf v Is Boolean AndAlso r >= FixedRows AndAlso st.pDisplay.GetValueOrDefault() <> DisplayEnum.ImageOnly Then
            Dim box As New Rectangle(inner.X + (inner.Width - 13) \ 2, inner.Y + (inner.Height - 13) \ 2, 13, 13)
            ControlPaint.DrawCheckBox(g, box, If(CBool(v), ButtonState.Checked Or ButtonState.Flat, ButtonState.Flat))
            Return
        End If

        ' Any non-empty ComboList gets a "..." button on the cursor row here, whatever ShowButtons
        ' says. C1FlexGrid draws a drop-down arrow for a list and the "..." button only for an
        ' ellipsis ComboList.
        If col.pComboList <> "" AndAlso r = pRow AndAlso r >= FixedRows Then
            Dim btn As New Rectangle(area.Right - 17, area.Y + 1, 16, area.Height - 3)
            ControlPaint.DrawButton(g, btn, ButtonState.Normal)
            TextRenderer.DrawText(g, "...", Font, btn, SystemColors.ControlText)
            inner.Width -= 17
        End If

        If img IsNot Nothing Then
            Dim h As Integer = CInt(st.pImgAlign.GetValueOrDefault(ImageAlignEnum.LeftCenter)) \ 3
            Dim x As Integer = If(h = 0, inner.X, If(h = 1, inner.X + (inner.Width - img.Width) \ 2, inner.Right - img.Width))
            g.DrawImage(img, x, inner.Y + (inner.Height - img.Height) \ 2, img.Width, img.Height)
            If txt <> "" AndAlso h = 0 Then
                inner.X += img.Width + 2
                inner.Width -= img.Width + 2
            ElseIf txt <> "" AndAlso h = 2 Then
                inner.Width -= img.Width + 2
            End If
        End If

        If txt = "" Then Return
        Using sf As New StringFormat(), b As New SolidBrush(fore)
            If st.pAlign.HasValue Then
                sf.Alignment = CType(CInt(st.pAlign.Value) \ 3, StringAlignment)
                sf.LineAlignment = CType(CInt(st.pAlign.Value) Mod 3, StringAlignment)
            Else
                ' numbers to the right, text to the left
                sf.Alignment = If(TypeOf v Is String OrElse r < FixedRows, StringAlignment.Near, StringAlignment.Far)
                sf.LineAlignment = StringAlignment.Center
            End If
            If Not st.pWrap.GetValueOrDefault() Then sf.FormatFlags = StringFormatFlags.NoWrap
            If txt.IndexOf(ChrW(10)) < 0 Then sf.Trimming = StringTrimming.EllipsisCharacter
            g.DrawString(txt, st.pFont, b, inner, sf)
        End Using
    End Sub

End Class
