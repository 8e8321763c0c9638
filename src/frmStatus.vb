' Runs a robocopy job as a child process and shows its progress in this status form. LoadTheForm
' prepares the controls, removes the last two system-menu items and calls TransferData, which
' starts robocopy with redirected output and appends every output line to Robocopy.log.
' LoadTheForm then pumps messages until the Exited handler sets eventHandled or Cancel sets
' mbCanceled. Output lines arrive on a worker thread in _DataReceivedEventHandler, which picks out
' percentages, folder names and file names and hands them to Set* helpers that move the update
' onto the UI thread with BeginInvoke.
Imports System.Math
Imports System.IO
Imports System.Runtime.InteropServices

Public Class frmStatus
    'Const
    Private Const MF_BYPOSITION = &H400
    Private Const MF_REMOVE = &H1000

    Private Declare Function DrawMenuBar Lib "user32.dll" (ByVal hwnd As IntPtr) As IntPtr
    Private Declare Function GetSystemMenu Lib "user32.dll" (ByVal hwnd As IntPtr, ByVal bRevert As Int32) As IntPtr
    Private Declare Function GetMenuItemCount Lib "user32.dll" (ByVal hMenu As IntPtr) As Int32
    Private Declare Function RemoveMenu Lib "user32.dll" (ByVal hMenu As IntPtr, ByVal nPosition As Int32, ByVal wFlags As Int32) As Int32

    'Dim
    Dim Directory As String
    Dim fs As FileStream
    Dim sw As StreamWriter
    Dim lineNumber As Integer = 0
    Dim eventHandled As Boolean
    ''' <summary>
    ''' Declared WithEvents so myProcess_Exited is wired up; that event only fires because
    ''' TransferData sets EnableRaisingEvents.
    ''' </summary>
    Private WithEvents myProcess As New Process()
    Public Event Exited As EventHandler
    Dim WriteEndLines As Boolean = False
    Dim NeedToSetText As Boolean = False
    Dim mbOk As Boolean = False
    Dim mbCanceled As Boolean = False
    Private msModuleName As String = "MyRoboCopy"
    Dim msCommand As String = ""


    ''' <summary>
    ''' Blocks until the job ends, then disposes this form, so an instance serves one job only. It
    ''' returns True only when robocopy started (mbOk), and bCanceled reports whether Cancel ended
    ''' the wait.
    ''' </summary>
    Public Function LoadTheForm(ByVal sJobName As String, ByVal sCommand As String, ByRef bCanceled As Boolean, ByVal CallingForm As Form) As Boolean

        LoadTheForm = False

        Try
            Me.Show()

            mbCanceled = False

            msCommand = sCommand

            txtHeader.Text = "Executing Job: " & sJobName
            Application.DoEvents()
            ExitButton.Enabled = False
            StartButton.Text = "Cancel"
            WorkingLabel.Visible = True
            WorkingBar.Visible = True
            WorkingBar.Minimum = 0
            WorkingBar.Maximum = 100

            ' On a standard window menu the last two items are a separator and Close, so removing
            ' them stops the user from closing the form while robocopy runs. The Count > 2 guard
            ' skips menus too short to hold both.
            Dim Menu As IntPtr = GetSystemMenu(Me.Handle, 0)
            Dim Count As Integer = GetMenuItemCount(Menu)
            If Count > 2 Then
                RemoveMenu(Menu, Count - 1, MF_BYPOSITION Or MF_REMOVE)
                RemoveMenu(Menu, Count - 2, MF_BYPOSITION Or MF_REMOVE)
                DrawMenuBar(Me.Handle)
            End If

            TransferData(sCommand)
            ' Wait for robocopy to exit or for Cancel. TransferData sets eventHandled when robocopy
            ' could not start, and that robocopy never ends its log, so it is closed here.
            If Not mbOk AndAlso sw IsNot Nothing Then sw.Close()
            ' DoEvents keeps the form painting and lets the Cancel click run, which is how
            ' mbCanceled can become True inside this loop.
            Do Until eventHandled OrElse mbCanceled
                Application.DoEvents()
            Loop

            bCanceled = mbCanceled
            ' Disposed only after the loop ends, which is after the Exited handler has finished or
            ' Cancel has closed the form.
            Me.Dispose()
            LoadTheForm = mbOk

        Catch objException As Exception
            ' Log the exception.
            modError.WriteToErrorLog(msModuleName, _
               "LoadTheForm", objException.Message, Erl)

        End Try

    End Function

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StartButton.Click
        If StartButton.Text = "Start" Then

            txtHeader.Text = "Connected."
            Application.DoEvents()
            ExitButton.Enabled = False
            StartButton.Text = "Cancel"
            WorkingLabel.Visible = True
            WorkingBar.Visible = True
            WorkingBar.Minimum = 0
            WorkingBar.Maximum = 100

            Dim Menu As IntPtr = GetSystemMenu(Me.Handle, 0)
            Dim Count As Integer = GetMenuItemCount(Menu)
            If Count > 2 Then
                RemoveMenu(Menu, Count - 1, MF_BYPOSITION Or MF_REMOVE)
                RemoveMenu(Menu, Count - 2, MF_BYPOSITION Or MF_REMOVE)
                DrawMenuBar(Me.Handle)
            End If

            ' With no command, InStr("", " ") is 0 and Substring(0) returns "", so robocopy starts
            ' with no arguments.
            TransferData()

        ElseIf StartButton.Text = "Cancel" Then

            ' Set before Kill, so the Exited handler that Kill triggers returns at once, and the
            ' wait loop in LoadTheForm ends.
            mbCanceled = True
            ' Stop the robocopy this form started. The copy may have ended already.
            Try
                myProcess.Kill()
            Catch ex As Exception
            End Try

            Me.Close()

        End If
    End Sub

    Public Sub TransferData(Optional ByVal sCommand As String = "")
        Try

            AddHandler myProcess.OutputDataReceived, AddressOf _DataReceivedEventHandler
            ' Robocopy is taken from the Windows system folder instead of being searched for on
            ' the PATH.
            Dim robocopy As String = Environment.GetFolderPath(Environment.SpecialFolder.System) & "\robocopy.exe"
            ' Start Transfer
            With myProcess.StartInfo
                .FileName = robocopy
                ' InStr is 1-based, so its result skips past the first space. For "robocopy C:\a
                ' D:\b /E" it returns 9, and Substring(9) gives "C:\a D:\b /E". With no space it
                ' returns 0 and the whole string is passed.
                .Arguments = sCommand.Substring(InStr(sCommand, " "))
                .WorkingDirectory = My.Application.Info.DirectoryPath
                .WindowStyle = ProcessWindowStyle.Normal
                .CreateNoWindow = True
                .UseShellExecute = False
                .RedirectStandardOutput = True

            End With
            myProcess.EnableRaisingEvents = True
            ' The log is opened in Append mode, so every job adds to the same Robocopy.log in the
            ' application folder. It is opened before Start so that the first output line already
            ' has a writer.
            fs = New FileStream(myProcess.StartInfo.WorkingDirectory & "\Robocopy.log", FileMode.Append, FileAccess.Write)
            sw = New StreamWriter(fs)
            ' Cleared before the start, so a robocopy that exits at once still ends the wait.
            eventHandled = False
            myProcess.Start()
            mbOk = True
            ' Turns off the cross-thread check that would otherwise stop myProcess_Exited from
            ' setting controls directly from the thread that raises Exited.
            CheckForIllegalCrossThreadCalls = False
            ' Asynchronous reading can begin only after Start. From here on each line is delivered
            ' to _DataReceivedEventHandler on a worker thread.
            myProcess.BeginOutputReadLine()

        Catch ex As Exception
            ' Robocopy could not start, so no exit will end the wait in LoadTheForm.
            eventHandled = True
            modError.WriteToErrorLog(msModuleName, "TransferData", ex.Message, Erl)
        End Try
    End Sub

    Public Sub _DataReceivedEventHandler(ByVal sender As Object, ByVal e As System.Diagnostics.DataReceivedEventArgs)

        Try

            Dim strBuff As String = e.Data
            ' Nothing marks the end of robocopy's output: it has exited, so its log is closed.
            If strBuff Is Nothing Then
                sw.Close()
                Exit Sub
            End If
            ' Counts every line that robocopy writes, including lines that are neither progress,
            ' folder nor file.
            lineNumber += 1
            sw.WriteLine(strBuff)
            ' Robocopy's lines: "  12%" is progress, a tab-led line whose last field ends with
            ' the folder separator is a folder, any other tab-led line is a file.
            strBuff = strBuff.Trim
            If strBuff.EndsWith("%", StringComparison.Ordinal) Then
                ' Val reads the leading number and stops at the "%", so "12%" gives 12. For
                ' "12.5%" it gives 12.5, and CInt rounds that to the even 12.
                SetProgressBar1(CInt(Val(strBuff)))
            ElseIf e.Data.StartsWith(vbTab, StringComparison.Ordinal) Then
                ' Keeps the last tab-separated field. For example, "New Dir\t3\tC:\src\sub\" gives
                ' "C:\src\sub\", which ends with the separator and is shown as a folder.
                strBuff = strBuff.Substring(strBuff.LastIndexOf(ControlChars.Tab) + 1)
                If strBuff.EndsWith(Path.DirectorySeparatorChar, StringComparison.Ordinal) Then
                    SetTextInTextBox2(strBuff)
                Else
                    SetTextInTextBox3(strBuff)
                End If
            End If

        Catch objException As Exception
            Debug.Print(objException.Message)
        End Try

    End Sub

    Private Sub SetTextInTextBox2(ByVal value As String)
        If Me.TextBox2.InvokeRequired Then
            Dim d As New SetTextInTextBox1Callback(AddressOf SetTextInTextBox2)
            ' Calls from the output thread come back here on the UI thread with "Directory: "
            ' added in front, so that prefix is what the box shows.
            Me.BeginInvoke(d, New Object() {"Directory: " & value})
        Else
            Me.TextBox2.Text = value
        End If
    End Sub

    Private Sub SetTextInTextBox3(ByVal value As String)
        If Me.TextBox3.InvokeRequired Then
            Dim d As New SetTextInTextBox3Callback(AddressOf SetTextInTextBox3)
            ' Like the folder case, the "File: " prefix is added only when the call is marshalled
            ' from another thread.
            Me.BeginInvoke(d, New Object() {"File: " & value})
        Else
            Me.TextBox3.Text = value
        End If
    End Sub

    Private Sub SetProgressBar1(ByVal progress As Integer)
        If Me.ProgressBar1.InvokeRequired Then
            Dim d As New SetProgressBar1Callback(AddressOf SetProgressBar1)
            ' The integer is boxed into the argument array, and BeginInvoke runs the update later
            ' without waiting for it.
            Me.BeginInvoke(d, New Object() {progress})
        Else
            Me.ProgressBar1.Value = progress
        End If
    End Sub

    Private Sub SetTextBox1OnExit(ByVal value As String)
        If Me.txtHeader.InvokeRequired Then
            Dim d As New SetTextInTextBox1Callback(AddressOf SetTextBox1OnExit)
            Me.BeginInvoke(d, New Object() {value})
        Else
            Me.txtHeader.Text = value
        End If
    End Sub

    Private Sub myProcess_Exited(ByVal sender As Object, ByVal e As System.EventArgs) Handles myProcess.Exited
        Try
            ' After Cancel the form is closed and disposed: there is nothing left to update.
            If mbCanceled Then Exit Sub
            ' Runs on the thread that raises Exited and sets the controls directly, which works
            ' only because TransferData turned off the cross-thread check.
            txtHeader.Text = "Backup Complete."
            ProgressBar1.Value = 0
            TextBox2.Text = ""
            TextBox3.Text = ""
            WorkingLabel.Visible = False
            WorkingBar.Visible = False
            WorkingBar.Value = 0
            StartButton.Text = "Start"
            StartButton.Enabled = False
            ExitButton.Enabled = True

            ' A nonzero bRevert resets the window menu to its default items, which restores the
            ' Close item removed at start.
            GetSystemMenu(Me.Handle, -1)

            DrawMenuBar(Me.Handle)

            ' Closing the form leaves the wait loop in LoadTheForm to dispose it once eventHandled
            ' is set below.
            Me.Close()

        Catch ex As Exception
            Debug.Print(ex.Message)
        Finally
            ' Set last, so that LoadTheForm disposes the form only once this handler is done with it.
            eventHandled = True
        End Try
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitButton.Click
        Me.Close()
    End Sub

    Private Sub MyRoboCopy_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Public Delegate Sub SetProgressBar1Callback(ByVal value As Integer)
    ''' <summary>
    ''' This delegate is shared by SetTextInTextBox2 and SetTextBox1OnExit, since both take a single
    ''' string.
    ''' </summary>
    Public Delegate Sub SetTextInTextBox1Callback(ByVal value As String)
    Public Delegate Sub SetTextInTextBox2Callback(ByVal Value As String)
    Public Delegate Sub SetTextInTextBox3Callback(ByVal value As String)

End Class
