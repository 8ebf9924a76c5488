' Loads this program's settings from an INI-style profile when an instance is created, and writes
' part of them back through WriteSettings. The file sits beside the executable unless that
' folder's path contains "\Program Files", in which case it lives in an EfanPlan folder under the
' user's local application data. The constructor fills the public fields from the Settings and
' EcoSettings sections, and callers change those fields before calling WriteSettings. The read and
' write paths use the same path rule, so each instance reads and writes the same file.
Option Explicit On

Imports System.Runtime.InteropServices
Imports System.Text

Class Mesc
    Const mcstrIniFileName = "Mesc.ctl"

    Public MescMode As String
    Public AutoMode As String
    Public strEcoIn As String
    Public strEcoOut As String
    Public VAMode As Short '0:退出時に確認しない、1:退出時に確認する
    Public PesesInfoExtension As String
    Public PesesInfoFolder As String
    Public PesesInfoLeft As Integer
    Public PesesInfoTop As Integer
    Public PesesInfoWidth As Integer
    Public PesesInfoHeight As Integer

    ''' <summary>
    ''' The file is kept in Shift_JIS (the ANSI code page), for writing and reading alike.
    ''' </summary>
    Public Shared Function WritePrivateProfileString _
      (ByVal lpAppName As String, _
        ByVal lpKeyName As String, _
        ByVal lpString As String, _
        ByVal lpFileName As String) As Integer
        Return WinApi.Kernel32.WritePrivateProfileString(lpAppName, lpKeyName, lpString, lpFileName)
    End Function

    Public Shared Function GetPrivateProfileString _
        (ByVal lpAppName As String, _
            ByVal lpKeyName As String, _
            ByVal lpDefault As String, _
            ByVal lpReturnedString As StringBuilder, _
            ByVal nSize As Integer, _
            ByVal lpFileName As String) As Integer
        Return WinApi.Kernel32.GetPrivateProfileString(lpAppName, lpKeyName, lpDefault, lpReturnedString, nSize, lpFileName)
    End Function
    Public Declare Auto Function GetPrivateProfileInt Lib "KERNEL32.DLL" _
    (ByVal lpAppName As String, _
     ByVal lpKeyName As String, _
     ByVal nDefault As Integer, _
     ByVal lpFileName As String) As Integer

    ''' <summary>
    ''' Resolves the same path as WriteSettings but creates no folder, so a missing file just leaves
    ''' every field at its default.
    ''' </summary>
    Private Sub Class_Initialize_Renamed()
        Dim lngRtn As Integer
        Dim strIniFile As String
        Dim sb As StringBuilder
        Dim strCommonAppData As String
        Dim strDir As String

        strIniFile = My.Application.Info.DirectoryPath & "\" & mcstrIniFileName
        'デフォルトフォルダの取得(ProgramFilesの場合のみ変更）
        Dim strRightPath As String
        strDir = My.Application.Info.DirectoryPath
        ' For "C:\Program Files\App", IndexOf gives 2, so the redirect applies; a path that does
        ' not contain the text gives -1 and keeps the exe folder.
        If strDir.IndexOf("\Program Files") > 0 Then
            strCommonAppData = System.Environment.GetFolderPath _
                                    (Environment.SpecialFolder.LocalApplicationData)
            strRightPath = ""
            ' If the special folder resolves to an empty string, the file beside the executable is
            ' used instead.
            If strCommonAppData <> "" Then
                strIniFile = strCommonAppData & "\" & "EfanPlan" & "\" & mcstrIniFileName
            End If
        End If

        ' IniFile の設定項目文字列(256文字)取得。
        sb = New System.Text.StringBuilder()
        ' The capacity is also passed as nSize, so stored values longer than the buffer come back
        ' cut short.
        sb.Capacity = 255
        ' One builder is reused for every key, and each call refills it before it is read.
        lngRtn = GetPrivateProfileString _
                ("Settings", "MESC", "", sb, sb.Capacity, strIniFile)
        MescMode = sb.ToString

        lngRtn = GetPrivateProfileString _
                    ("Settings", "APT", "", sb, sb.Capacity, strIniFile)
        AutoMode = sb.ToString

        GetPrivateProfileString _
                    ("Settings", "VA", "", sb, sb.Capacity, strIniFile)
        ' A missing VA key takes its default from the current month. The zero-padded "yyyy/MM"
        ' text sorts like the date: "2012/11" is less than "2013/04" and gives 0, while "2014/01"
        ' gives 1.
        If sb.ToString = "" Then
            Dim strLocalTime As String
            strLocalTime = Format(My.Computer.Clock.LocalTime, "yyyy/MM")
            If strLocalTime < "2013/04" Then
                VAMode = 0
            Else
                VAMode = 1
            End If
        Else
            ' A value that is not numeric, or does not fit in a Short, throws here and aborts
            ' construction.
            VAMode = CShort(CInt(sb.ToString))
        End If

        'データ取込用アプリケーション名
        GetPrivateProfileString _
                                ("EcoSettings", "EcoIn", "", sb, sb.Capacity, strIniFile)
        strEcoIn = sb.ToString

        'データ転送用アプリケーション名
        GetPrivateProfileString _
                    ("EcoSettings", "EcoOut", "", sb, sb.Capacity, strIniFile)
        strEcoOut = sb.ToString

        'SCOPE名測情報格納先フォルダ拡張子
        GetPrivateProfileString _
            ("EcoSettings", "PesesInfoExtension", ".rtf", sb, sb.Capacity, strIniFile)
        PesesInfoExtension = sb.ToString

        'SCOPE名測情報格納先フォルダ
        GetPrivateProfileString _
            ("EcoSettings", "PesesInfoFolder", "", sb, sb.Capacity, strIniFile)
        PesesInfoFolder = sb.ToString

        'SCOPE名測情報表示位置 左座標
        GetPrivateProfileString _
            ("EcoSettings", "PesesInfoLeft", "0", sb, sb.Capacity, strIniFile)
        ' The "0" default keeps CInt from seeing an empty string when the key is absent, but a
        ' present, non-numeric value still throws.
        PesesInfoLeft = CInt(sb.ToString)

        'SCOPE名測情報表示位置 上座標
        GetPrivateProfileString _
            ("EcoSettings", "PesesInfoTop", "0", sb, sb.Capacity, strIniFile)
        PesesInfoTop = CInt(sb.ToString)

        'SCOPE名測情報表示位置 幅
        GetPrivateProfileString _
            ("EcoSettings", "PesesInfoWidth", "0", sb, sb.Capacity, strIniFile)
        PesesInfoWidth = CInt(sb.ToString)

        'SCOPE名測情報表示位置 高さ
        GetPrivateProfileString _
            ("EcoSettings", "PesesInfoHeight", "0", sb, sb.Capacity, strIniFile)
        PesesInfoHeight = CInt(sb.ToString)
    End Sub

    ''' <summary>
    ''' All settings are read immediately, so any parse failure surfaces as an exception from New.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        Class_Initialize_Renamed()
    End Sub

    ''' <summary>
    ''' Persists only the EcoSettings keys. MescMode, AutoMode and VAMode are read by the
    ''' constructor but never written here.
    ''' </summary>
    Public Sub WriteSettings()
        Dim strIniFile As String
        Dim strDir As String
        Dim strCommonAppData As String

        strIniFile = My.Application.Info.DirectoryPath & "\" & mcstrIniFileName
        'デフォルトフォルダの取得(ProgramFilesの場合のみ変更）
        Dim strRightPath As String
        strDir = My.Application.Info.DirectoryPath
        If strDir.IndexOf("\Program Files") > 0 Then
            strCommonAppData = System.Environment.GetFolderPath _
                                    (Environment.SpecialFolder.LocalApplicationData)
            strRightPath = ""
            If strCommonAppData <> "" Then
                strIniFile = strCommonAppData & "\" & "EfanPlan" & "\" & mcstrIniFileName
                ' Ensures the folder exists before the profile writes target it; CreateDirectory
                ' does nothing when the folder is already there.
                System.IO.Directory.CreateDirectory(strCommonAppData & "\" & "EfanPlan")
            End If
        End If

        'データ取込用アプリケーション名
        WritePrivateProfileString("EcoSettings", "EcoIn", strEcoIn, strIniFile)

        'データ転送用アプリケーション名
        WritePrivateProfileString("EcoSettings", "EcoOut", strEcoOut, strIniFile)

        'SCOPE名測情報格納先フォルダ拡張子
        WritePrivateProfileString("EcoSettings", "PesesInfoExtension", PesesInfoExtension, strIniFile)

        'SCOPE名測情報格納先フォルダ
        WritePrivateProfileString("EcoSettings", "PesesInfoFolder", PesesInfoFolder, strIniFile)

        'SCOPE名測情報表示位置 左座標
        WritePrivateProfileString("EcoSettings", "PesesInfoLeft", CStr(PesesInfoLeft), strIniFile)

        'SCOPE名測情報表示位置 上座標
        WritePrivateProfileString("EcoSettings", "PesesInfoTop", CStr(PesesInfoTop), strIniFile)

        'SCOPE名測情報表示位置 幅
        WritePrivateProfileString("EcoSettings", "PesesInfoWidth", CStr(PesesInfoWidth), strIniFile)

        'SCOPE名測情報表示位置 高さ
        WritePrivateProfileString("EcoSettings", "PesesInfoHeight", CStr(PesesInfoHeight), strIniFile)
    End Sub
End Class
