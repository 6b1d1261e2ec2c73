Imports System.IO
Imports System.Text

''' <summary>
''' INI files in managed code: a line "[section]" opens a section and "key=value" lines belong to
''' it. Sections and keys are matched without regard to case. Lines before the first section, such
''' as a task file's header, are kept as they are, and a rewrite keeps the file's encoding.
''' </summary>
Public Module INIAccess
    ''' <summary>
    ''' The key names of the section joined by Chr(0); "" when the file or section is missing, or
    ''' no file is named.
    ''' </summary>
    Public Function INIRead(ByVal file As String, ByVal section As String) As String
        Dim keys As New List(Of String)
        Dim lines As List(Of String) = ReadLines(file, Nothing)
        For i As Integer = SectionStart(lines, section) To SectionEnd(lines, section) - 1
            Dim equals As Integer = lines(i).IndexOf("="c)
            If equals > 0 Then keys.Add(lines(i).Substring(0, equals).Trim())
        Next
        Return String.Join(ControlChars.NullChar, keys)
    End Function

    ''' <summary>
    ''' The value of the key in the section; "" when it is missing.
    ''' </summary>
    Public Function INIRead(ByVal file As String, ByVal section As String, ByVal key As String) As String
        Dim lines As List(Of String) = ReadLines(file, Nothing)
        Dim index As Integer = KeyLine(lines, section, key)
        If index < 0 Then Return ""
        Return lines(index).Substring(lines(index).IndexOf("="c) + 1).Trim()
    End Function

    ''' <summary>
    ''' Adds or replaces the key, creating the section and the file as needed; False when the file
    ''' cannot be read or written.
    ''' </summary>
    Public Function INIWrite(ByVal file As String, ByVal section As String, ByVal key As String, ByVal value As String) As Boolean
        Try
            Dim encoding As Encoding = Nothing
            Dim lines As List(Of String) = ReadLines(file, encoding)
            Dim index As Integer = KeyLine(lines, section, key)
            If index >= 0 Then
                lines(index) = key & "=" & value
            ElseIf SectionStart(lines, section) > 0 Then
                lines.Insert(SectionEnd(lines, section), key & "=" & value)
            Else
                lines.Add("[" & section & "]")
                lines.Add(key & "=" & value)
            End If
            Using writer As New StreamWriter(file, False, encoding)
                For Each line As String In lines
                    writer.WriteLine(line)
                Next
            End Using
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Private Function ReadLines(ByVal file As String, ByRef encoding As Encoding) As List(Of String)
        Dim lines As New List(Of String)
        encoding = New UTF8Encoding(False)
        Try
            Using reader As New StreamReader(file, encoding, True)
                Dim line As String = reader.ReadLine()
                While line IsNot Nothing
                    lines.Add(line)
                    line = reader.ReadLine()
                End While
                encoding = reader.CurrentEncoding
            End Using
        Catch ex As FileNotFoundException
        Catch ex As DirectoryNotFoundException
        Catch ex As ArgumentException
        End Try
        Return lines
    End Function

    ''' <summary>
    ''' The index of the first line after the section's header, or 0 when there is no such section.
    ''' </summary>
    Private Function SectionStart(ByVal lines As List(Of String), ByVal section As String) As Integer
        For i As Integer = 0 To lines.Count - 1
            If String.Equals(lines(i).Trim(), "[" & section & "]", StringComparison.OrdinalIgnoreCase) Then Return i + 1
        Next
        Return 0
    End Function

    ''' <summary>
    ''' The index of the next section's header, or the line count; 0 when there is no such section.
    ''' </summary>
    Private Function SectionEnd(ByVal lines As List(Of String), ByVal section As String) As Integer
        Dim start As Integer = SectionStart(lines, section)
        If start = 0 Then Return 0
        For i As Integer = start To lines.Count - 1
            If lines(i).TrimStart().StartsWith("[") Then Return i
        Next
        Return lines.Count
    End Function

    Private Function KeyLine(ByVal lines As List(Of String), ByVal section As String, ByVal key As String) As Integer
        For i As Integer = SectionStart(lines, section) To SectionEnd(lines, section) - 1
            Dim equals As Integer = lines(i).IndexOf("="c)
            If equals > 0 AndAlso String.Equals(lines(i).Substring(0, equals).Trim(), key, StringComparison.OrdinalIgnoreCase) Then Return i
        Next
        Return -1
    End Function
End Module
