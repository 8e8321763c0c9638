' Holds the program's shared globals and persists the auto-load, auto-run and open-log options to
' the Settings section of the INI file, logging failures through the error module.
' LoadProgramSettings and SaveProgramSettings are symmetric: booleans are written with CStr and
' read back with CBool, so the text True or False round-trips. It also supplies a numeric coercion
' helper, a column index enumeration and cursor helpers for forms.
Option Explicit On
Option Strict On

Module modMain
    Private msModuleName As String = "modMain"

    Public gsXmlFile As String = My.Application.Info.DirectoryPath & "\Jobs.xml"
    Public gbOkToClose As Boolean = True
    Public bCancelCopy As Boolean = False
    Public giProcessID As Integer = -1
    Public JobFolder As String = My.Application.Info.DirectoryPath & "\Jobs"
    Public msTargetForDownloadUpdateFile As String = "c:\Zaldatia\Temp\MyRobocopy_Update.exe"

    Public gsAutoLoadJob As String = ""
    Public gbAutoLoadJob As Boolean = False
    Public gbAutoRunJob As Boolean = False
    Public gbOpenTextLogAfterEveryJob As Boolean = False

    Public Function LoadProgramSettings() As Boolean
        LoadProgramSettings = False
        Try
            ' Each default is CStr(False), i.e. the text False, so a missing key yields False; a
            ' value that CBool cannot parse, such as yes, throws, the remaining settings keep
            ' their prior values and the function returns False.
            gbAutoLoadJob = CBool(modINI.ReadIni("Settings", "gbAutoLoadJob", CStr(False)))
            gbAutoRunJob = CBool(modINI.ReadIni("Settings", "gbAutoRunJob", CStr(False)))
            gbOpenTextLogAfterEveryJob = CBool(modINI.ReadIni("Settings", "gbOpenTextLogAfterEveryJob", CStr(False)))
            gsAutoLoadJob = modINI.ReadIni("Settings", "gsAutoLoadJob", "")
            Return True
        Catch ex As Exception
            Call modError.WriteToErrorLog(msModuleName, "LoadProgramSettings", ex.Message, Erl())
        End Try
        Return False
    End Function

    Public Function SaveProgramSettings() As Boolean
        SaveProgramSettings = False
        Try
            Call modINI.WriteIni("Settings", "gbAutoLoadJob", CStr(gbAutoLoadJob))
            Call modINI.WriteIni("Settings", "gbAutoRunJob", CStr(gbAutoRunJob))
            Call modINI.WriteIni("Settings", "gsAutoLoadJob", gsAutoLoadJob)
            Call modINI.WriteIni("Settings", "gbOpenTextLogAfterEveryJob", CStr(gbOpenTextLogAfterEveryJob))
            Return True
        Catch ex As Exception
            Call modError.WriteToErrorLog(msModuleName, "SaveProgramSettings", ex.Message, Erl())
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Returns the value as a Double when IsNumeric accepts it, otherwise the fallback: 12.5 gives
    ''' 12.5, while abc or Nothing give ValueIfNull, which defaults to 0.
    ''' </summary>
    Public Function MakeZeroIfNull(ByVal oValue As Object, Optional ByVal ValueIfNull As Double = 0) As Double
        MakeZeroIfNull = 0
        Try
            If IsNumeric(oValue) Then
                MakeZeroIfNull = CDbl(oValue)
            Else
                MakeZeroIfNull = ValueIfNull
            End If
        Catch MyError As Exception
            Debug.Print(MyError.Message)
            MakeZeroIfNull = 0
        End Try
    End Function

    ''' <summary>
    ''' Members run contiguously from 0 to 30, so each one can be used directly as a zero-based
    ''' column index.
    ''' </summary>
    Public Enum Col_e
        JobName = 0
        Source = 1
        Target = 2
        CopyOption = 3
        SubDirectories = 4
        IncludeEmptyDirectories = 5
        Flag_Data = 6
        Flag_Attributes = 7
        Flag_Timestamps = 8
        Flag_NTFS = 9
        Flag_Owner = 10
        Flag_Auditing = 11
        Flag_Dir_Timestamps = 12
        Flag_Purge = 13
        Flag_IncludeSameFile = 14
        Flag_ExcludeChangedFiles = 15
        Flag_ExcludeNewerFiles = 16
        Flag_ExcludeOlderFiles = 17
        FSO_MaxFileSize = 18
        FSO_MaxFileSizeValue = 19
        FSO_MinFileSize = 20
        FSO_MinFileSizeValue = 21
        FSO_MaxDays = 22
        FSO_MaxDaysValue = 23
        FSO_MinDays = 24
        FSO_MinDaysValue = 25
        FSO_MaxLastAccess = 26
        FSO_MaxLastAccessValue = 27
        FSO_MinLastAccess = 28
        FSO_MinLastAccessValue = 29
        FSO_Threads = 30
    End Enum


    ''' <summary>
    ''' Any exception from setting the cursor is discarded, so callers can use this and MouseGo
    ''' around long work without their own error handling.
    ''' </summary>
    Public Sub MouseWait(ByRef MyForm As Form)
        ' shows the wait cursor
        Try
            MyForm.Cursor = Cursors.WaitCursor
        Catch ex As Exception

        End Try
    End Sub

    Public Sub MouseGo(ByRef MyForm As Form)
        ' puts the arrow back to the mouse position
        Try
            MyForm.Cursor = Cursors.Default
        Catch ex As Exception

        End Try
    End Sub
End Module
