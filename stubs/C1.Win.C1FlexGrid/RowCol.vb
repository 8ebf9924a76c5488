' Stand-in for ComponentOne C1FlexGrid : rows, columns and their collections (Rows, Cols).
Option Strict On

Namespace C1.Win.C1FlexGrid

	''' <summary>
	''' グリッドの1行。セルの値・書式・ユーザーデータを持つので、ソートや挿入で行ごと動く。
	''' </summary>
	Public Class Row

		Friend ReadOnly Grid As C1FlexGrid
		Friend Data() As Object = New Object() {}
		Friend Styles() As CellStyle = New CellStyle() {}
		Friend UserData() As Object = New Object() {}
		Private mintHeight As Integer = -1
		Private mblnAllowMerging As Boolean

		Friend Sub New(ByVal grid As C1FlexGrid)
			Me.Grid = grid
		End Sub

		''' <summary>表示上の高さ（ピクセル）。0 で行を隠す。未設定なら Rows.DefaultSize。</summary>
		Public Property HeightDisplay() As Integer
			Get
				If mintHeight < 0 Then Return Grid.Rows.DefaultSize
				Return mintHeight
			End Get
			Set(ByVal value As Integer)
				mintHeight = Math.Max(0, value)
				Grid.LayoutChanged()
			End Set
		End Property

		''' <summary>最初の固定列のセルの文字</summary>
		Public WriteOnly Property Caption() As String
			Set(ByVal value As String)
				' Only a setter exists in this stub, whereas C1FlexGrid's Row.Caption can also be
				' read.
				If Grid.Cols.Count > 0 Then Grid.SetData(Grid.IndexOfRow(Me), 0, value)
			End Set
		End Property

		''' <summary>この行で左右に同じ内容のセルを結合するか</summary>
		Public Property AllowMerging() As Boolean
			Get
				Return mblnAllowMerging
			End Get
			Set(ByVal value As Boolean)
				mblnAllowMerging = value
				Grid.Repaint()
			End Set
		End Property

		Friend Function GetCell(ByVal col As Integer) As Object
			If col < Data.Length Then Return Data(col)
			Return Nothing
		End Function

		Friend Sub SetCell(ByVal col As Integer, ByVal value As Object)
			If col >= Data.Length Then ReDim Preserve Data(Grid.Cols.Count - 1)
			Data(col) = value
		End Sub

		Friend Function GetStyle(ByVal col As Integer) As CellStyle
			If col < Styles.Length Then Return Styles(col)
			Return Nothing
		End Function

		Friend Sub SetStyle(ByVal col As Integer, ByVal cs As CellStyle)
			If col >= Styles.Length Then ReDim Preserve Styles(Grid.Cols.Count - 1)
			Styles(col) = cs
		End Sub

		Friend Sub SetUser(ByVal col As Integer, ByVal value As Object)
			If col >= UserData.Length Then ReDim Preserve UserData(Grid.Cols.Count - 1)
			UserData(col) = value
		End Sub

		''' <summary>列数が減った時、その先のセルを捨てる</summary>
		Friend Sub Truncate(ByVal count As Integer)
			If Data.Length > count Then ReDim Preserve Data(count - 1)
			If Styles.Length > count Then ReDim Preserve Styles(count - 1)
			If UserData.Length > count Then ReDim Preserve UserData(count - 1)
		End Sub
	End Class

	''' <summary>グリッドの1列</summary>
	Public Class Column

		Friend ReadOnly Grid As C1FlexGrid
		Private mintWidth As Integer = -1
		Private mblnAllowMerging As Boolean
		Private mDataType As Type
		Private mblnAlignSet As Boolean
		Private mTextAlign As TextAlignEnum = TextAlignEnum.GeneralCenter
		Private mSort As SortFlags = SortFlags.None
		''' <summary>ColumnInfo の Name / AllowEditing / Visible / Style</summary>
		Friend Name As String = ""
		''' <summary>
		''' Name, AllowEditing, Visible and Style are Friend fields in this stub, so only this
		''' assembly can reach them, whereas C1FlexGrid exposes them as public properties of Column.
		''' </summary>
		Friend AllowEditing As Boolean = True
		Friend Visible As Boolean = True
		Friend Style As CellStyle

		Friend Sub New(ByVal grid As C1FlexGrid)
			Me.Grid = grid
		End Sub

		''' <summary>表示上の幅（ピクセル）。0 で列を隠す。未設定なら既定の幅。</summary>
		Public Property WidthDisplay() As Integer
			Get
				If mintWidth < 0 Then Return Grid.Cols.DefaultSize
				Return mintWidth
			End Get
			Set(ByVal value As Integer)
				mintWidth = Math.Max(0, value)
				Grid.LayoutChanged()
			End Set
		End Property

		''' <summary>最初の固定行のセルの文字</summary>
		Public WriteOnly Property Caption() As String
			Set(ByVal value As String)
				' As with Row.Caption, this stub gives Column.Caption no getter, whereas in
				' C1FlexGrid it can also be read.
				If Grid.Rows.Count > 0 Then Grid.SetData(0, Grid.IndexOfCol(Me), value)
			End Set
		End Property

		''' <summary>この列で上下に同じ内容のセルを結合するか</summary>
		Public Property AllowMerging() As Boolean
			Get
				Return mblnAllowMerging
			End Get
			Set(ByVal value As Boolean)
				mblnAllowMerging = value
				Grid.Repaint()
			End Set
		End Property

		''' <summary>セルの値の型。設定すると、書き込まれる値はこの型に変換される（固定行を除く）。</summary>
		Public Property DataType() As Type
			Get
				Return mDataType
			End Get
			Set(ByVal value As Type)
				mDataType = value
			End Set
		End Property

		Public Property TextAlign() As TextAlignEnum
			Get
				Return mTextAlign
			End Get
			Set(ByVal value As TextAlignEnum)
				mTextAlign = value
				mblnAlignSet = True
				Grid.Repaint()
			End Set
		End Property

		Friend ReadOnly Property HasTextAlign() As Boolean
			Get
				Return mblnAlignSet
			End Get
		End Property

		''' <summary>Sort(SortFlags.UseColSort, ...) でこの列に使う並べ方</summary>
		Public Property Sort() As SortFlags
			Get
				Return mSort
			End Get
			Set(ByVal value As SortFlags)
				mSort = value
			End Set
		End Property

		''' <summary>表示される幅（隠れている列は 0）</summary>
		Friend ReadOnly Property DrawWidth() As Integer
			Get
				If Not Visible Then Return 0
				Return WidthDisplay
			End Get
		End Property
	End Class

	''' <summary>行の集まり。Count を増減するとセルを保ったまま行が増減する。</summary>
	Public Class RowCollection

		Private ReadOnly mGrid As C1FlexGrid
		Friend ReadOnly List As New List(Of Row)
		Private mintFixed As Integer = 1
		Private mintDefaultSize As Integer = -1

		Friend Sub New(ByVal grid As C1FlexGrid)
			mGrid = grid
		End Sub

		Public Property Count() As Integer
			Get
				Return List.Count
			End Get
			Set(ByVal value As Integer)
				If value < 0 Then Throw New ArgumentOutOfRangeException("Count")
				If value = List.Count Then Exit Property
				Do While List.Count < value
					List.Add(New Row(mGrid))
				Loop
				If List.Count > value Then List.RemoveRange(value, List.Count - value)
				If mintFixed > value Then mintFixed = value
				mGrid.RowsChanged()
			End Set
		End Property

		''' <summary>固定（見出し）行の数。固定行は 0 ～ Fixed-1。</summary>
		Public Property Fixed() As Integer
			Get
				Return mintFixed
			End Get
			Set(ByVal value As Integer)
				If value < 0 Then Throw New ArgumentOutOfRangeException("Fixed")
				If value > List.Count Then Count = value
				mintFixed = value
				mGrid.RowsChanged()
			End Set
		End Property

		''' <summary>行の既定の高さ（ピクセル）</summary>
		Public Property DefaultSize() As Integer
			Get
				If mintDefaultSize < 0 Then Return mGrid.Font.Height + 5
				Return mintDefaultSize
			End Get
			Set(ByVal value As Integer)
				mintDefaultSize = Math.Max(0, value)
				mGrid.LayoutChanged()
			End Set
		End Property

		Default Public ReadOnly Property Item(ByVal index As Integer) As Row
			Get
				If index < 0 OrElse index >= List.Count Then Throw New IndexOutOfRangeException("Row index " & index & " out of range.")
				Return List(index)
			End Get
		End Property

		''' <summary>最後に空の行を加える</summary>
		Public Function Add() As Row
			Return Insert(List.Count)
		End Function

		''' <summary>index に空の行を入れ、下の行を一つずつ下げる</summary>
		Public Function Insert(ByVal index As Integer) As Row
			If index < 0 OrElse index > List.Count Then Throw New IndexOutOfRangeException("Row index " & index & " out of range.")
			Dim r As New Row(mGrid)
			List.Insert(index, r)
			mGrid.RowsChanged()
			Return r
		End Function

		''' <summary>index の行を消し、下の行を一つずつ上げる</summary>
		Public Sub Remove(ByVal index As Integer)
			If index < 0 OrElse index >= List.Count Then Throw New IndexOutOfRangeException("Row index " & index & " out of range.")
			List.RemoveAt(index)
			If mintFixed > List.Count Then mintFixed = List.Count
			mGrid.RowsChanged()
		End Sub
	End Class

	''' <summary>列の集まり。Count を増減するとセルを保ったまま列が増減する。</summary>
	Public Class ColumnCollection

		Private ReadOnly mGrid As C1FlexGrid
		Friend ReadOnly List As New List(Of Column)
		Private mintFixed As Integer = 1
		Private mintDefaultSize As Integer = 80

		Friend Sub New(ByVal grid As C1FlexGrid)
			mGrid = grid
		End Sub

		Public Property Count() As Integer
			Get
				Return List.Count
			End Get
			Set(ByVal value As Integer)
				If value < 0 Then Throw New ArgumentOutOfRangeException("Count")
				If value = List.Count Then Exit Property
				Do While List.Count < value
					List.Add(New Column(mGrid))
				Loop
				If List.Count > value Then
					List.RemoveRange(value, List.Count - value)
					For Each r As Row In mGrid.Rows.List
						r.Truncate(value)
					Next
				End If
				If mintFixed > value Then mintFixed = value
				mGrid.ColsChanged()
			End Set
		End Property

		''' <summary>固定（見出し）列の数。固定列は 0 ～ Fixed-1。</summary>
		Public Property Fixed() As Integer
			Get
				Return mintFixed
			End Get
			Set(ByVal value As Integer)
				If value < 0 Then Throw New ArgumentOutOfRangeException("Fixed")
				If value > List.Count Then Count = value
				mintFixed = value
				mGrid.ColsChanged()
			End Set
		End Property

		''' <summary>列の既定の幅（ColumnInfo の6番目の数）</summary>
		Friend Property DefaultSize() As Integer
			Get
				' Cols.DefaultSize is Friend in this stub, whereas in C1FlexGrid it is a public
				' property that callers can read and set.
				Return mintDefaultSize
			End Get
			Set(ByVal value As Integer)
				mintDefaultSize = Math.Max(0, value)
				mGrid.LayoutChanged()
			End Set
		End Property

		Default Public ReadOnly Property Item(ByVal index As Integer) As Column
			Get
				If index < 0 OrElse index >= List.Count Then Throw New IndexOutOfRangeException("Column index " & index & " out of range.")
				Return List(index)
			End Get
		End Property
	End Class

End Namespace
