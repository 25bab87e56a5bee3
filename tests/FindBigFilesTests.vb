Imports System.IO
Imports System.Reflection
Imports Xunit

''' <summary>
''' The constructor builds a media folder of three 60 MiB sparse files and one 1 KiB file, then
''' opens the finder. Most tests scan that folder with ScanFolder.
''' </summary>
Public Class FindBigFilesTests
    Inherits PluginTest

    ''' <summary>
    ''' These initializers run after PluginTest's constructor, so WorkDir is already set and is the
    ''' current directory.
    ''' </summary>
    Private ReadOnly finder As New FindBigFiles.FindBigFiles
    Private ReadOnly folder As String = Path.Combine(WorkDir, "media")

    Public Sub New()
        Directory.CreateDirectory(Path.Combine(folder, "sub"))
        ' big.mp3 is audio, which ScanFolder leaves unticked, so it must never be listed.
        ' sub\big.zip checks that the scan goes into subfolders.
        For Each name As String In {"big.mp4", "big.mp3", Path.Combine("sub", "big.zip")}
            MakeFile(name, 60)
        Next
        ' small.mp4 is a ticked type but 1024 bytes, below the size limit.
        File.WriteAllBytes(Path.Combine(folder, "small.mp4"), New Byte(1023) {})
        Open(finder)
    End Sub

    ''' <summary>A sparse file in the folder: the size without the disk space.</summary>
    Private Sub MakeFile(name As String, mebibytes As Long)
        Using file As New FileStream(Path.Combine(folder, name), FileMode.Create)
            ' 60 × 1024 × 1024 = 62,914,560 bytes, above the 52,428,800 bytes of "> 50 MiB".
            file.SetLength(mebibytes * 1024 * 1024)
        End Using
    End Sub

    Private Sub ScanFolder(path As String)
        finder.boxDirectory.Checked = True
        finder.txtFolder.Text = path
        finder.cboSize.Text = "> 50 MiB"
        finder.boxVideo.Checked = True
        finder.boxArchives.Checked = True
        finder.btnScan.PerformClick()
        ' The worker's completion events are posted to this thread; WaitFor's DoEvents lets them
        ' run before IsBusy is read again.
        WaitFor(Function() Not finder.AnalysisWorker.IsBusy)
    End Sub

    <Fact>
    Public Sub DriveListHasARowWithAnImageForEachDrive()
        Dim drives() As String = Directory.GetLogicalDrives()
        Assert.Equal(drives, From row As ListViewItem In finder.lbDrives.Items Select row.Text)
        Assert.Equal(drives.Length, finder.ImageList1.Images.Count)
        ' Each drive's row uses the image at its own position in ImageList1.
        Assert.Equal(Enumerable.Range(0, drives.Length), From row As ListViewItem In finder.lbDrives.Items Select row.ImageIndex)
    End Sub

    <Fact>
    Public Sub FolderScanListsBigFilesOfTheTickedCategories()
        ' The uppercase extension checks that the type match ignores case.
        MakeFile("HOLIDAY.MP4", 60)
        ScanFolder(folder)

        ' Ordinal order puts uppercase "H" before lowercase "b", giving a fixed order whatever
        ' order the scan found them in. Column 3 holds the category.
        Assert.Equal({"HOLIDAY.MP4|Video", "big.mp4|Video", "big.zip|Archive"}, Rows(finder.lbFiles, 0, 3).OrderBy(Function(r) r, StringComparer.Ordinal))
        Assert.True(finder.DeleteFileToolStripMenuItem.Enabled)
        Assert.True(finder.ExportResultsToolStripMenuItem.Enabled)
    End Sub

    <Fact>
    Public Sub ScanGoesIntoNoLinkedFolder()
        ' The symbolic link sub/back points back at the media folder, so a scan that followed
        ' links would meet the same files again below it.
        Process.Start("ln", $"-s ""{folder}"" ""{Path.Combine(folder, "sub", "back")}""").WaitForExit()
        ScanFolder(folder)

        ' Column 1 holds full paths; each file appears once, under its real path only.
        Assert.Equal({Path.Combine(folder, "big.mp4"), Path.Combine(folder, "sub", "big.zip")}, Rows(finder.lbFiles, 1).OrderBy(Function(r) r))
    End Sub

    <Fact>
    Public Sub ColumnClickSortsBySizeAndByDate()
        ' At 150 MiB this file is the largest of the three listed.
        MakeFile("huge.mkv", 150)
        File.SetLastWriteTime(Path.Combine(folder, "huge.mkv"), #6/30/2024#)
        File.SetLastWriteTime(Path.Combine(folder, "sub", "big.zip"), #12/1/2025#)
        File.SetLastWriteTime(Path.Combine(folder, "big.mp4"), #1/15/2026#)
        ScanFolder(folder)

        ' The first click on the size column sorts ascending, putting the largest file last; the
        ' second click on the same column reverses that.
        ClickColumn(2)
        Assert.Equal("huge.mkv", Rows(finder.lbFiles, 0).Last())
        ClickColumn(2)
        Assert.Equal("huge.mkv", Rows(finder.lbFiles, 0).First())
        ClickColumn(4)
        ' A click on the date column starts a new ascending sort, oldest write time first.
        Assert.Equal({"huge.mkv", "big.zip", "big.mp4"}, Rows(finder.lbFiles, 0))
    End Sub

    ''' <summary>Raises the list's ColumnClick as a click on the header does.</summary>
    Private Sub ClickColumn(column As Integer)
        ' OnColumnClick is protected, so it is reached through reflection.
        GetType(ListView).GetMethod("OnColumnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(finder.lbFiles, {New ColumnClickEventArgs(column)})
    End Sub

    <Fact>
    Public Sub ScanChecksItsSettings()
        finder.boxDirectory.Checked = True
        ' The folder box is still empty here, so the missing-type message wins over the folder
        ' check.
        Assert.Equal("You have not selected a filetype to detect.", Answer(AddressOf finder.btnScan.PerformClick))

        finder.boxVideo.Checked = True
        finder.txtFolder.Text = Path.Combine(WorkDir, "missing")
        Assert.Equal("The selected directory no longer exists.", Answer(AddressOf finder.btnScan.PerformClick))

        finder.boxDrive.Checked = True
        For Each drive As ListViewItem In finder.lbDrives.Items
            drive.Checked = False
        Next
        Assert.Equal("You did not select a hard drive to scan", Answer(AddressOf finder.btnScan.PerformClick))
        Assert.False(finder.AnalysisWorker.IsBusy)
    End Sub

    <Fact>
    Public Sub DeleteFileDeletesEverySelectedFileAndRow()
        ScanFolder(folder)
        For Each row As ListViewItem In finder.lbFiles.Items
            row.Selected = True
        Next
        ' The delete asks for confirmation; Answer clicks its "Yes" button.
        Answer(AddressOf finder.DeleteFileToolStripMenuItem.PerformClick, "Yes")

        Assert.Empty(finder.lbFiles.Items)
        Assert.False(File.Exists(Path.Combine(folder, "big.mp4")))
        Assert.False(File.Exists(Path.Combine(folder, "sub", "big.zip")))
        ' big.mp3 was never listed, so it is not deleted.
        Assert.True(File.Exists(Path.Combine(folder, "big.mp3")))
    End Sub

    <Fact>
    Public Sub CancelScanReturnsToTheSettings()
        ScanFolder(folder)
        finder.CancelScanToolStripMenuItem.PerformClick()

        ' Index 0 among the form's controls is the front of the z-order, so the settings panel is
        ' shown again.
        Assert.Equal(0, finder.Controls.GetChildIndex(finder.pnlSettings))
        Assert.True(finder.btnScan.Enabled)
    End Sub
End Class
