''' <summary>
''' Tests PatchLocaleFiles on a small locale pair built per instance: a .dat of tab-separated
''' records and a .dir giving each record's id, offset and length. Patching must rename record
''' 2073725223 to Apocalypse Revived, fix its length, shift later offsets and change nothing on a
''' second run. When the .dir doesn't match the .dat, both files must be left as they were.
''' </summary>
Public Class LocalePatchTests
    Private ReadOnly folder As String = Path.Combine(Path.GetTempPath(), "locale-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly dat As String = Path.Combine(folder, "en_us_data.dat")
    Private ReadOnly dir As String = Path.Combine(folder, "en_us_data.dir")

    Public Sub New()
        Directory.CreateDirectory(folder)
        Dim records = {"100" & vbTab & "ucdt" & vbTab & "Hello", "2073725223" & vbTab & "ucdt" & vbTab & "Main Server", "200" & vbTab & "ucdt" & vbTab & "After"}
        Dim datText = "", dirText = ""
        For Each record In records
            ' Offsets and lengths leave out the CRLF: Hello's record gets 0 and 14, Main Server's
            ' 16 and 27, After's 45 and 14.
            dirText &= record.Split(vbTab)(0) & vbTab & datText.Length & vbTab & record.Length & vbTab & "d" & vbCrLf
            datText &= record & vbCrLf
        Next
        File.WriteAllText(dat, datText)
        File.WriteAllText(dir, dirText)
    End Sub

    Private Sub Patch()
        Try
            Invoke(New Form1(), "PatchLocaleFiles", dat, dir)
        Catch ex As Reflection.TargetInvocationException
            ' Unwraps the reflection wrapper so a failure shows the patch's own exception.
            Throw ex.InnerException
        End Try
    End Sub

    <Fact>
    Public Sub RenamesTheServerAndMovesLaterOffsetsThenLeavesThePatchAlone()
        Patch()
        Dim datText = File.ReadAllText(dat)
        Assert.Contains("2073725223" & vbTab & "ucdt" & vbTab & "Apocalypse Revived" & vbCrLf & "200" & vbTab, datText)
        Dim dirLines = File.ReadAllLines(dir)
        ' Main Server (11 characters) becomes Apocalypse Revived (18), so the record grows from 27
        ' to 34 and After's offset moves from 45 to 52.
        Assert.Equal("2073725223" & vbTab & "16" & vbTab & "34" & vbTab & "d", dirLines(1))
        Assert.Equal("200" & vbTab & CStr(datText.IndexOf("200" & vbTab)) & vbTab & "14" & vbTab & "d", dirLines(2))

        Dim before = File.ReadAllBytes(dat)
        Patch()
        Assert.Equal(before, File.ReadAllBytes(dat))
    End Sub

    <Fact>
    Public Sub ABadDirRestoresBothFiles()
        ' Moves Main Server's offset to 17, so the .dir no longer matches the .dat.
        File.WriteAllText(dir, File.ReadAllText(dir).Replace(vbTab & "16" & vbTab, vbTab & "17" & vbTab))
        Dim datBefore = File.ReadAllBytes(dat), dirBefore = File.ReadAllBytes(dir)
        Assert.ThrowsAny(Of Exception)(Sub() Patch())
        Assert.Equal(datBefore, File.ReadAllBytes(dat))
        Assert.Equal(dirBefore, File.ReadAllBytes(dir))
    End Sub
End Class
