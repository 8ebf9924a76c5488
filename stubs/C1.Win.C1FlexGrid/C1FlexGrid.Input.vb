' Stand-in for ComponentOne C1FlexGrid : mouse and keyboard - selection, column resizing, header sorting and the in-place editor.
Option Strict On

Namespace C1.Win.C1FlexGrid

	Partial Public Class C1FlexGrid

		''' <summary>
		''' The in-place editor in this stub is always a plain TextBox. The real C1FlexGrid can also
		''' edit through combo lists, edit masks and check boxes, chosen by column settings.
		''' </summary>
		Private WithEvents mEditor As TextBox
		Private mblnEditing As Boolean
		Private mblnEditorLoading As Boolean
		Private mintEditRow As Integer
		Private mintEditCol As Integer

		'列幅のドラッグ
		Private mintResizeCol As Integer = -1
		Private mintResizeStartX As Integer
		Private mintResizeStartW As Integer
		'見出しのクリック（マウスを離した時にソートする）
		Private mintHeaderRow As Integer = -1
		Private mintHeaderCol As Integer = -1
		'ドラッグで範囲を選択中
		Private mblnSelecting As Boolean
		'最後に左ボタンを押したのがデータセルか（ダブルクリックで編集を始めるため）
		Private mblnDownOnCell As Boolean

		Private Const RESIZE_MARGIN As Integer = 3

		Private Sub InitEditor()
			mEditor = New TextBox()
			mEditor.BorderStyle = BorderStyle.None
			mEditor.AutoSize = False
			mEditor.Visible = False
			Controls.Add(mEditor)
		End Sub

#Region "編集"
		''' <summary>カーソルセルの編集を始める（BeforeEdit で取り消されたら False）</summary>
		Public Function StartEditing() As Boolean
			Return BeginEdit(Nothing)
		End Function

		''' <summary>利用者の操作で編集を始める（AllowEditing の時だけ）</summary>
		Private Function UserEdit(ByVal initialText As String) As Boolean
			If Not mblnAllowEditing Then Return False
			Return BeginEdit(initialText)
		End Function

		''' <summary>
		''' Editing in this stub raises only BeforeEdit, ChangeEdit and AfterEdit. The real
		''' C1FlexGrid also raises StartEdit, SetupEditor, ValidateEdit and LeaveEdit around an
		''' edit.
		''' </summary>
		Private Function BeginEdit(ByVal initialText As String) As Boolean
			If mblnEditing Then Return True
			Dim r As Integer = mintRow
			Dim c As Integer = mintCol
			If r < mRows.Fixed OrElse r >= mRows.Count OrElse c < mCols.Fixed OrElse c >= mCols.Count Then Return False
			If Not mCols.List(c).AllowEditing Then Return False
			If EventsOn Then
				Dim e As New RowColEventArgs(r, c)
				RaiseEvent BeforeEdit(Me, e)
				If e.Cancel Then Return False
			End If
			ShowCell(r, c)
			EnsureLayout()
			Dim rc As Rectangle = RangeRect(GetMergedRange(r, c))
			rc.Intersect(New Rectangle(Point.Empty, ViewSize))
			If rc.Width <= 2 OrElse rc.Height <= 2 Then Return False

			Dim edStyle As CellStyle = mStyles.Editor
			mEditor.Font = Font
			mEditor.BackColor = StyleColor(edStyle, True, BackColor)
			mEditor.ForeColor = StyleColor(edStyle, False, ForeColor)
			mEditor.ImeMode = ImeMode
			mblnEditorLoading = True
			mEditor.Text = If(initialText, DisplayText(r, c))
			mblnEditorLoading = False
			mEditor.SetBounds(rc.X + 1, rc.Y + 1, rc.Width - 2, rc.Height - 2)
			mintEditRow = r
			mintEditCol = c
			mblnEditing = True
			mEditor.Visible = True
			mEditor.BringToFront()
			mEditor.Focus()
			If initialText Is Nothing Then
				mEditor.SelectAll()
			Else
				mEditor.Select(mEditor.TextLength, 0)
			End If
			Return True
		End Function

		''' <summary>編集を終える。確定なら値をセルに入れて AfterEdit を出す（列の型に変換できない値は捨てる）。</summary>
		Private Sub FinishEditing(ByVal cancel As Boolean)
			If Not mblnEditing Then Exit Sub
			mblnEditing = False
			Dim blnHadFocus As Boolean = mEditor.Focused
			Dim strText As String = mEditor.Text
			mEditor.Visible = False
			If blnHadFocus Then Focus()
			If cancel Then Exit Sub
			If mintEditRow >= mRows.Count OrElse mintEditCol >= mCols.Count Then Exit Sub
			If SetData(mintEditRow, mintEditCol, strText) AndAlso EventsOn Then
				RaiseEvent AfterEdit(Me, New RowColEventArgs(mintEditRow, mintEditCol))
			End If
		End Sub

		Private Sub mEditor_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles mEditor.TextChanged
			If mblnEditing AndAlso Not mblnEditorLoading AndAlso EventsOn Then RaiseEvent ChangeEdit(Me, EventArgs.Empty)
		End Sub

		Private Sub mEditor_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles mEditor.KeyDown
			Select Case e.KeyCode
				Case Keys.Enter
					e.SuppressKeyPress = True
					FinishEditing(False)
				Case Keys.Escape
					e.SuppressKeyPress = True
					FinishEditing(True)
				Case Keys.Up, Keys.Down
					e.SuppressKeyPress = True
					FinishEditing(False)
					MoveBy(If(e.KeyCode = Keys.Up, -1, 1), 0, False)
			End Select
		End Sub

		Private Sub mEditor_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles mEditor.Leave
			FinishEditing(False)
		End Sub
