' Helper routines for the apiary window and the simulation: a random multiplicative mutation
' clamped to limits, saving and loading a task's form values as INI-style sections keyed by
' control name, exporting step data to a semicolon-separated CSV and charts to PNG files, and a
' random shuffle of a colony list. SaveTask writes a header line, then one section per group box,
' and, when steps have run, calls SaveCSV before SaveCharts; only SaveCSV creates the image
' directory that SaveCharts writes into. OpenTask reads the same section names back. The module
' keeps no state of its own; everything goes through the frmApiary passed in.
Imports Bratemex
Module AuxiliaryFunctions

    ''' <summary>
    ''' The rate serves as both the chance of a mutation and its relative size. A rate of 0 never
    ''' changes the value, and a rate of 1 or more always mutates, because NextDouble is below 1.
    ''' Example: value 50 with rate 0.1 and RandomSign returning 1 gives 55. The change is a
    ''' multiplication, so a value of 0 stays 0.
    ''' </summary>
    Function RandomMutationWithLimits(ByVal value As Double, ByVal _rateOfMutations As Double, Optional ByVal LowerLimit As Double = Double.NegativeInfinity, Optional ByVal UpperLimit As Double = Double.PositiveInfinity) As Double
        If MyMath.Rnd.NextDouble() < _rateOfMutations Then
            value = value * (1 + _rateOfMutations * MyMath.RandomSign())
            ' The lower bound is applied before the upper one, so if LowerLimit exceeds UpperLimit
            ' the result is UpperLimit. With the default infinite limits nothing is clipped.
            value = Math.Max(LowerLimit, value)
            value = Math.Min(UpperLimit, value)
        End If
        Return value
    End Function

    Sub SaveTask(ByVal frm As frmApiary, ByVal bSaveAs As Boolean)

        ' A dialog is shown for Save As, or when the window has no file yet. Otherwise the
        ' existing file is overwritten.
        If bSaveAs = True Or frm.File Is Nothing Then
            Dim chosenFile As String = Services.SaveAs(frm.workingDirectory, "(.txt)|*.txt", Nothing)
            ' Cancel gives "": nothing is written and the current file stays.
            If chosenFile = "" Then Exit Sub
            frm.File = New System.IO.FileInfo(chosenFile)
        End If

        If frm.File Is Nothing Then
            Exit Sub
        End If

        Dim controlname As Object
        Dim controlname1 As Object
        Dim controlname2 As Object
        Dim controlname3 As Object
        Dim controlname4 As Object
        Dim controlname5 As Object
        Dim controlname6 As Object

        ' ukladam
        System.IO.File.Delete(frm.File.FullName)

        Dim myWriter As System.IO.StreamWriter
        myWriter = New System.IO.StreamWriter(frm.File.FullName, True, System.Text.Encoding.GetEncoding("UTF-16"))
        myWriter.WriteLine("Software: '" & Application.ProductName & " " & frm.Version.ToString & "'")

        ' The writer is closed before the INI writes, so this stream no longer holds the file
        ' while they open it by path.
        myWriter.Close()

        ' Controls are Object variables, so name, Text and checked are bound at run time. Each
        ' group box maps to its own section, with the control's Name as the key. The result of
        ' this first loop is not checked, unlike the loops below.
        For Each controlname In frm.tpInput.Controls
            If TypeOf controlname Is MyControls.TextBox Then

                INIAccess.INIWrite(frm.File.FullName, "Input", controlname.name, controlname.Text)
            End If
        Next

        For Each controlname1 In frm.gbColoniesInput.Controls
            If TypeOf controlname1 Is MyControls.TextBox Then

                ' On any failed write the user is told and the routine stops. The file keeps what
                ' was written so far, and IsSaved is left unchanged.
                If INIAccess.INIWrite(frm.File.FullName, "Colonies", controlname1.name, controlname1.Text) = False Then
                    Services.mboxEx("UlohuSeNepodariloUlozit")
                    Exit Sub
                End If
            ElseIf TypeOf controlname1 Is RadioButton Then

                If INIAccess.INIWrite(frm.File.FullName, "Colonies", controlname1.name, controlname1.checked) = False Then
                    Services.mboxEx("UlohuSeNepodariloUlozit")
                    Exit Sub
                End If
            ElseIf TypeOf controlname1 Is CheckBox Then

                If INIAccess.INIWrite(frm.File.FullName, "Colonies", controlname1.name, controlname1.checked) = False Then
                    Services.mboxEx("UlohuSeNepodariloUlozit")
                    Exit Sub
                End If
            End If
        Next
        For Each controlname2 In frm.gbMitesInput.Controls
            If TypeOf controlname2 Is MyControls.TextBox Then

                If INIAccess.INIWrite(frm.File.FullName, "Mites", controlname2.name, controlname2.Text) = False Then
                    Services.mboxEx("UlohuSeNepodariloUlozit")
                    Exit Sub
                End If
            ElseIf TypeOf controlname2 Is RadioButton Then

                If INIAccess.INIWrite(frm.File.FullName, "Mites", controlname2.name, controlname2.checked) = False Then
                    Services.mboxEx("UlohuSeNepodariloUlozit")
                    Exit Sub
                End If
            End If
        Next

        For Each controlname3 In frm.gbTreatment.Controls
            If TypeOf controlname3 Is MyControls.TextBox Then

                If INIAccess.INIWrite(frm.File.FullName, "Treatment", controlname3.name, controlname3.Text) = False Then
                    Services.mboxEx("UlohuSeNepodariloUlozit")
                    Exit Sub
                End If
            ElseIf TypeOf controlname3 Is CheckBox Then

                If INIAccess.INIWrite(frm.File.FullName, "Treatment", controlname3.name, controlname3.checked) = False Then
                    Services.mboxEx("UlohuSeNepodariloUlozit")
                    Exit Sub
                End If
            End If
        Next
        For Each controlname4 In frm.gbColoniesAround.Controls
            If TypeOf controlname4 Is MyControls.TextBox Then

                If INIAccess.INIWrite(frm.File.FullName, "ColoniesAround", controlname4.name, controlname4.Text) = False Then
                    Services.mboxEx("UlohuSeNepodariloUlozit")
                    Exit Sub
                End If
            End If

        Next

        For Each controlname5 In frm.gbColoniesOutput.Controls
            If TypeOf controlname5 Is MyControls.TextBox Then

                If INIAccess.INIWrite(frm.File.FullName, "Colonies-results", controlname5.name, controlname5.Text) = False Then
                    Services.mboxEx("UlohuSeNepodariloUlozit")
                    Exit Sub
                End If
            End If
        Next
        For Each controlname6 In frm.gbMitesOutput.Controls
            If TypeOf controlname6 Is MyControls.TextBox Then

                If INIAccess.INIWrite(frm.File.FullName, "Mites-results", controlname6.name, controlname6.Text) = False Then
                    Services.mboxEx("UlohuSeNepodariloUlozit")
                    Exit Sub
                End If
            End If

        Next

        ' CSV and chart export happen only after at least one step, with frm.krokNo passed as the
        ' last dataLine index to keep.
        If frm.krokNo > 0 Then
            SaveCSV(frm, frm.krokNo)
            SaveCharts(frm)
        End If


        ' This is reached only when no write failed, since every failure path exits earlier.
        frm.IsSaved = True

    End Sub

    Sub OpenTask(ByVal frm As frmApiary)

        Dim aININame As String
        Dim vALL_INI_Line() As String
        Dim r As Integer
        Dim c As Object
        ' Only the dialog is guarded. Errors while reading the chosen file are not caught here.
        Try
            ' Cancel gives "", and a failing dialog is reported: either way nothing is read and the
            ' window keeps its inputs.
            Dim chosenFile As String = Services.OpenFile(frm.workingDirectory, "(.txt)|*.txt")
            If chosenFile = "" Then Exit Sub
            frm.File = New System.IO.FileInfo(chosenFile)
        Catch ex As Exception
            Services.mboxErr(ex.Message)
            Exit Sub
        End Try


        ' Reading a section without a key returns its key names separated by Chr(0). Each control
        ' is compared with every name, and only controls whose name appears get a value; the
        ' others keep what they showed. Here any matching control gets Text, whatever its type.
        aININame = INIAccess.INIRead(frm.File.FullName, "Input")
        vALL_INI_Line = aININame.Split(Chr(0))
        For Each c In frm.tpInput.Controls
            For r = 0 To vALL_INI_Line.Length - 1
                If c.name = vALL_INI_Line(r) Then

                    c.Text = INIAccess.INIRead(frm.File.FullName, "Input", c.name)
                End If
            Next
        Next

        aININame = INIAccess.INIRead(frm.File.FullName, "Colonies")
        vALL_INI_Line = aININame.Split(Chr(0))
        For Each c In frm.gbColoniesInput.Controls
            For r = 0 To vALL_INI_Line.Length - 1
                If c.name = vALL_INI_Line(r) Then

                    If TypeOf c Is MyControls.TextBox Then

                        c.Text = INIAccess.INIRead(frm.File.FullName, "Colonies", c.name)
                    ElseIf TypeOf c Is RadioButton Then
                        ' The stored text is converted to Boolean at run time, reading back what
                        ' SaveTask wrote from the control's checked value.
                        c.checked = INIAccess.INIRead(frm.File.FullName, "Colonies", c.name)
                    ElseIf TypeOf c Is CheckBox Then
                        c.checked = INIAccess.INIRead(frm.File.FullName, "Colonies", c.name)
                    End If
                End If
            Next
        Next

        aININame = INIAccess.INIRead(frm.File.FullName, "Mites")
        vALL_INI_Line = aININame.Split(Chr(0))
        For Each c In frm.gbMitesInput.Controls
            For r = 0 To vALL_INI_Line.Length - 1
                If c.name = vALL_INI_Line(r) Then

                    If TypeOf c Is MyControls.TextBox Then

                        c.Text = INIAccess.INIRead(frm.File.FullName, "Mites", c.name)
                    ElseIf TypeOf c Is RadioButton Then
                        c.checked = INIAccess.INIRead(frm.File.FullName, "Mites", c.name)
                    End If

                End If
            Next
        Next

        aININame = INIAccess.INIRead(frm.File.FullName, "Treatment")
        vALL_INI_Line = aININame.Split(Chr(0))
        For Each c In frm.gbTreatment.Controls
            For r = 0 To vALL_INI_Line.Length - 1
                If c.name = vALL_INI_Line(r) Then
                    If TypeOf c Is MyControls.TextBox Then

                        c.Text = INIAccess.INIRead(frm.File.FullName, "Treatment", c.name)
                    ElseIf TypeOf c Is CheckBox Then
                        c.checked = INIAccess.INIRead(frm.File.FullName, "Treatment", c.name)
                    End If
                End If
            Next
        Next

        aININame = INIAccess.INIRead(frm.File.FullName, "ColoniesAround")
        vALL_INI_Line = aININame.Split(Chr(0))
        For Each c In frm.gbColoniesAround.Controls
            For r = 0 To vALL_INI_Line.Length - 1
                If c.name = vALL_INI_Line(r) Then

                    If TypeOf c Is MyControls.TextBox Then

                        c.Text = INIAccess.INIRead(frm.File.FullName, "ColoniesAround", c.name)
                    End If
                End If
            Next
        Next

        aININame = INIAccess.INIRead(frm.File.FullName, "Colonies-results")
        vALL_INI_Line = aININame.Split(Chr(0))
        For Each c In frm.gbColoniesOutput.Controls
            For r = 0 To vALL_INI_Line.Length - 1
                If c.name = vALL_INI_Line(r) Then

                    c.Text = INIAccess.INIRead(frm.File.FullName, "Colonies-results", c.name)
                End If
            Next
        Next

        aININame = INIAccess.INIRead(frm.File.FullName, "Mites-results")
        vALL_INI_Line = aININame.Split(Chr(0))
        For Each c In frm.gbMitesOutput.Controls
            For r = 0 To vALL_INI_Line.Length - 1
                If c.name = vALL_INI_Line(r) Then

                    c.Text = INIAccess.INIRead(frm.File.FullName, "Mites-results", c.name)
                End If
            Next
        Next

    End Sub
    ''' <summary>
    ''' <para>saves wanted charts</para>
    ''' </summary>
    Sub SaveCharts(ByVal frm As frmApiary)
        Dim fileName As String = Nothing
        Try
            ' The chart name is appended with no separator. For example, shortFileName "task" and
            ' chart "chPop" give "task" followed by "chPop.png" in the image directory.
            Dim basicPath As String = frm.FileImgDirectory.FullName & "\" & frm.shortFileName
            For Each c As Object In frm.tpGrafy1.Controls
                If TypeOf c Is System.Windows.Forms.DataVisualization.Charting.Chart Then
                    Dim aChart As System.Windows.Forms.DataVisualization.Charting.Chart = c
                    fileName = basicPath & aChart.Name & ".png"
                    aChart.SaveImage(fileName, Imaging.ImageFormat.Png)
                End If
            Next
            For Each c As Object In frm.tpGrafy2.Controls
                If TypeOf c Is System.Windows.Forms.DataVisualization.Charting.Chart Then
                    Dim aChart As System.Windows.Forms.DataVisualization.Charting.Chart = c
                    fileName = basicPath & aChart.Name & ".png"
                    aChart.SaveImage(fileName, Imaging.ImageFormat.Png)
                End If

            Next

        Catch ex As Exception
            ' The first failing chart stops the export. fileName then names the file being
            ' written, or is Nothing if the failure came before any chart.
            Services.mbox(ex.Message)
            Services.mbox(fileName)
        End Try

    End Sub
    Sub SaveCSV(ByVal frm As frmApiary, ByVal imax As Integer)
        ' Comparing a String with Nothing in VB is also True for an empty string, so a blank name
        ' also skips the export.
        If frm.File.Name = Nothing Then Exit Sub
        ' This resizes to imax + 1 entries, keeping existing ones. Example: imax 3 keeps indices 0
        ' to 3 and drops any later ones. New slots are Nothing and come out as empty lines.
        ReDim Preserve frm.dataLine(imax)
        Dim CSVName As String = frm.FileImgDirectory.FullName & "\" & frm.shortFileName & ".csv"
        ' Create does nothing if the directory already exists. It must run before the writers open
        ' a file inside it.
        frm.FileImgDirectory.Create()

        ' The first writer truncates the file, so the comment text becomes the first line. The
        ' second writer appends the header and the rows, both in code page 1250.
        Using writer As New IO.StreamWriter(CSVName, False, System.Text.Encoding.GetEncoding(1250))

            writer.WriteLine(frm.txtKomentar.Text)

        End Using
        Using writer As New IO.StreamWriter(CSVName, True, System.Text.Encoding.GetEncoding(1250))
            ' Columns are separated by semicolons. Each dataLine entry is written as it is, so its
            ' fields must follow this order.
            writer.WriteLine("Date; colonies; mite generation; Colony generation; died colonies by mites; died colonies by hungry; HorTransmission; grooming; Colony Reproduction; Lethal number of mites; mites per colony; daily mite-drop; mite Reprod. cycles;  Reprod. rate; mite pathogenity")
            For i As Integer = 0 To frm.dataLine.GetLength(0) - 1

                writer.WriteLine(frm.dataLine(i))

            Next
        End Using

    End Sub
    ''' <summary>
    ''' ByRef lets the caller's variable receive the new list. The list object passed in ends up
    ''' empty, so any other reference to it sees no items. An empty input yields a new empty list.
    ''' </summary>
    Sub RandomizeList(ByRef List1 As List(Of Colony))
        ' first create a new list for the shuffled items
        Dim shuffledList As New List(Of Colony) ' created but empty
        Dim r As Integer
        While List1.Count > 0
            ' pick a random index among the items that are left
            r = (MyMath.Rnd.Next(0, List1.Count))
            shuffledList.Add(List1(r))
            List1.RemoveAt(r)
        End While
        List1 = shuffledList
    End Sub

End Module
