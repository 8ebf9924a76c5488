' Declares form-level state for the air-flow fan planning form: previous room and airflow values,
' an equipment edit flag, a history room ID and display switches, most of them Public so code
' outside the class can read or set them.
Option Strict Off
Option Explicit On


Imports VB = Microsoft.VisualBasic
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Public Class frmMain
	Inherits System.Windows.Forms.Form
	'***********************************************************************************
	'*           システム：建築設備システム
	'*             処理名：エアフローファン計画
	'***********************************************************************************

    Private components As System.ComponentModel.IContainer

	'変数定義
	Dim mstrBeforeRoomType As String ''室名文字列
	Dim mstrBeforeNeedQ As String '室内への要求風量の保持用変数
	
	''' <summary>
	''' With Option Strict Off, values of other numeric or string types assigned here are converted
	''' implicitly.
	''' </summary>
	Public mstrKikiChg As Short ''機器編集フラグ(0:新規 1:変更無し 2:変更有り  0 or 2の時しか保存不可)
	Public mintNotSelect As Short '文字の標準選択を防ぐための変数をパブリックスコープで宣言
	
	'履歴検索情報
	Public mlngRoomID As Integer
	
	'面積算出用グリッド
	
	'適用区分用
	
	'共用コントロールのコントロール配列用
	
	Public mintOtherFD_Disp As Short
	''' <summary>
	''' Like the other Short fields, this starts at 0 until code assigns it.
	''' </summary>
	Public mintKW_KWC As Short
	
End Class
