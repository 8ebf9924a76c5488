' Rebuilds the window caption and status-bar text for the equipment-selection page, then puts
' keyboard focus on the selection grid.
Option Strict Off
Option Explicit On

Imports System.Windows.Forms

Partial Public Class frmMain
	Inherits System.Windows.Forms.Form

	'-------------------------------------------------------------------------------
	'機器選定画面の表示
	'-------------------------------------------------------------------------------
    Public Sub DisplayPage()

        Me.Text = "V-upⅢ いい換気プラン - 機器選定"
        Me.Text = Me.Text & " - (" & L_W.KanriNo & ")"
        ' A Kenmei that is blank or whitespace-only adds no segment, so the caption never ends in
        ' a stray " - ".
        If Trim(L_W.Kenmei) <> "" Then Me.Text = Me.Text & " - " & L_W.Kenmei
        ' The frequency suffix is added only when gIni.intEcoMode equals 1.
        If gIni.intEcoMode = 1 Then Me.Text = Me.Text & " - " & CStr(L_W.Hz) & "Hz"

        stbMain.Items.Item(0).Text = "【機器選定】　機器を選定します。"

        flexSelect.Focus()

    End Sub
	
End Class
