''' <summary>
''' Answers the program's next file dialog as a user does: the path typed into "File name", then
''' the dialog's Open or Save button; Nothing answers Cancel.
''' </summary>
Friend Module FileDialogs
    Sub Answer(ByVal path As String)
        ' Mono's dialog remembers the last folder it showed; once a test's folder is gone it falls
        ' back to the Desktop, which a desktop session has and a bare test machine may not.
        IO.Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.Desktop))
        Dim timer As New Timer() With {.Interval = 100}
        AddHandler timer.Tick,
            Sub()
                Dim dialog As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Modal)
                If dialog Is Nothing OrElse Not dialog.Visible Then Return
                timer.Dispose()
                If path Is Nothing Then
                    dialog.Controls.OfType(Of Button)().First(Function(b) b.Text = "Cancel").PerformClick()
                    Return
                End If
                Dim label As Label = dialog.Controls.OfType(Of Label)().First(Function(l) l.Text = "File name:")
                dialog.Controls.OfType(Of ComboBox)().First(Function(c) Math.Abs(c.Top - label.Top) < 10).Text = path
                dialog.Controls.OfType(Of Button)().First(Function(b) b.Text = "Save" OrElse b.Text = "Open").PerformClick()
            End Sub
        timer.Start()
    End Sub
End Module
