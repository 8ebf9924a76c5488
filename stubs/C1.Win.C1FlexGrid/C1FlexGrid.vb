' Stand-in for ComponentOne C1FlexGrid : the grid control - cells, cursor and selection, events, sort and search.
Option Strict On

Imports System.ComponentModel
Imports System.Globalization
Imports Microsoft.VisualBasic.CompilerServices

Namespace C1.Win.C1FlexGrid

	''' <summary>
	''' 表形式のグリッド。行・列は 0 から数え、固定（見出し）行・列は 0 ～ Fixed-1。
	''' セルは任意のオブジェクトを持ち、一度も設定されていないセルは Nothing を返す。
	''' 描画・スクロール・入力は C1FlexGrid.Paint.vb / C1FlexGrid.Input.vb、ファイルと設計時文字列は C1FlexGrid.Files.vb。
	''' </summary>
	Partial Public Class C1FlexGrid
		Inherits Control
		Implements ISupportInitialize

		Private ReadOnly mRows As RowCollection
		Private ReadOnly mCols As ColumnCollection
		Private ReadOnly mStyles As CellStyleCollection
		Private ReadOnly mMerged As CellRangeCollection

		'カーソルセルと選択範囲のもう一方の角（-1 は選択なし）
		Private mintRow As Integer = -1
		Private mintCol As Integer = -1
		Private mintRowSel As Integer = -1
		Private mintColSel As Integer = -1

		Private mblnRedraw As Boolean = True
		Private mblnAllowEditing As Boolean = True
		Private mAllowMerging As AllowMergingEnum = AllowMergingEnum.None
		''' <summary>
		''' This stub starts AllowDragging at None, unlike C1FlexGrid, whose default is Columns, so
		''' there columns can be dragged unless the setting is changed.
		''' </summary>
		Private mAllowDragging As AllowDraggingEnum = AllowDraggingEnum.None
		Private mAllowSorting As AllowSortingEnum = AllowSortingEnum.SingleColumn
		Private mAllowResizing As AllowResizingEnum = AllowResizingEnum.Columns
		Private mSelectionMode As SelectionModeEnum = SelectionModeEnum.Default
		Private mFocusRect As FocusRectEnum = FocusRectEnum.Light
		Private mShowSortPosition As ShowSortPositionEnum = ShowSortPositionEnum.Top
		Private mScrollBars As System.Windows.Forms.ScrollBars = System.Windows.Forms.ScrollBars.Both

		'BeginInit ～ EndInit の間はイベントを出さない
		Private mintInit As Integer
		'最後にソートした列と向き（見出しの印と、見出しクリックの昇順・降順切り替えに使う）
		Private mintSortCol As Integer = -1
		Private mblnSortDesc As Boolean

		Public Event RowColChange As EventHandler
		Public Event EnterCell As EventHandler
		Public Event ChangeEdit As EventHandler
		Public Event BeforeRowColChange As RangeEventHandler
		Public Event BeforeEdit As RowColEventHandler
		Public Event AfterEdit As RowColEventHandler
		Public Event BeforeResizeColumn As RowColEventHandler
		Public Event AfterResizeColumn As RowColEventHandler

		Public Sub New()
			MyBase.New()
			SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or _
					 ControlStyles.ResizeRedraw Or ControlStyles.Selectable, True)
			MyBase.BackColor = SystemColors.Window
			TabStop = True
			mStyles = New CellStyleCollection(Me)
			mMerged = New CellRangeCollection(Me)
			mRows = New RowCollection(Me)
			mCols = New ColumnCollection(Me)
			InitChildControls()
			'既定は 50 行 10 列、固定行・固定列が各 1、カーソルは最初のデータセル
			mCols.Count = 10
			mRows.Count = 50
			mintRow = 1
			mintCol = 1
			mintRowSel = 1
			mintColSel = 1
		End Sub

#Region "ISupportInitialize"
		Public Sub BeginInit() Implements ISupportInitialize.BeginInit
			mintInit += 1
		End Sub

		Public Sub EndInit() Implements ISupportInitialize.EndInit
			If mintInit > 0 Then mintInit -= 1
			LayoutChanged()
		End Sub

		Private ReadOnly Property EventsOn() As Boolean
			Get
				Return mintInit = 0
			End Get
		End Property
#End Region

#Region "行・列・書式"
		Public ReadOnly Property Rows() As RowCollection
			Get
				Return mRows
			End Get
		End Property

		Public ReadOnly Property Cols() As ColumnCollection
			Get
				Return mCols
			End Get
		End Property

		Public ReadOnly Property Styles() As CellStyleCollection
			Get
				Return mStyles
			End Get
		End Property

		''' <summary>AllowMerging = Custom の時に結合して描く範囲</summary>
		Public ReadOnly Property MergedRanges() As CellRangeCollection
			Get
				Return mMerged
			End Get
		End Property

		Friend Function IndexOfRow(ByVal r As Row) As Integer
			Return mRows.List.IndexOf(r)
		End Function

		Friend Function IndexOfCol(ByVal c As Column) As Integer
			Return mCols.List.IndexOf(c)
		End Function
