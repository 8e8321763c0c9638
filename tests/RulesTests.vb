''' <summary>The rules the jobs rest on: the robocopy command, path helpers, numbers, the save cap, the error log.</summary>
<Collection("UI")>
Public Class RulesTests
    Private Function Command(ParamArray aChanges() As String) As String
        Dim oRow As ListViewItem = JobRow("Docs", "/in", "/out")
        For i As Integer = 0 To aChanges.Length - 1 Step 2
            oRow.SubItems(CInt(aChanges(i))).Text = aChanges(i + 1)
        Next
        Return BuildRoboCommandFromListeItem(oRow, "/logs/Docs.txt")
    End Function

    <Theory>
    <InlineData("C", "False", "True", "/in /out /COPY")>
    <InlineData("C", "True", "False", "/in /out /S /COPY")>
    <InlineData("M", "False", "True", "/in /out /MOV /COPY")>
    <InlineData("M", "True", "True", "/in /out /MOVE /E /COPY")>
    <InlineData("M", "True", "False", "/in /out /MOV /S /COPY")>
    <InlineData("T", "False", "True", "/in /out /CREATE /COPY")>
    <InlineData("T", "True", "True", "/in /out /CREATE /E /COPY")>
    <InlineData("X", "True", "True", "/in /out /COPY")>
    Public Sub Command_ModeAndSubfolderSwitches(sMode As String, sSubs As String, sEmpty As String, sStart As String)
        Assert.StartsWith(sStart & ":", Command("3", sMode, "4", sSubs, "5", sEmpty))
    End Sub

    <Fact>
    Public Sub Command_FlagsFiltersQuotesAndLog()
        Assert.Equal("""/my in"" /out /E /COPY:DATSOU /PURGE /IS /IT /XC /XN /MAX:1024 /MIN:10 /MAXAGE:30 /MINAGE:2 /MAXLAD:1E+07 /MINLAD:5 /R:1 /W:1  /XJ  /TEE /LOG:/logs/Docs.txt",
                     Command("1", "/my in", "9", "True", "10", "True", "11", "True", "12", "False", "13", "True", "14", "True", "15", "True", "16", "True", "17", "False",
                             "18", "True", "19", "1024", "20", "True", "21", "10", "22", "True", "23", "30", "24", "True", "25", "2",
                             "26", "True", "27", "10000000", "28", "True", "29", "5"))
        Assert.Equal("/in /out /E /DCOPY:T /XO /R:1 /W:1  /XJ  /TEE /LOG:/logs/Docs.txt", Command("6", "False", "7", "False", "8", "False"))
    End Sub

    <Fact>
    Public Sub Command_BadRowGivesNothingAndIsLogged()
        Assert.Equal("", Command("4", "maybe"))
        Assert.Contains("BuildRoboCommandFromListeItem", File.ReadAllText(modError.sErrorLogFile))
    End Sub

    <Fact>
    Public Sub PathHelpers_QuoteWhenSpacedAndEndWithOneBackslash()
        Assert.Equal("""C:\My Files""", DoubleQuoteMyPath("""C:\My Files"""))
        Assert.Equal("C:\Data", DoubleQuoteMyPath("C:\""Data"""))
        Assert.Equal("", DoubleQuoteMyPath(Nothing))
        Assert.Equal("C:\Data\", BackSlashMyPath("C:\Data"))
        Assert.Equal("C:\Data\", BackSlashMyPath("C:\Data\"))
        Assert.Equal("", BackSlashMyPath(""))
    End Sub

    <Fact>
    Public Sub MakeZeroIfNull_GivesTheNumberOrTheDefault()
        Assert.Equal(12.5, MakeZeroIfNull("12.5"))
        Assert.Equal(7, MakeZeroIfNull("abc", 7))
        Assert.Equal(7, MakeZeroIfNull(Nothing, 7))
    End Sub

    <Fact>
    Public Sub Save_KeepsTheFirst50RowsAndSkipsMinusOneRows()
        Dim oMain As frmMain = ShownMain()
        For i As Integer = 1 To 80
            oMain.ListView1.Items.Add(JobRow(If(i = 2, "-1", "job" & i), "/s", "/t"))
        Next
        Dim sFile As String = Path.Combine(NewFolder(), "jobs.xml")
        Assert.True(ListViewToXML(oMain.ListView1, sFile, "jobs"))
        Assert.True(XMLToListView(oMain.ListView1, sFile))
        Assert.Equal(49, oMain.ListView1.Items.Count)
        Assert.Equal("job50", oMain.ListView1.Items(48).Text)
    End Sub

    <Fact>
    Public Sub ErrorLog_AppendsAnEntryForEveryCaughtError()
        Dim iBefore As Integer = If(File.Exists(modError.sErrorLogFile), File.ReadAllText(modError.sErrorLogFile).Split("="c).Length, 0)
        Dim oList As New ListView
        oList.Items.Add("kept")
        Assert.False(XMLToListView(oList, Path.Combine(NewFolder(), "missing.xml")))
        Assert.Equal("kept", oList.Items(0).Text)
        Dim sLog As String = File.ReadAllText(modError.sErrorLogFile)
        Assert.EndsWith("From FORM:" & vbTab & "modXML" & vbCrLf & "Routine: " & vbTab & "XMLToListView" & vbCrLf,
                        sLog.Substring(0, sLog.LastIndexOf("Line Number:", StringComparison.Ordinal)))
        Assert.True(sLog.Split("="c).Length > iBefore)
    End Sub
End Class
