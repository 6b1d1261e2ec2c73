Imports Xunit

''' <summary>
''' The run as a user starts it: the menu item Start (F9), small inputs, and Stop (F9 again).
''' </summary>
Public Class RunTests
    ''' <summary>
    ''' A shown main window with a small apiary; treatment 0 keeps the colonies alive, so no
    ''' "All colonies died" message opens.
    ''' </summary>
    Friend Shared Function SmallApiary(ByVal years As Integer) As frmApiary
        Dim frm As New frmApiary()
        frm.Show()
        frm.txtColoniesCountInitial.Text = "8"
        frm.txtNoOfYears.Text = years.ToString()
        frm.ChbTreatment0.Checked = True
        Return frm
    End Function

    <Fact>
    Public Sub StartRunsStepByStepAndShowsTheResults()
        Using frm As frmApiary = SmallApiary(1)
            frm.Start_StopToolStripMenuItem.PerformClick()

            ' 1 October 2000 to 1 October 2001 in steps of 21 days.
            Assert.Equal(18, frm.krokNo)
            Assert.Equal(New Date(2001, 9, 23).ToLongDateString(), frm.txtDatum.Text)
            Assert.Equal("Start (F9)", frm.Start_StopToolStripMenuItem.Text)
            Assert.Equal(frm.Colonies.Count.ToString(), frm.txtColonies_count.Text)
            Assert.Equal("17", frm.txtMitesGeneration.Text)
            Assert.NotEqual("", frm.txtMitesAver.Text)
            Assert.StartsWith(New Date(2000, 10, 1).ToShortDateString() & "; 8; 0; 0; 0; 0; ", frm.dataLine(0))
            For i As Integer = 0 To 17
                Assert.Equal(15, frm.dataLine(i).Split(";"c).Length)
            Next
            Assert.Null(frm.dataLine(18))
            Dim colonies = frm.ChartColoniesRelativeChange.Series.First(Function(s) s.Name = "Colonies")
            Assert.Equal(18, colonies.Points.Count)
            Assert.Equal(frm.Colonies.Count, colonies.Points.Last().YValues(0))
            Assert.Equal(frm.Colonies.Count, frm.ChartVlevoDole.Series.First(Function(s) s.Name = "Lethal number of mites").Points.Count)
            Assert.EndsWith("*", frm.Text)
        End Using
    End Sub

    ''' <summary>
    ''' F9 in the comments box: as the idle window's message loop passes it on, or as the message
    ''' dispatch of a running step hands it to the box.
    ''' </summary>
    Private Shared Sub PressF9(ByVal frm As frmApiary, ByVal running As Boolean)
        Dim key As Message = Message.Create(frm.txtKomentar.Handle, &H100, New IntPtr(Keys.F9), IntPtr.Zero)
        If Not running Then
            frm.PreProcessMessage(key)
        Else
            GetType(Control).GetMethod("WndProc", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm.txtKomentar, New Object() {key})
        End If
    End Sub

    <Fact>
    Public Sub F9StartsTheRunAndF9AgainStopsIt()
        Using frm As frmApiary = SmallApiary(10)
            AddHandler frm.txtDatum.TextChanged, Sub()
                                                     If frm.krokNo = 3 Then PressF9(frm, True)
                                                 End Sub
            PressF9(frm, False)

            Assert.Equal(4, frm.krokNo)
            Assert.Equal("Start (F9)", frm.Start_StopToolStripMenuItem.Text)
            Assert.Null(frm.dataLine(4))
        End Using
    End Sub
End Class
