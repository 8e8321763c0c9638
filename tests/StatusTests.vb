Imports System.Reflection

''' <summary>The status window: robocopy's output lines reach its displays and Robocopy.log.</summary>
<Collection("UI")>
Public Class StatusTests
    Private Function Line(sText As String) As DataReceivedEventArgs
        Return CType(Activator.CreateInstance(GetType(DataReceivedEventArgs), BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, {sText}, Nothing), DataReceivedEventArgs)
    End Function

    <Fact>
    Public Sub OutputLines_ShowFolderFileAndProgressAndGoToTheLog()
        Dim oStatus As New frmStatus
        oStatus.Show()
        oStatus.TransferData("robocopy /data/in /data/out")
        Dim sFolder As String = Path.Combine("/data/in", "sub") & Path.DirectorySeparatorChar
        Dim sMarker As String = Guid.NewGuid().ToString("N") & ".txt"

        oStatus._DataReceivedEventHandler(Nothing, Line(vbTab & "  New Dir          2" & vbTab & sFolder))
        oStatus._DataReceivedEventHandler(Nothing, Line(vbTab & "    New File  " & vbTab & vbTab & "      12" & vbTab & sMarker))
        oStatus._DataReceivedEventHandler(Nothing, Line(" 42%"))
        oStatus._DataReceivedEventHandler(Nothing, Line(Nothing))

        Assert.Equal(sFolder, oStatus.TextBox2.Text)
        Assert.Equal(sMarker, oStatus.TextBox3.Text)
        Assert.Equal(42, oStatus.ProgressBar1.Value)
        Assert.Contains(vbTab & sMarker & Environment.NewLine & " 42%", File.ReadAllText(Path.Combine(My.Application.Info.DirectoryPath, "Robocopy.log")))
        oStatus.ExitButton.PerformClick()
        Assert.True(oStatus.IsDisposed)
    End Sub

    <Fact>
    Public Sub LoadTheForm_ReturnsWhenRobocopyCannotStart()
        Dim bCanceled As Boolean = True
        Dim iLogged As Integer = If(File.Exists(modError.sErrorLogFile), File.ReadAllText(modError.sErrorLogFile).Length, 0)
        Dim oStatus As New frmStatus
        Assert.False(oStatus.LoadTheForm("Docs", "robocopy /data/in /data/out", bCanceled, Nothing))
        Assert.False(bCanceled)
        Assert.True(oStatus.IsDisposed)
        Assert.Contains("TransferData", File.ReadAllText(modError.sErrorLogFile).Substring(iLogged))
    End Sub

    <Fact>
    Public Sub Cancel_StopsNoOtherRobocopyOnTheMachine()
        Dim sOther As String = Path.Combine(NewFolder(), "Robocopy")
        File.Copy("/bin/sleep", sOther)
        Dim oOther As Process = Process.Start(sOther, "30")
        Try
            Dim oStatus As New frmStatus
            oStatus.Show()
            oStatus.StartButton.Text = "Cancel"
            oStatus.StartButton.PerformClick()
            Assert.True(oStatus.IsDisposed)
            Assert.False(oOther.WaitForExit(500))
        Finally
            oOther.Kill()
        End Try
    End Sub
End Class
