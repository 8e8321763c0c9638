Option Explicit On
Imports System.Runtime.InteropServices

Module modDownloadFolder
    ''' <summary>
    ''' Flags for SetWindowPos that keep the window's current size and position.
    ''' </summary>
    Public Const SWP_NOSIZE = &H1
    Public Const SWP_NOMOVE = &H2

    Declare Auto Function SetWindowPos Lib "user32.dll" (ByVal hWnd As System.IntPtr, ByVal hWndInsertAfter As System.IntPtr, ByVal X As Integer, ByVal Y As Integer, ByVal cx As Integer, ByVal cy As Integer, ByVal uFlags As Integer) As Boolean

    <DllImport("Shell32.dll")>
    Private Function SHGetKnownFolderPath(
   <MarshalAs(UnmanagedType.LPStruct)> ByVal rfid As Guid,
   ByVal dwFlags As UInteger,
   ByVal hToken As IntPtr,
   ByRef pszPath As IntPtr) As Integer
    End Function

    Function GetDownloadsFolder() As String
        Dim downloadFolder As String = ""
        ' Known-folder ID for the user's Downloads folder.
        Dim downloadsGuid = New Guid("{374DE290-123F-4565-9164-39C4925E467B}")
        Dim pathPtr As IntPtr = New IntPtr()

        ' Zero means success, and the path buffer is then allocated by the shell and must be freed
        ' with FreeCoTaskMem. On failure an empty string is returned.
        If SHGetKnownFolderPath(downloadsGuid, 0, IntPtr.Zero, pathPtr) = 0 Then
            downloadFolder = Marshal.PtrToStringUni(pathPtr)
            Marshal.FreeCoTaskMem(pathPtr)
        End If

        Return downloadFolder
    End Function

End Module
