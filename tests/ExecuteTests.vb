''' <summary>
''' Running jobs through frmMain's own execute, with the robocopy and notepad stand-ins on PATH:
''' execute all, execute selected, abort, open logs, auto-run at start, close while copying.
''' </summary>
<Collection("UI")>
Public Class ExecuteTests
    Private ReadOnly msFolder As String = NewFolder()

    ''' <summary>A source folder: a.txt (6 bytes), big.bin (5000 bytes), sub/b.txt and an empty folder.</summary>
    Private Function MakeSource(sName As String) As String
        Dim sSource As String = Path.Combine(msFolder, sName)
        Directory.CreateDirectory(Path.Combine(sSource, "sub"))
        Directory.CreateDirectory(Path.Combine(sSource, "empty"))
        File.WriteAllText(Path.Combine(sSource, "a.txt"), "hello!")
        File.WriteAllBytes(Path.Combine(sSource, "big.bin"), New Byte(4999) {})
        File.WriteAllText(Path.Combine(sSource, "sub", "b.txt"), "b")
        Return sSource
    End Function

    Private Function Tree(sFolder As String) As String()
        If Not Directory.Exists(sFolder) Then Return {}
        Return Directory.GetFileSystemEntries(sFolder, "*", SearchOption.AllDirectories).Select(Function(p) p.Substring(sFolder.Length + 1)).OrderBy(Function(p) p).ToArray()
    End Function

    Private Function Colours(oMain As frmMain) As Color()
        Return oMain.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) i.BackColor).ToArray()
    End Function

    Private Function LogsOf(sJob As String) As String()
        Return Directory.GetFiles(Path.Combine(My.Application.Info.DirectoryPath, "Logs"), sJob & "_*.txt")
    End Function

    Private Function AddJob(oMain As frmMain, sName As String, sSource As String) As ListViewItem
        Return oMain.ListView1.Items.Add(JobRow(sName, sSource, Path.Combine(msFolder, sName & "-out")))
    End Function

    <Fact>
    Public Sub ExecuteAll_RunsEveryJobAndLogsEach()
        Dim oMain As frmMain = ShownMain()
        Dim oCopy As ListViewItem = AddJob(oMain, "copy" & Guid.NewGuid().ToString("N"), MakeSource("copy"))
        oCopy.SubItems(Col_e.FSO_MaxFileSize).Text = "True"
        oCopy.SubItems(Col_e.FSO_MaxFileSizeValue).Text = "1000"
        Dim oMove As ListViewItem = AddJob(oMain, "move" & Guid.NewGuid().ToString("N"), MakeSource("move"))
        oMove.SubItems(Col_e.CopyOption).Text = "M"
        oMove.SubItems(Col_e.SubDirectories).Text = "False"

        oMain.cmdExecute.PerformClick()

        Assert.Equal({"a.txt", "empty", "sub", Path.Combine("sub", "b.txt")}, Tree(oCopy.SubItems(2).Text))
        Assert.Equal({"a.txt", "big.bin"}, Tree(oMove.SubItems(2).Text))
        Assert.Equal({"empty", "sub", Path.Combine("sub", "b.txt")}, Tree(oMove.SubItems(1).Text))
        Assert.Equal({Color.LightGreen, Color.LightGreen}, Colours(oMain))
        Assert.Equal("Finished Executing Jobs", oMain.lblStatus.Text)
        Assert.Contains("New File", File.ReadAllText(Assert.Single(LogsOf(oCopy.Text))))
        Assert.Single(LogsOf(oMove.Text))
    End Sub

    <Fact>
    Public Sub ExecuteSelected_RunsOnlyTheSelectedJob()
        Dim oMain As frmMain = ShownMain()
        Dim oSkipped As ListViewItem = AddJob(oMain, "skipped", MakeSource("skipped"))
        Dim oChosen As ListViewItem = AddJob(oMain, "chosen", MakeSource("chosen"))
        oChosen.Selected = True

        oMain.cmdExecuteSelected.PerformClick()

        Assert.False(Directory.Exists(oSkipped.SubItems(2).Text))
        Assert.Contains("a.txt", Tree(oChosen.SubItems(2).Text))
        Assert.Equal({SystemColors.Window, Color.LightGreen}, Colours(oMain))
    End Sub

    <Fact>
    Public Sub Abort_StopsTheRunningRobocopyAndTheList()
        Dim oMain As frmMain = ShownMain()
        Dim oFirst As ListViewItem = AddJob(oMain, "first", MakeSource("first"))
        Dim oSecond As ListViewItem = AddJob(oMain, "second", MakeSource("second"))
        ' A robocopy that says it has started, then makes its target only after a second, so that
        ' Abort comes while it runs.
        Dim sSlow As String = Path.Combine(msFolder, "slow")
        Directory.CreateDirectory(sSlow)
        File.WriteAllText(Path.Combine(sSlow, "robocopy.exe"), "#!/bin/sh" & vbLf & "touch ""$2.started""" & vbLf & "sleep 1" & vbLf & "mkdir ""$2""" & vbLf)
        Process.Start("chmod", "+x " & Path.Combine(sSlow, "robocopy.exe")).WaitForExit()
        Dim sPath As String = Environment.GetEnvironmentVariable("PATH")
        Environment.SetEnvironmentVariable("PATH", sSlow & ":" & sPath)
        WhenOpen(Function(f) f Is oMain AndAlso File.Exists(oFirst.SubItems(2).Text & ".started"), Sub(f) oMain.cmdAbort.PerformClick())
        Try
            oMain.cmdExecute.PerformClick()
        Finally
            Environment.SetEnvironmentVariable("PATH", sPath)
        End Try
        Threading.Thread.Sleep(1500)

        Assert.Equal({Color.Yellow, SystemColors.Window}, Colours(oMain))
        Assert.False(Directory.Exists(oFirst.SubItems(2).Text))
        Assert.False(Directory.Exists(oSecond.SubItems(2).Text))
        Assert.Equal("Aborted", oMain.lblStatus.Text)
    End Sub

    <Fact>
    Public Sub OpenLogSetting_OpensEachLogAndGoesOnWithTheList()
        Dim oMain As frmMain = ShownMain()
        AddJob(oMain, "one", MakeSource("one"))
        AddJob(oMain, "two", MakeSource("two"))
        modMain.gbOpenTextLogAfterEveryJob = True
        Try
            oMain.cmdExecute.PerformClick()
        Finally
            modMain.gbOpenTextLogAfterEveryJob = False
        End Try
        Assert.Equal({Color.LightGreen, Color.LightGreen}, Colours(oMain))
    End Sub

    <Fact>
    Public Sub Start_AutoLoadsTheJobFileAndRunsIt()
        Dim oSaved As frmMain = ShownMain()
        Dim oJob As ListViewItem = AddJob(oSaved, "auto", MakeSource("auto"))
        Dim sJobFile As String = Path.Combine(msFolder, "auto.xml")
        ListViewToXML(oSaved.ListView1, sJobFile, "jobs")
        modMain.gbAutoLoadJob = True
        modMain.gbAutoRunJob = True
        modMain.gsAutoLoadJob = sJobFile
        Assert.True(SaveProgramSettings())

        Dim oMain As New frmMain
        oMain.Show()
        File.Delete(modINI.gsIniFilePath)

        Assert.True(oMain.ListView1.Items(0).Checked)
        Assert.Equal({Color.LightGreen}, Colours(oMain))
        Assert.Contains("a.txt", Tree(oJob.SubItems(2).Text))
    End Sub

    <Fact>
    Public Sub CloseWhileCopying_KeepOpenLetsTheListFinish()
        Dim oMain As frmMain = ShownMain()
        AddJob(oMain, "kept", MakeSource("kept"))
        WhenOpen(Function(f) TypeOf f Is frmClosing,
                 Sub(f)
                     Dim oClosing = DirectCast(f, frmClosing)
                     oClosing.rbKeepOpenAndContinueCopy.Checked = True
                     oClosing.cmdSelect.PerformClick()
                 End Sub)
        WhenOpen(Function(f) f Is oMain AndAlso oMain.ListView1.Items(0).BackColor = Color.Yellow, Sub(f) f.Close())

        oMain.cmdExecute.PerformClick()

        Assert.False(oMain.IsDisposed)
        Assert.Equal({Color.LightGreen}, Colours(oMain))
        Assert.True(modMain.gbOkToClose)
    End Sub
End Class
