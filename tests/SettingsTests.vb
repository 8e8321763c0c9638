''' <summary>The Settings dialog and Settings.ini, through modINI and the kernel32 stand-in.</summary>
<Collection("UI")>
Public Class SettingsTests
    Private Sub ResetSettings()
        modMain.gbAutoLoadJob = False
        modMain.gbAutoRunJob = False
        modMain.gbOpenTextLogAfterEveryJob = False
        modMain.gsAutoLoadJob = ""
    End Sub

    <Fact>
    Public Sub SettingsDialog_OkSavesTheFourKeysThatTheNextStartReads()
        Dim oMain As frmMain = ShownMain()
        WhenOpen(Function(f) TypeOf f Is frmSettings,
                 Sub(f)
                     Dim oSettings = DirectCast(f, frmSettings)
                     oSettings.chkAutoLoad.Checked = True
                     oSettings.chkAutoRun.Checked = True
                     oSettings.chkOpenTextLogAfterEachJob.Checked = True
                     oSettings.txtJobToLoad.Text = "/jobs/my jobs.xml"
                     oSettings.cmdOK.PerformClick()
                 End Sub)
        oMain.cmdSettings.PerformClick()
        Try
            Assert.Equal({"[Settings]", "gbAutoLoadJob=True", "gbAutoRunJob=True", "gsAutoLoadJob=/jobs/my jobs.xml", "gbOpenTextLogAfterEveryJob=True"},
                         File.ReadAllLines(modINI.gsIniFilePath))
            ResetSettings()
            Assert.True(LoadProgramSettings())
            Assert.True(modMain.gbAutoLoadJob AndAlso modMain.gbAutoRunJob AndAlso modMain.gbOpenTextLogAfterEveryJob)
            Assert.Equal("/jobs/my jobs.xml", modMain.gsAutoLoadJob)
        Finally
            ResetSettings()
            File.Delete(modINI.gsIniFilePath)
        End Try
    End Sub

    <Fact>
    Public Sub Ini_MissingKeysGiveTheDefaultAndWritesReplaceTheValue()
        Dim sIni As String = Path.Combine(NewFolder(), "my settings.ini")
        Assert.Equal("fallback", ReadIni("Settings", "nothing", "fallback", sIni))
        WriteIni("Settings", "key", "first", sIni)
        WriteIni("Other", "key", "other", sIni)
        WriteIni("Settings", "key", "second", sIni)
        WriteIni("Settings", "added", "x", sIni)
        Assert.Equal({"[Settings]", "key=second", "added=x", "[Other]", "key=other"}, File.ReadAllLines(sIni))
        Assert.Equal("second", ReadIni("Settings", "key", "", sIni))
        Assert.Equal("fallback", ReadIni("Missing", "key", "fallback", sIni))
    End Sub

    <Fact>
    Public Sub Start_WithAnUnreadableSettingIsLoggedAndTheWindowStillOpens()
        File.WriteAllLines(modINI.gsIniFilePath, {"[Settings]", "gbAutoRunJob=True", "gbAutoLoadJob=yes"})
        Try
            Dim oMain As New frmMain
            oMain.Show()
            Assert.True(oMain.Visible)
            Assert.False(LoadProgramSettings())
            Assert.False(modMain.gbAutoLoadJob)
            Assert.Contains("LoadProgramSettings", File.ReadAllText(modError.sErrorLogFile))
        Finally
            ResetSettings()
            File.Delete(modINI.gsIniFilePath)
        End Try
    End Sub
End Class
