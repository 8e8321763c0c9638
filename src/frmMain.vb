Option Explicit On

Imports System.IO
Imports System.Threading

''' <summary>
''' Holds a list of Robocopy jobs, one ListView row per job, and lets the user add, edit, delete,
''' load and save them as XML, then run them one after another. ExecuteSelected walks the rows and
''' builds each command line from the row plus a timestamped log path. It hands that command through
''' the shared sCommandToRun field to a worker thread, which starts robocopy.exe and waits while the
''' UI thread spins on DoEvents. Row colours carry state: yellow while running, light green when
''' done, and green rows are skipped on later runs. The flags mbDoingCopy, bCancelCopy and
''' gbOkToClose tie together the Abort button, the Finally cleanup and closing the form during a
''' copy.
''' </summary>
Public Class frmMain
    ''' <summary>
    ''' Passed to WriteToErrorLog by every handler here so each log entry names this form.
    ''' </summary>
    Dim msModuleName As String = "frmMain"

    Dim mbAbort As Boolean = False
    ''' <summary>
    ''' Worker for the current job; a new thread replaces it for each job in ExecuteSelected.
    ''' </summary>
    Dim MyThread As Thread
    ''' <summary>
    ''' True from the start of ExecuteSelected until its Finally block; FormClosing reads it to
    ''' decide whether to ask before closing.
    ''' </summary>
    Dim mbDoingCopy As Boolean = False
    ''' <summary>
    ''' Carries the robocopy arguments to RunMyThread, which takes no parameters; it is set just
    ''' before each thread starts.
    ''' </summary>
    Dim sCommandToRun As String = ""
    ''' <summary>
    ''' The last robocopy process started by RunMyThread, killed from the UI thread on abort or
    ''' close; it is still Nothing before the first job and already disposed after one ends, so
    ''' every Kill call is wrapped in an empty Try.
    ''' </summary>
    Dim goProcess As Process

    ''' <summary>
    ''' The first six columns are visible; the rest have width 0 and hold each job's flags and
    ''' filter values as hidden sub-items, so any code reading a row's settings by SubItem index
    ''' depends on this column order.
    ''' </summary>
    Private Sub SetList()
        Try
            With ListView1
                .View = View.Details
                .FullRowSelect = True
                .Columns.Clear()
                .Columns.Add("Name", 200)
                .Columns.Add("Source", 250)
                .Columns.Add("Target", 350)
                .Columns.Add("Opt", 30, HorizontalAlignment.Center)
                .Columns.Add("Copy Subs", 65)
                .Columns.Add("IncEmpty", 65)
                .Columns.Add("Flag_Data", 0)
                .Columns.Add("Flag_Attributes", 0)
                .Columns.Add("Flag_Timestamps", 0)
                .Columns.Add("Flag_NTFS", 0)
                .Columns.Add("Flag_Owner", 0)
                .Columns.Add("Flag_Auditing", 0)
                .Columns.Add("Flag_Dir_Timestamps", 0)
                .Columns.Add("Flag_Purge", 0)
                .Columns.Add("Flag_IncludeSameFile", 0)
                .Columns.Add("Flag_ExcludeChangedFiles", 0)
                .Columns.Add("Flag_ExcludeNewerFiles", 0)
                .Columns.Add("Flag_ExcludeOlderFiles", 0)
                .Columns.Add("FSO_MaxFileSize", 0)
                .Columns.Add("FSO_MaxFileSizeValue", 0)
                .Columns.Add("FSO_MinFileSize", 0)
                .Columns.Add("FSO_MinFileSizeValue", 0)
                .Columns.Add("FSO_MaxDays", 0)
                .Columns.Add("FSO_MaxDaysValue", 0)
                .Columns.Add("FSO_MinDays", 0)
                .Columns.Add("FSO_MinDaysValue", 0)
                .Columns.Add("FSO_MaxLastAccess", 0)
                .Columns.Add("FSO_MaxLastAccessValue", 0)
                .Columns.Add("FSO_MinLastAccess", 0)
                .Columns.Add("FSO_MinLastAccessValue", 0)
                .Columns.Add("FSO_Threads", 0)
            End With
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "SetList", ex.Message, Erl())
        End Try
    End Sub


    Private Sub frmMain_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            Me.Text = My.Application.Info.AssemblyName & ", v." & My.Application.Info.Version.ToString
            SetList()
            MakeSureToMakeMyFolder(JobFolder)
            ' The auto-load and auto-run flags are read only after LoadProgramSettings has run.
            LoadProgramSettings()
            If gbAutoLoadJob Then
                If LoadXmlFile(gsAutoLoadJob) Then
                    ' Load fires before the form is visible, so it is shown first to let the user
                    ' watch the run.
                    Me.Show()
                    ChangeListviewItemsCheckBox(True, True)
                    ' Pumps messages for one second so the window paints before the run blocks on
                    ' jobs.
                    Wait(1)
                    If gbAutoRunJob Then
                        ' With True, every row runs whatever its check state, except rows already
                        ' light green.
                        ExecuteSelected(True)
                    End If
                End If
            End If

        Catch ex As Exception
            WriteToErrorLog(msModuleName, "frmMain_Load", ex.Message, Erl())
        End Try
    End Sub

    Private Sub cmdAdd_Click(sender As Object, e As EventArgs) Handles cmdAdd.Click
        Try
            ' The row starts as "New" and is added to the list only when the editor returns True;
            ' on cancel it is dropped.
            Dim oItem As New ListViewItem
            oItem.Text = "New"
            If frmJobEditor.LoadTheForm(oItem, Me) Then
                ListView1.Items.Add(oItem)
                ' Disposing the default instance makes the next use of frmJobEditor create a fresh
                ' form.
                frmJobEditor.Dispose()
                lblStatus.Text = "Job " & oItem.Text & " Added"
                Me.Refresh()
                My.Application.DoEvents()
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "cmdAdd_Click", ex.Message, Erl())
        End Try
    End Sub

    Private Sub ListView1_DoubleClick(sender As Object, e As EventArgs) Handles ListView1.DoubleClick
        ' Passing Nothing is harmless because cmdEdit_Click uses neither sender nor e.
        cmdEdit_Click(Nothing, Nothing)
    End Sub

    Private Sub ListView1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListView1.SelectedIndexChanged

    End Sub

    Private Sub cmdEdit_Click(sender As Object, e As EventArgs) Handles cmdEdit.Click
        Try
            If ListView1.SelectedItems.Count > 0 Then
                ' Only the first selected row is edited; the editor gets the item itself, so
                ' nothing is re-added here.
                If frmJobEditor.LoadTheForm(ListView1.SelectedItems(0), Me) Then
                    frmJobEditor.Dispose()
                    lblStatus.Text = "Job " & ListView1.SelectedItems(0).Text & " Modified"
                    Me.Refresh()
                    My.Application.DoEvents()
                End If
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "cmdEdit_Click", ex.Message, Erl())
        End Try
    End Sub

    Private Sub cmdLoad_Click(sender As Object, e As EventArgs) Handles cmdLoad.Click
        Try
            ' Offered as the default file; LoadXmlFile reads whatever sFilePath holds once
            ' OpenMyFile returns True.
            Dim sFilePath As String = JobFolder & "\MyJobs.xml"
            If OpenMyFile(OpenFileDialog1, JobFolder, sFilePath, "XML") Then
                LoadXmlFile(sFilePath)
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "cmdLoad_Click", ex.Message, Erl())
        End Try
    End Sub

    ''' <summary>
    ''' True only when XMLToListView succeeds; at startup a False result also stops the auto-run.
    ''' </summary>
    Private Function LoadXmlFile(sPath As String) As Boolean
        LoadXmlFile = False
        Try
            If XMLToListView(ListView1, sPath, True) Then
                lblStatus.Text = "Jobs Loaded"
                Me.Refresh()
                My.Application.DoEvents()
                LoadXmlFile = True
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "LoadXmlFile", ex.Message, Erl())
        End Try
    End Function

    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        Try
            ' The suggested file is in My Documents, while the dialog is given JobFolder as its
            ' folder.
            Dim sFilePath As String = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\MyJobs.xml"
            If SaveMyFile(SaveFileDialog1, JobFolder, sFilePath, "XML") Then
                If ListViewToXML(ListView1, sFilePath, "jobs") Then
                    lblStatus.Text = "Jobs Saved"
                    Me.Refresh()
                    My.Application.DoEvents()
                End If
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "cmdSave_Click", ex.Message, Erl())
        End Try
    End Sub


    ''' <summary>
    ''' When the colour is omitted it stays Nothing, which for the Color structure is Color.Empty,
    ''' so the label goes back to ButtonFace.
    ''' </summary>
    Public Function SetStatus(sText As String, Optional cBackColor As System.Drawing.Color = Nothing) As Boolean
        SetStatus = False
        Try
            lblStatus.Text = sText
            If cBackColor = Nothing Then
                lblStatus.BackColor = SystemColors.ButtonFace
            Else
                lblStatus.BackColor = cBackColor
            End If
            ' Invalidate plus Refresh repaints at once, as the job loop keeps the UI thread busy.
            lblStatus.Invalidate()
            Me.Refresh()
            SetStatus = True
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "SetStatus", ex.Message, Erl())
        End Try
    End Function

    ''' <summary>
    ''' DoAll True touches every row; False only the selected ones, e.g. (False, True) checks just
    ''' the selected rows.
    ''' </summary>
    Private Sub ChangeListviewItemsCheckBox(DoAll As Boolean, DoCheck As Boolean)
        Try
            For Each oItem As ListViewItem In ListView1.Items
                If oItem.Selected Or DoAll Then
                    oItem.Checked = DoCheck
                End If
            Next
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "ChangeListviewItemsCheckBox", ex.Message, Erl())
        End Try
    End Sub


    ''' <summary>
    ''' Same selection rule as ChangeListviewItemsCheckBox; Window clears a row's status, and
    ''' LightGreen marks it done, so ExecuteSelected skips it.
    ''' </summary>
    Private Sub ChangeListviewItemsBackColor(DoAll As Boolean, MyColor As System.Drawing.Color)
        Try
            For Each oItem As ListViewItem In ListView1.Items
                If oItem.Selected Or DoAll Then
                    oItem.BackColor = MyColor
                End If
            Next
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "ChangeListviewItemsBackColor", ex.Message, Erl())
        End Try
    End Sub


    Private Sub ExecuteSelected(Optional ForceAll As Boolean = False)
        Dim sTemp As String
        Try
            cmdAbort.Enabled = True
            cmdUpdate.Enabled = False
            MouseWait(Me)
            mbDoingCopy = True
            ' Cleared so an earlier abort does not stop this run; gbOkToClose False makes
            ' FormClosing ask while jobs run.
            bCancelCopy = False
            gbOkToClose = False

            For Each oItem As ListViewItem In ListView1.Items
                ' A row runs when it is checked or ForceAll is set, and it is not already green,
                ' so after an abort a new run resumes with the unfinished rows unless their
                ' colours are reset.
                If (oItem.Checked Or ForceAll) And (oItem.BackColor <> Color.LightGreen) Then
                    If bCancelCopy Then
                        SetStatus("Aborted")
                        ' Exit Sub still runs the Finally block, which re-enables the buttons and
                        ' clears the flags.
                        Exit Sub
                    End If
                    ' Yellow marks the running job and stays on it if the job is aborted.
                    oItem.BackColor = Color.Yellow
                    lblStatus.Text = "Executing: " & oItem.Text
                    oItem.EnsureVisible()
                    Me.Refresh()
                    My.Application.DoEvents()
                    ' The job name has \ and : replaced by underscores and a timestamp added, e.g.
                    ' "C:\Data" gives Logs\C__Data_ plus yyyyMMdd_HHmmss and .txt; the path is
                    ' quoted because it may hold spaces.
                    sTemp = DoubleQuoteMyPath(IO.Path.Combine(My.Application.Info.DirectoryPath, "Logs", oItem.Text.Replace("\", "_").Replace(":", "_") & "_" & Format(Now, "yyyyMMdd_HHmmss") & ".txt"))
                    ' The same log path is later opened in Notepad.
                    sCommandToRun = BuildRoboCommandFromListeItem(oItem, sTemp)

                    ' WaitForExit runs on this thread, so the loop below can keep pumping messages
                    ' and see Abort clicks.
                    MyThread = New Thread(AddressOf RunMyThread)
                    MyThread.Start()
                    While MyThread.IsAlive
                        If bCancelCopy Then
                            ' Robocopy runs on by itself, so it is stopped along with the thread that waits for it.
                            Try
                                goProcess.Kill()
                            Catch ex As Exception
                            End Try
                            MyThread.Abort()
                        End If
                        My.Application.DoEvents()
                    End While
                    ' Checked again after the thread ends so an aborted job is not marked green
                    ' and skipped next time.
                    If bCancelCopy Then
                        SetStatus("Aborted")
                        Exit Sub
                    End If

                    ' Green means only that the process ended; its exit code is not read here.
                    oItem.BackColor = Color.LightGreen
                    Me.Refresh()
                    My.Application.DoEvents()
                    If gbOpenTextLogAfterEveryJob Then
                        ' sTemp is already quoted, so a path with spaces reaches Notepad as one
                        ' argument.
                        Shell("notepad " & sTemp, AppWinStyle.MinimizedNoFocus)
                    End If
                End If
            Next

            SetStatus("Finished Executing Jobs")


        Catch ex As Exception
            WriteToErrorLog(msModuleName, "ExecuteSelected", ex.Message, Erl())
        Finally
            My.Application.DoEvents()
            ' Runs after a normal end, an abort or an error, leaving the form ready for another
            ' run and free to close.
            cmdAbort.Enabled = False
            cmdUpdate.Enabled = True
            mbDoingCopy = False
            gbOkToClose = True
            MouseGo(Me)
        End Try
    End Sub


    Private Sub cmdExecute_Click(sender As Object, e As EventArgs) Handles cmdExecute.Click
        Try
            ChangeListviewItemsCheckBox(True, True)
            ' Clearing every colour first makes rows finished earlier run again.
            ChangeListviewItemsBackColor(True, SystemColors.Window)
            ExecuteSelected(True)
        Catch ex As Exception
        End Try
    End Sub

   

    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        Try
            Dim sTemp = DoubleQuoteMyPath(My.Application.Info.DirectoryPath & "\Logs")
            ' The folder path is handed to the shell, which opens it in the file browser.
            Process.Start(sTemp)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub cmdDelete_Click(sender As Object, e As EventArgs) Handles cmdDelete.Click
        Try
            If ListView1.SelectedItems.Count > 0 Then
                If MsgBox("Are you sure you want to delete the selected items?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    ' A copy of the list, as removing from the list itself while enumerating it
                    ' skips the item after each one removed under Mono.
                    For Each oItem As ListViewItem In New Collections.ArrayList(ListView1.Items)
                        If oItem.Selected Then
                            oItem.Remove()
                        End If
                    Next
                End If
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "cmdEdit_Click", ex.Message, Erl())
        End Try
    End Sub

    Private Sub AddNewToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AddNewToolStripMenuItem.Click
        cmdAdd_Click(Nothing, Nothing)
    End Sub


    Private Sub EditToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EditToolStripMenuItem.Click
        cmdEdit_Click(Nothing, Nothing)
    End Sub

    Private Sub DeleteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DeleteToolStripMenuItem.Click
        cmdDelete_Click(Nothing, Nothing)
    End Sub

    Private Sub cmdExecuteSelected_Click(sender As Object, e As EventArgs) Handles cmdExecuteSelected.Click
        ' Only selected rows are checked and cleared, but ExecuteSelected(False) goes by check
        ' state, so rows checked earlier and not green also run.
        ChangeListviewItemsCheckBox(False, True)
        ChangeListviewItemsBackColor(False, SystemColors.Window)
        ExecuteSelected(False)
    End Sub

    ''' <summary>
    ''' Removes an earlier downloaded installer; errors are ignored, and a found file is followed by
    ''' a one-second wait.
    ''' </summary>
    Private Sub DeleteUpdateFile()
        Try
            Dim oTargetFI As FileInfo = New FileInfo(msTargetForDownloadUpdateFile)
            If oTargetFI.Exists Then
                oTargetFI.Delete()
                Wait(1)
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Busy-waits while pumping messages, so other events can run during the wait; zero or a
    ''' negative value returns at once.
    ''' </summary>
    Public Sub Wait(WaitInSeconds As Integer)
        Dim stpWatch As New Stopwatch
        stpWatch.Start()
        Do While stpWatch.ElapsedMilliseconds < WaitInSeconds * 1000
            Application.DoEvents()
        Loop
        stpWatch.Stop()
    End Sub

    Private Sub ShowCommandToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ShowCommandToolStripMenuItem.Click
        Try
            If ListView1.SelectedItems.Count > 0 Then
                ' Built the same way as in ExecuteSelected, so the shown command matches a real
                ' run apart from the timestamp.
                Dim sTemp As String = DoubleQuoteMyPath(My.Application.Info.DirectoryPath & "\Logs\" & ListView1.SelectedItems(0).Text.Replace("\", "_").Replace(":", "_") & "_" & Format(Now, "yyyyMMdd_HHmmss") & ".txt")
                Dim sCommand As String
                sCommand = BuildRoboCommandFromListeItem(ListView1.SelectedItems(0), sTemp)
                ' The InputBox serves as a copyable text box; its result is ignored.
                InputBox("Command", "Here is the command", sCommand)
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "ShowCommandToolStripMenuItem_Click", ex.Message, Erl())
        End Try
    End Sub

    Private Sub frmMain_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        Try
            ' Fixed margins: a 1000 by 700 form gives a 960 by 600 list.
            ListView1.Width = Me.Width - 40
            ListView1.Height = Me.Height - 100
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "frmMain_Resize", ex.Message, Erl())
        End Try
    End Sub

    Private Sub ChangeColorToGreenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ChangeColorToGreenToolStripMenuItem.Click
        ' Green rows are skipped by ExecuteSelected until their colour is removed.
        ChangeListviewItemsBackColor(False, Color.LightGreen)
    End Sub

    Private Sub RemoveColorToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RemoveColorToolStripMenuItem.Click
        ChangeListviewItemsBackColor(False, SystemColors.Window)
    End Sub

    ''' <summary>
    ''' Downloads the installer with WebClient, then starts it and closes the form only if the file
    ''' exists; any error is shown in the status label.
    ''' </summary>
    Private Sub UpdateMyApp()
        Try
            Me.Cursor = Cursors.WaitCursor
            lblStatus.Text = "Downloading Program..."
            lblStatus.Invalidate()
            Me.Refresh()

            Dim client As System.Net.WebClient = New System.Net.WebClient()
            DeleteUpdateFile()
            client.DownloadFile("http://downloads.example/zips/Tools/MyRobocopy/MyRobocopy_Install.exe", msTargetForDownloadUpdateFile)
            client.Dispose()
            client = Nothing

            Wait(1)

            Dim oTargetFI As FileInfo = New FileInfo(msTargetForDownloadUpdateFile)
            If oTargetFI.Exists Then
                lblStatus.Text = "Download complete, executing ..."
                lblStatus.Invalidate()
                Process.Start(oTargetFI.FullName)
                Me.Close()
            End If

        Catch ex As Exception
            lblStatus.Text = ex.Message
            WriteToErrorLog(msModuleName, "cmdUpdate_Click", ex.Message, Erl())
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub cmdUpdate_Click(sender As Object, e As EventArgs) Handles cmdUpdate.Click
        Try
            Dim sDestination As String = GetDownloadsFolder() & "\MyRobocopy_Install.exe"
            ' The progress bar and status label are passed to the downloader for display.
            Dim oDownloader As New Downloader_class("http://downloads.example/zips/Tools/MyRobocopy/MyRobocopy_Install.exe", sDestination,
                                                     ProgressBar1, lblStatus, True, False, False)

            ' The file is started as soon as the constructor returns; if Process.Start throws, the
            ' Catch logs it and the form stays open.
            Process.Start(sDestination)
            Me.Close()
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "cmdUpdate_Click", ex.Message, Erl())
        End Try
    End Sub

    Private Sub cmdAbort_Click(sender As Object, e As EventArgs) Handles cmdAbort.Click
        ' Only raises the flag; the polling loop in ExecuteSelected acts on it.
        bCancelCopy = True
    End Sub

    Private Sub cmdSettings_Click(sender As Object, e As EventArgs) Handles cmdSettings.Click
        frmSettings.ShowDialog()
    End Sub

    ''' <summary>
    ''' End stops this process, including the worker thread, but a robocopy process it started keeps
    ''' running unless it was killed earlier.
    ''' </summary>
    Private Sub frmMain_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Try
            End
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Runs on the worker thread; WaitForExit blocks it until robocopy ends, and that is what the
    ''' IsAlive loop in ExecuteSelected waits for. If the start fails, the error is logged, the
    ''' thread ends, and ExecuteSelected carries on with the next step.
    ''' </summary>
    Private Sub RunMyThread()
        Try
            goProcess = New Process
            goProcess.StartInfo.FileName = "robocopy.exe"
            goProcess.StartInfo.Arguments = sCommandToRun
            goProcess.Start()
            goProcess.WaitForExit()
            goProcess.Dispose()
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "RunMyThread", ex.Message, Erl())
        End Try
    End Sub

    Private Sub frmMain_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If mbDoingCopy Then
            ' The outcome depends on gbOkToClose and bCancelCopy as they stand after this modal
            ' dialog returns.
            frmClosing.ShowDialog()
            If gbOkToClose Then
                If bCancelCopy Then
                    ' The copy may have ended while the dialog was open.
                    Try
                        goProcess.Kill()
                    Catch ex As Exception
                    End Try
                    My.Application.DoEvents()
                End If
            Else
                ' Cancelling keeps the form open and the current copy running.
                e.Cancel = True
            End If
        End If
    End Sub

End Class
