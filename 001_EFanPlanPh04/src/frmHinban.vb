' Designer-managed part of the frmHinban form. The constructor builds the controls through
' InitializeComponent, and Dispose releases the component container. The remaining fields hold the
' form's state: the parent form, column widths, hood-control and supply/exhaust flags, and control
' arrays for the equipment item-number images, buttons, labels and text boxes.
Option Strict Off
Option Explicit On

Imports C1.Win.C1FlexGrid
Imports System.Data.OleDb

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmHinban
	Inherits System.Windows.Forms.Form

#Region "Windows Form デザイナーで生成されたコード "
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        ' The base Form is constructed first so InitializeComponent can add controls to an
        ' initialized form.
        MyBase.New()
        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()
    End Sub
    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Managed components are released only on an explicit Dispose call, not on the finalizer
        ' path.
        If Disposing Then
            ' The container can be Nothing when no designer component needed one, so the guard
            ' avoids a NullReferenceException.
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        ' The base Form is disposed in both paths, so its own window resources are always
        ' released.
        MyBase.Dispose(Disposing)
    End Sub
    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' WithEvents lets handlers declared with Handles attach to these controls, and Public exposes
    ''' them to other forms.
    ''' </summary>
    Public WithEvents txtNoch As System.Windows.Forms.TextBox
    Public WithEvents txtHinban_1 As System.Windows.Forms.TextBox
    Public WithEvents txtHinban_0 As System.Windows.Forms.TextBox
    Public WithEvents cmdLouver As System.Windows.Forms.Button
    Public WithEvents cmdHontai_2 As System.Windows.Forms.Button
    Public WithEvents cmdHontai_1 As System.Windows.Forms.Button
    Public WithEvents cmdHontai_0 As System.Windows.Forms.Button
    Public WithEvents cmdSelect_0 As System.Windows.Forms.Button
    Public WithEvents leadKiki As AxLEADLib.AxLEAD
    Public WithEvents fraKiki As System.Windows.Forms.GroupBox
    Public WithEvents lblStatic_13 As System.Windows.Forms.Label
    Public WithEvents fraStatic As System.Windows.Forms.GroupBox
    Public WithEvents lblNeedQ As System.Windows.Forms.Label
    Public WithEvents lblStatic_10 As System.Windows.Forms.Label
    Public WithEvents lblRoomName As System.Windows.Forms.Label
    Public WithEvents lblStatic_8 As System.Windows.Forms.Label
#End Region

	Private mstrType As String 'タイプ
	Private mfrmParent As System.Windows.Forms.Form ''親フォーム
	
	Private mstrKikiType As String ''機器タイプ名
	Private mintSenSw As Short ''線表示ON/OFF						2004/4/9
	
	Private mintColWidth_Kubun As Short ''列幅 標準品／副資材区分		2004/4/8
	Private mintColWidth_Bikou As Short ''列幅 機器の補足情報			2004/4/8
	Private mintColWidth_HinName As Short ''列幅 品名					2004/4/8
	Private mintColWidth_Color As Short ''列幅 色						2004/4/8
	Private mintColWidth_Hinban_FD As Short ''列幅 品番(FD)エリア		2004/4/8
	Private mintColWidth_Ami As Short ''列幅 網有無						2004/4/9
	Private mintColWidth_Zaisitu As Short ''列幅 材質					2004/4/9
	Private mintColWidth_Keijyou As Short ''列幅 形状						2004/4/9
	Private mintColWidth_Youto As Short ''列幅 適用						2004/4/9
	Private mintKikiFlg As Short ''機器のタイプ							2004/4/8
	''' <summary>
	''' A VB array bound of 3 gives four slots, 0 through 3, each Nothing until a control is
	''' assigned.
	''' </summary>
	Public leadHinban(3) As AxLEADLib.AxLEAD '機器品番LEAD 0=機本体 1=機本体② 2=機本体③　3=クリーニング容器
	Public cmdHontai(3) As System.Windows.Forms.Button '機本体ボタン
	Public lblHinban(3) As System.Windows.Forms.Label '機器品番ラベル
	''' <summary>
	''' Bound 2 gives three slots, 0 through 2, one fewer than the other control arrays.
	''' </summary>
	Public txtHinban(2) As System.Windows.Forms.TextBox '機器品番テキスト
	Private mintFoodChg As Short ''食器選択変更されたら１　　　　　２００５．４．４
	
	'変数
	Private mstrKikiSyu As String = "" ''機器種別
	Private mintHoodCtrl As Short = 0 ''２００７．８ フード制御有
	Private mintNowHoodCtrl As Short = 0 ''２００７．９現在形の制御の状態  ※レコードから読み出し
	Private mintNowKikiFlg_N As Integer = 0 ''２００７．１２　現在選択の機器のフラグをグローバルに持つ
	Private mintNowInoutFlg As Short = 0 ''２００９．３　給気排気の現在値

    Private mintHoodPes_Chg As Short = 0 ''２０１３．１２．２３　連動した変更

    ''' <summary>
    ''' Stays 0 until set, so any layout using it must run after a real height is stored.
    ''' </summary>
    Private mintHinbanRowHeight As Short = 0 '機器品番テキストボックスの行の高さ

End Class
