Module modFilesAndFolder
    Dim msModuleName As String = "modFolder"
    ''' <summary>
    ''' Returns True and writes the chosen folder into TargetText only when the user clicks OK.
    ''' </summary>
    Public Function BrowseMeAFolder(ByRef MyDialog As FolderBrowserDialog, ByRef TargetText As String, Optional bShowNewFolderButton As Boolean = True) As Boolean
        Dim bRetVal As Boolean = False
        Try
            MyDialog.ShowNewFolderButton = bShowNewFolderButton

            MyDialog.Description = "Please select a Folder"
            MyDialog.RootFolder = Environment.SpecialFolder.Desktop
            ' Only an existing folder is preselected in the dialog.
            If TargetText.Trim <> "" Then
                If IO.Directory.Exists(TargetText) Then
                    MyDialog.SelectedPath = TargetText
                End If
            End If
            If MyDialog.ShowDialog() = DialogResult.OK Then
                TargetText = MyDialog.SelectedPath
                bRetVal = True
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName,
                            "BrowseMeAFolder", ex.Message, Erl)
        End Try
        Return bRetVal
    End Function
    ''' <summary>
    ''' Returns True and overwrites sFilePath only on OK. On cancel or error sFilePath is left
    ''' unchanged.
    ''' </summary>
    Public Function BrowseMyFile(ByRef sFilePath As String, Optional ByVal StartingDir As String = "") As Boolean
        Dim bRetVal As Boolean = False
        Try
            Dim fd As OpenFileDialog
            fd = New OpenFileDialog
            ' A non-empty path that doesn't exist sets no initial folder, and StartingDir is then
            ' ignored.
            If sFilePath.Trim <> "" Then
                Dim txtFileInfo As New System.IO.FileInfo(sFilePath)
                If txtFileInfo.Exists Then
                    fd.InitialDirectory = txtFileInfo.Directory.ToString
                    fd.FileName = txtFileInfo.Name
                End If
                txtFileInfo = Nothing
            Else
                If StartingDir <> "" Then
                    fd.InitialDirectory = StartingDir
                Else
                    fd.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
                End If
                fd.FileName = ""
            End If
            If fd.ShowDialog() = DialogResult.OK Then
                sFilePath = fd.FileName
                bRetVal = True
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName,
                            "BrowseMyFile", ex.Message, Erl)
        End Try
        Return bRetVal

    End Function
    ''' <summary>
    ''' With the default "XML" the filter becomes "XML Files (*.xml*)|*.xml" and the file name
    ''' becomes "*.XML". TargetText and True are set only on OK.
    ''' </summary>
    Public Function SaveMyFile(ByRef MyDialog As SaveFileDialog, sInitialDirectory As String, ByRef TargetText As String, Optional DefaultExtension As String = "XML") As Boolean
        Dim bRetval As Boolean = False
        Try
            MyDialog.Filter = DefaultExtension.ToUpper & " Files (*." & DefaultExtension.ToLower & "*)|*." & DefaultExtension.ToLower & ""
            MyDialog.FileName = "*." & DefaultExtension

            ' Only an existing folder is used as the initial directory.
            If sInitialDirectory.Trim <> "" Then
                If IO.Directory.Exists(sInitialDirectory) Then
                    MyDialog.InitialDirectory = sInitialDirectory
                End If
            End If
            If MyDialog.ShowDialog() = DialogResult.OK Then
                TargetText = MyDialog.FileName
                bRetval = True
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName,
                            "SaveMyFile", ex.Message, Erl)
        End Try
        Return bRetval

    End Function
    ''' <summary>
    ''' Same filter, initial-folder and OK rules as SaveMyFile.
    ''' </summary>
    Public Function OpenMyFile(ByRef MyDialog As OpenFileDialog, sInitialDirectory As String, ByRef TargetText As String, Optional DefaultExtension As String = "XML") As Boolean
        Dim bRetval As Boolean = False
        Try
            MyDialog.Filter = DefaultExtension.ToUpper & " Files (*." & DefaultExtension.ToLower & "*)|*." & DefaultExtension.ToLower & ""
            MyDialog.FileName = "*." & DefaultExtension

            If sInitialDirectory.Trim <> "" Then
                If IO.Directory.Exists(sInitialDirectory) Then
                    MyDialog.InitialDirectory = sInitialDirectory
                End If
            End If
            If MyDialog.ShowDialog() = DialogResult.OK Then
                TargetText = MyDialog.FileName
                bRetval = True
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName,
                            "OpenMyFile", ex.Message, Erl)
        End Try
        Return bRetval
    End Function

    ''' <summary>
    ''' Builds only the robocopy arguments from a job row whose columns 0 to 30 are in a fixed
    ''' order. A non-Boolean or non-numeric column throws before anything is built, so a bad row
    ''' returns an empty string.
    ''' </summary>
    Public Function BuildRoboCommandFromListeItem(ByRef li As ListViewItem, ByVal LogPath As String) As String
        Dim sRetCmd As String = ""
        Try
            Dim JobName As String = li.SubItems(Col_e.JobName).Text
            ' Paths are quoted only when they contain a space.
            Dim Source As String = DoubleQuoteMyPath(li.SubItems(Col_e.Source).Text.Trim) 'add double quotes
            Dim Target As String = DoubleQuoteMyPath(li.SubItems(Col_e.Target).Text.Trim) 'add double quotes
            Dim Options As String = li.SubItems(Col_e.CopyOption).Text
            Dim bSubDirectories As Boolean = CBool(li.SubItems(Col_e.SubDirectories).Text) 'Boolean
            Dim bEmptySub As Boolean = CBool(li.SubItems(Col_e.IncludeEmptyDirectories).Text) 'Boolean
            Dim bCOPY_D As Boolean = CBool(li.SubItems(Col_e.Flag_Data).Text) 'Boolean
            Dim bCOPY_A As Boolean = CBool(li.SubItems(Col_e.Flag_Attributes).Text) 'Boolean
            Dim bCOPY_T As Boolean = CBool(li.SubItems(Col_e.Flag_Timestamps).Text) 'Boolean
            Dim bCOPY_S As Boolean = CBool(li.SubItems(Col_e.Flag_NTFS).Text) 'Boolean
            Dim bCOPY_O As Boolean = CBool(li.SubItems(Col_e.Flag_Owner).Text) 'Boolean
            Dim bCOPY_U As Boolean = CBool(li.SubItems(Col_e.Flag_Auditing).Text) 'Boolean
            Dim bCopy_D_T As Boolean = CBool(li.SubItems(Col_e.Flag_Dir_Timestamps).Text) 'Boolean
            Dim bPURGE As Boolean = CBool(li.SubItems(Col_e.Flag_Purge).Text) 'Boolean
            Dim bINCLUDESAME As Boolean = CBool(li.SubItems(Col_e.Flag_IncludeSameFile).Text) 'Boolean
            Dim bXCHANGE As Boolean = CBool(li.SubItems(Col_e.Flag_ExcludeChangedFiles).Text) 'Boolean
            Dim bXNEWER As Boolean = CBool(li.SubItems(Col_e.Flag_ExcludeNewerFiles).Text) 'Boolean
            Dim bXOLDER As Boolean = CBool(li.SubItems(Col_e.Flag_ExcludeOlderFiles).Text) 'Boolean
            Dim bSIZEMAX_SET As Boolean = CBool(li.SubItems(Col_e.FSO_MaxFileSize).Text) 'Boolean
            Dim sizeMAX As Single = MakeZeroIfNull(li.SubItems(Col_e.FSO_MaxFileSizeValue).Text, 0) 'Single
            Dim bSIZEMIN_SET As Boolean = CBool(li.SubItems(Col_e.FSO_MinFileSize).Text) 'Boolean
            Dim sizeMIN As Single = MakeZeroIfNull(li.SubItems(Col_e.FSO_MinFileSizeValue).Text, 0) 'Single
            Dim bAGEMAX_SET As Boolean = CBool(li.SubItems(Col_e.FSO_MaxDays).Text) 'Boolean
            Dim ageMAX As Single = MakeZeroIfNull(li.SubItems(Col_e.FSO_MaxDaysValue).Text, 0) 'Single
            Dim bAGEMIN_SET As Boolean = CBool(li.SubItems(Col_e.FSO_MinDays).Text) 'Boolean
            Dim ageMIN As Single = MakeZeroIfNull(li.SubItems(Col_e.FSO_MinDaysValue).Text, 0) 'Single
            Dim bADATEMAX_SET As Boolean = CBool(li.SubItems(Col_e.FSO_MaxLastAccess).Text) 'Boolean
            Dim aDateMAX As Single = MakeZeroIfNull(li.SubItems(Col_e.FSO_MaxLastAccessValue).Text, 0) 'Single
            Dim bADATEMIN_SET As Boolean = CBool(li.SubItems(Col_e.FSO_MinLastAccess).Text) 'Boolean
            Dim aDateMIN As Single = MakeZeroIfNull(li.SubItems(Col_e.FSO_MinLastAccessValue).Text, 0) 'Single
            Dim nThreads As Integer = CInt(li.SubItems(Col_e.FSO_Threads).Text)
            'begin building the command

            sRetCmd = sRetCmd & Source & " " & Target 'build basic command
            ' Any Options value other than C, M or T adds no mode switch. bSubDirectories turns on
            ' recursion: /E includes empty subfolders and /S skips them.
            Select Case Options
                Case "C"
                    If bSubDirectories Then
                        If bEmptySub Then
                            sRetCmd = sRetCmd & " /E"
                        Else
                            sRetCmd = sRetCmd & " /S"
                        End If
                    Else
                        'not enabled dont' check anything..
                    End If
                ' /MOVE moves both files and folders, while /MOV moves files only.
                Case "M"
                    If bSubDirectories Then
                        If bEmptySub Then
                            sRetCmd = sRetCmd & " /MOVE /E"
                        Else
                            sRetCmd = sRetCmd & " /MOV /S"
                        End If
                    Else
                        sRetCmd = sRetCmd & " /MOV"
                    End If
                ' /CREATE makes the folder tree with zero-length files only.
                Case "T"
                    If bSubDirectories Then
                        If bEmptySub Then
                            sRetCmd = sRetCmd & " /CREATE /E"
                        Else
                            sRetCmd = sRetCmd & " /CREATE /S"
                        End If
                    Else
                        sRetCmd = sRetCmd & " /CREATE"
                    End If
            End Select
            ' Letters go in the order D, A, T, S, O, U. For example, D, A and T set gives "
            ' /COPY:DAT". With none set the switch is left out and robocopy's own default applies.
            Dim sCOPY As String = ""
            If bCOPY_D Then sCOPY = sCOPY & "D"
            If bCOPY_A Then sCOPY = sCOPY & "A"
            If bCOPY_T Then sCOPY = sCOPY & "T"
            If bCOPY_S Then sCOPY = sCOPY & "S"
            If bCOPY_O Then sCOPY = sCOPY & "O"
            If bCOPY_U Then sCOPY = sCOPY & "U"
            If sCOPY.Trim <> "" Then
                sRetCmd = sRetCmd & " /COPY:" & sCOPY
            End If
            If bCopy_D_T Then sRetCmd = sRetCmd & " /DCOPY:T"
            If bPURGE Then sRetCmd = sRetCmd & " /PURGE"

            If bINCLUDESAME Then sRetCmd = sRetCmd & " /IS /IT"
            If bXCHANGE Then sRetCmd = sRetCmd & " /XC"
            If bXNEWER Then sRetCmd = sRetCmd & " /XN"
            If bXOLDER Then sRetCmd = sRetCmd & " /XO"

            ' For example, bSIZEMAX_SET with sizeMAX 1024 appends " /MAX:1024".
            If bSIZEMAX_SET Then sRetCmd = sRetCmd & " /MAX:" & sizeMAX
            If bSIZEMIN_SET Then sRetCmd = sRetCmd & " /MIN:" & sizeMIN
            If bAGEMAX_SET Then sRetCmd = sRetCmd & " /MAXAGE:" & ageMAX
            If bAGEMIN_SET Then sRetCmd = sRetCmd & " /MINAGE:" & ageMIN
            If bADATEMAX_SET Then sRetCmd = sRetCmd & " /MAXLAD:" & aDateMAX
            If bADATEMIN_SET Then sRetCmd = sRetCmd & " /MINLAD:" & aDateMIN
            ' One retry after one second, instead of robocopy's much longer defaults, so a locked
            ' file doesn't stall the job.
            sRetCmd = sRetCmd & " /R:1 /W:1 " 'add the default retry wait time
            sRetCmd = sRetCmd & " /XJ " 'skip symbolic links while scanning.

            'add log file:
            MakeSureToMakeMyFolder(My.Application.Info.DirectoryPath & "\Logs\") 'do this to ensure the path exists
            ' /TEE echoes output to the console as well as the log, and /LOG overwrites any
            ' existing log file.
            sRetCmd = sRetCmd & " /TEE /LOG:" & LogPath


        Catch ex As Exception
            WriteToErrorLog(msModuleName,
                            "BuildRoboCommandFromListeItem", ex.Message, Erl)
        End Try
        Return sRetCmd
    End Function
    ''' <summary>
    ''' CreateDirectory does nothing if the folder exists, and any failure here is ignored.
    ''' </summary>
    Public Sub MakeSureToMakeMyFolder(sFolder As String)
        Try
            System.IO.Directory.CreateDirectory(sFolder)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Removes all double quotes, then wraps the path in quotes only if it has a space. For
    ''' example, C:\My Files becomes "C:\My Files" and C:\Data is unchanged. A Nothing argument
    ''' returns "".
    ''' </summary>
    Public Function DoubleQuoteMyPath(sPath As Object) As String
        Try
            Dim sFixITUP As String = ""
            sFixITUP = sPath.ToString.Replace(Chr(34), "") 'remove all double quotes first
            If sFixITUP.Contains(" ") Then
                sFixITUP = Chr(34) & sFixITUP & Chr(34)
            End If
            Return sFixITUP
        Catch ex As Exception
            Debug.Print(ex.Message)
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Adds a trailing backslash if one is missing, so C:\Data becomes C:\Data\. An empty or
    ''' Nothing path throws inside and returns "".
    ''' </summary>
    Public Function BackSlashMyPath(ByVal sPath As String) As String
        Try
            Dim sFixITUP As String = ""
            If sPath.Substring(sPath.Length - 1, 1) = "\" Then
                sFixITUP = sPath
            Else
                sFixITUP = sPath & "\"
            End If
            Return sFixITUP
        Catch ex As Exception
            Debug.Print(ex.Message)
            Return ""
        End Try
    End Function
End Module
