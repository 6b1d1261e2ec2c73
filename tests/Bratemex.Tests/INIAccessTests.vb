Imports System.IO
Imports System.Text
Imports Bratemex
Imports Xunit

''' <summary>
''' xUnit builds a new instance for each test and calls Dispose after it, so every test works on its
''' own file, named by a new GUID, and leaves nothing behind.
''' </summary>
Public Class INIAccessTests
    Implements IDisposable

    Private ReadOnly file As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".txt")

    Public Sub Dispose() Implements IDisposable.Dispose
        IO.File.Delete(file)
    End Sub

    <Fact>
    Public Sub TaskFileRoundTripKeepsTheHeaderAndTheUtf16Encoding()
        ' The file starts as UTF-16 text with a header line outside any section, and INIWrite must
        ' keep both.
        Using writer As New StreamWriter(file, False, Encoding.Unicode)
            writer.WriteLine("Software: 'GA 1.0'")
        End Using
        Assert.True(INIAccess.INIWrite(file, "Input", "txtKomentar", "first run"))
        Assert.True(INIAccess.INIWrite(file, "Colonies", "rbSwarming", "True"))
        Assert.True(INIAccess.INIWrite(file, "Input", "txtNoOfYears", "10"))

        ' The keys of [Input] come back in the order they were written, joined by a null
        ' character; the [Colonies] key written between them is not listed.
        Assert.Equal("txtKomentar" & ControlChars.NullChar & "txtNoOfYears", INIAccess.INIRead(file, "Input"))
        Assert.Equal("first run", INIAccess.INIRead(file, "Input", "txtKomentar"))
        ' Section and key names match regardless of case.
        Assert.Equal("True", INIAccess.INIRead(file, "colonies", "RBSWARMING"))
        Dim bytes() As Byte = IO.File.ReadAllBytes(file)
        ' FF FE is the UTF-16 little-endian byte order mark that Encoding.Unicode wrote.
        Assert.Equal({&HFF, &HFE}, {bytes(0), bytes(1)})
        Assert.Equal("Software: 'GA 1.0'", IO.File.ReadAllLines(file, Encoding.Unicode)(0))
    End Sub

    <Fact>
    Public Sub WritingAKeyAgainReplacesItsValue()
        INIAccess.INIWrite(file, "Input", "txtNoOfYears", "10")
        INIAccess.INIWrite(file, "Input", "txtNoOfYears", "2")
        Assert.Equal("2", INIAccess.INIRead(file, "Input", "txtNoOfYears"))
        ' Writing the key twice changes its value, yet the listing still names it once.
        Assert.Equal("txtNoOfYears", INIAccess.INIRead(file, "Input"))
    End Sub

    <Fact>
    Public Sub MissingKeysSectionsAndFilesReadEmpty()
        INIAccess.INIWrite(file, "Input", "txtNoOfYears", "10")
        Assert.Equal("", INIAccess.INIRead(file, "Input", "txtMissing"))
        Assert.Equal("", INIAccess.INIRead(file, "Missing"))
        ' A missing key, section or file reads as an empty string, not Nothing.
        Assert.Equal("", INIAccess.INIRead(file & ".none", "Input", "txtNoOfYears"))
        ' The folder does not exist, so INIWrite reports False instead of throwing.
        Assert.False(INIAccess.INIWrite(Path.Combine(file & ".dir", "x.txt"), "Input", "a", "1"))
    End Sub
End Class