#End Region

#Region "セルの値"
		''' <summary>セルの値（一度も設定されていないセルは Nothing）</summary>
		Default Public Property Item(ByVal row As Integer, ByVal col As Integer) As Object
			Get
				Return GetData(row, col)
			End Get
			Set(ByVal value As Object)
				SetData(row, col, value)
			End Set
		End Property

		Public Function GetData(ByVal row As Integer, ByVal col As Integer) As Object
			CheckCell(row, col)
			Return mRows.List(row).GetCell(col)
		End Function

		''' <summary>
		''' セルに値を書く。列に DataType があれば（固定行を除き）その型に変換して入れ、
		''' 変換できない値は入れずに False を返す。
		''' </summary>
		Public Function SetData(ByVal row As Integer, ByVal col As Integer, ByVal value As Object) As Boolean
			CheckCell(row, col)
			Dim v As Object = value
			If row >= mRows.Fixed AndAlso mCols.List(col).DataType IsNot Nothing Then
				If Not TryCoerce(value, mCols.List(col).DataType, v) Then Return False
			End If
			mRows.List(row).SetCell(col, v)
			Repaint()
			Return True
		End Function

		''' <summary>セルに見えないデータを付ける</summary>
		Public Sub SetUserData(ByVal row As Integer, ByVal col As Integer, ByVal data As Object)
			CheckCell(row, col)
			mRows.List(row).SetUser(col, data)
		End Sub

		''' <summary>名前で書式をセルに付ける（その名前の書式が無ければ作る）</summary>
		Public Sub SetCellStyle(ByVal row As Integer, ByVal col As Integer, ByVal styleName As String)
			SetCellStyleAt(row, col, mStyles.Add(styleName))
		End Sub

		Public Function GetCellRange(ByVal r1 As Integer, ByVal c1 As Integer, ByVal r2 As Integer, ByVal c2 As Integer) As CellRange
			Return New CellRange(Me, r1, c1, r2, c2)
		End Function

		Friend Function GetCellStyleAt(ByVal row As Integer, ByVal col As Integer) As CellStyle
			CheckCell(row, col)
			Return mRows.List(row).GetStyle(col)
		End Function

		Friend Sub SetCellStyleAt(ByVal row As Integer, ByVal col As Integer, ByVal cs As CellStyle)
			CheckCell(row, col)
			mRows.List(row).SetStyle(col, cs)
			Repaint()
		End Sub

		Private Sub CheckCell(ByVal row As Integer, ByVal col As Integer)
			If row < 0 OrElse row >= mRows.Count Then Throw New IndexOutOfRangeException("Row index " & row & " out of range.")
			If col < 0 OrElse col >= mCols.Count Then Throw New IndexOutOfRangeException("Column index " & col & " out of range.")
		End Sub

		''' <summary>値を列の型に変換する。Nothing・DBNull・空白の文字列は Nothing になる。</summary>
		Private Shared Function TryCoerce(ByVal value As Object, ByVal t As Type, ByRef result As Object) As Boolean
			result = Nothing
			If value Is Nothing OrElse TypeOf value Is DBNull Then Return True
			If TypeOf value Is String AndAlso t IsNot GetType(String) AndAlso DirectCast(value, String).Trim() = "" Then Return True
			If t.IsInstanceOfType(value) Then
				result = value
				Return True
			End If
			Try
				result = Conversions.ChangeType(value, t)
				Return True
			Catch ex As Exception
				Return False
			End Try
		End Function

		''' <summary>セルの表示文字</summary>
		Friend Function DisplayText(ByVal row As Integer, ByVal col As Integer) As String
			Dim v As Object = mRows.List(row).GetCell(col)
			If v Is Nothing OrElse TypeOf v Is DBNull Then Return ""
			Return Convert.ToString(v, CultureInfo.CurrentCulture)
		End Function
#End Region

#Region "行の追加・削除"
		''' <summary>index に行を入れ、タブ区切りの item を列 0 から順にセルへ入れる</summary>
		Public Function AddItem(ByVal item As String, ByVal index As Integer) As Row
			Dim r As Row = mRows.Insert(index)
			If item IsNot Nothing Then
				Dim strParts() As String = item.Split(ControlChars.Tab)
				For i As Integer = 0 To Math.Min(strParts.Length, mCols.Count) - 1
					SetData(index, i, strParts(i))
				Next
			End If
			Return r
		End Function

		Public Sub RemoveItem(ByVal index As Integer)
			mRows.Remove(index)
		End Sub

		''' <summary>行数が変わった時：カーソルを残った行に収める</summary>
		Friend Sub RowsChanged()
			Dim intRow As Integer = mintRow
			If intRow >= mRows.Count Then intRow = mRows.Count - 1
			If mintRowSel >= mRows.Count Then mintRowSel = Math.Max(intRow, mRows.Count - 1)
			If intRow <> mintRow Then ClampCursor(intRow, mintCol)
			LayoutChanged()
		End Sub

		''' <summary>列数が変わった時：カーソルを残った列に収める</summary>
		Friend Sub ColsChanged()
			Dim intCol As Integer = mintCol
			If intCol >= mCols.Count Then intCol = mCols.Count - 1
			If intCol <> mintCol AndAlso intCol < mCols.Fixed Then intCol = -1
			If mintColSel >= mCols.Count Then mintColSel = Math.Max(intCol, mCols.Count - 1)
			If intCol <> mintCol Then ClampCursor(mintRow, intCol)
			LayoutChanged()
		End Sub

		Private Sub ClampCursor(ByVal row As Integer, ByVal col As Integer)
			FinishEditing(False)
			mintRow = row
			mintCol = col
			If mintRowSel < 0 OrElse row < 0 Then mintRowSel = row
			If mintColSel < 0 OrElse col < 0 Then mintColSel = col
			'行・列が残っている時だけ、カーソルが移ったことを知らせる
			If row >= 0 AndAlso col >= 0 AndAlso EventsOn Then
				RaiseEvent RowColChange(Me, EventArgs.Empty)
				RaiseEvent EnterCell(Me, EventArgs.Empty)
			End If
		End Sub
