' Stand-in for ComponentOne C1FlexGrid : layout, scroll bars, TopRow and drawing of the cells (with merged cells).
Option Strict On

Imports System.Globalization

Namespace C1.Win.C1FlexGrid

	Partial Public Class C1FlexGrid

		Private WithEvents mVScroll As VScrollBar
		Private WithEvents mHScroll As HScrollBar
		'行・列の左上からの位置（mRowPos(i) は行 i の上端、mRowPos(Count) は全体の高さ）
		Private mRowPos() As Integer = New Integer() {0}
		Private mColPos() As Integer = New Integer() {0}
		Private mblnLayoutDirty As Boolean = True
		Private mblnInLayout As Boolean
		'スクロール位置（データ行・データ列の部分のピクセル）
		Private mintScrollX As Integer
		Private mintScrollY As Integer

		Private Sub InitChildControls()
			mVScroll = New VScrollBar()
			mVScroll.Visible = False
			mVScroll.TabStop = False
			mHScroll = New HScrollBar()
			mHScroll.Visible = False
			mHScroll.TabStop = False
			Controls.Add(mVScroll)
			Controls.Add(mHScroll)
			InitEditor()
		End Sub

		''' <summary>値や書式が変わった時：描き直す</summary>
		Friend Sub Repaint()
			If mblnRedraw Then Invalidate()
		End Sub

		''' <summary>行・列の数や大きさが変わった時：位置を計算し直して描き直す</summary>
		Friend Sub LayoutChanged()
			mblnLayoutDirty = True
			Repaint()
		End Sub

		Protected Overrides Sub OnFontChanged(ByVal e As EventArgs)
			MyBase.OnFontChanged(e)
			LayoutChanged()
		End Sub

		Protected Overrides Sub OnResize(ByVal e As EventArgs)
			MyBase.OnResize(e)
			LayoutChanged()
		End Sub

		''' <summary>行・列の位置とスクロールバーを最新にする</summary>
		Private Sub EnsureLayout()
			If Not mblnLayoutDirty OrElse mblnInLayout Then Exit Sub
			mblnInLayout = True
			Try
				mblnLayoutDirty = False
				ReDim mRowPos(mRows.Count)
				For i As Integer = 0 To mRows.Count - 1
					mRowPos(i + 1) = mRowPos(i) + mRows.List(i).HeightDisplay
				Next
				ReDim mColPos(mCols.Count)
				For i As Integer = 0 To mCols.Count - 1
					mColPos(i + 1) = mColPos(i) + mCols.List(i).DrawWidth
				Next
				UpdateScrollBars()
			Finally
				mblnInLayout = False
			End Try
		End Sub

		Private ReadOnly Property FixedHeight() As Integer
			Get
				Return mRowPos(Math.Min(mRows.Fixed, mRows.Count))
			End Get
		End Property

		Private ReadOnly Property FixedWidth() As Integer
			Get
				Return mColPos(Math.Min(mCols.Fixed, mCols.Count))
			End Get
		End Property

		''' <summary>スクロールバーを除いた表示領域</summary>
		Private ReadOnly Property ViewSize() As Size
			Get
				Dim w As Integer = ClientSize.Width - If(mVScroll.Visible, mVScroll.Width, 0)
				Dim h As Integer = ClientSize.Height - If(mHScroll.Visible, mHScroll.Height, 0)
				Return New Size(Math.Max(0, w), Math.Max(0, h))
			End Get
		End Property

		Private Sub UpdateScrollBars()
			Dim intDataH As Integer = mRowPos(mRows.Count) - FixedHeight
			Dim intDataW As Integer = mColPos(mCols.Count) - FixedWidth
			Dim blnV As Boolean = False
			Dim blnH As Boolean = False
			Dim blnAllowV As Boolean = (mScrollBars And System.Windows.Forms.ScrollBars.Vertical) <> 0
			Dim blnAllowH As Boolean = (mScrollBars And System.Windows.Forms.ScrollBars.Horizontal) <> 0
			For intPass As Integer = 1 To 2
				Dim w As Integer = ClientSize.Width - If(blnV, mVScroll.Width, 0)
				Dim h As Integer = ClientSize.Height - If(blnH, mHScroll.Height, 0)
				blnV = blnAllowV AndAlso intDataH > h - FixedHeight
				blnH = blnAllowH AndAlso intDataW > w - FixedWidth
			Next
			Dim intViewW As Integer = Math.Max(1, ClientSize.Width - If(blnV, mVScroll.Width, 0) - FixedWidth)
			Dim intViewH As Integer = Math.Max(1, ClientSize.Height - If(blnH, mHScroll.Height, 0) - FixedHeight)
			mintScrollY = Math.Max(0, Math.Min(mintScrollY, intDataH - intViewH))
			mintScrollX = Math.Max(0, Math.Min(mintScrollX, intDataW - intViewW))

			mVScroll.SetBounds(ClientSize.Width - mVScroll.Width, 0, mVScroll.Width, ClientSize.Height - If(blnH, mHScroll.Height, 0))
			mHScroll.SetBounds(0, ClientSize.Height - mHScroll.Height, ClientSize.Width - If(blnV, mVScroll.Width, 0), mHScroll.Height)
			If blnV Then
				mVScroll.Minimum = 0
				mVScroll.Maximum = Math.Max(0, intDataH - 1)
				mVScroll.LargeChange = intViewH
				mVScroll.SmallChange = Math.Max(1, mRows.DefaultSize)
				mVScroll.Value = Math.Min(mintScrollY, mVScroll.Maximum)
			End If
			If blnH Then
				mHScroll.Minimum = 0
				mHScroll.Maximum = Math.Max(0, intDataW - 1)
				mHScroll.LargeChange = intViewW
				mHScroll.SmallChange = Math.Max(1, mCols.DefaultSize \ 4)
				mHScroll.Value = Math.Min(mintScrollX, mHScroll.Maximum)
			End If
			mVScroll.Visible = blnV
			mHScroll.Visible = blnH
		End Sub

		''' <summary>
		''' Scrolling in this stub raises no BeforeScroll or AfterScroll event, unlike the real
		''' grid, which raises both.
		''' </summary>
		Private Sub mVScroll_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles mVScroll.ValueChanged
			If mblnInLayout Then Exit Sub
			FinishEditing(False)
			mintScrollY = mVScroll.Value
			Repaint()
		End Sub

		Private Sub mHScroll_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles mHScroll.ValueChanged
			If mblnInLayout Then Exit Sub
			FinishEditing(False)
			mintScrollX = mHScroll.Value
			Repaint()
		End Sub

		Private Sub ScrollTo(ByVal x As Integer, ByVal y As Integer)
			mintScrollX = x
			mintScrollY = y
			mblnLayoutDirty = True
			EnsureLayout()
			Repaint()
		End Sub

		''' <summary>一番上に見えているデータ行。設定するとその行が一番上に来るようにスクロールする。</summary>
		Public Property TopRow() As Integer
			Get
				EnsureLayout()
				For r As Integer = mRows.Fixed To mRows.Count - 1
					If mRowPos(r + 1) - FixedHeight > mintScrollY Then Return r
				Next
				Return -1
			End Get
			Set(ByVal value As Integer)
				EnsureLayout()
				Dim r As Integer = Math.Max(mRows.Fixed, Math.Min(value, mRows.Count - 1))
				If r < mRows.Fixed Then Exit Property
				ScrollTo(mintScrollX, mRowPos(r) - FixedHeight)
			End Set
		End Property

		''' <summary>セルが見えるようにスクロールする</summary>
		Private Sub ShowCell(ByVal row As Integer, ByVal col As Integer)
			EnsureLayout()
			Dim v As Size = ViewSize
			Dim x As Integer = mintScrollX
			Dim y As Integer = mintScrollY
			If row >= mRows.Fixed AndAlso row < mRows.Count Then
				Dim intTop As Integer = mRowPos(row) - FixedHeight
				Dim intBottom As Integer = mRowPos(row + 1) - FixedHeight
				Dim intViewH As Integer = v.Height - FixedHeight
				If intTop < y Then
					y = intTop
				ElseIf intBottom > y + intViewH Then
					y = Math.Min(intTop, intBottom - intViewH)
				End If
			End If
			If col >= mCols.Fixed AndAlso col < mCols.Count Then
				Dim intLeft As Integer = mColPos(col) - FixedWidth
				Dim intRight As Integer = mColPos(col + 1) - FixedWidth
				Dim intViewW As Integer = v.Width - FixedWidth
				If intLeft < x Then
					x = intLeft
				ElseIf intRight > x + intViewW Then
					x = Math.Min(intLeft, intRight - intViewW)
				End If
			End If
			If x <> mintScrollX OrElse y <> mintScrollY Then ScrollTo(x, y)
		End Sub

		''' <summary>行の画面上の上端</summary>
		Private Function RowY(ByVal row As Integer) As Integer
			If row < mRows.Fixed Then Return mRowPos(row)
			Return mRowPos(row) - mintScrollY
		End Function

		''' <summary>列の画面上の左端</summary>
		Private Function ColX(ByVal col As Integer) As Integer
			If col < mCols.Fixed Then Return mColPos(col)
			Return mColPos(col) - mintScrollX
		End Function

		''' <summary>画面の y にある行（無ければ -1）</summary>
		Private Function RowAt(ByVal y As Integer) As Integer
			EnsureLayout()
			If y < 0 OrElse y >= ViewSize.Height Then Return -1
			Dim intFrom As Integer = 0
			Dim intTo As Integer = mRows.Fixed - 1
			If y >= FixedHeight Then
				intFrom = mRows.Fixed
				intTo = mRows.Count - 1
			End If
			For r As Integer = intFrom To intTo
				Dim t As Integer = RowY(r)
				If y >= t AndAlso y < t + mRows.List(r).HeightDisplay Then Return r
			Next
			Return -1
		End Function

		''' <summary>画面の x にある列（無ければ -1）</summary>
		Private Function ColAt(ByVal x As Integer) As Integer
			EnsureLayout()
			If x < 0 OrElse x >= ViewSize.Width Then Return -1
			Dim intFrom As Integer = 0
			Dim intTo As Integer = mCols.Fixed - 1
			If x >= FixedWidth Then
				intFrom = mCols.Fixed
				intTo = mCols.Count - 1
			End If
			For c As Integer = intFrom To intTo
				Dim l As Integer = ColX(c)
				If x >= l AndAlso x < l + mCols.List(c).DrawWidth Then Return c
			Next
			Return -1
		End Function

		''' <summary>セル（結合範囲）の画面上の四角</summary>
		Private Function RangeRect(ByVal rg As CellRange) As Rectangle
			Dim x As Integer = ColX(rg.c1)
			Dim y As Integer = RowY(rg.r1)
			Return New Rectangle(x, y, ColX(rg.c2) + mCols.List(rg.c2).DrawWidth - x, RowY(rg.r2) + mRows.List(rg.r2).HeightDisplay - y)
		End Function

#Region "描画"
		''' <summary>
		''' Painting in this stub never raises OwnerDrawCell, unlike the real grid, which raises it
		''' for owner-drawn cells.
		''' </summary>
		Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
			If Not mblnRedraw Then Exit Sub
			EnsureLayout()
			Dim g As Graphics = e.Graphics
			Dim v As Size = ViewSize
			Using br As New SolidBrush(StyleColor(mStyles.Find("EmptyArea"), True, SystemColors.AppWorkspace))
				g.FillRectangle(br, ClientRectangle)
			End Using
			If mVScroll.Visible AndAlso mHScroll.Visible Then
				g.FillRectangle(SystemBrushes.Control, v.Width, v.Height, ClientSize.Width - v.Width, ClientSize.Height - v.Height)
			End If
			Dim fh As Integer = Math.Min(FixedHeight, v.Height)
			Dim fw As Integer = Math.Min(FixedWidth, v.Width)
			Dim done As New HashSet(Of Long)
			'データ部分、固定行、固定列、左上の順に描く
			PaintArea(g, done, New Rectangle(fw, fh, v.Width - fw, v.Height - fh), mRows.Fixed, mRows.Count - 1, mCols.Fixed, mCols.Count - 1)
			PaintArea(g, done, New Rectangle(fw, 0, v.Width - fw, fh), 0, mRows.Fixed - 1, mCols.Fixed, mCols.Count - 1)
			PaintArea(g, done, New Rectangle(0, fh, fw, v.Height - fh), mRows.Fixed, mRows.Count - 1, 0, mCols.Fixed - 1)
			PaintArea(g, done, New Rectangle(0, 0, fw, fh), 0, mRows.Fixed - 1, 0, mCols.Fixed - 1)
			MyBase.OnPaint(e)
		End Sub

		Private Sub PaintArea(ByVal g As Graphics, ByVal done As HashSet(Of Long), ByVal clip As Rectangle, _
							  ByVal r1 As Integer, ByVal r2 As Integer, ByVal c1 As Integer, ByVal c2 As Integer)
			If clip.Width <= 0 OrElse clip.Height <= 0 OrElse r2 < r1 OrElse c2 < c1 Then Exit Sub
			Dim oldClip As Region = g.Clip
			g.SetClip(clip)
			For r As Integer = r1 To r2
				Dim h As Integer = mRows.List(r).HeightDisplay
				If h = 0 Then Continue For
				Dim y As Integer = RowY(r)
				If y >= clip.Bottom Then Exit For
				If y + h <= clip.Top Then Continue For
				For c As Integer = c1 To c2
					Dim w As Integer = mCols.List(c).DrawWidth
					If w = 0 Then Continue For
					Dim x As Integer = ColX(c)
					If x >= clip.Right Then Exit For
					If x + w <= clip.Left Then Continue For
					Dim rg As CellRange = GetMergedRange(r, c)
					Dim key As Long = CLng(rg.r1) * 100000L + rg.c1
					If done.Contains(key) Then Continue For
					done.Add(key)
					DrawCell(g, rg)
				Next
			Next
			g.Clip = oldClip
		End Sub

		''' <summary>設定された色か、無ければ既定の色</summary>
		Private Shared Function StyleColor(ByVal cs As CellStyle, ByVal back As Boolean, ByVal dflt As Color) As Color
			If cs Is Nothing Then Return dflt
			Dim c As Color = If(back, cs.BackColor, cs.ForeColor)
			If c.IsEmpty Then Return dflt
			Return c
		End Function

		''' <summary>1つのセル（結合範囲なら左上のセルの値と書式）を描く</summary>
		Private Sub DrawCell(ByVal g As Graphics, ByVal rg As CellRange)
			Dim r As Integer = rg.r1
			Dim c As Integer = rg.c1
			Dim rc As Rectangle = RangeRect(rg)
			Dim blnFixed As Boolean = r < mRows.Fixed OrElse c < mCols.Fixed
			Dim column As Column = mCols.List(c)
			Dim baseStyle As CellStyle = mStyles.Find(If(blnFixed, "Fixed", "Normal"))
			Dim colStyle As CellStyle = If(blnFixed, Nothing, column.Style)
			Dim cellStyle As CellStyle = mRows.List(r).GetStyle(c)

			'色: 既定 → 基本の書式 → 列の書式 → セルの書式 → 選択・カーソル
			Dim back As Color = StyleColor(baseStyle, True, If(blnFixed, SystemColors.Control, BackColor))
			Dim fore As Color = StyleColor(baseStyle, False, If(blnFixed, SystemColors.ControlText, ForeColor))
			back = StyleColor(colStyle, True, back)
			fore = StyleColor(colStyle, False, fore)
			back = StyleColor(cellStyle, True, back)
			fore = StyleColor(cellStyle, False, fore)
			Dim blnCursor As Boolean = (rg.Contains(mintRow, mintCol))
			Dim blnRowMode As Boolean = mSelectionMode = SelectionModeEnum.Row OrElse mSelectionMode = SelectionModeEnum.RowRange
			If blnCursor AndAlso Not blnFixed AndAlso Not blnRowMode Then
				back = StyleColor(mStyles.Focus, True, back)
				fore = StyleColor(mStyles.Focus, False, fore)
			ElseIf IsSelected(r, c) Then
				Dim hl As CellStyle = mStyles.Find("Highlight")
				back = StyleColor(hl, True, SystemColors.Highlight)
				fore = StyleColor(hl, False, SystemColors.HighlightText)
			End If

			Using br As New SolidBrush(back)
				g.FillRectangle(br, rc)
			End Using

			'文字
			Dim fnt As Font = Font
			If baseStyle IsNot Nothing AndAlso baseStyle.Font IsNot Nothing Then fnt = baseStyle.Font
			If colStyle IsNot Nothing AndAlso colStyle.Font IsNot Nothing Then fnt = colStyle.Font
			If cellStyle IsNot Nothing AndAlso cellStyle.Font IsNot Nothing Then fnt = cellStyle.Font
			Dim align As TextAlignEnum = TextAlignEnum.GeneralCenter
			If baseStyle IsNot Nothing AndAlso baseStyle.HasTextAlign Then align = baseStyle.TextAlign
			If column.HasTextAlign Then align = column.TextAlign
			If colStyle IsNot Nothing AndAlso colStyle.HasTextAlign Then align = colStyle.TextAlign
			If cellStyle IsNot Nothing AndAlso cellStyle.HasTextAlign Then align = cellStyle.TextAlign
			Dim v As Object = mRows.List(r).GetCell(c)
			Dim strText As String = DisplayText(r, c)
			If strText <> "" Then
				Using sf As New StringFormat(StringFormatFlags.NoWrap)
					sf.Trimming = StringTrimming.None
					Dim intAlign As Integer = CInt(align)
					Dim intH As Integer = intAlign \ 3
					Select Case intH
						Case 0 : sf.Alignment = StringAlignment.Near
						Case 1 : sf.Alignment = StringAlignment.Center
						Case 2 : sf.Alignment = StringAlignment.Far
						Case Else : sf.Alignment = If(v IsNot Nothing AndAlso IsNumber(v), StringAlignment.Far, StringAlignment.Near)
					End Select
					Select Case intAlign Mod 3
						Case 0 : sf.LineAlignment = StringAlignment.Near
						Case 1 : sf.LineAlignment = StringAlignment.Center
						Case Else : sf.LineAlignment = StringAlignment.Far
					End Select
					Dim rt As New RectangleF(rc.X + 2, rc.Y + 1, Math.Max(0, rc.Width - 5), Math.Max(0, rc.Height - 2))
					Using br As New SolidBrush(fore)
						g.DrawString(strText, fnt, br, rt, sf)
					End Using
				End Using
			End If

			'ソートした列の見出しの印
			If mShowSortPosition <> ShowSortPositionEnum.None AndAlso blnFixed AndAlso r = mRows.Fixed - 1 AndAlso c <= mintSortCol AndAlso mintSortCol <= rg.c2 AndAlso rc.Width > 12 Then
				Dim x As Integer = rc.Right - 9
				Dim y As Integer = rc.Top + rc.Height \ 2
				Dim pts() As Point
				If mblnSortDesc Then
					pts = New Point() {New Point(x - 3, y - 2), New Point(x + 3, y - 2), New Point(x, y + 2)}
				Else
					pts = New Point() {New Point(x - 3, y + 2), New Point(x + 3, y + 2), New Point(x, y - 2)}
				End If
				g.FillPolygon(SystemBrushes.ControlDark, pts)
			End If

			'罫線（右と下）
			Using pn As New Pen(If(blnFixed, SystemColors.ControlDark, Color.Silver))
				g.DrawLine(pn, rc.Right - 1, rc.Top, rc.Right - 1, rc.Bottom - 1)
				g.DrawLine(pn, rc.Left, rc.Bottom - 1, rc.Right - 1, rc.Bottom - 1)
			End Using

			'カーソルセルの枠
			If blnCursor AndAlso Not blnFixed AndAlso mFocusRect <> FocusRectEnum.None AndAlso Focused Then
				ControlPaint.DrawFocusRectangle(g, New Rectangle(rc.X, rc.Y, rc.Width - 1, rc.Height - 1), fore, back)
			End If
		End Sub
#End Region

#Region "セルの結合"
		''' <summary>
		''' row,col を含む結合範囲。固定部分とデータ部分をまたいでは結合しない。
		''' Free / RestrictCols / FixedOnly: AllowMerging の行は左右、AllowMerging の列は上下に同じ文字のセルを結合
		''' （RestrictCols の上下結合は左の結合列も同じ時だけ、FixedOnly は固定セルだけ）。
		''' Spill: 入り切らない文字を右の空のセルにはみ出させる。Custom: MergedRanges の範囲。
		''' </summary>
		Private Function GetMergedRange(ByVal row As Integer, ByVal col As Integer) As CellRange
			Dim one As New CellRange(Me, row, col, row, col)
			Select Case mAllowMerging
				Case AllowMergingEnum.Custom
					For Each rg As CellRange In mMerged.List
						If rg.Contains(row, col) AndAlso rg.r2 < mRows.Count AndAlso rg.c2 < mCols.Count AndAlso _
						   SameArea(rg.r1, rg.r2, mRows.Fixed) AndAlso SameArea(rg.c1, rg.c2, mCols.Fixed) Then
							Return New CellRange(Me, rg.r1, rg.c1, rg.r2, rg.c2)
						End If
					Next
					Return one
				Case AllowMergingEnum.Spill
					Return SpillRange(row, col)
				Case AllowMergingEnum.Free, AllowMergingEnum.RestrictCols, AllowMergingEnum.FixedOnly
					Dim blnFixed As Boolean = row < mRows.Fixed OrElse col < mCols.Fixed
					If mAllowMerging = AllowMergingEnum.FixedOnly AndAlso Not blnFixed Then Return one
					Dim strText As String = DisplayText(row, col)
					If strText = "" Then Return one
					If mRows.List(row).AllowMerging Then
						Dim c1 As Integer = col
						Dim c2 As Integer = col
						Do While c1 - 1 >= 0 AndAlso SameArea(c1 - 1, col, mCols.Fixed) AndAlso DisplayText(row, c1 - 1) = strText
							c1 -= 1
						Loop
						Do While c2 + 1 < mCols.Count AndAlso SameArea(c2 + 1, col, mCols.Fixed) AndAlso DisplayText(row, c2 + 1) = strText
							c2 += 1
						Loop
						If c1 <> c2 Then Return New CellRange(Me, row, c1, row, c2)
					End If
					If mCols.List(col).AllowMerging Then
						Dim r1 As Integer = row
						Dim r2 As Integer = row
						Do While r1 - 1 >= 0 AndAlso SameArea(r1 - 1, row, mRows.Fixed) AndAlso VMergeable(r1 - 1, r1, col, strText)
							r1 -= 1
						Loop
						Do While r2 + 1 < mRows.Count AndAlso SameArea(r2 + 1, row, mRows.Fixed) AndAlso VMergeable(r2, r2 + 1, col, strText)
							r2 += 1
						Loop
						If r1 <> r2 Then Return New CellRange(Me, r1, col, r2, col)
					End If
					Return one
			End Select
			Return one
		End Function

		Private Shared Function SameArea(ByVal i As Integer, ByVal j As Integer, ByVal intFixed As Integer) As Boolean
			Return (i < intFixed) = (j < intFixed)
		End Function

		''' <summary>上下の2セル（rowA の下が rowB）を結合してよいか</summary>
		Private Function VMergeable(ByVal rowA As Integer, ByVal rowB As Integer, ByVal col As Integer, ByVal strText As String) As Boolean
			If DisplayText(rowA, col) <> strText OrElse DisplayText(rowB, col) <> strText Then Return False
			If mAllowMerging = AllowMergingEnum.RestrictCols Then
				For k As Integer = 0 To col - 1
					If mCols.List(k).AllowMerging AndAlso DisplayText(rowA, k) <> DisplayText(rowB, k) Then Return False
				Next
			End If
			Return True
		End Function

		''' <summary>Spill: 文字のあるセルは右の空のセルへ広げ、空のセルは左からはみ出した範囲に含める</summary>
		Private Function SpillRange(ByVal row As Integer, ByVal col As Integer) As CellRange
			Dim intFrom As Integer = col
			If DisplayText(row, col) = "" Then
				Do While intFrom - 1 >= 0 AndAlso SameArea(intFrom - 1, col, mCols.Fixed) AndAlso DisplayText(row, intFrom - 1) = ""
					intFrom -= 1
				Loop
				intFrom -= 1
				If intFrom < 0 OrElse Not SameArea(intFrom, col, mCols.Fixed) Then Return New CellRange(Me, row, col, row, col)
			End If
			Dim intNeed As Integer = TextRenderer.MeasureText(DisplayText(row, intFrom), Font).Width + 4
			Dim intWidth As Integer = mCols.List(intFrom).DrawWidth
			Dim c2 As Integer = intFrom
			Do While intWidth < intNeed AndAlso c2 + 1 < mCols.Count AndAlso SameArea(c2 + 1, intFrom, mCols.Fixed) AndAlso DisplayText(row, c2 + 1) = ""
				c2 += 1
				intWidth += mCols.List(c2).DrawWidth
			Loop
			If col > c2 Then Return New CellRange(Me, row, col, row, col)
			Return New CellRange(Me, row, intFrom, row, c2)
		End Function
#End Region

	End Class

End Namespace
