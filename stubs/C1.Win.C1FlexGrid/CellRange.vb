' Stand-in for ComponentOne C1FlexGrid : a block of cells (CellRange) and the list of merged blocks.
Option Strict On

Namespace C1.Win.C1FlexGrid

	''' <summary>
	''' r1,c1 から r2,c2 までのセル。値型だが、Style / Data の設定はグリッドのセルに書き込まれる。
	''' </summary>
	Public Structure CellRange

		Public r1 As Integer
		Public c1 As Integer
		Public r2 As Integer
		Public c2 As Integer
		Friend Grid As C1FlexGrid

		Friend Sub New(ByVal grid As C1FlexGrid, ByVal row1 As Integer, ByVal col1 As Integer, ByVal row2 As Integer, ByVal col2 As Integer)
			Me.Grid = grid
			' This stub swaps the corners so that r1 ≤ r2 and c1 ≤ c2. A C1FlexGrid CellRange
			' keeps the corners as given and has Normalize for that.
			r1 = Math.Min(row1, row2)
			r2 = Math.Max(row1, row2)
			c1 = Math.Min(col1, col2)
			c2 = Math.Max(col1, col2)
		End Sub

		''' <summary>範囲の全セルの書式（取得は左上のセルの書式）</summary>
		Public Property Style() As CellStyle
			Get
				Return Grid.GetCellStyleAt(r1, c1)
			End Get
			Set(ByVal value As CellStyle)
				For r As Integer = r1 To r2
					For c As Integer = c1 To c2
						Grid.SetCellStyleAt(r, c, value)
					Next
				Next
			End Set
		End Property

		''' <summary>範囲の全セルの値（取得は左上のセルの値）</summary>
		Public Property Data() As Object
			Get
				Return Grid.GetData(r1, c1)
			End Get
			Set(ByVal value As Object)
				For r As Integer = r1 To r2
					For c As Integer = c1 To c2
						Grid.SetData(r, c, value)
					Next
				Next
			End Set
		End Property

		Friend Function Contains(ByVal row As Integer, ByVal col As Integer) As Boolean
			Return row >= r1 AndAlso row <= r2 AndAlso col >= c1 AndAlso col <= c2
		End Function
	End Structure

	''' <summary>AllowMerging = Custom の時に結合して描くセル範囲の一覧</summary>
	Public Class CellRangeCollection

		Private ReadOnly mGrid As C1FlexGrid
		Friend ReadOnly List As New List(Of CellRange)

		Friend Sub New(ByVal grid As C1FlexGrid)
			mGrid = grid
		End Sub

		Public Function Add(ByVal rg As CellRange) As Integer
			List.Add(rg)
			mGrid.Repaint()
			Return List.Count - 1
		End Function

		Public Sub Clear()
			List.Clear()
			mGrid.Repaint()
		End Sub
	End Class

End Namespace