#End Region

#Region "カーソルと選択"
		''' <summary>カーソル行（-1 は選択なし）。設定すると RowSel も同じ行になる。</summary>
		Public Property Row() As Integer
			Get
				Return mintRow
			End Get
			Set(ByVal value As Integer)
				If value < -1 OrElse value >= mRows.Count Then Throw New IndexOutOfRangeException("Row index " & value & " out of range.")
				Select_(value, mintCol)
			End Set
		End Property

		''' <summary>カーソル列（-1 は選択なし）。設定すると ColSel も同じ列になる。</summary>
		Public Property Col() As Integer
			Get
				Return mintCol
			End Get
			Set(ByVal value As Integer)
				If value < -1 OrElse value >= mCols.Count Then Throw New IndexOutOfRangeException("Column index " & value & " out of range.")
				Select_(mintRow, value)
			End Set
		End Property

		''' <summary>選択範囲のもう一方の角の行</summary>
		Public Property RowSel() As Integer
			Get
				Return mintRowSel
			End Get
			Set(ByVal value As Integer)
				If value < -1 OrElse value >= mRows.Count Then Throw New IndexOutOfRangeException("Row index " & value & " out of range.")
				mintRowSel = value
				Repaint()
			End Set
		End Property

		''' <summary>選択範囲のもう一方の角の列</summary>
		Public Property ColSel() As Integer
			Get
				Return mintColSel
			End Get
			Set(ByVal value As Integer)
				If value < -1 OrElse value >= mCols.Count Then Throw New IndexOutOfRangeException("Column index " & value & " out of range.")
				mintColSel = value
				Repaint()
			End Set
		End Property

		''' <summary>
		''' カーソルを row,col に移す。変わる時は BeforeRowColChange、移動、RowColChange、EnterCell の順に知らせる。
		''' 編集中なら先に編集を確定する。
		''' </summary>
		Private Sub Select_(ByVal row As Integer, ByVal col As Integer)
			If row = mintRow AndAlso col = mintCol Then
				mintRowSel = row
				mintColSel = col
				Repaint()
				Exit Sub
			End If
			FinishEditing(False)
			If EventsOn Then
				Dim e As New RangeEventArgs(New CellRange(Me, mintRow, mintCol, mintRow, mintCol), New CellRange(Me, row, col, row, col))
				' Nothing is read back from e after the handlers run, so the move always goes
				' ahead here. In C1FlexGrid a handler can set e.Cancel in BeforeRowColChange to
				' keep the cursor where it is.
				RaiseEvent BeforeRowColChange(Me, e)
			End If
			mintRow = row
			mintCol = col
			mintRowSel = row
			mintColSel = col
			ShowCell(row, col)
			Repaint()
			If EventsOn Then
				RaiseEvent RowColChange(Me, EventArgs.Empty)
				RaiseEvent EnterCell(Me, EventArgs.Empty)
			End If
		End Sub

		''' <summary>セルが選択範囲にあるか（Row / RowRange では行全体）</summary>
		Friend Function IsSelected(ByVal row As Integer, ByVal col As Integer) As Boolean
			If mintRow < 0 OrElse row < mRows.Fixed OrElse col < mCols.Fixed Then Return False
			Dim rs As Integer = If(mintRowSel < 0, mintRow, mintRowSel)
			If row < Math.Min(mintRow, rs) OrElse row > Math.Max(mintRow, rs) Then Return False
			If mSelectionMode = SelectionModeEnum.Row OrElse mSelectionMode = SelectionModeEnum.RowRange Then Return True
			If mintCol < 0 Then Return False
			Dim cs As Integer = If(mintColSel < 0, mintCol, mintColSel)
			Return col >= Math.Min(mintCol, cs) AndAlso col <= Math.Max(mintCol, cs)
		End Function
#End Region

#Region "ソートと検索"
		''' <summary>データ行（固定行を除く）を col の値で並べる</summary>
		Public Sub Sort(ByVal flags As SortFlags, ByVal col As Integer)
			Sort(flags, col, col)
		End Sub

		''' <summary>
		''' データ行を col1 ～ col2 の列の値で並べる（左の列が優先）。UseColSort では各列の Cols(c).Sort を使う。
		''' 同じ値の行は元の順を保つ。
		''' </summary>
		Public Sub Sort(ByVal flags As SortFlags, ByVal col1 As Integer, ByVal col2 As Integer)
			Dim c1 As Integer = Math.Min(col1, col2)
			Dim c2 As Integer = Math.Max(col1, col2)
			If c1 < 0 OrElse c2 >= mCols.Count Then Throw New IndexOutOfRangeException("Column index out of range.")
			FinishEditing(False)

			Dim keyCols As New List(Of Integer)
			Dim keyFlags As New List(Of SortFlags)
			For c As Integer = c1 To c2
				Dim f As SortFlags = flags
				If (flags And SortFlags.UseColSort) <> 0 Then f = mCols.List(c).Sort
				If (f And (SortFlags.Ascending Or SortFlags.Descending)) <> 0 Then
					keyCols.Add(c)
					keyFlags.Add(f)
				End If
			Next
			If keyCols.Count = 0 Then Exit Sub

			Dim intFixed As Integer = mRows.Fixed
			Dim lst As List(Of Row) = mRows.List.GetRange(intFixed, mRows.Count - intFixed)
			Dim order As New Dictionary(Of Row, Integer)
			For i As Integer = 0 To lst.Count - 1
				order(lst(i)) = i
			Next
			lst.Sort(Function(a As Row, b As Row) As Integer
						 For k As Integer = 0 To keyCols.Count - 1
							 Dim intCmp As Integer = CompareValues(a.GetCell(keyCols(k)), b.GetCell(keyCols(k)), (keyFlags(k) And SortFlags.IgnoreCase) <> 0)
							 If (keyFlags(k) And SortFlags.Descending) <> 0 Then intCmp = -intCmp
							 If intCmp <> 0 Then Return intCmp
						 Next
						 Return order(a).CompareTo(order(b))
					 End Function)
			mRows.List.RemoveRange(intFixed, lst.Count)
			mRows.List.InsertRange(intFixed, lst)

			mintSortCol = keyCols(0)
			mblnSortDesc = (keyFlags(0) And SortFlags.Descending) <> 0
			LayoutChanged()
		End Sub

		''' <summary>Nothing が一番小さく、数値同士・日付同士はその値で、それ以外は文字で比べる</summary>
		Private Shared Function CompareValues(ByVal a As Object, ByVal b As Object, ByVal ignoreCase As Boolean) As Integer
			Dim blnNullA As Boolean = a Is Nothing OrElse TypeOf a Is DBNull
			Dim blnNullB As Boolean = b Is Nothing OrElse TypeOf b Is DBNull
			If blnNullA OrElse blnNullB Then Return If(blnNullA, 0, 1) - If(blnNullB, 0, 1)
			If IsNumber(a) AndAlso IsNumber(b) Then
				Return Convert.ToDouble(a, CultureInfo.InvariantCulture).CompareTo(Convert.ToDouble(b, CultureInfo.InvariantCulture))
			End If
			If TypeOf a Is DateTime AndAlso TypeOf b Is DateTime Then Return DirectCast(a, DateTime).CompareTo(DirectCast(b, DateTime))
			Return String.Compare(Convert.ToString(a, CultureInfo.CurrentCulture), Convert.ToString(b, CultureInfo.CurrentCulture), _
								  CultureInfo.CurrentCulture, If(ignoreCase, CompareOptions.IgnoreCase, CompareOptions.None))
		End Function

		Friend Shared Function IsNumber(ByVal v As Object) As Boolean
			Select Case Type.GetTypeCode(v.GetType())
				Case TypeCode.Byte, TypeCode.SByte, TypeCode.Int16, TypeCode.UInt16, TypeCode.Int32, TypeCode.UInt32, _
					 TypeCode.Int64, TypeCode.UInt64, TypeCode.Single, TypeCode.Double, TypeCode.Decimal
					Return True
			End Select
			Return False
		End Function

		''' <summary>
		''' col 列の文字が s の行を rowStart から下へ探す（fullMatch でなければ前方一致、wrap なら先頭に戻って続ける）。
		''' 見つからなければ -1。
		''' </summary>
		Public Function FindRow(ByVal s As String, ByVal rowStart As Integer, ByVal col As Integer, ByVal caseSensitive As Boolean, ByVal fullMatch As Boolean, ByVal wrap As Boolean) As Integer
			If col < 0 OrElse col >= mCols.Count Then Throw New IndexOutOfRangeException("Column index " & col & " out of range.")
			Dim cmp As StringComparison = If(caseSensitive, StringComparison.CurrentCulture, StringComparison.CurrentCultureIgnoreCase)
			Dim strFind As String = If(s, "")
			Dim intStart As Integer = Math.Max(0, rowStart)
			For r As Integer = intStart To mRows.Count - 1
				If TextMatches(DisplayText(r, col), strFind, cmp, fullMatch) Then Return r
			Next
			If wrap Then
				For r As Integer = mRows.Fixed To Math.Min(intStart, mRows.Count) - 1
					If TextMatches(DisplayText(r, col), strFind, cmp, fullMatch) Then Return r
				Next
			End If
			Return -1
		End Function

		Private Shared Function TextMatches(ByVal text As String, ByVal find As String, ByVal cmp As StringComparison, ByVal fullMatch As Boolean) As Boolean
			If fullMatch Then Return String.Equals(text, find, cmp)
			Return text.StartsWith(find, cmp)
		End Function
#End Region

#Region "動作の設定"
		''' <summary>False の間は描画しない（まとめて書き換える時）</summary>
		Public Property Redraw() As Boolean
			Get
				Return mblnRedraw
			End Get
			Set(ByVal value As Boolean)
				mblnRedraw = value
				If value Then LayoutChanged()
			End Set
		End Property

		''' <summary>利用者がセルを編集できるか（BeforeEdit でセルごとに取り消せる）</summary>
		Public Property AllowEditing() As Boolean
			Get
				Return mblnAllowEditing
			End Get
			Set(ByVal value As Boolean)
				mblnAllowEditing = value
			End Set
		End Property

		Public Property AllowMerging() As AllowMergingEnum
			Get
				Return mAllowMerging
			End Get
			Set(ByVal value As AllowMergingEnum)
				mAllowMerging = value
				Repaint()
			End Set
		End Property

		Public Property AllowDragging() As AllowDraggingEnum
			Get
				Return mAllowDragging
			End Get
			Set(ByVal value As AllowDraggingEnum)
				mAllowDragging = value
			End Set
		End Property

		''' <summary>見出し行のクリックでその列を並べ替えるか</summary>
		Public Property AllowSorting() As AllowSortingEnum
			Get
				Return mAllowSorting
			End Get
			Set(ByVal value As AllowSortingEnum)
				mAllowSorting = value
			End Set
		End Property

		''' <summary>見出し行の列の境目をドラッグして列幅を変えられるか</summary>
		Public Property AllowResizing() As AllowResizingEnum
			Get
				Return mAllowResizing
			End Get
			Set(ByVal value As AllowResizingEnum)
				mAllowResizing = value
			End Set
		End Property

		Public Property SelectionMode() As SelectionModeEnum
			Get
				Return mSelectionMode
			End Get
			Set(ByVal value As SelectionModeEnum)
				mSelectionMode = value
				Repaint()
			End Set
		End Property

		Public Property FocusRect() As FocusRectEnum
			Get
				Return mFocusRect
			End Get
			Set(ByVal value As FocusRectEnum)
				mFocusRect = value
				Repaint()
			End Set
		End Property

		Public Property ShowSortPosition() As ShowSortPositionEnum
			Get
				Return mShowSortPosition
			End Get
			Set(ByVal value As ShowSortPositionEnum)
				mShowSortPosition = value
				Repaint()
			End Set
		End Property

		''' <summary>出してよいスクロールバー（必要な時だけ出る）</summary>
		Public Property ScrollBars() As System.Windows.Forms.ScrollBars
			Get
				Return mScrollBars
			End Get
			Set(ByVal value As System.Windows.Forms.ScrollBars)
				mScrollBars = value
				LayoutChanged()
			End Set
		End Property
#End Region

	End Class

End Namespace
