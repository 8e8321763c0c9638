' Edits one job row of a list view in a modal dialog. LoadTheForm fills defaults into a row whose
' text is "New", copies the row's text and sub-items into the controls, and shows the form; after
' a save it copies the controls back into the same row. Every setting travels as sub-item text
' found by Col_e indexes, with flags stored as "True"/"False" strings and the copy mode as one
' letter. Save and Cancel only set mOk and close the form, and LoadTheForm reads mOk once
' ShowDialog returns, so that flag is the handoff between the buttons and the caller. The checkbox
' handlers enable or disable the value box or group that each one guards.
Option Explicit On

Public Class frmJobEditor
    ''' <summary>
    ''' Module name passed to modError.WriteToErrorLog, so each logged failure names this form.
    ''' </summary>
    Private msModuleName As String = "frmJobEditor"
    ''' <summary>
    ''' Set by cmdSave_Click or cmdCancel_Click while the dialog is open, and read by LoadTheForm
    ''' after ShowDialog returns.
    ''' </summary>
    Private mOk As Boolean = False

    ''' <summary>
    ''' Gives a new row the full set of default sub-items, so that every Col_e index read by
    ''' ListItemToControls exists before the dialog opens.
    ''' </summary>
    Private Sub SetupNewItem(ByRef MyListviewItem As ListViewItem)
        Try
            ' The name is cleared, so ValidateControls blocks saving until a name is typed.
            ' Because the text is no longer "New", a second LoadTheForm call on this row does not
            ' add the defaults again.
            MyListviewItem.Text = ""

            ' Add appends after any sub-items the row already has. These defaults land at the
            ' positions Col_e reads only when the row starts with just its main item, so their
            ' order must follow Col_e.
            MyListviewItem.SubItems.Add("")
            MyListviewItem.SubItems.Add("")

            ' ListItemToControls reads "C" back as the copy mode, so a new job opens with optCopy
            ' selected. The "True"/"False" strings that follow are converted straight into Checked
            ' values.
            MyListviewItem.SubItems.Add("C")
            MyListviewItem.SubItems.Add("True")
            MyListviewItem.SubItems.Add("True")
            MyListviewItem.SubItems.Add("True")
            MyListviewItem.SubItems.Add("True")
            MyListviewItem.SubItems.Add("True")
            MyListviewItem.SubItems.Add("False")
            MyListviewItem.SubItems.Add("False")
            MyListviewItem.SubItems.Add("False")
            MyListviewItem.SubItems.Add("True")
            MyListviewItem.SubItems.Add("False")
            MyListviewItem.SubItems.Add("False")
            MyListviewItem.SubItems.Add("False")
            MyListviewItem.SubItems.Add("False")
            MyListviewItem.SubItems.Add("True")

            MyListviewItem.SubItems.Add("False") 'chkFSO_MaxFileSize
            MyListviewItem.SubItems.Add("0") 'txtFSO_MaxFileSize
            MyListviewItem.SubItems.Add("False") 'chkFSO_MinFileSize
            MyListviewItem.SubItems.Add("0") 'txtFSO_MinFileSize
            MyListviewItem.SubItems.Add("False") 'chkFSO_MaxDays
            MyListviewItem.SubItems.Add("0") 'txtFSO_MaxDays
            MyListviewItem.SubItems.Add("False") 'chkFSO_MinDays
            MyListviewItem.SubItems.Add("0") 'txtFSO_MinDays
            MyListviewItem.SubItems.Add("False") 'chkFSO_MaxLastAccess
            MyListviewItem.SubItems.Add("0") 'txtFSO_MaxLastAccess
            MyListviewItem.SubItems.Add("False") 'chkFSO_MinLastAccess
            MyListviewItem.SubItems.Add("0") 'txtFSO_MinLastAccess
            MyListviewItem.SubItems.Add("8")

        Catch ex As Exception
            modError.WriteToErrorLog(msModuleName, "SetupNewItem", ex.Message, Erl())
        End Try
    End Sub

    ''' <summary>
    ''' Marks each empty required box pink, resets the filled ones to the window colour, and returns
    ''' True only when none is empty.
    ''' </summary>
    Private Function ValidateControls() As Boolean
        Dim bAns As Boolean = False
        Try
            ' Every field is tested instead of stopping at the first failure, so one click colours
            ' all the empty boxes. Only an exactly empty string fails, so a name made of spaces
            ' passes.
            Dim nErrors As Integer = 0

            If txtJobName.Text = "" Then
                nErrors += 1
                txtJobName.BackColor = Color.LightPink
            Else
                txtJobName.BackColor = SystemColors.Window
            End If

            ' source cannot be zero length
            If txtSource.Text = "" Then
                nErrors += 1
                txtSource.BackColor = Color.LightPink
            Else
                txtSource.BackColor = SystemColors.Window
            End If
            ' target cannot be zero length
            If txtTarget.Text = "" Then
                nErrors += 1
                txtTarget.BackColor = Color.LightPink
            Else
                txtTarget.BackColor = SystemColors.Window
            End If

            ' Example: an empty source and an empty target give nErrors = 2, so bAns is False. An
            ' exception skips this line and also returns False.
            bAns = (nErrors = 0)
        Catch ex As Exception
            modError.WriteToErrorLog(msModuleName, "ValidateControls", ex.Message, Erl())
        End Try
        Return bAns
    End Function

    ''' <summary>
    ''' Edits the caller's row in place and returns True only when the user saved and the values
    ''' were copied back.
    ''' </summary>
    Public Function LoadTheForm(ByRef MyListviewItem As ListViewItem, ByRef CallingForm As Form) As Boolean
        Dim bAns As Boolean = False
        Try
            ' Resetting here stops a True left by an earlier session from counting as a save when
            ' the form is closed some other way.
            mOk = False
            ' Defaults are written into the caller's row before the dialog opens, so a cancelled
            ' new row still keeps its empty text and added sub-items.
            If MyListviewItem.Text = "New" Then
                SetupNewItem(MyListviewItem)
            End If

            ' If reading the row fails, for example on a sub-item text that cannot convert to
            ' Boolean, the dialog is never shown. mOk then stays False and the call returns False.
            If ListItemToControls(MyListviewItem) Then
                ShowDialog(CallingForm)
            End If

            If mOk Then
                ' Copying back happens only after Save. Cancel or the window's close box leaves
                ' the row's values as they were before the dialog opened.
                If ControlsToListItem(MyListviewItem) Then
                    bAns = True
                End If
            End If
        Catch ex As Exception
            modError.WriteToErrorLog(msModuleName, "LoadTheForm", ex.Message, Erl())
        End Try
        Return bAns
    End Function
    ''' <summary>
    ''' Fills every control from the row's text and sub-items. It returns False if any conversion or
    ''' index fails, and LoadTheForm treats that as "do not show".
    ''' </summary>
    Private Function ListItemToControls(ByRef MyListviewItem As ListViewItem) As Boolean
        Dim bAns As Boolean = False
        Try
            'txtJobName
            txtJobName.Text = MyListviewItem.Text

            txtSource.Text = MyListviewItem.SubItems(Col_e.Source).Text
            txtTarget.Text = MyListviewItem.SubItems(Col_e.Target).Text

            ' All three are cleared first, so a mode code other than C, M or T leaves none
            ' checked. In that case ControlsToListItem keeps the old code in SubItems(Col_e.CopyOption).
            optCopy.Checked = False
            optMove.Checked = False
            optTree.Checked = False
            Select Case MyListviewItem.SubItems(Col_e.CopyOption).Text
                Case "C"
                    optCopy.Checked = True
                Case "M"
                    optMove.Checked = True
                Case "T"
                    optTree.Checked = True
            End Select

            ' Implicit String-to-Boolean conversion. Setting Checked raises CheckedChanged only
            ' when the value actually changes, so chkSubDirectories_CheckedChanged updates the
            ' group box only in that case.
            chkSubDirectories.Checked = MyListviewItem.SubItems(Col_e.SubDirectories).Text

            optEmptyInclude.Checked = MyListviewItem.SubItems(Col_e.IncludeEmptyDirectories).Text

            ' Exclude is derived rather than stored: text "True" checks only Include, and "False"
            ' checks only Exclude.
            optEmptyExclude.Checked = (MyListviewItem.SubItems(Col_e.IncludeEmptyDirectories).Text = "False")

            chkFlag_Data.Checked = MyListviewItem.SubItems(Col_e.Flag_Data).Text
            chkFlag_Attributes.Checked = MyListviewItem.SubItems(Col_e.Flag_Attributes).Text
            chkFlag_TimeStamps.Checked = MyListviewItem.SubItems(Col_e.Flag_Timestamps).Text
            chkFlag_NTFS.Checked = MyListviewItem.SubItems(Col_e.Flag_NTFS).Text
            chkFlag_OwnerInfo.Checked = MyListviewItem.SubItems(Col_e.Flag_Owner).Text
            chkFlag_Auditing.Checked = MyListviewItem.SubItems(Col_e.Flag_Auditing).Text
            chkFlag_DirTimeStamps.Checked = MyListviewItem.SubItems(Col_e.Flag_Dir_Timestamps).Text
            chkFlag_Purge.Checked = MyListviewItem.SubItems(Col_e.Flag_Purge).Text
            chkFlag_IncSameFile.Checked = MyListviewItem.SubItems(Col_e.Flag_IncludeSameFile).Text
            chkFlag_ExcChangedFiles.Checked = MyListviewItem.SubItems(Col_e.Flag_ExcludeChangedFiles).Text
            chkFlag_ExcNewFiles.Checked = MyListviewItem.SubItems(Col_e.Flag_ExcludeNewerFiles).Text
            chkFlag_ExcOlderFiles.Checked = MyListviewItem.SubItems(Col_e.Flag_ExcludeOlderFiles).Text ' /XO
            chkFSO_MaxFileSize.Checked = MyListviewItem.SubItems(Col_e.FSO_MaxFileSize).Text
            ' Value boxes are filled as plain text without parsing, whatever the matching checkbox
            ' says.
            txtFSO_MaxFileSize.Text = MyListviewItem.SubItems(Col_e.FSO_MaxFileSizeValue).Text
            chkFSO_MinFileSize.Checked = MyListviewItem.SubItems(Col_e.FSO_MinFileSize).Text
            txtFSO_MinFileSize.Text = MyListviewItem.SubItems(Col_e.FSO_MinFileSizeValue).Text
            chkFSO_MaxDays.Checked = MyListviewItem.SubItems(Col_e.FSO_MaxDays).Text
            txtFSO_MaxDays.Text = MyListviewItem.SubItems(Col_e.FSO_MaxDaysValue).Text
            chkFSO_MinDays.Checked = MyListviewItem.SubItems(Col_e.FSO_MinDays).Text
            txtFSO_MinDays.Text = MyListviewItem.SubItems(Col_e.FSO_MinDaysValue).Text
            chkFSO_MaxLastAccess.Checked = MyListviewItem.SubItems(Col_e.FSO_MaxLastAccess).Text
            txtFSO_MaxLastAccess.Text = MyListviewItem.SubItems(Col_e.FSO_MaxLastAccessValue).Text
            chkFSO_MinLastAccess.Checked = MyListviewItem.SubItems(Col_e.FSO_MinLastAccess).Text
            txtFSO_MinLastAccess.Text = MyListviewItem.SubItems(Col_e.FSO_MinLastAccessValue).Text

            txtThread.Text = MyListviewItem.SubItems(Col_e.FSO_Threads).Text

            bAns = True
        Catch ex As Exception
            modError.WriteToErrorLog(msModuleName, "ListItemToControl", ex.Message, Erl())
        End Try

        Return bAns
    End Function
    ''' <summary>
    ''' Writes the controls back into the row under the same Col_e indexes, in the same text format
    ''' that ListItemToControls reads.
    ''' </summary>
    Private Function ControlsToListItem(ByRef MyListviewItem As ListViewItem) As Boolean
        Dim bAns As Boolean = False
        Try
            ' Failing validation returns before any write, so the row is never left half-updated.
            If ValidateControls() Then
            Else
                Return bAns
            End If
            MyListviewItem.Text = txtJobName.Text

            MyListviewItem.SubItems(Col_e.Source).Text = txtSource.Text
            MyListviewItem.SubItems(Col_e.Target).Text = txtTarget.Text

            If optCopy.Checked Then
                MyListviewItem.SubItems(Col_e.CopyOption).Text = "C"
            End If
            If optMove.Checked Then
                MyListviewItem.SubItems(Col_e.CopyOption).Text = "M"
            End If
            If optTree.Checked Then
                MyListviewItem.SubItems(Col_e.CopyOption).Text = "T"
            End If

            ' Assigning a Boolean to Text stores "True" or "False", the same strings
            ' ListItemToControls converts back, so a row round-trips without change.
            MyListviewItem.SubItems(Col_e.SubDirectories).Text = chkSubDirectories.Checked
            ' Only the Include button is stored; a "False" here is what restores Exclude on the
            ' next load.
            MyListviewItem.SubItems(Col_e.IncludeEmptyDirectories).Text = optEmptyInclude.Checked

            MyListviewItem.SubItems(Col_e.Flag_Data).Text = chkFlag_Data.Checked
            MyListviewItem.SubItems(Col_e.Flag_Attributes).Text = chkFlag_Attributes.Checked
            MyListviewItem.SubItems(Col_e.Flag_Timestamps).Text = chkFlag_TimeStamps.Checked
            MyListviewItem.SubItems(Col_e.Flag_NTFS).Text = chkFlag_NTFS.Checked
            MyListviewItem.SubItems(Col_e.Flag_Owner).Text = chkFlag_OwnerInfo.Checked
            MyListviewItem.SubItems(Col_e.Flag_Auditing).Text = chkFlag_Auditing.Checked
            MyListviewItem.SubItems(Col_e.Flag_Dir_Timestamps).Text = chkFlag_DirTimeStamps.Checked
            MyListviewItem.SubItems(Col_e.Flag_Purge).Text = chkFlag_Purge.Checked
            MyListviewItem.SubItems(Col_e.Flag_IncludeSameFile).Text = chkFlag_IncSameFile.Checked
            MyListviewItem.SubItems(Col_e.Flag_ExcludeChangedFiles).Text = chkFlag_ExcChangedFiles.Checked
            MyListviewItem.SubItems(Col_e.Flag_ExcludeNewerFiles).Text = chkFlag_ExcNewFiles.Checked
            MyListviewItem.SubItems(Col_e.Flag_ExcludeOlderFiles).Text = chkFlag_ExcOlderFiles.Checked

            MyListviewItem.SubItems(Col_e.FSO_MaxFileSize).Text = chkFSO_MaxFileSize.Checked
            ' Limits and the thread count are written as typed, with no numeric check, even when
            ' the matching checkbox is off.
            MyListviewItem.SubItems(Col_e.FSO_MaxFileSizeValue).Text = txtFSO_MaxFileSize.Text
            MyListviewItem.SubItems(Col_e.FSO_MinFileSize).Text = chkFSO_MinFileSize.Checked
            MyListviewItem.SubItems(Col_e.FSO_MinFileSizeValue).Text = txtFSO_MinFileSize.Text
            MyListviewItem.SubItems(Col_e.FSO_MaxDays).Text = chkFSO_MaxDays.Checked
            MyListviewItem.SubItems(Col_e.FSO_MaxDaysValue).Text = txtFSO_MaxDays.Text
            MyListviewItem.SubItems(Col_e.FSO_MinDays).Text = chkFSO_MinDays.Checked
            MyListviewItem.SubItems(Col_e.FSO_MinDaysValue).Text = txtFSO_MinDays.Text
            MyListviewItem.SubItems(Col_e.FSO_MaxLastAccess).Text = chkFSO_MaxLastAccess.Checked
            MyListviewItem.SubItems(Col_e.FSO_MaxLastAccessValue).Text = txtFSO_MaxLastAccess.Text
            MyListviewItem.SubItems(Col_e.FSO_MinLastAccess).Text = chkFSO_MinLastAccess.Checked
            MyListviewItem.SubItems(Col_e.FSO_MinLastAccessValue).Text = txtFSO_MinLastAccess.Text

            MyListviewItem.SubItems(Col_e.FSO_Threads).Text = txtThread.Text

            bAns = True
        Catch ex As Exception
            modError.WriteToErrorLog(msModuleName, "ListItemToControl", ex.Message, Erl())
        End Try

        Return bAns
    End Function

    ''' <summary>
    ''' Disabling the group box disables every control inside it, so the sub-directory options
    ''' cannot be edited while the box is unchecked. Their values are still saved.
    ''' </summary>
    Private Sub chkSubDirectories_CheckedChanged(sender As Object, e As EventArgs) Handles chkSubDirectories.CheckedChanged
        GroupBoxSubDirectories.Enabled = chkSubDirectories.Checked
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        ' Leaving mOk False makes LoadTheForm skip the copy back.
        mOk = False
        Me.Close()
    End Sub

    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        ' Invalid input keeps the dialog open with the empty fields shown in pink. This is the
        ' only place mOk becomes True.
        If ValidateControls() Then
            mOk = True
            ' Closing a form shown with ShowDialog ends the modal loop and returns control to
            ' LoadTheForm.
            Me.Close()
        End If
    End Sub

    Private Sub chkFSO_MaxFileSize_CheckedChanged(sender As Object, e As EventArgs) Handles chkFSO_MaxFileSize.CheckedChanged
        ' Each filter box is editable only while its checkbox is ticked; the five handlers below
        ' repeat this for the other limits.
        txtFSO_MaxFileSize.Enabled = chkFSO_MaxFileSize.Checked
    End Sub

    Private Sub chkFSO_MinFileSize_CheckedChanged(sender As Object, e As EventArgs) Handles chkFSO_MinFileSize.CheckedChanged
        txtFSO_MinFileSize.Enabled = chkFSO_MinFileSize.Checked
    End Sub

    Private Sub chkFSO_MaxDays_CheckedChanged(sender As Object, e As EventArgs) Handles chkFSO_MaxDays.CheckedChanged
        txtFSO_MaxDays.Enabled = chkFSO_MaxDays.Checked
    End Sub

    Private Sub chkFSO_MinDays_CheckedChanged(sender As Object, e As EventArgs) Handles chkFSO_MinDays.CheckedChanged
        txtFSO_MinDays.Enabled = chkFSO_MinDays.Checked
    End Sub

    Private Sub chkFSO_MaxLastAccess_CheckedChanged(sender As Object, e As EventArgs) Handles chkFSO_MaxLastAccess.CheckedChanged
        txtFSO_MaxLastAccess.Enabled = chkFSO_MaxLastAccess.Checked
    End Sub

    Private Sub chkFSO_MinLastAccess_CheckedChanged(sender As Object, e As EventArgs) Handles chkFSO_MinLastAccess.CheckedChanged
        txtFSO_MinLastAccess.Enabled = chkFSO_MinLastAccess.Checked
    End Sub

    Private Sub cmdSource_Click(sender As Object, e As EventArgs) Handles cmdSource.Click
        Try
            ' The source and target buttons differ only in which text box is passed and in the
            ' last argument.
            If modFilesAndFolder.BrowseMeAFolder(FolderBrowserDialog1, txtSource.Text, False) Then
            End If

        Catch ex As Exception
            modError.WriteToErrorLog(msModuleName, "cmdSource_Click", ex.Message, Erl())
        End Try
    End Sub

    Private Sub cmdTarget_Click(sender As Object, e As EventArgs) Handles cmdTarget.Click
        Try
            If modFilesAndFolder.BrowseMeAFolder(FolderBrowserDialog1, txtTarget.Text, True) Then
            End If
        Catch ex As Exception
            modError.WriteToErrorLog(msModuleName, "cmdTarget_Click", ex.Message, Erl())
        End Try
    End Sub

    Private Sub frmJobEditor_Load(sender As Object, e As EventArgs) Handles Me.Load
    End Sub
End Class
