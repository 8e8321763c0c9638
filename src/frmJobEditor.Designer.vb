<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmJobEditor
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmJobEditor))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtSource = New System.Windows.Forms.TextBox()
        Me.cmdSource = New System.Windows.Forms.Button()
        Me.cmdTarget = New System.Windows.Forms.Button()
        Me.txtTarget = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBoxSourceTarget = New System.Windows.Forms.GroupBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.lblDestination = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.GroupBoxSubDirectories = New System.Windows.Forms.GroupBox()
        Me.optEmptyInclude = New System.Windows.Forms.RadioButton()
        Me.optEmptyExclude = New System.Windows.Forms.RadioButton()
        Me.chkSubDirectories = New System.Windows.Forms.CheckBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.chkFlag_ExcOlderFiles = New System.Windows.Forms.CheckBox()
        Me.chkFlag_Auditing = New System.Windows.Forms.CheckBox()
        Me.chkFlag_OwnerInfo = New System.Windows.Forms.CheckBox()
        Me.chkFlag_NTFS = New System.Windows.Forms.CheckBox()
        Me.chkFlag_DirTimeStamps = New System.Windows.Forms.CheckBox()
        Me.chkFlag_ExcChangedFiles = New System.Windows.Forms.CheckBox()
        Me.chkFlag_ExcNewFiles = New System.Windows.Forms.CheckBox()
        Me.chkFlag_Purge = New System.Windows.Forms.CheckBox()
        Me.chkFlag_IncSameFile = New System.Windows.Forms.CheckBox()
        Me.chkFlag_TimeStamps = New System.Windows.Forms.CheckBox()
        Me.chkFlag_Attributes = New System.Windows.Forms.CheckBox()
        Me.chkFlag_Data = New System.Windows.Forms.CheckBox()
        Me.GroupBoxCopyOrMove = New System.Windows.Forms.GroupBox()
        Me.optTree = New System.Windows.Forms.RadioButton()
        Me.optCopy = New System.Windows.Forms.RadioButton()
        Me.optMove = New System.Windows.Forms.RadioButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtThread = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.chkFSO_MinLastAccess = New System.Windows.Forms.CheckBox()
        Me.txtFSO_MinLastAccess = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.chkFSO_MaxLastAccess = New System.Windows.Forms.CheckBox()
        Me.txtFSO_MaxLastAccess = New System.Windows.Forms.TextBox()
        Me.chkFSO_MinDays = New System.Windows.Forms.CheckBox()
        Me.txtFSO_MinDays = New System.Windows.Forms.TextBox()
        Me.chkFSO_MaxDays = New System.Windows.Forms.CheckBox()
        Me.txtFSO_MaxDays = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.chkFSO_MinFileSize = New System.Windows.Forms.CheckBox()
        Me.txtFSO_MinFileSize = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.chkFSO_MaxFileSize = New System.Windows.Forms.CheckBox()
        Me.txtFSO_MaxFileSize = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtJobName = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.GroupBoxSourceTarget.SuspendLayout()
        Me.GroupBoxSubDirectories.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBoxCopyOrMove.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(14, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Source"
        '
        'txtSource
        '
        Me.txtSource.Location = New System.Drawing.Point(73, 20)
        Me.txtSource.Name = "txtSource"
        Me.txtSource.Size = New System.Drawing.Size(417, 20)
        Me.txtSource.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.txtSource, "Source Directory (drive:\path or \\server\share\path).")
        '
        'cmdSource
        '
        Me.cmdSource.Location = New System.Drawing.Point(496, 18)
        Me.cmdSource.Name = "cmdSource"
        Me.cmdSource.Size = New System.Drawing.Size(26, 23)
        Me.cmdSource.TabIndex = 1
        Me.cmdSource.Text = "<"
        Me.cmdSource.UseVisualStyleBackColor = True
        '
        'cmdTarget
        '
        Me.cmdTarget.Location = New System.Drawing.Point(495, 44)
        Me.cmdTarget.Name = "cmdTarget"
        Me.cmdTarget.Size = New System.Drawing.Size(26, 23)
        Me.cmdTarget.TabIndex = 3
        Me.cmdTarget.Text = "<"
        Me.cmdTarget.UseVisualStyleBackColor = True
        '
        'txtTarget
        '
        Me.txtTarget.Location = New System.Drawing.Point(73, 46)
        Me.txtTarget.Name = "txtTarget"
        Me.txtTarget.Size = New System.Drawing.Size(417, 20)
        Me.txtTarget.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.txtTarget, "Destination Dir  (drive:\path or \\server\share\path).")
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(14, 49)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(38, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Target"
        '
        'GroupBoxSourceTarget
        '
        Me.GroupBoxSourceTarget.Controls.Add(Me.Label15)
        Me.GroupBoxSourceTarget.Controls.Add(Me.Label16)
        Me.GroupBoxSourceTarget.Controls.Add(Me.Label14)
        Me.GroupBoxSourceTarget.Controls.Add(Me.Label13)
        Me.GroupBoxSourceTarget.Controls.Add(Me.lblDestination)
        Me.GroupBoxSourceTarget.Controls.Add(Me.Label10)
        Me.GroupBoxSourceTarget.Controls.Add(Me.txtSource)
        Me.GroupBoxSourceTarget.Controls.Add(Me.cmdTarget)
        Me.GroupBoxSourceTarget.Controls.Add(Me.Label1)
        Me.GroupBoxSourceTarget.Controls.Add(Me.txtTarget)
        Me.GroupBoxSourceTarget.Controls.Add(Me.cmdSource)
        Me.GroupBoxSourceTarget.Controls.Add(Me.Label2)
        Me.GroupBoxSourceTarget.Location = New System.Drawing.Point(12, 74)
        Me.GroupBoxSourceTarget.Name = "GroupBoxSourceTarget"
        Me.GroupBoxSourceTarget.Size = New System.Drawing.Size(545, 110)
        Me.GroupBoxSourceTarget.TabIndex = 1
        Me.GroupBoxSourceTarget.TabStop = False
        Me.GroupBoxSourceTarget.Text = "Source and Target Folders/Files"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(323, 88)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(54, 13)
        Me.Label15.TabIndex = 12
        Me.Label15.Text = "Target\*.*"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(235, 88)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(82, 13)
        Me.Label16.TabIndex = 11
        Me.Label16.Text = "Copy will be To:"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(323, 75)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(57, 13)
        Me.Label14.TabIndex = 10
        Me.Label14.Text = "Source\*.*"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(225, 75)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(92, 13)
        Me.Label13.TabIndex = 9
        Me.Label13.Text = "Copy will be From:"
        '
        'lblDestination
        '
        Me.lblDestination.AutoSize = True
        Me.lblDestination.Location = New System.Drawing.Point(72, 75)
        Me.lblDestination.Name = "lblDestination"
        Me.lblDestination.Size = New System.Drawing.Size(147, 13)
        Me.lblDestination.TabIndex = 8
        Me.lblDestination.Text = "Source Folder is not included:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(14, 75)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(52, 13)
        Me.Label10.TabIndex = 7
        Me.Label10.Text = "Reminder"
        '
        'GroupBoxSubDirectories
        '
        Me.GroupBoxSubDirectories.Controls.Add(Me.optEmptyInclude)
        Me.GroupBoxSubDirectories.Controls.Add(Me.optEmptyExclude)
        Me.GroupBoxSubDirectories.Location = New System.Drawing.Point(12, 247)
        Me.GroupBoxSubDirectories.Name = "GroupBoxSubDirectories"
        Me.GroupBoxSubDirectories.Size = New System.Drawing.Size(545, 48)
        Me.GroupBoxSubDirectories.TabIndex = 3
        Me.GroupBoxSubDirectories.TabStop = False
        Me.GroupBoxSubDirectories.Text = "Copy Subdirectories"
        '
        'optEmptyInclude
        '
        Me.optEmptyInclude.AutoSize = True
        Me.optEmptyInclude.Checked = True
        Me.optEmptyInclude.Location = New System.Drawing.Point(147, 19)
        Me.optEmptyInclude.Name = "optEmptyInclude"
        Me.optEmptyInclude.Size = New System.Drawing.Size(174, 17)
        Me.optEmptyInclude.TabIndex = 0
        Me.optEmptyInclude.TabStop = True
        Me.optEmptyInclude.Text = "Use /E ( including Empty ones )"
        Me.ToolTip1.SetToolTip(Me.optEmptyInclude, "Include empty folders")
        Me.optEmptyInclude.UseVisualStyleBackColor = True
        '
        'optEmptyExclude
        '
        Me.optEmptyExclude.AutoSize = True
        Me.optEmptyExclude.Location = New System.Drawing.Point(342, 19)
        Me.optEmptyExclude.Name = "optEmptyExclude"
        Me.optEmptyExclude.Size = New System.Drawing.Size(164, 17)
        Me.optEmptyExclude.TabIndex = 1
        Me.optEmptyExclude.Text = "Use /S ( but not empty ones )"
        Me.ToolTip1.SetToolTip(Me.optEmptyExclude, "Do not include emty folders")
        Me.optEmptyExclude.UseVisualStyleBackColor = True
        '
        'chkSubDirectories
        '
        Me.chkSubDirectories.AutoSize = True
        Me.chkSubDirectories.Checked = True
        Me.chkSubDirectories.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSubDirectories.Location = New System.Drawing.Point(29, 267)
        Me.chkSubDirectories.Name = "chkSubDirectories"
        Me.chkSubDirectories.Size = New System.Drawing.Size(109, 17)
        Me.chkSubDirectories.TabIndex = 6
        Me.chkSubDirectories.Text = "Copy Sub Folders"
        Me.ToolTip1.SetToolTip(Me.chkSubDirectories, "Check to copy sub folders")
        Me.chkSubDirectories.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.chkFlag_ExcOlderFiles)
        Me.GroupBox3.Controls.Add(Me.chkFlag_Auditing)
        Me.GroupBox3.Controls.Add(Me.chkFlag_OwnerInfo)
        Me.GroupBox3.Controls.Add(Me.chkFlag_NTFS)
        Me.GroupBox3.Controls.Add(Me.chkFlag_DirTimeStamps)
        Me.GroupBox3.Controls.Add(Me.chkFlag_ExcChangedFiles)
        Me.GroupBox3.Controls.Add(Me.chkFlag_ExcNewFiles)
        Me.GroupBox3.Controls.Add(Me.chkFlag_Purge)
        Me.GroupBox3.Controls.Add(Me.chkFlag_IncSameFile)
        Me.GroupBox3.Controls.Add(Me.chkFlag_TimeStamps)
        Me.GroupBox3.Controls.Add(Me.chkFlag_Attributes)
        Me.GroupBox3.Controls.Add(Me.chkFlag_Data)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 301)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(545, 100)
        Me.GroupBox3.TabIndex = 4
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Flags and Other"
        '
        'chkFlag_ExcOlderFiles
        '
        Me.chkFlag_ExcOlderFiles.AutoSize = True
        Me.chkFlag_ExcOlderFiles.Checked = True
        Me.chkFlag_ExcOlderFiles.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFlag_ExcOlderFiles.Location = New System.Drawing.Point(401, 65)
        Me.chkFlag_ExcOlderFiles.Name = "chkFlag_ExcOlderFiles"
        Me.chkFlag_ExcOlderFiles.Size = New System.Drawing.Size(114, 17)
        Me.chkFlag_ExcOlderFiles.TabIndex = 11
        Me.chkFlag_ExcOlderFiles.Text = "eXclude Older files"
        Me.ToolTip1.SetToolTip(Me.chkFlag_ExcOlderFiles, "eXclude Older files:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Files that are older in the Source will be skipped." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " ")
        Me.chkFlag_ExcOlderFiles.UseVisualStyleBackColor = True
        '
        'chkFlag_Auditing
        '
        Me.chkFlag_Auditing.AutoSize = True
        Me.chkFlag_Auditing.Location = New System.Drawing.Point(120, 65)
        Me.chkFlag_Auditing.Name = "chkFlag_Auditing"
        Me.chkFlag_Auditing.Size = New System.Drawing.Size(84, 17)
        Me.chkFlag_Auditing.TabIndex = 5
        Me.chkFlag_Auditing.Text = "Auditing info"
        Me.ToolTip1.SetToolTip(Me.chkFlag_Auditing, "Copy the Auditing info")
        Me.chkFlag_Auditing.UseVisualStyleBackColor = True
        '
        'chkFlag_OwnerInfo
        '
        Me.chkFlag_OwnerInfo.AutoSize = True
        Me.chkFlag_OwnerInfo.Location = New System.Drawing.Point(120, 42)
        Me.chkFlag_OwnerInfo.Name = "chkFlag_OwnerInfo"
        Me.chkFlag_OwnerInfo.Size = New System.Drawing.Size(78, 17)
        Me.chkFlag_OwnerInfo.TabIndex = 4
        Me.chkFlag_OwnerInfo.Text = "Owner Info"
        Me.ToolTip1.SetToolTip(Me.chkFlag_OwnerInfo, "Copy the Owner Info")
        Me.chkFlag_OwnerInfo.UseVisualStyleBackColor = True
        '
        'chkFlag_NTFS
        '
        Me.chkFlag_NTFS.AutoSize = True
        Me.chkFlag_NTFS.Location = New System.Drawing.Point(120, 19)
        Me.chkFlag_NTFS.Name = "chkFlag_NTFS"
        Me.chkFlag_NTFS.Size = New System.Drawing.Size(82, 17)
        Me.chkFlag_NTFS.TabIndex = 3
        Me.chkFlag_NTFS.Text = "NTFS ACLs"
        Me.ToolTip1.SetToolTip(Me.chkFlag_NTFS, "Copy the Security (NTFS ACLs)")
        Me.chkFlag_NTFS.UseVisualStyleBackColor = True
        '
        'chkFlag_DirTimeStamps
        '
        Me.chkFlag_DirTimeStamps.AutoSize = True
        Me.chkFlag_DirTimeStamps.Checked = True
        Me.chkFlag_DirTimeStamps.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFlag_DirTimeStamps.Location = New System.Drawing.Point(238, 19)
        Me.chkFlag_DirTimeStamps.Name = "chkFlag_DirTimeStamps"
        Me.chkFlag_DirTimeStamps.Size = New System.Drawing.Size(127, 17)
        Me.chkFlag_DirTimeStamps.TabIndex = 6
        Me.chkFlag_DirTimeStamps.Text = "Directory Timestamps"
        Me.ToolTip1.SetToolTip(Me.chkFlag_DirTimeStamps, "Copy the Directory Timestamps")
        Me.chkFlag_DirTimeStamps.UseVisualStyleBackColor = True
        '
        'chkFlag_ExcChangedFiles
        '
        Me.chkFlag_ExcChangedFiles.AutoSize = True
        Me.chkFlag_ExcChangedFiles.Location = New System.Drawing.Point(401, 19)
        Me.chkFlag_ExcChangedFiles.Name = "chkFlag_ExcChangedFiles"
        Me.chkFlag_ExcChangedFiles.Size = New System.Drawing.Size(132, 17)
        Me.chkFlag_ExcChangedFiles.TabIndex = 9
        Me.chkFlag_ExcChangedFiles.Text = "eXclude Changed files"
        Me.ToolTip1.SetToolTip(Me.chkFlag_ExcChangedFiles, "eXclude Changed files.")
        Me.chkFlag_ExcChangedFiles.UseVisualStyleBackColor = True
        '
        'chkFlag_ExcNewFiles
        '
        Me.chkFlag_ExcNewFiles.AutoSize = True
        Me.chkFlag_ExcNewFiles.Location = New System.Drawing.Point(401, 42)
        Me.chkFlag_ExcNewFiles.Name = "chkFlag_ExcNewFiles"
        Me.chkFlag_ExcNewFiles.Size = New System.Drawing.Size(120, 17)
        Me.chkFlag_ExcNewFiles.TabIndex = 10
        Me.chkFlag_ExcNewFiles.Text = "eXclude Newer files"
        Me.ToolTip1.SetToolTip(Me.chkFlag_ExcNewFiles, "eXclude Newer files" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Files that are Newer in the Sourc" & _
                "e will be skipped." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.chkFlag_ExcNewFiles.UseVisualStyleBackColor = True
        '
        'chkFlag_Purge
        '
        Me.chkFlag_Purge.AutoSize = True
        Me.chkFlag_Purge.Location = New System.Drawing.Point(238, 42)
        Me.chkFlag_Purge.Name = "chkFlag_Purge"
        Me.chkFlag_Purge.Size = New System.Drawing.Size(54, 17)
        Me.chkFlag_Purge.TabIndex = 7
        Me.chkFlag_Purge.Text = "Purge"
        Me.ToolTip1.SetToolTip(Me.chkFlag_Purge, "Delete destination files/dirs that no longer exist in source")
        Me.chkFlag_Purge.UseVisualStyleBackColor = True
        '
        'chkFlag_IncSameFile
        '
        Me.chkFlag_IncSameFile.AutoSize = True
        Me.chkFlag_IncSameFile.Location = New System.Drawing.Point(238, 65)
        Me.chkFlag_IncSameFile.Name = "chkFlag_IncSameFile"
        Me.chkFlag_IncSameFile.Size = New System.Drawing.Size(112, 17)
        Me.chkFlag_IncSameFile.TabIndex = 8
        Me.chkFlag_IncSameFile.Text = "Include Same files"
        Me.ToolTip1.SetToolTip(Me.chkFlag_IncSameFile, "Include Same files")
        Me.chkFlag_IncSameFile.UseVisualStyleBackColor = True
        '
        'chkFlag_TimeStamps
        '
        Me.chkFlag_TimeStamps.AutoSize = True
        Me.chkFlag_TimeStamps.Checked = True
        Me.chkFlag_TimeStamps.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFlag_TimeStamps.Location = New System.Drawing.Point(17, 65)
        Me.chkFlag_TimeStamps.Name = "chkFlag_TimeStamps"
        Me.chkFlag_TimeStamps.Size = New System.Drawing.Size(82, 17)
        Me.chkFlag_TimeStamps.TabIndex = 2
        Me.chkFlag_TimeStamps.Text = "Timestamps"
        Me.ToolTip1.SetToolTip(Me.chkFlag_TimeStamps, "Copy the Timestamps")
        Me.chkFlag_TimeStamps.UseVisualStyleBackColor = True
        '
        'chkFlag_Attributes
        '
        Me.chkFlag_Attributes.AutoSize = True
        Me.chkFlag_Attributes.Checked = True
        Me.chkFlag_Attributes.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFlag_Attributes.Location = New System.Drawing.Point(17, 42)
        Me.chkFlag_Attributes.Name = "chkFlag_Attributes"
        Me.chkFlag_Attributes.Size = New System.Drawing.Size(70, 17)
        Me.chkFlag_Attributes.TabIndex = 1
        Me.chkFlag_Attributes.Text = "Attributes"
        Me.ToolTip1.SetToolTip(Me.chkFlag_Attributes, "Copy Attributes")
        Me.chkFlag_Attributes.UseVisualStyleBackColor = True
        '
        'chkFlag_Data
        '
        Me.chkFlag_Data.AutoSize = True
        Me.chkFlag_Data.Checked = True
        Me.chkFlag_Data.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFlag_Data.Location = New System.Drawing.Point(17, 19)
        Me.chkFlag_Data.Name = "chkFlag_Data"
        Me.chkFlag_Data.Size = New System.Drawing.Size(49, 17)
        Me.chkFlag_Data.TabIndex = 0
        Me.chkFlag_Data.Text = "Data"
        Me.ToolTip1.SetToolTip(Me.chkFlag_Data, "Copy as Data")
        Me.chkFlag_Data.UseVisualStyleBackColor = True
        '
        'GroupBoxCopyOrMove
        '
        Me.GroupBoxCopyOrMove.Controls.Add(Me.optTree)
        Me.GroupBoxCopyOrMove.Controls.Add(Me.optCopy)
        Me.GroupBoxCopyOrMove.Controls.Add(Me.optMove)
        Me.GroupBoxCopyOrMove.Location = New System.Drawing.Point(12, 190)
        Me.GroupBoxCopyOrMove.Name = "GroupBoxCopyOrMove"
        Me.GroupBoxCopyOrMove.Size = New System.Drawing.Size(545, 51)
        Me.GroupBoxCopyOrMove.TabIndex = 2
        Me.GroupBoxCopyOrMove.TabStop = False
        Me.GroupBoxCopyOrMove.Text = "Copy or Move"
        '
        'optTree
        '
        Me.optTree.AutoSize = True
        Me.optTree.Location = New System.Drawing.Point(371, 19)
        Me.optTree.Name = "optTree"
        Me.optTree.Size = New System.Drawing.Size(151, 17)
        Me.optTree.TabIndex = 2
        Me.optTree.Text = "Directories and zero-length"
        Me.ToolTip1.SetToolTip(Me.optTree, "Only copy the directories and zeo the files.")
        Me.optTree.UseVisualStyleBackColor = True
        '
        'optCopy
        '
        Me.optCopy.AutoSize = True
        Me.optCopy.Checked = True
        Me.optCopy.Location = New System.Drawing.Point(17, 19)
        Me.optCopy.Name = "optCopy"
        Me.optCopy.Size = New System.Drawing.Size(161, 17)
        Me.optCopy.TabIndex = 0
        Me.optCopy.TabStop = True
        Me.optCopy.Text = "Copy ( do not delete source )"
        Me.ToolTip1.SetToolTip(Me.optCopy, "Only copy the source to the target. Leave source intact.")
        Me.optCopy.UseVisualStyleBackColor = True
        '
        'optMove
        '
        Me.optMove.AutoSize = True
        Me.optMove.Location = New System.Drawing.Point(184, 19)
        Me.optMove.Name = "optMove"
        Me.optMove.Size = New System.Drawing.Size(181, 17)
        Me.optMove.TabIndex = 1
        Me.optMove.Text = "Move ( delete source after copy )"
        Me.ToolTip1.SetToolTip(Me.optMove, "Move files or folders and delete the source after the copy.")
        Me.optMove.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(319, 83)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(46, 13)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "Threads"
        '
        'txtThread
        '
        Me.txtThread.Enabled = False
        Me.txtThread.Location = New System.Drawing.Point(371, 80)
        Me.txtThread.Name = "txtThread"
        Me.txtThread.Size = New System.Drawing.Size(32, 20)
        Me.txtThread.TabIndex = 13
        Me.txtThread.Text = "8"
        Me.txtThread.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtThread, "Do multi-threaded copies with n threads (default 8).")
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(409, 83)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(83, 13)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "min 1 / max 128"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Label4)
        Me.GroupBox6.Controls.Add(Me.cmdCancel)
        Me.GroupBox6.Controls.Add(Me.cmdSave)
        Me.GroupBox6.Controls.Add(Me.txtThread)
        Me.GroupBox6.Controls.Add(Me.Label8)
        Me.GroupBox6.Controls.Add(Me.Label3)
        Me.GroupBox6.Controls.Add(Me.Label7)
        Me.GroupBox6.Controls.Add(Me.Label11)
        Me.GroupBox6.Controls.Add(Me.chkFSO_MinLastAccess)
        Me.GroupBox6.Controls.Add(Me.txtFSO_MinLastAccess)
        Me.GroupBox6.Controls.Add(Me.Label12)
        Me.GroupBox6.Controls.Add(Me.chkFSO_MaxLastAccess)
        Me.GroupBox6.Controls.Add(Me.txtFSO_MaxLastAccess)
        Me.GroupBox6.Controls.Add(Me.chkFSO_MinDays)
        Me.GroupBox6.Controls.Add(Me.txtFSO_MinDays)
        Me.GroupBox6.Controls.Add(Me.chkFSO_MaxDays)
        Me.GroupBox6.Controls.Add(Me.txtFSO_MaxDays)
        Me.GroupBox6.Controls.Add(Me.Label6)
        Me.GroupBox6.Controls.Add(Me.chkFSO_MinFileSize)
        Me.GroupBox6.Controls.Add(Me.txtFSO_MinFileSize)
        Me.GroupBox6.Controls.Add(Me.Label5)
        Me.GroupBox6.Controls.Add(Me.chkFSO_MaxFileSize)
        Me.GroupBox6.Controls.Add(Me.txtFSO_MaxFileSize)
        Me.GroupBox6.Location = New System.Drawing.Point(12, 407)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(545, 146)
        Me.GroupBox6.TabIndex = 5
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "File Selection Options"
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(316, 106)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 15
        Me.cmdCancel.Text = "&Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdSave
        '
        Me.cmdSave.Location = New System.Drawing.Point(415, 106)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(75, 23)
        Me.cmdSave.TabIndex = 14
        Me.cmdSave.Text = "&Save"
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(219, 112)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(40, 13)
        Me.Label8.TabIndex = 35
        Me.Label8.Text = "in days"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(219, 86)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(40, 13)
        Me.Label7.TabIndex = 34
        Me.Label7.Text = "in days"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(487, 48)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(40, 13)
        Me.Label11.TabIndex = 33
        Me.Label11.Text = "in days"
        '
        'chkFSO_MinLastAccess
        '
        Me.chkFSO_MinLastAccess.AutoSize = True
        Me.chkFSO_MinLastAccess.Location = New System.Drawing.Point(285, 47)
        Me.chkFSO_MinLastAccess.Name = "chkFSO_MinLastAccess"
        Me.chkFSO_MinLastAccess.Size = New System.Drawing.Size(128, 17)
        Me.chkFSO_MinLastAccess.TabIndex = 10
        Me.chkFSO_MinLastAccess.Text = "Minimum Last Access"
        Me.ToolTip1.SetToolTip(Me.chkFSO_MinLastAccess, "MINimum Last Access Date - exclude files used since n.")
        Me.chkFSO_MinLastAccess.UseVisualStyleBackColor = True
        '
        'txtFSO_MinLastAccess
        '
        Me.txtFSO_MinLastAccess.Enabled = False
        Me.txtFSO_MinLastAccess.Location = New System.Drawing.Point(422, 45)
        Me.txtFSO_MinLastAccess.Name = "txtFSO_MinLastAccess"
        Me.txtFSO_MinLastAccess.Size = New System.Drawing.Size(59, 20)
        Me.txtFSO_MinLastAccess.TabIndex = 11
        Me.txtFSO_MinLastAccess.Text = "0"
        Me.txtFSO_MinLastAccess.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtFSO_MinLastAccess, "MINimum Last Access Date - exclude files used since n.")
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(487, 22)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(40, 13)
        Me.Label12.TabIndex = 30
        Me.Label12.Text = "in days"
        '
        'chkFSO_MaxLastAccess
        '
        Me.chkFSO_MaxLastAccess.AutoSize = True
        Me.chkFSO_MaxLastAccess.Location = New System.Drawing.Point(285, 21)
        Me.chkFSO_MaxLastAccess.Name = "chkFSO_MaxLastAccess"
        Me.chkFSO_MaxLastAccess.Size = New System.Drawing.Size(131, 17)
        Me.chkFSO_MaxLastAccess.TabIndex = 8
        Me.chkFSO_MaxLastAccess.Text = "Maximum Last Access"
        Me.ToolTip1.SetToolTip(Me.chkFSO_MaxLastAccess, "MAXimum Last Access Date - exclude files unused since n.")
        Me.chkFSO_MaxLastAccess.UseVisualStyleBackColor = True
        '
        'txtFSO_MaxLastAccess
        '
        Me.txtFSO_MaxLastAccess.Enabled = False
        Me.txtFSO_MaxLastAccess.Location = New System.Drawing.Point(422, 19)
        Me.txtFSO_MaxLastAccess.Name = "txtFSO_MaxLastAccess"
        Me.txtFSO_MaxLastAccess.Size = New System.Drawing.Size(59, 20)
        Me.txtFSO_MaxLastAccess.TabIndex = 9
        Me.txtFSO_MaxLastAccess.Text = "0"
        Me.txtFSO_MaxLastAccess.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtFSO_MaxLastAccess, "MAXimum Last Access Date - exclude files unused since n.")
        '
        'chkFSO_MinDays
        '
        Me.chkFSO_MinDays.AutoSize = True
        Me.chkFSO_MinDays.Location = New System.Drawing.Point(17, 111)
        Me.chkFSO_MinDays.Name = "chkFSO_MinDays"
        Me.chkFSO_MinDays.Size = New System.Drawing.Size(94, 17)
        Me.chkFSO_MinDays.TabIndex = 6
        Me.chkFSO_MinDays.Text = "Minimum Days"
        Me.ToolTip1.SetToolTip(Me.chkFSO_MinDays, "MINimum file AGE - exclude files newer than n days")
        Me.chkFSO_MinDays.UseVisualStyleBackColor = True
        '
        'txtFSO_MinDays
        '
        Me.txtFSO_MinDays.Enabled = False
        Me.txtFSO_MinDays.Location = New System.Drawing.Point(131, 109)
        Me.txtFSO_MinDays.Name = "txtFSO_MinDays"
        Me.txtFSO_MinDays.Size = New System.Drawing.Size(82, 20)
        Me.txtFSO_MinDays.TabIndex = 7
        Me.txtFSO_MinDays.Text = "0"
        Me.txtFSO_MinDays.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtFSO_MinDays, "MINimum file AGE - exclude files newer than n days")
        '
        'chkFSO_MaxDays
        '
        Me.chkFSO_MaxDays.AutoSize = True
        Me.chkFSO_MaxDays.Location = New System.Drawing.Point(17, 85)
        Me.chkFSO_MaxDays.Name = "chkFSO_MaxDays"
        Me.chkFSO_MaxDays.Size = New System.Drawing.Size(97, 17)
        Me.chkFSO_MaxDays.TabIndex = 4
        Me.chkFSO_MaxDays.Text = "Maximum Days"
        Me.ToolTip1.SetToolTip(Me.chkFSO_MaxDays, "MAXimum file AGE - exclude files older than n days")
        Me.chkFSO_MaxDays.UseVisualStyleBackColor = True
        '
        'txtFSO_MaxDays
        '
        Me.txtFSO_MaxDays.Enabled = False
        Me.txtFSO_MaxDays.Location = New System.Drawing.Point(131, 83)
        Me.txtFSO_MaxDays.Name = "txtFSO_MaxDays"
        Me.txtFSO_MaxDays.Size = New System.Drawing.Size(82, 20)
        Me.txtFSO_MaxDays.TabIndex = 5
        Me.txtFSO_MaxDays.Text = "0"
        Me.txtFSO_MaxDays.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtFSO_MaxDays, "MAXimum file AGE - exclude files older than n days")
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(219, 48)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(43, 13)
        Me.Label6.TabIndex = 15
        Me.Label6.Text = "in bytes"
        '
        'chkFSO_MinFileSize
        '
        Me.chkFSO_MinFileSize.AutoSize = True
        Me.chkFSO_MinFileSize.Location = New System.Drawing.Point(17, 47)
        Me.chkFSO_MinFileSize.Name = "chkFSO_MinFileSize"
        Me.chkFSO_MinFileSize.Size = New System.Drawing.Size(109, 17)
        Me.chkFSO_MinFileSize.TabIndex = 2
        Me.chkFSO_MinFileSize.Text = "Minimum File Size"
        Me.ToolTip1.SetToolTip(Me.chkFSO_MinFileSize, "MINimum file size - exclude files smaller than n bytes.")
        Me.chkFSO_MinFileSize.UseVisualStyleBackColor = True
        '
        'txtFSO_MinFileSize
        '
        Me.txtFSO_MinFileSize.Enabled = False
        Me.txtFSO_MinFileSize.Location = New System.Drawing.Point(131, 45)
        Me.txtFSO_MinFileSize.Name = "txtFSO_MinFileSize"
        Me.txtFSO_MinFileSize.Size = New System.Drawing.Size(82, 20)
        Me.txtFSO_MinFileSize.TabIndex = 3
        Me.txtFSO_MinFileSize.Text = "0"
        Me.txtFSO_MinFileSize.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtFSO_MinFileSize, "MINimum file size - exclude files smaller than n bytes.")
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(219, 22)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(43, 13)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "in bytes"
        '
        'chkFSO_MaxFileSize
        '
        Me.chkFSO_MaxFileSize.AutoSize = True
        Me.chkFSO_MaxFileSize.Location = New System.Drawing.Point(17, 21)
        Me.chkFSO_MaxFileSize.Name = "chkFSO_MaxFileSize"
        Me.chkFSO_MaxFileSize.Size = New System.Drawing.Size(112, 17)
        Me.chkFSO_MaxFileSize.TabIndex = 0
        Me.chkFSO_MaxFileSize.Text = "Maximum File Size"
        Me.ToolTip1.SetToolTip(Me.chkFSO_MaxFileSize, "MAXimum file size - exclude files bigger than n bytes.")
        Me.chkFSO_MaxFileSize.UseVisualStyleBackColor = True
        '
        'txtFSO_MaxFileSize
        '
        Me.txtFSO_MaxFileSize.Enabled = False
        Me.txtFSO_MaxFileSize.Location = New System.Drawing.Point(131, 19)
        Me.txtFSO_MaxFileSize.Name = "txtFSO_MaxFileSize"
        Me.txtFSO_MaxFileSize.Size = New System.Drawing.Size(82, 20)
        Me.txtFSO_MaxFileSize.TabIndex = 1
        Me.txtFSO_MaxFileSize.Text = "0"
        Me.txtFSO_MaxFileSize.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtFSO_MaxFileSize, "MAXimum file size - exclude files bigger than n bytes.")
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtJobName)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 13)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(545, 55)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Job Name"
        '
        'txtJobName
        '
        Me.txtJobName.Location = New System.Drawing.Point(73, 20)
        Me.txtJobName.Name = "txtJobName"
        Me.txtJobName.Size = New System.Drawing.Size(448, 20)
        Me.txtJobName.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.txtJobName, "Job Name")
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(14, 23)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(35, 13)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Name"
        '
        'frmJobEditor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(569, 564)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBoxCopyOrMove)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.chkSubDirectories)
        Me.Controls.Add(Me.GroupBoxSubDirectories)
        Me.Controls.Add(Me.GroupBoxSourceTarget)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmJobEditor"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Job Editor"
        Me.GroupBoxSourceTarget.ResumeLayout(False)
        Me.GroupBoxSourceTarget.PerformLayout()
        Me.GroupBoxSubDirectories.ResumeLayout(False)
        Me.GroupBoxSubDirectories.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBoxCopyOrMove.ResumeLayout(False)
        Me.GroupBoxCopyOrMove.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtSource As System.Windows.Forms.TextBox
    Friend WithEvents cmdSource As System.Windows.Forms.Button
    Friend WithEvents cmdTarget As System.Windows.Forms.Button
    Friend WithEvents txtTarget As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBoxSourceTarget As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBoxSubDirectories As System.Windows.Forms.GroupBox
    Friend WithEvents optEmptyInclude As System.Windows.Forms.RadioButton
    Friend WithEvents optEmptyExclude As System.Windows.Forms.RadioButton
    Friend WithEvents chkSubDirectories As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents chkFlag_Auditing As System.Windows.Forms.CheckBox
    Friend WithEvents txtThread As System.Windows.Forms.TextBox
    Friend WithEvents chkFlag_OwnerInfo As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents chkFlag_NTFS As System.Windows.Forms.CheckBox
    Friend WithEvents chkFlag_DirTimeStamps As System.Windows.Forms.CheckBox
    Friend WithEvents chkFlag_Purge As System.Windows.Forms.CheckBox
    Friend WithEvents chkFlag_TimeStamps As System.Windows.Forms.CheckBox
    Friend WithEvents chkFlag_Attributes As System.Windows.Forms.CheckBox
    Friend WithEvents chkFlag_Data As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBoxCopyOrMove As System.Windows.Forms.GroupBox
    Friend WithEvents optTree As System.Windows.Forms.RadioButton
    Friend WithEvents optCopy As System.Windows.Forms.RadioButton
    Friend WithEvents optMove As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents chkFSO_MinDays As System.Windows.Forms.CheckBox
    Friend WithEvents txtFSO_MinDays As System.Windows.Forms.TextBox
    Friend WithEvents chkFSO_MaxDays As System.Windows.Forms.CheckBox
    Friend WithEvents txtFSO_MaxDays As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents chkFSO_MinFileSize As System.Windows.Forms.CheckBox
    Friend WithEvents txtFSO_MinFileSize As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents chkFSO_MaxFileSize As System.Windows.Forms.CheckBox
    Friend WithEvents txtFSO_MaxFileSize As System.Windows.Forms.TextBox
    Friend WithEvents chkFlag_IncSameFile As System.Windows.Forms.CheckBox
    Friend WithEvents chkFlag_ExcNewFiles As System.Windows.Forms.CheckBox
    Friend WithEvents chkFlag_ExcChangedFiles As System.Windows.Forms.CheckBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents chkFSO_MinLastAccess As System.Windows.Forms.CheckBox
    Friend WithEvents txtFSO_MinLastAccess As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents chkFSO_MaxLastAccess As System.Windows.Forms.CheckBox
    Friend WithEvents txtFSO_MaxLastAccess As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtJobName As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents chkFlag_ExcOlderFiles As System.Windows.Forms.CheckBox
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents lblDestination As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
End Class
