' Lets the user pick a file and fills the form's text boxes with its MD5, SHA-1, SHA-256 and
' CRC-32 checksums, its size in bytes and kilobytes, an attribute label and its three timestamps.
' The browse handler stores the chosen path in a field and passes it to each helper, and each
' helper opens or queries the file on its own. The three hashes share one generator that picks an
' algorithm by name, while CRC-32 builds its own lookup table on every call.
Imports System.Security.Cryptography
Public Class FileAnalyzr

    Dim path As String
    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        Cursor = Cursors.WaitCursor
        Dim ofile As New OpenFileDialog

        ofile.Filter = "All Files| *.*"

        If ofile.ShowDialog() = DialogResult.OK Then
            txtPath.Text = ofile.FileName
            path = txtPath.Text
            ' Each helper reopens the file by path, so its contents are read in full four times:
            ' once per hash and once for CRC-32.
            txtMD5.Text = GetMD5(path)
            txtSHA1.Text = GetSHA1(path)
            txtSHA256.Text = GetSHA256(path)
            txtCRC32.Text = GetCRC32(path)
            txtSize.Text = GetSize(path)
            txtSizeKB.Text = GetSizeKB(path)
            ' Hidden is tested first, so a file that is both hidden and read-only shows "Hidden".
            ' Any other file, such as one with only Archive set, shows "Normal".
            If (IO.File.GetAttributes(path) And IO.FileAttributes.Hidden) = IO.FileAttributes.Hidden Then
                txtAttribute.Text = "Hidden"
            ElseIf (IO.File.GetAttributes(path) And IO.FileAttributes.ReadOnly) = IO.FileAttributes.ReadOnly Then
                txtAttribute.Text = "Read Only"
            Else
                txtAttribute.Text = "Normal"
            End If
            txtAccess.Text = IO.File.GetLastAccessTime(path)
            txtCreate.Text = IO.File.GetCreationTime(path)
            txtWritten.Text = IO.File.GetLastWriteTime(path)
        End If
        Cursor = Cursors.Default
    End Sub

    Private Sub FileAnalyzr_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        System_Ninja.API.translate_form(Me)
    End Sub


    Public Function ByteArrayToString(ByVal arrInput() As Byte) As String

        ' There are two hex digits per byte, so the capacity is twice the length; byte 10 becomes
        ' "0a" after lowering.
        Dim sb As New System.Text.StringBuilder(arrInput.Length * 2)
        For i As Integer = 0 To arrInput.Length - 1
            sb.Append(arrInput(i).ToString("X2"))
        Next
        Return sb.ToString().ToLower

    End Function
    Public Function GetCRC32(ByVal sFileName As String) As String
        Try
            Dim FS As New IO.FileStream(sFileName, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.Read, 8192)
            ' The register starts as all ones and is inverted at the end, as standard CRC-32
            ' requires.
            Dim CRC32Result As Int32 = &HFFFFFFFF
            Dim Buffer(4096) As Byte
            ' Only the first block is read here; the loop below reads each following block until
            ' Read returns 0.
            Dim ByteSize As Int32 = FS.Read(Buffer, 0, 4096)
            Dim CRC32Table(256) As Int32
            Dim DWPolynomial As Int32 = &HEDB88320
            Dim DWCrc As Int32
            Dim I As Int32, J As Int32

            For I = 0 To 255
                DWCrc = I
                For J = 8 To 1 Step -1
                    If (DWCrc And 1) Then
                        ' This emulates a logical shift right by one. Clearing bit 0 makes the
                        ' division exact, and the mask drops the sign bit that \ keeps for
                        ' negative values.
                        DWCrc = ((DWCrc And &HFFFFFFFE) \ 2) And &H7FFFFFFF
                        DWCrc = DWCrc Xor DWPolynomial
                    Else
                        DWCrc = ((DWCrc And &HFFFFFFFE) \ 2) And &H7FFFFFFF
                    End If
                Next
                CRC32Table(I) = DWCrc
            Next

            Do While ByteSize > 0
                For I = 0 To ByteSize - 1
                    ' The index mixes the register's low byte with the next input byte, so it
                    ' stays within 0 to 255.
                    Dim LngTemp As Int32 = (CRC32Result And &HFF) Xor Buffer(I)
                    ' For example, &H80000000 masked and divided by &H100 gives &HFF800000, and
                    ' the mask leaves &H800000, which is a true shift by eight.
                    CRC32Result = ((CRC32Result And &HFFFFFF00) \ &H100) And &HFFFFFF    ' nasty shr 8 with vb :/
                    CRC32Result = CRC32Result Xor CRC32Table(LngTemp)
                Next
                ByteSize = FS.Read(Buffer, 0, 4096)
            Loop
            FS.Close()
            ' Not undoes the initial all-ones value; Hex gives uppercase digits, unlike the
            ' lowercase hash strings.
            Return Hex(Not (CRC32Result))
        Catch ex As Exception
            Return ""
        End Try

    End Function

    Function GetSize(ByVal filename As String) As Double
        Dim info As New IO.FileInfo(filename)
        GetSize = info.Length
    End Function
    Function GetSizeKB(ByVal filename As String) As Double
        Dim info As New IO.FileInfo(filename)
        ' This is plain division, so 1536 bytes gives 1.5.
        GetSizeKB = info.Length / 1024
    End Function

    Public Function hash_generator(ByVal hash_type As String, ByVal file_name As String)

        Dim hasher

        ' The name match ignores case; any other name shows an error box and returns False instead
        ' of a string.
        If hash_type.ToLower = "md5" Then
            hasher = MD5CryptoServiceProvider.Create
        ElseIf hash_type.ToLower = "sha1" Then
            hasher = SHA1CryptoServiceProvider.Create
        ElseIf hash_type.ToLower = "sha256" Then
            hasher = SHA256CryptoServiceProvider.Create
        Else
            MsgBox("Unknown type of hash : " & hash_type, MsgBoxStyle.Critical)
            Return False
        End If

        Dim file As System.IO.FileStream
        Try
            file = IO.File.OpenRead(file_name)
        Catch ex As Exception
            ' A file that can't be opened, locked by another program or unreadable, leaves the box
            ' empty, as in GetCRC32.
            Return ""
        End Try
        file.Position = 0
        ' ComputeHash reads the stream from its current position to the end.
        Dim hashValue() As Byte = hasher.ComputeHash(file)
        Dim hash_result = PrintByteArray(hashValue)
        file.Close()

        Return hash_result

    End Function

    Function PrintByteArray(ByVal [array] As Byte())
        Dim hexValue As String = ""

        For i As Integer = 0 To array.Length - 1
            ' Each byte gives two uppercase hex digits, which are lowered at the end, matching
            ' ByteArrayToString.
            hexValue += [array](i).ToString("X2")
        Next i
        Return hexValue.ToLower

    End Function

    Function GetMD5(ByVal file_name As String)
        Return hash_generator("md5", file_name)
    End Function
    Function GetSHA1(ByVal file_name As String)
        Return hash_generator("sha1", file_name)
    End Function
    Function GetSHA256(ByVal file_name As String)
        Return hash_generator("sha256", file_name)
    End Function

End Class
