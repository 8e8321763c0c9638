' Reads and writes key-value settings in an INI file through the Windows private-profile API,
' defaulting to Settings.ini in the program folder whenever the caller passes an empty path.
Option Strict On
Option Explicit On
Imports System.Runtime.InteropServices

Module modINI
    Private Declare Unicode Function WritePrivateProfileString Lib "kernel32" Alias "WritePrivateProfileStringW" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Integer
    Private Declare Unicode Function GetPrivateProfileString Lib "kernel32" Alias "GetPrivateProfileStringW" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As String, ByVal nSize As Integer, ByVal lpFileName As String) As Integer

    Public gsIniFilePath As String = My.Application.Info.DirectoryPath & "\Settings.ini"

    Public Sub WriteIni(ByVal Section As String, ByVal ParamName As String, ByVal ParamVal As String, Optional ByVal IniPath As String = "")
        If IniPath = "" Then
            IniPath = gsIniFilePath
        End If
        WritePrivateProfileString(Section, ParamName, ParamVal, IniPath)
    End Sub

    Public Function ReadIni(ByVal Section As String, ByVal ParamName As String, ByVal ParamDefault As String, Optional ByVal IniPath As String = "") As String
        Dim Worker As String
        Dim count As Integer
        If IniPath = "" Then
            IniPath = gsIniFilePath
        End If
        ' The API fills a caller-owned buffer, so a 1024-character string is preallocated; the
        ' returned count excludes the terminating null, and Left keeps just that many characters,
        ' e.g. a stored value True yields count 4 and returns True without trailing spaces.
        Worker = Space(1024)
        count = GetPrivateProfileString(Section, ParamName, ParamDefault, Worker, Len(Worker), IniPath)
        ReadIni = Left(Worker, count)
    End Function
End Module
