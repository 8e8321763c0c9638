''' <summary>
''' Records how the user wants closing handled during a copy in the shared flags gbOkToClose and
''' bCancelCopy, then closes the form.
''' </summary>
Public Class frmClosing
    ''' <summary>
    ''' Each tick swaps the warning label between yellow and the default control color, making it
    ''' blink.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer1.Tick

        If Me.LabelWarning.BackColor = Color.Yellow Then
            Me.LabelWarning.BackColor = SystemColors.Control
        Else
            Me.LabelWarning.BackColor = Color.Yellow
        End If

    End Sub

    ''' <summary>
    ''' With no option checked, both flags keep their prior values.
    ''' </summary>
    Private Sub cmdSelect_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSelect.Click

        If (Me.rbKeepOpenAndContinueCopy.Checked = True) Then
            gbOkToClose = False
            bCancelCopy = False
        End If

        If (Me.rbCloseAndContinueCopy.Checked = True) Then
            gbOkToClose = True
            bCancelCopy = False
        End If

        If (Me.rbCloseAndStopCopy.Checked = True) Then
            bCancelCopy = True
            gbOkToClose = True
        End If

        Me.Close()

    End Sub

    ''' <summary>
    ''' Sets the same flags as keeping the form open and continuing the copy.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdCancel.Click
        gbOkToClose = False
        bCancelCopy = False
        Me.Close()
    End Sub

End Class
