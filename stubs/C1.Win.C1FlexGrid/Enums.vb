' Stand-in for ComponentOne C1FlexGrid : enums, event arguments and delegates used by the two programs.
Option Strict On

Namespace C1.Win.C1FlexGrid

	''' <summary>列のドラッグ（このグリッドでは列・行のドラッグは行わない）</summary>
	Public Enum AllowDraggingEnum
		None = 0
	End Enum

	''' <summary>セルの結合方法</summary>
	Public Enum AllowMergingEnum
		None = 0
		Free = 1
		RestrictCols = 2
		Spill = 5
		FixedOnly = 7
		Custom = 8
	End Enum

	''' <summary>マウスによるサイズ変更</summary>
	Public Enum AllowResizingEnum
		None = 0
		Columns = 1
	End Enum

	''' <summary>見出しクリックによるソート</summary>
	Public Enum AllowSortingEnum
		None = 0
		SingleColumn = 1
	End Enum

	''' <summary>選択の単位</summary>
	Public Enum SelectionModeEnum
		[Default] = 0
		Cell = 1
		CellRange = 2
		Row = 3
		RowRange = 4
	End Enum

	''' <summary>カーソルセルの枠</summary>
	Public Enum FocusRectEnum
		None = 0
		Light = 1
	End Enum

	''' <summary>ソート済み列の見出しに付ける印</summary>
	Public Enum ShowSortPositionEnum
		None = 0
		Top = 1
	End Enum

	''' <summary>ソートの指定（+ や Or で組み合わせる）</summary>
	<Flags()> Public Enum SortFlags
		None = 0
		Ascending = 1
		Descending = 2
		IgnoreCase = 8
		UseColSort = 16
	End Enum

	''' <summary>セル内の文字位置（General は数値を右、文字を左に寄せる）</summary>
	Public Enum TextAlignEnum
		LeftTop = 0
		LeftCenter = 1
		LeftBottom = 2
		CenterTop = 3
		CenterCenter = 4
		CenterBottom = 5
		RightTop = 6
		RightCenter = 7
		RightBottom = 8
		GeneralTop = 9
		GeneralCenter = 10
		GeneralBottom = 11
	End Enum

	''' <summary>LoadGrid / SaveExcel の指定</summary>
	<Flags()> Public Enum FileFlags
		None = 0
		IncludeFixedCells = 1
		VisibleOnly = 8
	End Enum

	''' <summary>LoadGrid のファイル形式</summary>
	Public Enum FileFormatEnum
		TextComma = 0
	End Enum

	''' <summary>行・列を示すイベントの引数（Cancel で処理を取り消す）</summary>
	Public Class RowColEventArgs
		Inherits EventArgs

		Private ReadOnly mintRow As Integer
		Private ReadOnly mintCol As Integer

		Public Sub New(ByVal row As Integer, ByVal col As Integer)
			mintRow = row
			mintCol = col
		End Sub

		Public ReadOnly Property Row() As Integer
			Get
				Return mintRow
			End Get
		End Property

		Public ReadOnly Property Col() As Integer
			Get
				Return mintCol
			End Get
		End Property

		Public Property Cancel() As Boolean
	End Class

	''' <summary>カーソル移動前のイベントの引数（移動前と移動後の範囲）</summary>
	Public Class RangeEventArgs
		Inherits EventArgs

		''' <summary>
		''' Unlike C1FlexGrid, whose RangeEventArgs also has a Cancel property, this stub has none,
		''' so a handler cannot cancel the cursor move through these arguments.
		''' </summary>
		Private ReadOnly mOld As CellRange
		Private ReadOnly mNew As CellRange

		Public Sub New(ByVal oldRange As CellRange, ByVal newRange As CellRange)
			mOld = oldRange
			mNew = newRange
		End Sub

		Public ReadOnly Property OldRange() As CellRange
			Get
				Return mOld
			End Get
		End Property

		Public ReadOnly Property NewRange() As CellRange
			Get
				Return mNew
			End Get
		End Property
	End Class

	Public Delegate Sub RowColEventHandler(ByVal sender As Object, ByVal e As RowColEventArgs)
	Public Delegate Sub RangeEventHandler(ByVal sender As Object, ByVal e As RangeEventArgs)

End Namespace
