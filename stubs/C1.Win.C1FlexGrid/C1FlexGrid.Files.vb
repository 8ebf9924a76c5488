' Stand-in for ComponentOne C1FlexGrid : designer strings (ColumnInfo, StyleInfo), CSV loading (LoadGrid) and Excel saving (SaveExcel).
Option Strict On

Imports System.Globalization
Imports System.IO
Imports System.Text
Imports System.Xml

Namespace C1.Win.C1FlexGrid

	Partial Public Class C1FlexGrid

#Region "設計時の文字列"
		''' <summary>
		''' 列の設定: "列数,固定列数,0,0,0,既定の列幅,Columns:" に続けて
		''' "番号{Width:幅;Caption:""見出し"";Style:""DataType:System.String;TextAlign:LeftCenter;"";}" をタブ区切りで並べたもの。
		''' 読める項目: Width, Caption, Name, AllowEditing, Visible, AllowMerging, DataType, TextAlign, Style（他は無視）。
		''' </summary>
		Public WriteOnly Property ColumnInfo() As String
			Set(ByVal value As String)
				If value Is Nothing Then Exit Property
				Dim intPos As Integer = value.IndexOf("Columns:", StringComparison.Ordinal)
				Dim strHead As String = If(intPos < 0, value, value.Substring(0, intPos))
				Dim strNums() As String = strHead.Split(","c)
				Dim n As Integer
				If strNums.Length > 0 AndAlso Integer.TryParse(strNums(0).Trim(), n) Then mCols.Count = n
				If strNums.Length > 1 AndAlso Integer.TryParse(strNums(1).Trim(), n) Then mCols.Fixed = n
				If strNums.Length > 5 AndAlso Integer.TryParse(strNums(5).Trim(), n) AndAlso n > 0 Then mCols.DefaultSize = n
				If intPos < 0 Then Exit Property

				For Each strEntry As String In value.Substring(intPos + "Columns:".Length).Split(ControlChars.Tab)
					Dim b As Integer = strEntry.IndexOf("{"c)
					If b <= 0 Then Continue For
					Dim intCol As Integer
					If Not Integer.TryParse(strEntry.Substring(0, b).Trim(), intCol) OrElse intCol < 0 OrElse intCol >= mCols.Count Then Continue For
					Dim e As Integer = strEntry.LastIndexOf("}"c)
					If e < b Then e = strEntry.Length
					ApplyColumnItems(mCols.List(intCol), strEntry.Substring(b + 1, e - b - 1))
				Next
			End Set
		End Property

		Private Sub ApplyColumnItems(ByVal col As Column, ByVal text As String)
			For Each kv As KeyValuePair(Of String, String) In CellStyle.SplitItems(text)
				Dim strValue As String = kv.Value.Trim()
				Dim n As Integer
				Dim b As Boolean
				Select Case kv.Key.ToLowerInvariant()
					Case "width"
						If Integer.TryParse(strValue, n) Then col.WidthDisplay = n
					Case "caption"
						col.Caption = kv.Value
					Case "name"
						col.Name = strValue
					Case "allowediting"
						If Boolean.TryParse(strValue, b) Then col.AllowEditing = b
					Case "visible"
						If Boolean.TryParse(strValue, b) Then
							col.Visible = b
							LayoutChanged()
						End If
					Case "allowmerging"
						If Boolean.TryParse(strValue, b) Then col.AllowMerging = b
					Case "datatype"
						Dim t As Type = CellStyle.ParseType(strValue)
						If t IsNot Nothing Then col.DataType = t
					Case "textalign"
						Dim a As TextAlignEnum
						If [Enum].TryParse(strValue, True, a) Then col.TextAlign = a
					Case "style"
						Dim cs As New CellStyle(Me, "")
						cs.ParseString(kv.Value)
						col.Style = cs
						If cs.DataType IsNot Nothing Then col.DataType = cs.DataType
						If cs.HasTextAlign Then col.TextAlign = cs.TextAlign
				End Select
			Next
		End Sub

		''' <summary>
		''' 書式の設定: "Normal{BackColor:Window;...}" & vbTab & "Fixed{...}" ... 。
		''' 読める項目: BackColor, ForeColor, Font, TextAlign, DataType（他は無視）。
		''' </summary>
		Public WriteOnly Property StyleInfo() As String
			Set(ByVal value As String)
				mStyles.ParseStyleInfo(value)
			End Set
		End Property
#End Region

#Region "ファイル"
		''' <summary>
		''' CSV ファイルを読み込む。1行が1行、1項目が1セルになり、グリッドはファイルの行数・項目数に合わせる。
		''' IncludeFixedCells なら行 0・列 0 から、そうでなければ最初のデータセルから入れる。
		''' </summary>
		Public Sub LoadGrid(ByVal fileName As String, ByVal format As FileFormatEnum, ByVal flags As FileFlags, ByVal encoding As Encoding)
			Dim strText As String = File.ReadAllText(fileName, If(encoding, Encoding.Default))
			' The format argument is ignored here, so the text is always split on commas.
			' C1FlexGrid instead reads tab-separated text for FileFormatEnum.TextTab and Excel
			' workbooks for FileFormatEnum.Excel.
			Dim records As List(Of List(Of String)) = ParseCsv(strText)
			FinishEditing(True)
			Dim blnFixed As Boolean = (flags And FileFlags.IncludeFixedCells) <> 0
			Dim r0 As Integer = If(blnFixed, 0, mRows.Fixed)
			Dim c0 As Integer = If(blnFixed, 0, mCols.Fixed)
			Dim intFields As Integer = 0
			For Each rec As List(Of String) In records
				intFields = Math.Max(intFields, rec.Count)
			Next
			Dim blnRedraw As Boolean = mblnRedraw
			mblnRedraw = False
			Try
				mRows.Count = r0 + records.Count
				mCols.Count = c0 + intFields
				For i As Integer = 0 To records.Count - 1
					For j As Integer = 0 To intFields - 1
						SetData(r0 + i, c0 + j, If(j < records(i).Count, records(i)(j), Nothing))
					Next
				Next
			Finally
				mblnRedraw = blnRedraw
				LayoutChanged()
			End Try
		End Sub

		''' <summary>カンマ区切りを分ける（"..." の中のカンマ・改行はそのまま、"" は " 一つ）。最後の空行は数えない。</summary>
		Private Shared Function ParseCsv(ByVal text As String) As List(Of List(Of String))
			Dim records As New List(Of List(Of String))
			Dim fields As New List(Of String)
			Dim sb As New StringBuilder()
			Dim blnQuoted As Boolean = False
			Dim blnAny As Boolean = False
			Dim i As Integer = 0
			Do While i < text.Length
				Dim ch As Char = text(i)
				If blnQuoted Then
					If ch = """"c Then
						If i + 1 < text.Length AndAlso text(i + 1) = """"c Then
							sb.Append(""""c)
							i += 1
						Else
							blnQuoted = False
						End If
					Else
						sb.Append(ch)
					End If
				Else
					Select Case ch
						Case """"c
							blnQuoted = True
							blnAny = True
						Case ","c
							fields.Add(sb.ToString())
							sb.Length = 0
							blnAny = True
						Case ControlChars.Cr, ControlChars.Lf
							If ch = ControlChars.Cr AndAlso i + 1 < text.Length AndAlso text(i + 1) = ControlChars.Lf Then i += 1
							fields.Add(sb.ToString())
							sb.Length = 0
							records.Add(fields)
							fields = New List(Of String)
							blnAny = False
						Case Else
							sb.Append(ch)
							blnAny = True
					End Select
				End If
				i += 1
			Loop
			If blnAny OrElse sb.Length > 0 Then
				fields.Add(sb.ToString())
				records.Add(fields)
			End If
			Return records
		End Function

		''' <summary>
		''' セルを Excel で開けるファイル（XML スプレッドシート）に書く。
		''' IncludeFixedCells で固定行・列も、VisibleOnly なら見えている（高さ・幅のある）行・列だけ。
		''' </summary>
		Public Sub SaveExcel(ByVal fileName As String, ByVal sheetName As String, ByVal flags As FileFlags)
			Dim blnFixed As Boolean = (flags And FileFlags.IncludeFixedCells) <> 0
			Dim blnVisible As Boolean = (flags And FileFlags.VisibleOnly) <> 0
			Const NS As String = "urn:schemas-microsoft-com:office:spreadsheet"
			Dim settings As New XmlWriterSettings()
			settings.Indent = True
			settings.Encoding = New UTF8Encoding(False)
			' This stub writes an XML Spreadsheet document, unlike C1FlexGrid, whose SaveExcel
			' writes a binary Excel workbook.
			Using w As XmlWriter = XmlWriter.Create(fileName, settings)
				w.WriteStartDocument()
				w.WriteProcessingInstruction("mso-application", "progid=""Excel.Sheet""")
				w.WriteStartElement("", "Workbook", NS)
				w.WriteAttributeString("xmlns", "ss", Nothing, NS)
				w.WriteStartElement("", "Worksheet", NS)
				w.WriteAttributeString("ss", "Name", NS, If(sheetName, "Sheet1"))
				w.WriteStartElement("", "Table", NS)
				For r As Integer = If(blnFixed, 0, mRows.Fixed) To mRows.Count - 1
					If blnVisible AndAlso mRows.List(r).HeightDisplay = 0 Then Continue For
					w.WriteStartElement("", "Row", NS)
					For c As Integer = If(blnFixed, 0, mCols.Fixed) To mCols.Count - 1
						If blnVisible AndAlso mCols.List(c).DrawWidth = 0 Then Continue For
						w.WriteStartElement("", "Cell", NS)
						Dim v As Object = mRows.List(r).GetCell(c)
						If v IsNot Nothing AndAlso Not TypeOf v Is DBNull Then
							w.WriteStartElement("", "Data", NS)
							If IsNumber(v) Then
								w.WriteAttributeString("ss", "Type", NS, "Number")
								w.WriteString(Convert.ToString(v, CultureInfo.InvariantCulture))
							Else
								w.WriteAttributeString("ss", "Type", NS, "String")
								w.WriteString(DisplayText(r, c))
							End If
							w.WriteEndElement()
						End If
						w.WriteEndElement()
					Next
					w.WriteEndElement()
				Next
				w.WriteEndElement()
				w.WriteEndElement()
				w.WriteEndElement()
				w.WriteEndDocument()
			End Using
		End Sub
#End Region

	End Class

End Namespace
