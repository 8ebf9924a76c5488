Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Bound 6 gives seven slots, indexes 0 to 6, and each starts as Nothing until a grid is
    ''' assigned.
    ''' </summary>
    Public flexAreaCalcArea(6) As C1.Win.C1FlexGrid.C1FlexGrid
    ''' <summary>
    ''' Bound 7 gives eight radio-button slots, indexes 0 to 7.
    ''' </summary>
    Public optApplyKbn(7) As RadioButton
    ''' <summary>
    ''' Each label array here has bound 5, so six slots, indexes 0 to 5.
    ''' </summary>
    Private lblTitle1(5) As Label
    Private lblTitle2(5) As Label
    Private lblTitle3(5) As Label
    Private lblTitle4(5) As Label
    Public lblHantei1(5) As Label
    Public lblHantei2(5) As Label
    Private lblHantei3(5) As Label

    Public mintSyousaiDisp As Short = 0      '追加102212
    Private mintStartSw As Short = 0                                    '0:通常処理　1:ロード時処理
    Private mintAutoStartSw As Short = 0                                '0:手入力処理　1:自動入力処理
    Private mintAutoSwFlg As Short = 0                                  '0:自動入力OFF 1:自動入力ON
    Private mintAddEstimateFlg As Short = 0                             '0:初期表示時のEXCEL作成通常処理 1:初期表示時のEXCEL作成送風機一式挿入処理
    Private mintBuzaiAddNo As Short = 0                                 '1：内部表示行(1)→見積書3行目
    Public mintSwFlg As Short = 0                           '判定パターンの設定   追加101023

    Public Sub New()
        ' The base Form must be constructed before InitializeComponent creates and places the
        ' designer controls.
        MyBase.New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Managed components are released only on an explicit Dispose, never from the
            ' finalizer path.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Finally runs the base Form cleanup even if disposing the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
