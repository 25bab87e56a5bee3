Imports System.IO
Imports System.Text
Imports Xunit

Public Class FileAnalyzrTests
    Inherits PluginTest

    <Fact>
    Public Sub FileIsHashedAndSizedOverSeveralReads()
        ' 4500 bytes take two of GetCRC32's 4096-byte reads.
        Dim file As String = Path.Combine(WorkDir, "fox.txt")
        ' The sentence is 45 characters with its trailing space, so 100 copies make 4500 bytes.
        ' UTF8Encoding(False) writes no byte-order mark, so the file holds exactly those bytes,
        ' and the expected digests and sizes depend on that.
        IO.File.WriteAllText(file, String.Concat(Enumerable.Repeat("The quick brown fox jumps over the lazy dog. ", 100)), New UTF8Encoding(False))
        Dim analyzr As New FileAnalyzr.FileAnalyzr

        Assert.Equal("18b94cc7a461d8774a384d8b82345e51", analyzr.GetMD5(file))
        Assert.Equal("d04c682f53e42e09abfd8a34e810ae9555be8ca4", analyzr.GetSHA1(file))
        Assert.Equal("3b9dc18c6a8d76556996cd1829f61a38fb7b223f027d0326bb9f39c6ca2459d0", analyzr.GetSHA256(file))
        Assert.Equal("9B8B3938", analyzr.GetCRC32(file))
        ' GetSize is compared as a Double holding the byte count.
        Assert.Equal(4500.0, analyzr.GetSize(file))
        ' 4500 / 1024 = 4.39453125, so GetSizeKB divides by 1024. The quotient is exact in binary,
        ' so Assert.Equal can compare it without a tolerance.
        Assert.Equal(4.39453125, analyzr.GetSizeKB(file))
    End Sub

    <Fact>
    Public Sub FileThatCannotBeOpenedLeavesTheHashesEmpty()
        Dim analyzr As New FileAnalyzr.FileAnalyzr
        ' A path that does not exist gives an empty string rather than an exception.
        Assert.Equal("", analyzr.GetCRC32(Path.Combine(WorkDir, "missing.txt")))

        ' Another program holds the file open and shares it with no one.
        Dim file As String = Path.Combine(WorkDir, "locked.txt")
        IO.File.WriteAllText(file, "locked")
        ' While this handle is held with FileShare.None, the plug-in's own open of the file fails.
        ' Each of the four methods must then return an empty string.
        Using IO.File.Open(file, FileMode.Open, FileAccess.ReadWrite, FileShare.None)
            Assert.Equal({"", "", "", ""}, {analyzr.GetMD5(file), analyzr.GetSHA1(file), analyzr.GetSHA256(file), analyzr.GetCRC32(file)})
        End Using
    End Sub
End Class
