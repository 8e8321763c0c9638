Public Class frmSettings
    Dim msModuleName As String = "frmSettings"
    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles chkAutoLoad.CheckedChanged
        ' The auto-start options can only be edited while auto-load is ticked.
        Me.GroupBoxAutoStart.Enabled = Me.chkAutoLoad.Checked

    End Sub

    Private Sub cmdJobToLoad_Click(sender As Object, e As EventArgs) Handles cmdJobToLoad.Click
        ' A property passed ByRef is copied back after the call, so a picked job file lands in the
        ' text box.
        BrowseMyFile(Me.txtJobToLoad.Text, JobFolder)
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub cmdOK_Click(sender As Object, e As EventArgs) Handles cmdOK.Click
        gbAutoLoadJob = Me.chkAutoLoad.Checked
        gbAutoRunJob = Me.chkAutoRun.Checked
        gbOpenTextLogAfterEveryJob = Me.chkOpenTextLogAfterEachJob.Checked
        gsAutoLoadJob = Me.txtJobToLoad.Text
        ' The dialog stays open when saving reports failure.
        If SaveProgramSettings() Then
            'it returned True proceed to below
            Me.Close()
        End If
    End Sub

    Private Sub frmSettings_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.chkOpenTextLogAfterEachJob.Checked = gbOpenTextLogAfterEveryJob
        ' Setting Checked raises CheckedChanged, which enables the group box to match.
        Me.chkAutoLoad.Checked = gbAutoLoadJob
        Me.chkAutoRun.Checked = gbAutoRunJob
        Me.txtJobToLoad.Text = gsAutoLoadJob

    End Sub
End Class
