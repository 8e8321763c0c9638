' Appends a timestamped, multi-line error record to a text file beside the executable, giving
' every module one shared place to report caught exceptions. The caller supplies the source,
' routine, message and line number, and gets back whether the write succeeded.
Option Strict On
Option Explicit On

Module modError
    Public sErrorLogFile As String = My.Application.Info.DirectoryPath & "\ErrorLog.txt"

    ''' <summary>
    ''' Returns True only when the whole record reached the file. Any I/O failure is printed to the
    ''' debug output instead of raised, so a failed log write never disturbs the caller.
    ''' </summary>
    Public Function WriteToErrorLog(ByVal MyFormName As String, ByVal MyRoutine As String, ByVal sText As String, ByVal LineNumber As Integer) As Boolean
        ' PURPOSE: Write to the Error Log
        Dim MyAns As Boolean = False
        Try
            Dim sLogContents As String = ""
            sLogContents &= "Error Logged on " & Format(Now, "yyyy/MM/dd HH:mm:ss") & vbCrLf
            sLogContents &= "From FORM:" & vbTab & MyFormName & vbCrLf
            sLogContents &= "Routine: " & vbTab & MyRoutine & vbCrLf
            sLogContents &= "Line Number: " & vbTab & LineNumber & vbCrLf
            sLogContents &= "Error: " & vbTab & sText & vbCrLf
            sLogContents &= "===============================================================" & vbCrLf
            sLogContents &= " " & vbCrLf
            Dim oLogFile As System.IO.StreamWriter
            Dim oIO As New System.IO.FileInfo(sErrorLogFile)
            If oIO.Exists Then
                oLogFile = System.IO.File.AppendText(sErrorLogFile)
            Else
                oLogFile = System.IO.File.CreateText(sErrorLogFile)
            End If
            oLogFile.Write(sLogContents & vbCrLf)
            oLogFile.Flush()
            oLogFile.Close()
            oLogFile = Nothing
            MyAns = True
        Catch ex As Exception
            Debug.Print(ex.Message)
            MyAns = False
        End Try
        WriteToErrorLog = MyAns
    End Function
End Module
