''' <summary>The job list jobs: start, add, edit, delete, save and load, show command, colours.</summary>
<Collection("UI")>
Public Class JobListTests
    <Fact>
    Public Sub Start_ShowsThe31ColumnListAndMakesTheJobsFolder()
        If Directory.Exists(modMain.JobFolder) Then Directory.Delete(modMain.JobFolder, True)
        Dim oMain As frmMain = ShownMain()
        Assert.Equal(31, oMain.ListView1.Columns.Count)
        Assert.Equal("FSO_Threads", oMain.ListView1.Columns(30).Text)
        Assert.True(Directory.Exists(modMain.JobFolder))
        Assert.StartsWith("MyRobocopy, v.", oMain.Text)
    End Sub

    <Fact>
    Public Sub Add_EmptyFieldsTurnPinkThenTheFilledJobIsAddedWithDefaults()
        Dim oMain As frmMain = ShownMain()
        Dim aPinks As New List(Of Color)
        WhenOpen(Function(f) TypeOf f Is frmJobEditor,
                 Sub(f)
                     Dim oEditor = DirectCast(f, frmJobEditor)
                     oEditor.cmdSave.PerformClick()
                     aPinks.AddRange({oEditor.txtJobName.BackColor, oEditor.txtSource.BackColor, oEditor.txtTarget.BackColor})
                     oEditor.txtJobName.Text = "Docs"
                     oEditor.txtSource.Text = "/data/in"
                     oEditor.txtTarget.Text = "/data/out"
                     oEditor.cmdSave.PerformClick()
                 End Sub)
        oMain.cmdAdd.PerformClick()

        Assert.Equal({Color.LightPink, Color.LightPink, Color.LightPink}, aPinks)
        Dim oRow As ListViewItem = Assert.Single(oMain.ListView1.Items.Cast(Of ListViewItem))
        Dim aExpected As String() = CType(DefaultRow.Clone(), String())
        aExpected(0) = "Docs" : aExpected(1) = "/data/in" : aExpected(2) = "/data/out"
        Assert.Equal(aExpected, oRow.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text))
        Assert.Equal("Job Docs Added", oMain.lblStatus.Text)
    End Sub

    <Fact>
    Public Sub Edit_EveryFieldRoundTripsThroughTheEditor()
        Dim oMain As frmMain = ShownMain()
        Dim aFields As String() = {"Mirror", "/a b", "/c", "T", "True", "False", "False", "True", "False", "True", "True", "True", "False",
            "True", "True", "True", "True", "False", "True", "1024", "True", "10", "True", "30", "True", "2", "True", "20261201", "True", "5", "16"}
        oMain.ListView1.Items.Add(New ListViewItem(aFields)).Selected = True
        WhenOpen(Function(f) TypeOf f Is frmJobEditor, Sub(f) DirectCast(f, frmJobEditor).cmdSave.PerformClick())
        oMain.cmdEdit.PerformClick()

        Assert.Equal(aFields, oMain.ListView1.Items(0).SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text))
        Assert.Equal("Job Mirror Modified", oMain.lblStatus.Text)
    End Sub

    <Fact>
    Public Sub Browse_OkGivesTheChosenFolderAndTrue()
        Dim sFolder As String = NewFolder()
        Dim sChosen As String = sFolder
        AnswerMessageBox("OK")
        Assert.True(BrowseMeAFolder(New FolderBrowserDialog, sChosen))
        Assert.Equal(sFolder, sChosen)
    End Sub

    <Fact>
    Public Sub Delete_RemovesEverySelectedJobAfterYesOnly()
        Dim oMain As frmMain = ShownMain()
        For Each sName As String In {"one", "two", "three", "four"}
            oMain.ListView1.Items.Add(JobRow(sName, "/s", "/t"))
        Next
        oMain.ListView1.Items(1).Selected = True
        oMain.ListView1.Items(2).Selected = True

        AnswerMessageBox("No")
        oMain.cmdDelete.PerformClick()
        Assert.Equal(4, oMain.ListView1.Items.Count)

        AnswerMessageBox("Yes")
        oMain.cmdDelete.PerformClick()
        Assert.Equal({"one", "four"}, oMain.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
    End Sub

    <Fact>
    Public Sub SaveAndLoad_TheJobListRoundTripsThroughXml()
        Dim oMain As frmMain = ShownMain()
        oMain.ListView1.Items.Add(JobRow("first", "/s 1", "/t1"))
        oMain.ListView1.Items.Add(JobRow("second", "/s2", "/t2"))
        Dim sFile As String = Path.Combine(NewFolder(), "jobs.xml")
        Assert.True(ListViewToXML(oMain.ListView1, sFile, "jobs"))

        Dim oOther As frmMain = ShownMain()
        oOther.ListView1.Items.Add(JobRow("replaced", "/x", "/y"))
        Assert.True(XMLToListView(oOther.ListView1, sFile))
        Assert.Equal(oMain.ListView1.Items.Cast(Of ListViewItem).SelectMany(Function(i) i.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text)),
                     oOther.ListView1.Items.Cast(Of ListViewItem).SelectMany(Function(i) i.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text)))
    End Sub

    <Fact>
    Public Sub ShowCommand_ShowsTheSelectedJobsRobocopyCommand()
        Dim oMain As frmMain = ShownMain()
        oMain.ListView1.Items.Add(JobRow("Docs", "/data/in", "/data/out")).Selected = True
        Dim sShown As String = Nothing
        WhenOpen(Function(f) Not TypeOf f Is frmMain,
                 Sub(f)
                     sShown = AllControls(f).OfType(Of TextBox)().First().Text
                     f.Close()
                 End Sub)
        oMain.ShowCommandToolStripMenuItem.PerformClick()
        Assert.StartsWith("/data/in /data/out /E /COPY:DAT /DCOPY:T /XO /R:1 /W:1  /XJ  /TEE /LOG:", sShown)
        Assert.Contains("Docs_", sShown)
    End Sub

    <Fact>
    Public Sub Colours_MarkSelectedRowsGreenAndRemoveTheColour()
        Dim oMain As frmMain = ShownMain()
        oMain.ListView1.Items.Add(JobRow("one", "/s", "/t")).Selected = True
        oMain.ListView1.Items.Add(JobRow("two", "/s", "/t"))
        oMain.ChangeColorToGreenToolStripMenuItem.PerformClick()
        Assert.Equal({Color.LightGreen, SystemColors.Window}, oMain.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) i.BackColor))
        oMain.RemoveColorToolStripMenuItem.PerformClick()
        Assert.Equal(SystemColors.Window, oMain.ListView1.Items(0).BackColor)
    End Sub
End Class