#End Region

#Region "マウス"
		''' <summary>x が見出し行の列の右の境目なら、その列（無ければ -1）</summary>
		Private Function ResizeColAt(ByVal x As Integer, ByVal y As Integer) As Integer
			' In this stub, any AllowResizing value other than None enables dragging of column
			' borders, and row borders can never be dragged. The real grid resizes only rows for
			' AllowResizingEnum.Rows and both rows and columns for Both.
			If mAllowResizing = AllowResizingEnum.None Then Return -1
			EnsureLayout()
			If y < 0 OrElse y >= Math.Min(FixedHeight, ViewSize.Height) Then Return -1
			For c As Integer = mCols.Count - 1 To 0 Step -1
				If mCols.List(c).DrawWidth = 0 Then Continue For
				Dim intRight As Integer = ColX(c) + mCols.List(c).DrawWidth
				If c >= mCols.Fixed AndAlso intRight <= FixedWidth Then Continue For
				If Math.Abs(x - intRight) <= RESIZE_MARGIN Then Return c
			Next
			Return -1
		End Function

		Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
			mblnDownOnCell = False
			If e.Button = MouseButtons.Left Then
				If Not Focused Then Focus()
				FinishEditing(False)
				Dim rc As Integer = ResizeColAt(e.X, e.Y)
				If rc >= 0 Then
					Dim ea As New RowColEventArgs(-1, rc)
					If EventsOn Then RaiseEvent BeforeResizeColumn(Me, ea)
					If Not ea.Cancel Then
						mintResizeCol = rc
						mintResizeStartX = e.X
						mintResizeStartW = mCols.List(rc).DrawWidth
					End If
				Else
					Dim r As Integer = RowAt(e.Y)
					Dim c As Integer = ColAt(e.X)
					If r >= 0 AndAlso c >= 0 Then
						If r < mRows.Fixed Then
							mintHeaderRow = r
							mintHeaderCol = c
						Else
							If c < mCols.Fixed Then c = If(mintCol >= mCols.Fixed, mintCol, mCols.Fixed)
							If c < mCols.Count Then
								If (ModifierKeys And Keys.Shift) <> 0 AndAlso CanExtend() AndAlso mintRow >= 0 Then
									ExtendTo(r, c)
								Else
									Select_(r, c)
								End If
								mblnSelecting = CanExtend()
								mblnDownOnCell = (r = mintRow AndAlso c = mintCol)
							End If
						End If
					End If
				End If
			End If
			MyBase.OnMouseDown(e)
		End Sub

		Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
			If mintResizeCol >= 0 Then
				mCols.List(mintResizeCol).WidthDisplay = Math.Max(0, mintResizeStartW + e.X - mintResizeStartX)
			ElseIf mblnSelecting AndAlso e.Button = MouseButtons.Left Then
				Dim r As Integer = RowAt(e.Y)
				Dim c As Integer = ColAt(e.X)
				If r >= mRows.Fixed AndAlso c >= mCols.Fixed Then ExtendTo(r, c)
			Else
				Cursor = If(ResizeColAt(e.X, e.Y) >= 0, Cursors.VSplit, Cursors.Default)
			End If
			MyBase.OnMouseMove(e)
		End Sub

		Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
			If mintResizeCol >= 0 Then
				Dim c As Integer = mintResizeCol
				mintResizeCol = -1
				If EventsOn Then RaiseEvent AfterResizeColumn(Me, New RowColEventArgs(-1, c))
			ElseIf mintHeaderCol >= 0 Then
				Dim r As Integer = RowAt(e.Y)
				Dim c As Integer = ColAt(e.X)
				If r = mintHeaderRow AndAlso c = mintHeaderCol AndAlso mAllowSorting <> AllowSortingEnum.None AndAlso mRows.Count > mRows.Fixed Then
					'同じ列をもう一度クリックすると逆順
					Dim blnDesc As Boolean = (c = mintSortCol AndAlso Not mblnSortDesc)
					Sort(If(blnDesc, SortFlags.Descending, SortFlags.Ascending), c)
				End If
			End If
			mintHeaderRow = -1
			mintHeaderCol = -1
			mblnSelecting = False
			MyBase.OnMouseUp(e)
		End Sub

		Protected Overrides Sub OnDoubleClick(ByVal e As EventArgs)
			MyBase.OnDoubleClick(e)
			If mblnDownOnCell AndAlso Not mblnEditing Then UserEdit(Nothing)
		End Sub

		Protected Overrides Sub OnMouseWheel(ByVal e As MouseEventArgs)
			FinishEditing(False)
			EnsureLayout()
			ScrollTo(mintScrollX, mintScrollY - (e.Delta \ 120) * 3 * Math.Max(1, mRows.DefaultSize))
			MyBase.OnMouseWheel(e)
		End Sub

		Protected Overrides Sub OnGotFocus(ByVal e As EventArgs)
			MyBase.OnGotFocus(e)
			Repaint()
		End Sub

		Protected Overrides Sub OnLostFocus(ByVal e As EventArgs)
			MyBase.OnLostFocus(e)
			Repaint()
		End Sub
#End Region

#Region "キーボード"
		''' <summary>範囲選択ができる選択モードか</summary>
		Private Function CanExtend() As Boolean
			Return mSelectionMode = SelectionModeEnum.Default OrElse mSelectionMode = SelectionModeEnum.CellRange OrElse mSelectionMode = SelectionModeEnum.RowRange
		End Function

		Private Sub ExtendTo(ByVal r As Integer, ByVal c As Integer)
			mintRowSel = r
			If mSelectionMode <> SelectionModeEnum.RowRange Then mintColSel = c
			ShowCell(r, c)
			Repaint()
		End Sub

		Protected Overrides Function IsInputKey(ByVal keyData As Keys) As Boolean
			Select Case keyData And Keys.KeyCode
				Case Keys.Up, Keys.Down, Keys.Left, Keys.Right, Keys.PageUp, Keys.PageDown, Keys.Home, Keys.End, Keys.Enter, Keys.F2
					Return True
			End Select
			Return MyBase.IsInputKey(keyData)
		End Function

		Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
			MyBase.OnKeyDown(e)
			If e.Handled Then Exit Sub
			Dim blnShift As Boolean = e.Shift AndAlso CanExtend()
			Select Case e.KeyCode
				Case Keys.Up : MoveBy(-1, 0, blnShift)
				Case Keys.Down, Keys.Enter : MoveBy(1, 0, blnShift AndAlso e.KeyCode = Keys.Down)
				Case Keys.Left : MoveBy(0, -1, blnShift)
				Case Keys.Right : MoveBy(0, 1, blnShift)
				Case Keys.PageUp : MoveBy(-PageRows(), 0, blnShift)
				Case Keys.PageDown : MoveBy(PageRows(), 0, blnShift)
				Case Keys.Home
					If e.Control Then MoveTo(NextRow(mRows.Fixed - 1, 1), mintCol, blnShift) Else MoveTo(mintRow, NextCol(mCols.Fixed - 1, 1), blnShift)
				Case Keys.End
					If e.Control Then MoveTo(NextRow(mRows.Count, -1), mintCol, blnShift) Else MoveTo(mintRow, NextCol(mCols.Count, -1), blnShift)
				Case Keys.F2
					UserEdit(Nothing)
				Case Else
					Exit Sub
			End Select
			e.Handled = True
		End Sub

		Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
			MyBase.OnKeyPress(e)
			If e.Handled OrElse Char.IsControl(e.KeyChar) Then Exit Sub
			If UserEdit(e.KeyChar.ToString()) Then e.Handled = True
		End Sub

		''' <summary>1画面に見えるデータ行の数</summary>
		Private Function PageRows() As Integer
			EnsureLayout()
			Return Math.Max(1, (ViewSize.Height - FixedHeight) \ Math.Max(1, mRows.DefaultSize))
		End Function

		''' <summary>from から step 方向に見えている（高さのある）次のデータ行（無ければ from）</summary>
		Private Function NextRow(ByVal from As Integer, ByVal dir As Integer) As Integer
			Dim r As Integer = from + dir
			Do While r >= mRows.Fixed AndAlso r < mRows.Count
				If mRows.List(r).HeightDisplay > 0 Then Return r
				r += dir
			Loop
			Return from
		End Function

		Private Function NextCol(ByVal from As Integer, ByVal dir As Integer) As Integer
			Dim c As Integer = from + dir
			Do While c >= mCols.Fixed AndAlso c < mCols.Count
				If mCols.List(c).DrawWidth > 0 Then Return c
				c += dir
			Loop
			Return from
		End Function

		''' <summary>カーソル（Shift なら選択範囲の端）を行 dr・列 dc だけ動かす（隠れた行・列は飛ばす）</summary>
		Private Sub MoveBy(ByVal dr As Integer, ByVal dc As Integer, ByVal extend As Boolean)
			Dim r As Integer = If(extend, mintRowSel, mintRow)
			Dim c As Integer = If(extend, mintColSel, mintCol)
			If r < 0 Then r = mRows.Fixed - 1
			If c < 0 Then c = mCols.Fixed - 1
			For i As Integer = 1 To Math.Abs(dr)
				r = NextRow(r, Math.Sign(dr))
			Next
			For i As Integer = 1 To Math.Abs(dc)
				c = NextCol(c, Math.Sign(dc))
			Next
			MoveTo(r, c, extend)
		End Sub

		Private Sub MoveTo(ByVal r As Integer, ByVal c As Integer, ByVal extend As Boolean)
			If r < mRows.Fixed OrElse r >= mRows.Count OrElse c < mCols.Fixed OrElse c >= mCols.Count Then Exit Sub
			If extend AndAlso mintRow >= 0 Then
				ExtendTo(r, c)
			Else
				Select_(r, c)
			End If
		End Sub
#End Region

	End Class

End Namespace
