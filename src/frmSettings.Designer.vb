<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSettings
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSettings))
        Me.txtJobToLoad = New System.Windows.Forms.TextBox()
        Me.cmdJobToLoad = New System.Windows.Forms.Button()
        Me.chkAutoLoad = New System.Windows.Forms.CheckBox()
        Me.GroupBoxAutoStart = New System.Windows.Forms.GroupBox()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.chkOpenTextLogAfterEachJob = New System.Windows.Forms.CheckBox()
        Me.chkAutoRun = New System.Windows.Forms.CheckBox()
        Me.GroupBoxAutoStart.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtJobToLoad
        '
        Me.txtJobToLoad.Location = New System.Drawing.Point(17, 56)
        Me.txtJobToLoad.Name = "txtJobToLoad"
        Me.txtJobToLoad.Size = New System.Drawing.Size(377, 20)
        Me.txtJobToLoad.TabIndex = 1
        '
        'cmdJobToLoad
        '
        Me.cmdJobToLoad.Location = New System.Drawing.Point(395, 54)
        Me.cmdJobToLoad.Name = "cmdJobToLoad"
        Me.cmdJobToLoad.Size = New System.Drawing.Size(21, 23)
        Me.cmdJobToLoad.TabIndex = 2
        Me.cmdJobToLoad.Text = "<"
        Me.cmdJobToLoad.UseVisualStyleBackColor = True
        '
        'chkAutoLoad
        '
        Me.chkAutoLoad.AutoSize = True
        Me.chkAutoLoad.Location = New System.Drawing.Point(32, 12)
        Me.chkAutoLoad.Name = "chkAutoLoad"
        Me.chkAutoLoad.Size = New System.Drawing.Size(189, 17)
        Me.chkAutoLoad.TabIndex = 3
        Me.chkAutoLoad.Text = "Automatically Load A Job on Open"
        Me.chkAutoLoad.UseVisualStyleBackColor = True
        '
        'GroupBoxAutoStart
        '
        Me.GroupBoxAutoStart.Controls.Add(Me.chkAutoRun)
        Me.GroupBoxAutoStart.Controls.Add(Me.txtJobToLoad)
        Me.GroupBoxAutoStart.Controls.Add(Me.cmdJobToLoad)
        Me.GroupBoxAutoStart.Enabled = False
        Me.GroupBoxAutoStart.Location = New System.Drawing.Point(15, 12)
        Me.GroupBoxAutoStart.Name = "GroupBoxAutoStart"
        Me.GroupBoxAutoStart.Size = New System.Drawing.Size(434, 92)
        Me.GroupBoxAutoStart.TabIndex = 4
        Me.GroupBoxAutoStart.TabStop = False
        '
        'cmdOK
        '
        Me.cmdOK.Location = New System.Drawing.Point(356, 134)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(75, 23)
        Me.cmdOK.TabIndex = 5
        Me.cmdOK.Text = "&Ok"
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(275, 134)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 6
        Me.cmdCancel.Text = "&Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'chkOpenTextLogAfterEachJob
        '
        Me.chkOpenTextLogAfterEachJob.AutoSize = True
        Me.chkOpenTextLogAfterEachJob.Location = New System.Drawing.Point(32, 119)
        Me.chkOpenTextLogAfterEachJob.Name = "chkOpenTextLogAfterEachJob"
        Me.chkOpenTextLogAfterEachJob.Size = New System.Drawing.Size(172, 17)
        Me.chkOpenTextLogAfterEachJob.TabIndex = 4
        Me.chkOpenTextLogAfterEachJob.Text = "Open Text Log After Every Job"
        Me.chkOpenTextLogAfterEachJob.UseVisualStyleBackColor = True
        '
        'chkAutoRun
        '
        Me.chkAutoRun.AutoSize = True
        Me.chkAutoRun.Location = New System.Drawing.Point(17, 33)
        Me.chkAutoRun.Name = "chkAutoRun"
        Me.chkAutoRun.Size = New System.Drawing.Size(230, 17)
        Me.chkAutoRun.TabIndex = 5
        Me.chkAutoRun.Text = "Auto Run The Job As Soon As It Is Loaded"
        Me.chkAutoRun.UseVisualStyleBackColor = True
        '
        'frmSettings
        '
        Me.AcceptButton = Me.cmdOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(463, 167)
        Me.Controls.Add(Me.chkOpenTextLogAfterEachJob)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.chkAutoLoad)
        Me.Controls.Add(Me.GroupBoxAutoStart)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmSettings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Settings"
        Me.GroupBoxAutoStart.ResumeLayout(False)
        Me.GroupBoxAutoStart.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents txtJobToLoad As TextBox
    Friend WithEvents cmdJobToLoad As Button
    Friend WithEvents chkAutoLoad As CheckBox
    Friend WithEvents GroupBoxAutoStart As GroupBox
    Friend WithEvents cmdOK As Button
    Friend WithEvents cmdCancel As Button
    Friend WithEvents chkOpenTextLogAfterEachJob As CheckBox
    Friend WithEvents chkAutoRun As CheckBox
End Class
