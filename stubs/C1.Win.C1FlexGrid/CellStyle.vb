' Stand-in for ComponentOne C1FlexGrid : named cell styles (CellStyle) and the grid's style collection.
Option Strict On

Imports System.ComponentModel

Namespace C1.Win.C1FlexGrid

	''' <summary>
	''' セルの書式。設定された項目だけを持ち、設定のない項目は下の書式（Normal / Fixed など）のものを使う。
	''' </summary>
	Public Class CellStyle

		Private ReadOnly mGrid As C1FlexGrid
		Private ReadOnly mstrName As String
		Private mBackColor As Color = Color.Empty
		Private mForeColor As Color = Color.Empty
		Private mFont As Font
		Private mblnAlignSet As Boolean
		Private mTextAlign As TextAlignEnum
		Private mDataType As Type

		Friend Sub New(ByVal grid As C1FlexGrid, ByVal name As String)
			mGrid = grid
			mstrName = name
		End Sub

		''' <summary>
		''' Name is Friend and read-only in this stub, while C1FlexGrid's CellStyle.Name is public.
		''' </summary>
		Friend ReadOnly Property Name() As String
			Get
				Return mstrName
			End Get
		End Property

		Public Property BackColor() As Color
			Get
				' An unset color gives Color.Empty in this stub, unlike C1FlexGrid, whose
				' CellStyle getters return the value inherited from the base style, such as
				' Normal.
				Return mBackColor
			End Get
			Set(ByVal value As Color)
				mBackColor = value
				mGrid.Repaint()
			End Set
		End Property

		Public Property ForeColor() As Color
			Get
				Return mForeColor
			End Get
			Set(ByVal value As Color)
				mForeColor = value
				mGrid.Repaint()
			End Set
		End Property

		''' <summary>StyleInfo / ColumnInfo の Font（未設定なら Nothing）</summary>
		Friend Property Font() As Font
			Get
				' Font, TextAlign and DataType are Friend in this stub, so code outside the
				' library cannot read or set them; C1FlexGrid exposes all three as public
				' CellStyle properties.
				Return mFont
			End Get
			Set(ByVal value As Font)
				mFont = value
				mGrid.Repaint()
			End Set
		End Property

		''' <summary>StyleInfo / ColumnInfo の TextAlign（未設定なら HasTextAlign = False）</summary>
		Friend Property TextAlign() As TextAlignEnum
			Get
				Return mTextAlign
			End Get
			Set(ByVal value As TextAlignEnum)
				mTextAlign = value
				mblnAlignSet = True
				mGrid.Repaint()
			End Set
		End Property

		Friend ReadOnly Property HasTextAlign() As Boolean
			Get
				Return mblnAlignSet
			End Get
		End Property

		''' <summary>ColumnInfo の Style にある DataType（列の型になる）</summary>
		Friend Property DataType() As Type
			Get
				Return mDataType
			End Get
			Set(ByVal value As Type)
				mDataType = value
			End Set
		End Property

		''' <summary>
		''' "BackColor:Control;ForeColor:ControlText;Font:MS UI Gothic, 9pt;TextAlign:LeftCenter;" の形の
		''' 文字列を読み込む。知らない項目と読めない値は無視する。
		''' </summary>
		Friend Sub ParseString(ByVal text As String)
			For Each kv As KeyValuePair(Of String, String) In SplitItems(text)
				Select Case kv.Key.ToLowerInvariant()
					Case "backcolor"
						Dim c As Color
						If TryParseColor(kv.Value, c) Then BackColor = c
					Case "forecolor"
						Dim c As Color
						If TryParseColor(kv.Value, c) Then ForeColor = c
					Case "font"
						Dim f As Font = ParseFont(kv.Value)
						If f IsNot Nothing Then Font = f
					Case "textalign"
						Dim a As TextAlignEnum
						If [Enum].TryParse(kv.Value.Trim(), True, a) Then TextAlign = a
					Case "datatype"
						Dim t As Type = ParseType(kv.Value)
						If t IsNot Nothing Then DataType = t
				End Select
			Next
		End Sub

		''' <summary>"key:value;key:""quoted;value"";" を順に分ける</summary>
		Friend Shared Function SplitItems(ByVal text As String) As List(Of KeyValuePair(Of String, String))
			Dim lst As New List(Of KeyValuePair(Of String, String))
			If text Is Nothing Then Return lst
			Dim i As Integer = 0
			Do While i < text.Length
				Dim k As Integer = text.IndexOf(":"c, i)
				If k < 0 Then Exit Do
				Dim strKey As String = text.Substring(i, k - i).Trim()
				Dim j As Integer = k + 1
				Dim strValue As String
				If j < text.Length AndAlso text(j) = """"c Then
					Dim q As Integer = text.IndexOf(""""c, j + 1)
					If q < 0 Then q = text.Length
					strValue = text.Substring(j + 1, q - j - 1)
					j = text.IndexOf(";"c, Math.Min(q, text.Length))
					If j < 0 Then j = text.Length
				Else
					Dim e As Integer = text.IndexOf(";"c, j)
					If e < 0 Then e = text.Length
					strValue = text.Substring(j, e - j)
					j = e
				End If
				If strKey <> "" Then lst.Add(New KeyValuePair(Of String, String)(strKey, strValue))
				i = j + 1
			Loop
			Return lst
		End Function

		Friend Shared Function TryParseColor(ByVal text As String, ByRef result As Color) As Boolean
			Try
				Dim o As Object = TypeDescriptor.GetConverter(GetType(Color)).ConvertFromInvariantString(text.Trim())
				If o Is Nothing Then Return False
				result = DirectCast(o, Color)
				Return True
			Catch ex As Exception
				Return False
			End Try
		End Function

		Friend Shared Function ParseFont(ByVal text As String) As Font
			Try
				Return TryCast(TypeDescriptor.GetConverter(GetType(Font)).ConvertFromInvariantString(text.Trim()), Font)
			Catch ex As Exception
				Return Nothing
			End Try
		End Function

		Friend Shared Function ParseType(ByVal text As String) As Type
			Dim strName As String = text.Trim()
			If strName = "" Then Return Nothing
			Dim t As Type = Type.GetType(strName, False, True)
			If t Is Nothing AndAlso strName.IndexOf("."c) < 0 Then t = Type.GetType("System." & strName, False, True)
			Return t
		End Function
	End Class

	''' <summary>
	''' グリッドの名前付き書式。Add は同じ名前があればそれを返す。
	''' 描画に使う組み込み書式: Normal, Fixed, Highlight, Focus, Editor, EmptyArea。
	''' </summary>
	Public Class CellStyleCollection

		Private ReadOnly mGrid As C1FlexGrid
		Private ReadOnly mStyles As New Dictionary(Of String, CellStyle)(StringComparer.OrdinalIgnoreCase)

		Friend Sub New(ByVal grid As C1FlexGrid)
			mGrid = grid
			' Only these six built-in styles exist in this stub. C1FlexGrid's collection also has
			' others, such as Alternate, Search, Frozen, NewRow and the subtotal styles.
			Add("Normal")
			Add("Fixed")
			Add("Highlight")
			Add("Focus")
			Add("Editor")
			Add("EmptyArea")
		End Sub

		Public Function Add(ByVal name As String) As CellStyle
			Dim cs As CellStyle = Nothing
			If Not mStyles.TryGetValue(name, cs) Then
				cs = New CellStyle(mGrid, name)
				mStyles.Add(name, cs)
			End If
			Return cs
		End Function

		''' <summary>名前で探す（無ければ Nothing）</summary>
		Friend Function Find(ByVal name As String) As CellStyle
			Dim cs As CellStyle = Nothing
			If name IsNot Nothing Then mStyles.TryGetValue(name, cs)
			Return cs
		End Function

		Public ReadOnly Property Focus() As CellStyle
			Get
				Return mStyles("Focus")
			End Get
		End Property

		Public ReadOnly Property Editor() As CellStyle
			Get
				Return mStyles("Editor")
			End Get
		End Property

		''' <summary>
		''' StyleInfo の "Normal{BackColor:Window;...}" & vbTab & "Fixed{...}" & vbTab ... を読み込む。
		''' </summary>
		Friend Sub ParseStyleInfo(ByVal text As String)
			If text Is Nothing Then Exit Sub
			For Each strEntry As String In text.Split(ControlChars.Tab)
				Dim b As Integer = strEntry.IndexOf("{"c)
				If b <= 0 Then Continue For
				Dim e As Integer = strEntry.LastIndexOf("}"c)
				If e < b Then e = strEntry.Length
				Dim strName As String = strEntry.Substring(0, b).Trim()
				If strName = "" Then Continue For
				Add(strName).ParseString(strEntry.Substring(b + 1, e - b - 1))
			Next
		End Sub
	End Class

End Namespace
