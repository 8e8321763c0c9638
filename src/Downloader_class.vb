Option Explicit On

Imports System.IO
Imports System.Net

''' <summary>
''' Downloads one file while the caller waits, moving a progress bar with the bytes received
''' and telling in a status label what it is doing. The download has finished when the
''' constructor returns.
''' </summary>
Public Class Downloader_class
    Private msModuleName As String = "Downloader_class"

    ''' <param name="bOverwrite">Deletes a file already at sDestination before downloading.</param>
    ''' <param name="bShowMessageWhenDone">Tells the user with a message box when the download has finished.</param>
    ''' <param name="bKeepPartialFile">Keeps what was received when the download fails.</param>
    Public Sub New(ByVal sURL As String, ByVal sDestination As String, ByVal oProgressBar As ToolStripProgressBar, ByVal oStatusLabel As ToolStripStatusLabel,
                   ByVal bOverwrite As Boolean, ByVal bShowMessageWhenDone As Boolean, ByVal bKeepPartialFile As Boolean)
        Try
            If bOverwrite AndAlso File.Exists(sDestination) Then
                File.Delete(sDestination)
            End If
            oStatusLabel.Text = "Downloading " & sURL
            Application.DoEvents()
            Using oResponse As WebResponse = WebRequest.Create(sURL).GetResponse()
                oProgressBar.Maximum = CInt(Math.Max(oResponse.ContentLength, 1))
                oProgressBar.Value = 0
                Using oStream As Stream = oResponse.GetResponseStream(), oFile As FileStream = File.Create(sDestination)
                    Dim aBuffer(8191) As Byte
                    Dim iRead As Integer = oStream.Read(aBuffer, 0, aBuffer.Length)
                    Do While iRead > 0
                        oFile.Write(aBuffer, 0, iRead)
                        oProgressBar.Value = CInt(Math.Min(oFile.Length, oProgressBar.Maximum))
                        Application.DoEvents()
                        iRead = oStream.Read(aBuffer, 0, aBuffer.Length)
                    Loop
                End Using
            End Using
            oStatusLabel.Text = "Download complete: " & sDestination
            If bShowMessageWhenDone Then
                MsgBox(oStatusLabel.Text)
            End If
        Catch ex As Exception
            oStatusLabel.Text = ex.Message
            WriteToErrorLog(msModuleName, "New", ex.Message, Erl())
            If Not bKeepPartialFile AndAlso File.Exists(sDestination) Then
                File.Delete(sDestination)
            End If
        End Try
    End Sub
End Class
