Imports System.IO
Imports System.Text
Imports Xunit

''' <summary>
''' Task files through the File menu, the colonies around and the User's Guide, as a user works
''' with them.
''' </summary>
Public Class TaskFileTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit makes a new instance for each test, so each test gets its own empty temp folder, and
    ''' Dispose deletes it with everything in it.
    ''' </summary>
    Private ReadOnly folder As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString())).FullName

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(folder, True)
    End Sub

    <Fact>
    Public Sub SaveAsAfterARunWritesTheTaskTheResultsCsvAndTheCharts()
        Using frm As frmApiary = RunTests.SmallApiary(1)
            frm.txtKomentar.Text = "small apiary"
            ' The checks below read the results straight away, so they rely on the run having
            ' finished when PerformClick returns.
            frm.Start_StopToolStripMenuItem.PerformClick()
            ' The path is given before the Save As click, and the save uses it as the chosen file.
            Answer(Path.Combine(folder, "run1.txt"))
            frm.SaveAsToolStripMenuItem.PerformClick()

            Dim task As String = Path.Combine(folder, "run1.txt")
            ' The task file is read as UTF-16, and its first line is expected to start with the
            ' software line.
            Assert.StartsWith("Software: '", File.ReadAllLines(task, Encoding.Unicode)(0))
            ' INIRead with a section name alone must return something for every input and result
            ' section.
            For Each section As String In {"Input", "Colonies", "Mites", "Treatment", "ColoniesAround", "Colonies-results", "Mites-results"}
                Assert.NotEqual("", INIAccess.INIRead(task, section))
            Next
            Assert.Equal(frm.txtColonies_count.Text, INIAccess.INIRead(task, "Colonies-results", "txtColonies_count"))
            ' The results go into a folder named after the task without its extension, and the CSV
            ' is read in code page 1250.
            Dim csv() As String = File.ReadAllLines(Path.Combine(folder, "run1", "run1.csv"), Encoding.GetEncoding(1250))
            Assert.Equal("small apiary", csv(0))
            Assert.StartsWith("Date; colonies;", csv(1))
            Assert.Equal(frm.krokNo, csv.Skip(2).Where(Function(l) l <> "").Count())
            ' The date is written in the current culture's short format followed by "; ".
            Assert.StartsWith(New Date(2000, 10, 22).ToShortDateString() & "; ", csv(3))
            Assert.Equal(6, Directory.GetFiles(Path.Combine(folder, "run1"), "run1Chart*.png").Length)
            ' A saved task drops the trailing asterisk from the title.
            Assert.False(frm.Text.EndsWith("*"))
            Assert.Equal(Color.Green, frm.Start_StopToolStripMenuItem.ForeColor)
        End Using
    End Sub

    <Fact>
    Public Sub CancelInSaveAsWritesNothingAndKeepsTheWindowAsItWas()
        Using frm As New frmApiary()
            frm.Show()
            Dim title As String = frm.Text
            Dim current As FileInfo = frm.File
            ' Answering Nothing plays the Cancel the test is named for.
            Answer(Nothing)
            frm.SaveAsToolStripMenuItem.PerformClick()
            ' Assert.Same checks that Cancel did not even swap in an equal FileInfo.
            Assert.Same(current, frm.File)
            Assert.Equal(title, frm.Text)
            Assert.Empty(Directory.GetFileSystemEntries(folder))
        End Using

        Using frm As frmApiary = RunTests.SmallApiary(1)
            frm.Start_StopToolStripMenuItem.PerformClick()
            Dim task As String = Path.Combine(folder, "run1.txt")
            Answer(task)
            frm.SaveAsToolStripMenuItem.PerformClick()
            ' The bytes of the first save are kept, so the check after the cancelled Save As can
            ' prove the file was not rewritten.
            Dim saved() As Byte = File.ReadAllBytes(task)
            Dim title As String = frm.Text
            Dim colonies As String = frm.txtColonies_count.Text

            Answer(Nothing)
            frm.SaveAsToolStripMenuItem.PerformClick()
            Assert.Equal(task, frm.File.FullName)
            Assert.Equal(title, frm.Text)
            Assert.True(frm.IsSaved)
            Assert.Equal(colonies, frm.txtColonies_count.Text)
            Assert.Equal(saved, File.ReadAllBytes(task))
            ' Ordering by length puts the shorter folder path before run1.txt, so only the first
            ' save's entries exist.
            Assert.Equal({Path.Combine(folder, "run1"), task}, Directory.GetFileSystemEntries(folder).OrderBy(Function(f) f.Length))

            frm.txtKomentar.Text = "saved after Cancel"
            ' Save after a cancelled Save As still writes to the file chosen earlier.
            frm.SaveToolStripMenuItem.PerformClick()
            Assert.Equal("saved after Cancel", INIAccess.INIRead(task, "Input", "txtKomentar"))
        End Using
    End Sub

    <Fact>
    Public Sub SaveWritesIntoTheOpenedTaskTheShippedExampleForOne()
        Dim example As String = Path.Combine(Path.GetDirectoryName(GetType(frmApiary).Assembly.Location), "Examples", "Default.txt")
        Dim task As String = Path.Combine(folder, "Default.txt")
        ' The shipped example is copied, so the test saves over the copy and leaves the original
        ' unchanged.
        File.Copy(example, task)
        Using frm As New frmApiary()
            frm.Show()
            frm.txtNoOfYears.Text = "1"
            Answer(task)
            frm.OpenToolStripMenuItem.PerformClick()
            ' Opening replaces the 1 typed before with the example's 10.
            Assert.Equal("10", frm.txtNoOfYears.Text)
            frm.txtNoOfYears.Text = "7"
            frm.SaveToolStripMenuItem.PerformClick()
            Assert.Equal("7", INIAccess.INIRead(task, "Input", "txtNoOfYears"))
            Assert.False(frm.Text.EndsWith("*"))
            ' Cancel in Open reads nothing: an edit made since stays.
            frm.txtNoOfYears.Text = "5"
            Answer(Nothing)
            frm.OpenToolStripMenuItem.PerformClick()
            Assert.Equal("5", frm.txtNoOfYears.Text)
            Assert.Equal(task, frm.File.FullName)
        End Using
    End Sub

    <Fact>
    Public Sub OpenBringsBackEveryInputAndResultAsSaved()
        Dim task As String = Path.Combine(folder, "changed.txt")
        Using frm As New frmApiary()
            frm.Show()
            frm.txtNoOfYears.Text = "3"
            frm.txtGroomingAverInput.Text = "0.5"
            ' PerformClick on a radio button selects it, so each group is set as a user would set
            ' it.
            frm.rbSwarming.PerformClick()
            frm.rbSelectByDailyMiteDrop.PerformClick()
            frm.rbMatingOutsideApiary.PerformClick()
            frm.txtPathogenityAverInput.Text = "2"
            frm.rbInbreeding0.PerformClick()
            frm.txtTreatment2Month.Text = "7"
            frm.ChbTreatment2.Checked = True
            frm.txtColoniesAroundNoOf.Text = "12"
            frm.txtColonies_count.Text = "57"
            frm.txtMitesAver.Text = "42"
            Answer(task)
            frm.SaveAsToolStripMenuItem.PerformClick()
            ' Without a run no results folder is written.
            Assert.False(Directory.Exists(Path.Combine(folder, "changed")))
        End Using

        Using frm As New frmApiary()
            frm.Show()
            Answer(task)
            ' A second form is used, so every value checked below can only have come from the
            ' file.
            frm.OpenToolStripMenuItem.PerformClick()
            Assert.Equal(task, frm.File.FullName)
            Assert.Equal("3", frm.txtNoOfYears.Text)
            Assert.Equal("0.5", frm.txtGroomingAverInput.Text)
            Assert.True(frm.rbSwarming.Checked)
            Assert.False(frm.rbMakingSplits.Checked)
            Assert.True(frm.rbSelectByDailyMiteDrop.Checked)
            Assert.False(frm.rbSelectByFittness.Checked)
            Assert.True(frm.rbMatingOutsideApiary.Checked)
            Assert.False(frm.rbMatingControlled.Checked)
            ' Besides the radio buttons, the private fields SelectBy1 and Mating1 must match the
            ' opened choices.
            Assert.Equal(frmApiary.SelectBy.MiteDrop, PrivateField(frm, "SelectBy1"))
            Assert.Equal(frmApiary.Mating.NaturalOutsideApiary, PrivateField(frm, "Mating1"))
            Assert.Equal("2", frm.txtPathogenityAverInput.Text)
            Assert.True(frm.rbInbreeding0.Checked)
            Assert.False(frm.rbInbreedingReal.Checked)
            Assert.Equal("7", frm.txtTreatment2Month.Text)
            Assert.True(frm.ChbTreatment2.Checked)
            Assert.Equal("12", frm.txtColoniesAroundNoOf.Text)
            Assert.Equal("57", frm.txtColonies_count.Text)
            Assert.Equal("42", frm.txtMitesAver.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ColoniesAroundComeFromASavedTasksResultsAndClearSetsThemToZero()
        Dim task As String = Path.Combine(folder, "neighbours.txt")
        Using frm As New frmApiary()
            frm.Show()
            ' The result boxes are filled by hand with no run, so the saved results hold exactly
            ' these values.
            frm.txtGroomingAver.Text = "0.004"
            frm.txtHorTransmissionAver.Text = "0.3"
            frm.txtMitesSeazonalAver.Text = "120"
            frm.txtPathogenityAver.Text = "1.1"
            frm.txtColonyReprodAver.Text = "1.06"
            Answer(task)
            frm.SaveAsToolStripMenuItem.PerformClick()
        End Using

        Using frm As New frmApiary()
            frm.Show()
            Answer(task)
            ' Find takes the chosen task and copies its result averages into the Around boxes.
            frm.btnColoniesAroundFind.PerformClick()
            Assert.Equal(task, frm.txtColoniesAroundFile.Text)
            Assert.Equal("0.004", frm.txtGroomingAround.Text)
            Assert.Equal("0.3", frm.txtHorTransmissionAround.Text)
            Assert.Equal("120", frm.txtMitesSeazonalAround.Text)
            Assert.Equal("1.1", frm.txtPathogenityAround.Text)
            Assert.Equal("1.06", frm.txtColonyReprodAround.Text)

            frm.btnClear.PerformClick()
            ' Clear sets every text box in the colonies-around group to "0".
            Assert.All(frm.gbColoniesAround.Controls.OfType(Of TextBox)(), Sub(box) Assert.Equal("0", box.Text))
        End Using
    End Sub

    <Fact>
    Public Sub UsersGuideOpensTheManualBesideTheProgram()
        ' A stand-in for the desktop's opener records what it is given.
        Dim opened As String = Path.Combine(folder, "opened")
        ' The script named xdg-open writes its first argument to the file at opened, and the
        ' folder is put first on PATH so this script is found before any other of that name.
        Dim opener As String = Path.Combine(folder, "xdg-open")
        File.WriteAllText(opener, "#!/bin/sh" & vbLf & "echo ""$1"" > """ & opened & """" & vbLf)
        Process.Start("chmod", "+x """ & opener & """").WaitForExit()
        Dim searchPath As String = Environment.GetEnvironmentVariable("PATH")
        Environment.SetEnvironmentVariable("PATH", folder & Path.PathSeparator & searchPath)
        Try
            Using frm As New frmApiary()
                frm.Show()
                frm.UsersGuideToolStripMenuItem.PerformClick()
            End Using
            ' The script runs as a separate process, so the test polls every 100 ms for up to 100
            ' tries, about 10 seconds.
            For waited As Integer = 1 To 100
                If File.Exists(opened) Then Exit For
                Threading.Thread.Sleep(100)
            Next
        Finally
            ' PATH is restored in Finally, so a failing click cannot leave the process with the
            ' changed search path.
            Environment.SetEnvironmentVariable("PATH", searchPath)
        End Try
        Assert.Equal(Path.Combine(Application.StartupPath, "Manual.pdf"), File.ReadAllText(opened).Trim())
        Dim manual As String = Path.Combine(Path.GetDirectoryName(GetType(frmApiary).Assembly.Location), "Manual.pdf")
        ' The manual beside the assembly must begin with the PDF header.
        Assert.StartsWith("%PDF", File.ReadAllText(manual))
    End Sub

    Private Shared Function PrivateField(ByVal frm As frmApiary, ByVal name As String) As Object
        ' If name does not match a private instance field, GetField returns Nothing and this line
        ' throws.
        Return GetType(frmApiary).GetField(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(frm)
    End Function
End Class
