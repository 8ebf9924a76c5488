' Part of the diaKiki Windows Forms dialog: the constructor builds the designer controls, and
' Dispose releases the designer's component container before the base form cleans up. It also
' declares fixed-size arrays of panels, combo boxes, list boxes, radio buttons and labels, grouped
' by suffix (OA, EA, Qhi), which are left for other code to fill.
Partial Public Class diaKiki
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Calling InitializeComponent here creates the designer controls when the dialog is
    ''' constructed.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes MyBase.Dispose run even when disposing the components throws.
        Try
            ' The container is released only on an explicit Dispose (disposing True) and only when
            ' the designer created one.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    ''' <summary>
    ''' An upper bound of (1) gives two slots, indexes 0 and 1, each Nothing until a control is
    ''' assigned to it.
    ''' </summary>
    Public pan_HoodOA(1) As System.Windows.Forms.Panel
    Public pan_HoodEA(1) As System.Windows.Forms.Panel
    Public pan_Qhi(1) As System.Windows.Forms.Panel
    Public cboFD_OA(1) As System.Windows.Forms.ComboBox
    Public cboZai_OA(1) As System.Windows.Forms.ComboBox
    Public cboShape_OA(1) As System.Windows.Forms.ComboBox
    Public cboUse_OA(1) As System.Windows.Forms.ComboBox
    Public cboGarari_OA(1) As System.Windows.Forms.ComboBox
    Public cboAmi_OA(1) As System.Windows.Forms.ComboBox
    Public cboVB_OA(1) As System.Windows.Forms.ComboBox
    Public cboIro_OA(1) As System.Windows.Forms.ComboBox
    Public cboFD_EA(1) As System.Windows.Forms.ComboBox
    Public cboZai_EA(1) As System.Windows.Forms.ComboBox
    Public cboShape_EA(1) As System.Windows.Forms.ComboBox
    Public cboUse_EA(1) As System.Windows.Forms.ComboBox
    Public cboGarari_EA(1) As System.Windows.Forms.ComboBox
    Public cboAmi_EA(1) As System.Windows.Forms.ComboBox
    Public cboVB_EA(1) As System.Windows.Forms.ComboBox
    Public cboIro_EA(1) As System.Windows.Forms.ComboBox
    Public cboQhiType(1) As System.Windows.Forms.ComboBox
    Public cboQhiHilo(1) As System.Windows.Forms.ComboBox
    Public cboQhiFD(1) As System.Windows.Forms.ComboBox
    Public cboQhiZai(1) As System.Windows.Forms.ComboBox
    Public cboQhiShape(1) As System.Windows.Forms.ComboBox
    Public cboQhiVB(1) As System.Windows.Forms.ComboBox
    Public cboQhiIro(1) As System.Windows.Forms.ComboBox
    Public lstQhiType(1) As System.Windows.Forms.ListBox
    ''' <summary>
    ''' An upper bound of 2 gives three slots, indexes 0 to 2, one more than most of the arrays
    ''' above.
    ''' </summary>
    Private optHiLo(2) As System.Windows.Forms.RadioButton
    Private optAirInType(2) As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' This array returns to two slots, indexes 0 and 1.
    ''' </summary>
    Private optAirInHiLo(1) As System.Windows.Forms.RadioButton
    Public optKW_D(1) As System.Windows.Forms.RadioButton
    Public optKW_V(1) As System.Windows.Forms.RadioButton
    Public lblMsgHood_OA(1) As System.Windows.Forms.Label
    Public lblMsgHood_EA(1) As System.Windows.Forms.Label
    Public lblMsgHoodQhi(1) As System.Windows.Forms.Label

    ''' <summary>
    ''' Dim at class level makes this field Private; it starts at 0.
    ''' </summary>
    Dim mintRevSw As Short = 0
End Class
