' Declares the designer-managed half of a form: every control it holds, the module-level state it
' shares with the rest of the class, and its constructor and Dispose override. The constructor
' must run InitializeComponent before any code touches a control. Dispose releases the designer's
' component container before passing control to the base Form. Controls are declared WithEvents so
' handler methods elsewhere in the class can attach to them with Handles clauses. Fixed-size Short
' arrays and fields hold the current plan selection, a value kept for restoring a previous choice,
' and per-plan record numbers. The VB alias lets calls be qualified as VB.member, which avoids
' clashes with same-named Form members.
Imports VB = Microsoft.VisualBasic

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmPlanSet
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes MyBase.Dispose run even if disposing the container throws, so the base
        ' form still releases its window handle and resources.
        Try
            ' disposing is False on the finalizer path, where other managed objects must not be
            ' touched, so the container is released only on an explicit Dispose. The Nothing check
            ' covers a form that never created a container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Keep this call last and unconditional: the base class needs both the True and the
            ' False paths to clean up its own state.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' With WithEvents, assigning a different control to one of these fields moves every
    ''' Handles-bound handler to the new instance. Setting a field to Nothing detaches those
    ''' handlers.
    ''' </summary>
    Friend WithEvents tblLayPlan As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tabSyurui As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents panPlanDown As System.Windows.Forms.Panel
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents lblWeb_3 As System.Windows.Forms.LinkLabel
    Friend WithEvents lblDuct_4 As System.Windows.Forms.Label
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents panImage_Out As System.Windows.Forms.Panel
    Friend WithEvents panPlan_1 As System.Windows.Forms.Panel
    ''' <summary>
    ''' The three panels hold three group boxes of six buttons each, named by group digit then
    ''' position (cmdPlan_11 to _16, _21 to _26, _31 to _36). That makes 18 buttons in all.
    ''' </summary>
    Friend WithEvents grpPlan_1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdPlan_16 As System.Windows.Forms.Button
    Friend WithEvents cmdPlan_13 As System.Windows.Forms.Button
    Friend WithEvents cmdPlan_15 As System.Windows.Forms.Button
    Friend WithEvents cmdPlan_12 As System.Windows.Forms.Button
    Friend WithEvents cmdPlan_14 As System.Windows.Forms.Button
    Friend WithEvents cmdPlan_11 As System.Windows.Forms.Button
    Friend WithEvents panSiyou As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboSiyou As System.Windows.Forms.ComboBox
    Friend WithEvents panImage_In As System.Windows.Forms.Panel
    ''' <summary>
    ''' leadPlan is an ActiveX control hosted through the AxLEADLib interop wrapper. Like any hosted
    ''' COM control, it needs the form to run on an STA thread.
    ''' </summary>
    Friend WithEvents leadPlan As AxLEADLib.AxLEAD
    Friend WithEvents panPlan_2 As System.Windows.Forms.Panel
    Friend WithEvents grpPlan_2 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdPlan_26 As System.Windows.Forms.Button
    Friend WithEvents cmdPlan_23 As System.Windows.Forms.Button
    Friend WithEvents cmdPlan_25 As System.Windows.Forms.Button
    Friend WithEvents cmdPlan_22 As System.Windows.Forms.Button
    Friend WithEvents cmdPlan_24 As System.Windows.Forms.Button
    Friend WithEvents cmdPlan_21 As System.Windows.Forms.Button
    Friend WithEvents panPlan_3 As System.Windows.Forms.Panel
    Friend WithEvents grpPlan_3 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdPlan_36 As System.Windows.Forms.Button
    Friend WithEvents cmdPlan_33 As System.Windows.Forms.Button
    Friend WithEvents cmdPlan_35 As System.Windows.Forms.Button
    Friend WithEvents cmdPlan_32 As System.Windows.Forms.Button
    Friend WithEvents cmdPlan_34 As System.Windows.Forms.Button
    Friend WithEvents cmdPlan_31 As System.Windows.Forms.Button
    Friend WithEvents lstSiyou As System.Windows.Forms.ListBox
    Friend WithEvents lblSelectPlan As System.Windows.Forms.Label
    Friend WithEvents lblStatic As System.Windows.Forms.Label
    Friend WithEvents panKiki_Out As System.Windows.Forms.Panel
    Friend WithEvents panKiki_In As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    ''' <summary>
    ''' Radio buttons that share one parent container exclude each other automatically. The GroupBox
    ''' or Panel each button sits in therefore decides which choices are alternatives.
    ''' </summary>
    Friend WithEvents fra_VB As System.Windows.Forms.GroupBox
    Friend WithEvents optVB_2 As System.Windows.Forms.RadioButton
    Friend WithEvents optVB_1 As System.Windows.Forms.RadioButton
    Friend WithEvents optVB_0 As System.Windows.Forms.RadioButton
    Friend WithEvents fra_In As System.Windows.Forms.GroupBox
    Friend WithEvents gpIn_HiLo As System.Windows.Forms.GroupBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents optAirInHiLo_1 As System.Windows.Forms.RadioButton
    Friend WithEvents optAirInHiLo_0 As System.Windows.Forms.RadioButton
    Friend WithEvents optAirInType_2 As System.Windows.Forms.RadioButton
    Friend WithEvents optAirInType_1 As System.Windows.Forms.RadioButton
    Friend WithEvents optAirInType_0 As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' The optQhi options repeat the hood options further down (type, shape, material, FD,
    ''' high/low). Code that reads one set may need a matching change in the other.
    ''' </summary>
    Friend WithEvents fra_Qhi As System.Windows.Forms.GroupBox
    Friend WithEvents optQhiType_2 As System.Windows.Forms.RadioButton
    Friend WithEvents optQhiType_3 As System.Windows.Forms.RadioButton
    Friend WithEvents lblMsgHoodQhi As System.Windows.Forms.Label
    Friend WithEvents gpQhi_Shape As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents optQhiShape_1 As System.Windows.Forms.RadioButton
    Friend WithEvents optQhiShape_0 As System.Windows.Forms.RadioButton
    Friend WithEvents gpQhi_Zai As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents optQhiZai_1 As System.Windows.Forms.RadioButton
    Friend WithEvents optQhiZai_0 As System.Windows.Forms.RadioButton
    Friend WithEvents gpQhi_FD As System.Windows.Forms.GroupBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents optQhiFD_1 As System.Windows.Forms.RadioButton
    Friend WithEvents optQhiFD_0 As System.Windows.Forms.RadioButton
    Friend WithEvents gpQhi_HiLo As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents optQhiHiLo_1 As System.Windows.Forms.RadioButton
    Friend WithEvents optQhiHiLo_0 As System.Windows.Forms.RadioButton
    Friend WithEvents optQhiType_0 As System.Windows.Forms.RadioButton
    Friend WithEvents optQhiType_1 As System.Windows.Forms.RadioButton
    Friend WithEvents fra_HiLo As System.Windows.Forms.GroupBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents optHiLo_0 As System.Windows.Forms.RadioButton
    Friend WithEvents optHiLo_1 As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' Inside fra_Hood, fra_Ami and fra_Garari are Panels rather than GroupBoxes. Each still acts
    ''' as its own exclusion scope for the two radio buttons it contains.
    ''' </summary>
    Friend WithEvents fra_Hood As System.Windows.Forms.GroupBox
    Friend WithEvents gp_Ami As System.Windows.Forms.GroupBox
    Friend WithEvents fra_Ami As System.Windows.Forms.Panel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents optAmi_1 As System.Windows.Forms.RadioButton
    Friend WithEvents optAmi_0 As System.Windows.Forms.RadioButton
    Friend WithEvents fra_Garari As System.Windows.Forms.Panel
    Friend WithEvents lblStatic2_22 As System.Windows.Forms.Label
    Friend WithEvents optGarari_1 As System.Windows.Forms.RadioButton
    Friend WithEvents optGarari_0 As System.Windows.Forms.RadioButton
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents lblMsgHood As System.Windows.Forms.Label
    Friend WithEvents gp_Use As System.Windows.Forms.GroupBox
    Friend WithEvents optUse_7 As System.Windows.Forms.RadioButton
    Friend WithEvents optUse_6 As System.Windows.Forms.RadioButton
    Friend WithEvents optUse_5 As System.Windows.Forms.RadioButton
    Friend WithEvents optUse_4 As System.Windows.Forms.RadioButton
    Friend WithEvents optUse_3 As System.Windows.Forms.RadioButton
    Friend WithEvents optUse_2 As System.Windows.Forms.RadioButton
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents optUse_1 As System.Windows.Forms.RadioButton
    Friend WithEvents optUse_0 As System.Windows.Forms.RadioButton
    Friend WithEvents gp_Shape As System.Windows.Forms.GroupBox
    Friend WithEvents optShape_8 As System.Windows.Forms.RadioButton
    Friend WithEvents optShape_7 As System.Windows.Forms.RadioButton
    Friend WithEvents optShape_5 As System.Windows.Forms.RadioButton
    Friend WithEvents optShape_6 As System.Windows.Forms.RadioButton
    Friend WithEvents optShape_4 As System.Windows.Forms.RadioButton
    Friend WithEvents optShape_3 As System.Windows.Forms.RadioButton
    Friend WithEvents optShape_2 As System.Windows.Forms.RadioButton
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents optShape_1 As System.Windows.Forms.RadioButton
    Friend WithEvents optShape_0 As System.Windows.Forms.RadioButton
    Friend WithEvents gp_Zai As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents optZai_1 As System.Windows.Forms.RadioButton
    Friend WithEvents optZai_0 As System.Windows.Forms.RadioButton
    Friend WithEvents gp_FD As System.Windows.Forms.GroupBox
    Friend WithEvents lblStatic2_21 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents optFD_1 As System.Windows.Forms.RadioButton
    Friend WithEvents optFD_0 As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' fra_Iro pairs a ComboBox with a ListBox, just as cboSiyou is paired with lstSiyou. Code that
    ''' keeps one of these pairs in step must handle both controls.
    ''' </summary>
    Friend WithEvents fra_Iro As System.Windows.Forms.GroupBox
    Friend WithEvents cboIro As System.Windows.Forms.ComboBox
    Friend WithEvents lstIro As System.Windows.Forms.ListBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents optShape_9 As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' optShape_9 and optQhiType_4 are declared apart from the rest of their series. Index-based
    ''' code over a series must include them, for example optShape_0 through optShape_9 (ten
    ''' buttons).
    ''' </summary>
    Friend WithEvents optQhiType_4 As System.Windows.Forms.RadioButton

    'プランボタン配列
    Dim cmdPlan(18) As System.Windows.Forms.Button
    'プラン選択(戻し用)
    Dim mintBakPlan As Short
    'プラン名
    Dim mstrPlanName As String

    ''' <summary>
    ''' VB array bounds are upper bounds, so both cmdPlan(18) and mtblPlanNo(18) have 19 slots,
    ''' indexes 0 to 18, one more than the 18 plan buttons. Each cmdPlan slot is Nothing and each
    ''' mtblPlanNo slot is 0 until assigned. Short limits a record number to 32767.
    ''' </summary>
    Dim mtblPlanNo(18) As Short 'プラン管理テーブルのレコードナンバーが入ります。

    ''' <summary>
    ''' Like mintBakPlan, this starts at 0, so reading it before any selection yields 0 rather than
    ''' a distinct "unset" marker.
    ''' </summary>
    Dim mintSelectPlanNo As Short '現在選択しているプランナンバー
    ''' <summary>
    ''' Read together with mintSelectPlanNo. Changing one without the other leaves the selection
    ''' pointing at a plan outside its group.
    ''' </summary>
    Dim mintSelectPlanGroupNo As Short '現在選択しているプランナンバーの属するグループナンバー
    ''' <summary>
    ''' Short, like the rest of the selection state. An index of -1, which list controls use for "no
    ''' selection", fits without conversion.
    ''' </summary>
    Dim mintSelectPlanGroupNoSelectIndex As Short 'エディットボックスのインデックス

    ''' <summary>
    ''' The parameterless constructor is public, so each New creates a separate form with its own
    ''' selection state. Any control setup added here has to follow InitializeComponent.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
