<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmClosing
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmClosing))
        Me.LabelWarning = New System.Windows.Forms.Label()
        Me.rbKeepOpenAndContinueCopy = New System.Windows.Forms.RadioButton()
        Me.rbCloseAndContinueCopy = New System.Windows.Forms.RadioButton()
        Me.rbCloseAndStopCopy = New System.Windows.Forms.RadioButton()
        Me.cmdSelect = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'LabelWarning
        '
        Me.LabelWarning.BackColor = System.Drawing.Color.Gold
        Me.LabelWarning.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelWarning.Location = New System.Drawing.Point(12, 9)
        Me.LabelWarning.Name = "LabelWarning"
        Me.LabelWarning.Size = New System.Drawing.Size(189, 44)
        Me.LabelWarning.TabIndex = 0
        Me.LabelWarning.Text = "Copy In Progress" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Select What To Do" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.LabelWarning.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'rbKeepOpenAndContinueCopy
        '
        Me.rbKeepOpenAndContinueCopy.AutoSize = True
        Me.rbKeepOpenAndContinueCopy.Checked = True
        Me.rbKeepOpenAndContinueCopy.Location = New System.Drawing.Point(16, 71)
        Me.rbKeepOpenAndContinueCopy.Name = "rbKeepOpenAndContinueCopy"
        Me.rbKeepOpenAndContinueCopy.Size = New System.Drawing.Size(185, 17)
        Me.rbKeepOpenAndContinueCopy.TabIndex = 1
        Me.rbKeepOpenAndContinueCopy.TabStop = True
        Me.rbKeepOpenAndContinueCopy.Text = "1. Keep Open And Continue Copy"
        Me.rbKeepOpenAndContinueCopy.UseVisualStyleBackColor = True
        '
        'rbCloseAndContinueCopy
        '
        Me.rbCloseAndContinueCopy.AutoSize = True
        Me.rbCloseAndContinueCopy.Location = New System.Drawing.Point(16, 94)
        Me.rbCloseAndContinueCopy.Name = "rbCloseAndContinueCopy"
        Me.rbCloseAndContinueCopy.Size = New System.Drawing.Size(157, 17)
        Me.rbCloseAndContinueCopy.TabIndex = 2
        Me.rbCloseAndContinueCopy.Text = "2. Close And Continue Copy"
        Me.rbCloseAndContinueCopy.UseVisualStyleBackColor = True
        '
        'rbCloseAndStopCopy
        '
        Me.rbCloseAndStopCopy.AutoSize = True
        Me.rbCloseAndStopCopy.Location = New System.Drawing.Point(16, 117)
        Me.rbCloseAndStopCopy.Name = "rbCloseAndStopCopy"
        Me.rbCloseAndStopCopy.Size = New System.Drawing.Size(137, 17)
        Me.rbCloseAndStopCopy.TabIndex = 3
        Me.rbCloseAndStopCopy.Text = "3. Close And Stop Copy"
        Me.rbCloseAndStopCopy.UseVisualStyleBackColor = True
        '
        'cmdSelect
        '
        Me.cmdSelect.Location = New System.Drawing.Point(126, 154)
        Me.cmdSelect.Name = "cmdSelect"
        Me.cmdSelect.Size = New System.Drawing.Size(75, 23)
        Me.cmdSelect.TabIndex = 4
        Me.cmdSelect.Text = "&Select"
        Me.cmdSelect.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(16, 154)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 5
        Me.cmdCancel.Text = "&Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 500
        '
        'frmClosing
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(217, 197)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdSelect)
        Me.Controls.Add(Me.rbCloseAndStopCopy)
        Me.Controls.Add(Me.rbCloseAndContinueCopy)
        Me.Controls.Add(Me.rbKeepOpenAndContinueCopy)
        Me.Controls.Add(Me.LabelWarning)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmClosing"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Warning"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelWarning As System.Windows.Forms.Label
    Friend WithEvents rbKeepOpenAndContinueCopy As System.Windows.Forms.RadioButton
    Friend WithEvents rbCloseAndContinueCopy As System.Windows.Forms.RadioButton
    Friend WithEvents rbCloseAndStopCopy As System.Windows.Forms.RadioButton
    Friend WithEvents cmdSelect As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
End Class
