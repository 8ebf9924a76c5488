' Partial Windows Forms class: the constructor builds the form through the designer's
' InitializeComponent, Dispose frees its component container, and the fields declare state shared
' across the class, including product-number strings, duct-type strings with Short codes, mode and
' switch flags, and arrays of text boxes and buttons.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmHinPQDuctMulti
    Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナで生成されたコード "

    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form's Dispose still runs even if freeing the
        ' container throws.
        Try
            If disposing Then
                ' The container is Nothing when the designer added no components, so calling
                ' Dispose on it without this check would throw.
                If Not components Is Nothing Then
                    components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer
#End Region

    Dim mstrType As String
    Dim mfrmParent As System.Windows.Forms.Form
    '09/09/25 Modified. 機器投影タイプ
    Public mstrKikiType As String '機器種類タイプ
    Public mintKikiType As Short '機器種類-1(デフォルト):EFan-S  1:全熱交換器 2:VOC処理装置
    Public mintKikiFlg_N As Integer '名称セット(形式の有り無し判断)
    '09/09/25 Modified End
    Dim mintSenSw As Short
    Public mstrHinban As String
    Public mstrFDHinban As String
    Public mintMode As Short
    ''' <summary>
    ''' Two elements, at indices 0 and 1.
    ''' </summary>
    Public mintLH(1) As Short
    Dim mintApplySw As Short
    Dim msngKokei As Single
    Public mstrDuctSyu_0 As String
    Public mstrDuctSyu_1 As String
    Public mstrDuctSyu_2 As String
    Dim mintSyu_0 As Short
    Dim mintSyu_1 As Short
    Dim mintSyu_2 As Short
    ''' <summary>
    ''' The number in a VB array declaration is the upper index, so this holds 14 text boxes (0 to
    ''' 13), each Nothing until assigned.
    ''' </summary>
    Public txtInput(13) As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Three buttons (0 to 2); cmdNoti on the next line holds ten (0 to 9).
    ''' </summary>
    Public cmdQhi(2) As System.Windows.Forms.Button
    Public cmdNoti(9) As System.Windows.Forms.Button
    Dim mCalcSw As Short
    Dim mintActivate As Short
    Public mintNoti_On As Short
    Public mintRevSw As Short
    'Modified 04.08.18 カレントシステムSyokのため退避
    Dim mstrGHinban As String

    '09.06.23 ヘルプコンテキスト設定
    Public mintZetaHandB1 As Short = 0
    Public mintZetaHandA1 As Short = 0
    Public mintZetaHandA2 As Short = 0
End Class
