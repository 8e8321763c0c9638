''' <summary>
''' Drives the program's own forms as a user would: a main window shown like the program shows
''' it, and actions on the modal dialogs it opens, run from a timer while the dialog is up.
''' </summary>
Module Ui
    Public ReadOnly DefaultRow As String() = {"", "", "", "C", "True", "True", "True", "True", "True", "False", "False", "False", "True",
        "False", "False", "False", "False", "True", "False", "0", "False", "0", "False", "0", "False", "0", "False", "0", "False", "0", "8"}

    ''' <summary>A fresh main window, shown, with no Settings.ini so nothing loads or runs at start.</summary>
    Public Function ShownMain() As frmMain
        File.Delete(modINI.gsIniFilePath)
        Dim oMain As New frmMain
        oMain.Show()
        Application.DoEvents()
        Return oMain
    End Function

    ''' <summary>A job row of all 31 fields: SetupNewItem's defaults with the given name, source and target.</summary>
    Public Function JobRow(sName As String, sSource As String, sTarget As String) As ListViewItem
        Dim aFields As String() = CType(DefaultRow.Clone(), String())
        aFields(0) = sName
        aFields(1) = sSource
        aFields(2) = sTarget
        Return New ListViewItem(aFields)
    End Function

    ''' <summary>Runs the action once on the first visible open form that fits, as soon as there is one.</summary>
    Public Sub WhenOpen(fits As Func(Of Form, Boolean), action As Action(Of Form))
        Dim oTimer As New Timer With {.Interval = 50}
        AddHandler oTimer.Tick,
            Sub()
                Dim oForm As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Visible AndAlso fits(f))
                If oForm IsNot Nothing Then
                    oTimer.Stop()
                    action(oForm)
                End If
            End Sub
        oTimer.Start()
    End Sub

    ''' <summary>Every control on a form, nested ones included.</summary>
    Public Function AllControls(oParent As Control) As IEnumerable(Of Control)
        Return oParent.Controls.Cast(Of Control)().SelectMany(Function(c) {c}.Concat(AllControls(c)))
    End Function

    ''' <summary>Answers an open message box with the button of that caption.</summary>
    Public Sub AnswerMessageBox(sButton As String)
        WhenOpen(Function(f) Not TypeOf f Is frmMain,
                 Sub(f) AllControls(f).OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = sButton).PerformClick())
    End Sub

    ''' <summary>A new empty folder under the system's temp folder.</summary>
    Public Function NewFolder() As String
        Dim sPath As String = Path.Combine(Path.GetTempPath(), "myrobocopy-tests", Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(sPath)
        Return sPath
    End Function
End Module
