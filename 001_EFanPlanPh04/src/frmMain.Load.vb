' Sets the working directory to the application folder, exits if CheckExecute fails, maps
' gMesc.MescMode to gIni mode flags, then initializes controls and applies the saved window state.
Option Strict Off
Option Explicit On

Imports C1.Win.C1FlexGrid
Partial Public Class frmMain
#Region "Frmmain.Load"
	'------------------------------------------
	'   frmMain.Load
	'------------------------------------------
	Private Sub frmMain_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		Dim ret As Boolean
		' ChDir does not change the current drive, so the drive is switched first when the path
		' starts with a drive letter.
		If Mid(My.Application.Info.DirectoryPath, 2, 1) = ":" Then ChDrive(My.Application.Info.DirectoryPath)
		ChDir(My.Application.Info.DirectoryPath)
		
		ret = CheckExecute()
		If ret = False Then
			' The project belongs to the running instance: closing skips the copy dialog and settings save.
			mintUploadStart = 1
			Me.Close()
			End
		End If
		' Modes "119", "2" and "3" all set eco mode; any other value leaves gIni unchanged.
		If gMesc.MescMode <> "" Then
			If gMesc.MescMode = "119" Then
				gIni.intEcoMode = 1
				gIni.intCustomer = 0
				gIni.intEigyou = 0
			ElseIf gMesc.MescMode = "2" Then
				gIni.intEcoMode = 1
				gIni.intCustomer = 1
				gIni.intEigyou = 0
			ElseIf gMesc.MescMode = "3" Then
				gIni.intEcoMode = 1
				gIni.intCustomer = 0
				gIni.intEigyou = 1
			End If
		End If
		
		Me.Tag = "Initialize"
		InitiailizeControl()
		
		Me.WindowState = gIni.intWindowState
		
	End Sub
#End Region
End Class
