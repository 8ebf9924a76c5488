' Loads mode strings, a VA mode flag, and the folder, extension, position and size for an
' evaluation-result form from the file "Mesc.ctl". The values come from sections "Settings" and
' "EcoSettings" through shared Kernel32 profile wrappers. The constructor reads all fields once.
' WriteSettings saves only the EcoSettings keys, so MescMode, AutoMode and VAMode come solely from
' the file's Settings section. The file's folder follows the same Program Files redirect rule on
' both read and write.
Option Strict Off
Option Explicit On

Imports System.Text

Friend Class Mesc

#Region "定数"

    Const mcstrIniFileName As String = "Mesc.ctl" 'iniファイル名

#End Region

#Region "パブリック変数"

    Public MescMode As String       '機器有り無し
    Public AutoMode As String       '部品分解機器発注
    Public strEcoIn As String       'EcoIn ○有り ×無し
    Public strEcoOut As String      'EcoOut ○有り ×無し
    ''' <summary>
    ''' When the file gives no value, the constructor chooses this from the current month instead of
    ''' using a fixed default.
    ''' </summary>
    Public VAMode As Short           '0:ノーマル 1:VA
    ''' <summary>
    ''' Defaults to ".rtf" when the key is absent.
    ''' </summary>
    Public PesesInfoExtension As String '評価結果拡張子
    Public PesesInfoFolder As String    '評価結果フォルダ名
    ''' <summary>
    ''' Stored as text and converted back implicitly, so non-numeric text makes the constructor
    ''' throw.
    ''' </summary>
    Public PesesInfoLeft As Integer     '評価結果フォームの位置(左)
    Public PesesInfoTop As Integer      '評価結果フォームの位置(上)
    Public PesesInfoWidth As Integer    '評価結果フォームの位置(幅)
    Public PesesInfoHeight As Integer   '評価結果フォームの位置(高さ)
#End Region

#Region "Win32API呼び出し宣言（変更しない）"

    ''' <summary>
    ''' The file is kept in Shift_JIS (the ANSI code page), for this write and the read below
    ''' alike. Text outside that code page may not survive a write and re-read.
    ''' </summary>
    Shared Function WritePrivateProfileString(ByVal lpAppName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Integer
        ' A shared pass-through to the Kernel32 call. WriteSettings passes Integers as lpString,
        ' and Option Strict Off turns them into text before this call.
        Return WinApi.Kernel32.WritePrivateProfileString(lpAppName, lpKeyName, lpString, lpFileName)
    End Function
    Shared Function GetPrivateProfileString(ByVal lpAppName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As StringBuilder, ByVal nSize As Integer, ByVal lpFileName As String) As Integer
        ' Returns the number of characters copied into lpReturnedString. The constructor only
        ' keeps that count in intRetCode.
        Return WinApi.Kernel32.GetPrivateProfileString(lpAppName, lpKeyName, lpDefault, lpReturnedString, nSize, lpFileName)
    End Function
    Declare Auto Function GetPrivateProfileInt Lib "KERNEL32.DLL" Alias "GetPrivateProfileInt" (ByVal lpAppName As String, ByVal lpKeyName As String, ByVal nDefault As Integer, ByVal lpFileName As String) As Integer

#End Region

    ''' <summary>
    ''' Reads "Settings" and then "EcoSettings" into the public fields through one shared
    ''' 255-character buffer. Each ToString must follow its own call, because the next call
    ''' overwrites the buffer.
    ''' </summary>
    Private Sub Class_Initialize_Renamed()

        Dim intRetCode As Integer
        Dim stsIniFile As String = My.Application.Info.DirectoryPath & "\" & mcstrIniFileName
        Dim stsPath As String = My.Application.Info.DirectoryPath
        ' Same rule as WriteSettings. A path such as "C:\Program Files\EFan" (a match at index 2)
        ' moves the file to <LocalApplicationData>\EfanPlan\Mesc.ctl.
        If stsPath.IndexOf("\Program Files") > 0 Then
            Dim MyDoc As String = System.Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData)

            Dim Filename As String = ""
            If MyDoc <> "" Then
                stsIniFile = MyDoc + "\EfanPlan\" & mcstrIniFileName
            End If
        End If

        Dim strBuf As New System.Text.StringBuilder()
        strBuf.Capacity = 255

        intRetCode = GetPrivateProfileString("Settings", "MESC", "", strBuf, strBuf.Capacity, stsIniFile)
        MescMode = strBuf.ToString

        intRetCode = GetPrivateProfileString("Settings", "APT", "", strBuf, strBuf.Capacity, stsIniFile)
        AutoMode = strBuf.ToString

        ' An empty VA value, from either a missing key or a blank entry, is treated as unset
        ' rather than as zero.
        GetPrivateProfileString("Settings", "VA", "", strBuf, strBuf.Capacity, stsIniFile)
        If strBuf.ToString = "" Then
            ' The fixed-width, zero-padded year/month text makes an ordinary string comparison
            ' follow calendar order. A month before the cutoff sorts lower and gives 0; the cutoff
            ' month or any later one gives 1.
            Dim stsNowDate As String = Format(My.Computer.Clock.LocalTime, "yyyy/MM")
            If stsNowDate < "2013/04" Then
                VAMode = 0
            Else
                VAMode = 1
            End If
        Else
            ' Non-empty text goes through CInt and is narrowed to Short, so it must be numeric and
            ' within Short's range.
            VAMode = CInt(strBuf.ToString)
        End If

        GetPrivateProfileString("EcoSettings", "EcoIn", "", strBuf, strBuf.Capacity, stsIniFile)
        strEcoIn = strBuf.ToString

        GetPrivateProfileString("EcoSettings", "EcoOut", "", strBuf, strBuf.Capacity, stsIniFile)
        strEcoOut = strBuf.ToString

        GetPrivateProfileString("EcoSettings", "PesesInfoExtension", ".rtf", strBuf, strBuf.Capacity, stsIniFile)
        PesesInfoExtension = strBuf.ToString

        GetPrivateProfileString("EcoSettings", "PesesInfoFolder", "", strBuf, strBuf.Capacity, stsIniFile)
        PesesInfoFolder = strBuf.ToString

        GetPrivateProfileString("EcoSettings", "PesesInfoLeft", "0", strBuf, strBuf.Capacity, stsIniFile)
        PesesInfoLeft = strBuf.ToString

        GetPrivateProfileString("EcoSettings", "PesesInfoTop", "0", strBuf, strBuf.Capacity, stsIniFile)
        PesesInfoTop = strBuf.ToString

        GetPrivateProfileString("EcoSettings", "PesesInfoWidth", "0", strBuf, strBuf.Capacity, stsIniFile)
        PesesInfoWidth = strBuf.ToString

        GetPrivateProfileString("EcoSettings", "PesesInfoHeight", "0", strBuf, strBuf.Capacity, stsIniFile)
        PesesInfoHeight = strBuf.ToString

    End Sub

    ''' <summary>
    ''' Writes only the eight EcoSettings keys. The Settings keys read by the constructor are left
    ''' as they are in the file.
    ''' </summary>
    Public Sub WriteSettings()
        Dim stsIniFile As String = My.Application.Info.DirectoryPath & "\" & mcstrIniFileName
        Dim stsPath As String = My.Application.Info.DirectoryPath
        If stsPath.IndexOf("\Program Files") > 0 Then
            Dim MyDoc As String = System.Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData)

            Dim Filename As String = ""
            If MyDoc <> "" Then
                stsIniFile = MyDoc + "\EfanPlan\" & mcstrIniFileName
                ' The folder is created before writing so that the first save works on a fresh
                ' profile. An existing folder is left as it is.
                System.IO.Directory.CreateDirectory(MyDoc + "\EfanPlan")
            End If
        End If
        WritePrivateProfileString("EcoSettings", "EcoIn", strEcoIn, stsIniFile)
        WritePrivateProfileString("EcoSettings", "EcoOut", strEcoOut, stsIniFile)
        WritePrivateProfileString("EcoSettings", "PesesInfoExtension", PesesInfoExtension, stsIniFile)
        WritePrivateProfileString("EcoSettings", "PesesInfoFolder", PesesInfoFolder, stsIniFile)
        ' The Integer positions are passed where a string is expected and become decimal text; for
        ' example, 120 is stored as "120".
        WritePrivateProfileString("EcoSettings", "PesesInfoLeft", PesesInfoLeft, stsIniFile)
        WritePrivateProfileString("EcoSettings", "PesesInfoTop", PesesInfoTop, stsIniFile)
        WritePrivateProfileString("EcoSettings", "PesesInfoWidth", PesesInfoWidth, stsIniFile)
        WritePrivateProfileString("EcoSettings", "PesesInfoHeight", PesesInfoHeight, stsIniFile)
    End Sub

    ''' <summary>
    ''' Loads everything at construction. Later changes to the file are not picked up by this
    ''' instance.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Call Class_Initialize_Renamed()
    End Sub

End Class
