<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmDuctMitu
    Inherits System.Windows.Forms.Form

#Region "Windows フォーム デザイナで生成されたコード "

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

#End Region

#Region "変数の宣言（モジュールレベル）"

    'ここで宣言する場合は、DimのかわりにPrivateを使用すること
    Private mintDai As Short '「ﾀﾞｸﾄ密閉状況設定」を開いた元のフォームの添字

#End Region

    '***********************************************************************************************************************************************************
    'コントロールの配列の宣言（デザインモードでコントロールを配列化すると行らなくなるので、手動で宣言し直す）
    '***********************************************************************************************************************************************************

    'フラット/ベーン/密閉状況変更用リスト（縦）
    'モジュールレベル配列の再定義

    'フラット/ベーン/密閉状況確定用リスト（縦）

    ''' <summary>
    ''' Short holds -32768 to 32767. Assigning a larger Integer throws OverflowException unless
    ''' integer overflow checks are turned off. As a Public field of a Friend class, it can be set
    ''' from anywhere in the assembly.
    ''' </summary>
    Public mintHandIndata As Short

End Class
