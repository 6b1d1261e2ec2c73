''' <summary>
''' Message boxes and file dialogs shared by the program and the controls.
''' </summary>
Public Module Services
    Public Sub mbox(ByVal text As String)
        MessageBox.Show(text, Application.ProductName)
    End Sub

    Public Sub mboxEx(ByVal text As String)
        MessageBox.Show(text, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
    End Sub

    Public Sub mboxErr(ByVal text As String)
        MessageBox.Show(text, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

    ''' <summary>
    ''' A Yes/No question; the answer comes back as the DialogResult.
    ''' </summary>
    Public Function mboxq(ByVal text As String, ByVal defaultButton As MessageBoxDefaultButton) As DialogResult
        Return MessageBox.Show(text, Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question, defaultButton)
    End Function

    ''' <summary>
    ''' The open dialog started in directory with filter; the chosen full path, or "" on Cancel.
    ''' </summary>
    Public Function OpenFile(ByVal directory As String, ByVal filter As String) As String
        Return ChosenFile(New OpenFileDialog, directory, filter)
    End Function

    ''' <summary>
    ''' The save dialog started in directory with filter and the offered file name; the chosen full
    ''' path, or "" on Cancel.
    ''' </summary>
    Public Function SaveAs(ByVal directory As String, ByVal filter As String, ByVal fileName As String) As String
        Return ChosenFile(New SaveFileDialog With {.FileName = fileName}, directory, filter)
    End Function

    Private Function ChosenFile(ByVal dialog As FileDialog, ByVal directory As String, ByVal filter As String) As String
        Using dialog
            dialog.InitialDirectory = directory
            dialog.Filter = filter
            If dialog.ShowDialog() = DialogResult.OK Then Return dialog.FileName
        End Using
        Return ""
    End Function
End Module
