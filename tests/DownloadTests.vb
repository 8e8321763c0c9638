Imports System.Net
Imports System.Net.Sockets
Imports System.Threading.Tasks

''' <summary>Download Latest's Downloader_class against a server that the test runs on loopback.</summary>
<Collection("UI")>
Public Class DownloadTests
    Private Function FreePort() As Integer
        Dim oListener As New TcpListener(IPAddress.Loopback, 0)
        oListener.Start()
        Dim iPort As Integer = CType(oListener.LocalEndpoint, IPEndPoint).Port
        oListener.Stop()
        Return iPort
    End Function

    <Fact>
    Public Sub Download_SavesTheFileMovingTheProgressBar()
        Dim aInstaller As Byte() = Enumerable.Range(0, 100000).Select(Function(i) CByte(i Mod 251)).ToArray()
        Dim sUrl As String = "http://localhost:" & FreePort() & "/zips/Tools/MyRobocopy/"
        Using oServer As New HttpListener
            oServer.Prefixes.Add(sUrl)
            oServer.Start()
            Dim oServe As Task = Task.Run(Sub()
                                              Dim oContext As HttpListenerContext = oServer.GetContext()
                                              oContext.Response.ContentLength64 = aInstaller.Length
                                              oContext.Response.OutputStream.Write(aInstaller, 0, aInstaller.Length)
                                              oContext.Response.Close()
                                          End Sub)
            Dim oMain As frmMain = ShownMain()
            Dim sDestination As String = Path.Combine(NewFolder(), "MyRobocopy_Install.exe")
            File.WriteAllText(sDestination, "old installer")

            Dim oDownloader As New Downloader_class(sUrl & "MyRobocopy_Install.exe", sDestination, oMain.ProgressBar1, oMain.lblStatus, True, False, False)

            Assert.Equal(aInstaller, File.ReadAllBytes(sDestination))
            Assert.Equal(aInstaller.Length, oMain.ProgressBar1.Maximum)
            Assert.Equal(aInstaller.Length, oMain.ProgressBar1.Value)
            Assert.Equal("Download complete: " & sDestination, oMain.lblStatus.Text)
            Assert.True(oServe.Wait(5000))
        End Using
    End Sub

    <Fact>
    Public Sub Download_WithNoServerIsLoggedAndShownAndLeavesNoFile()
        Dim oMain As frmMain = ShownMain()
        Dim sDestination As String = Path.Combine(NewFolder(), "MyRobocopy_Install.exe")
        File.WriteAllText(sDestination, "old installer")

        Dim oDownloader As New Downloader_class("http://localhost:" & FreePort() & "/MyRobocopy_Install.exe", sDestination, oMain.ProgressBar1, oMain.lblStatus, True, False, False)

        Assert.False(File.Exists(sDestination))
        Assert.Contains("refused", oMain.lblStatus.Text)
        Assert.Contains("Downloader_class", File.ReadAllText(modError.sErrorLogFile))
    End Sub
End Class
