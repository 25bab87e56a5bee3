' Lets the user pick drives or a folder, file categories and a size threshold, then walks the
' directory trees on a BackgroundWorker and lists matching files that are larger than the
' threshold. btnScan_Click builds the list of root paths and passes it to AnalysisWorker. DoWork
' recurses through ScanFiles, which filters by extension and size and hands each hit to AddFile.
' AddFile posts the row to the UI thread with BeginInvoke. When the worker ends,
' RunWorkerCompleted calls scan_completed, which enables delete and export. The threshold is kept
' in size_in_mebibytes, written on the UI thread before the worker starts and read by the worker.
Imports System.ComponentModel
Imports System.IO
Imports System.Runtime.InteropServices
Imports DevComponents.DotNetBar
Imports System_Ninja.API

Public Class FindBigFiles
    ''' <summary>
    ''' Threshold in MiB, set from cboSize in btnScan_Click; if the combo text matches none of the
    ''' four labels, it keeps its previous value, which starts at 0, so any matching file longer
    ''' than zero bytes would qualify.
    ''' </summary>
    Private size_in_mebibytes As Integer

    <StructLayout(LayoutKind.Sequential)>
    Private Structure SHFILEINFO
        Public hIcon As IntPtr
        Public iIcon As Integer
        Public dwAttributes As Integer
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=260)>
        Public szDisplayName As String
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=80)>
        Public szTypeName As String
    End Structure

    Private Const SHGFI_ICON As Integer = &H100
    Private Const SHGFI_SMALLICON As Integer = &H1
    Private Const SHGFI_LARGEICON As Integer = &H0

    ''' <summary>
    ''' Image index for the next drive; it stays in step with ImageList1 because each loop pass adds
    ''' exactly one icon and then one item using this index.
    ''' </summary>
    Private nIndex As Integer = 0

    ''' <summary>
    ''' ByRef lets shell32 fill the structure; Auto picks the character set for the string fields.
    ''' </summary>
    Private Declare Auto Function SHGetFileInfo Lib "shell32.dll" (ByVal pszPath As String,
                                          ByVal dwFileAttributes As Integer,
                                          ByRef psfi As SHFILEINFO,
                                          ByVal cbFileInfo As Integer,
                                          ByVal uFlags As Integer) As IntPtr

    ''' <summary>
    ''' Shows the settings panel and lists every logical drive with its small shell icon, then ticks
    ''' "C:\" if present. An exception partway through stops the loop and is logged, and drives
    ''' already added stay in the list.
    ''' </summary>
    Private Sub FindBigFiles_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        pnlSettings.Dock = DockStyle.Fill
        pnlSettings.BringToFront()

        lbDrives.Columns.Add(translate_string("Select drives"), 150, HorizontalAlignment.Left)
        Try
            Dim drives As String() = Directory.GetLogicalDrives()
            For Each item As String In drives

                Dim sfi As New SHFILEINFO()
                lbDrives.SmallImageList = ImageList1
                lbDrives.LargeImageList = ImageList1
                Dim icon As System.Drawing.Icon

                sfi.szDisplayName = New String(ChrW(0), 260)
                sfi.szTypeName = New String(ChrW(0), 80)

                ' SHGFI_ICON asks for an icon handle in hIcon, and SHGFI_SMALLICON selects the
                ' small size.
                SHGetFileInfo(item, 0, sfi, Marshal.SizeOf(sfi), SHGFI_SMALLICON Or SHGFI_ICON)
                icon = System.Drawing.Icon.FromHandle(sfi.hIcon)
                ImageList1.Images.Add(icon)

                lbDrives.Items.Add(item, nIndex)
                nIndex += 1
            Next

        Catch ex As Exception
            write_error(ex)
        End Try
        For Each drive As ListViewItem In lbDrives.Items
            ' Compares with the exact text GetLogicalDrives returns, such as "C:\".
            If drive.SubItems(0).Text = "C:\" Then
                drive.Checked = True
            End If
        Next
    End Sub

    Private Function get_string(txt As String)
        Return translate_string(txt)
    End Function

    Private Sub btnScan_Click(sender As Object, e As EventArgs) Handles btnScan.Click
        ' At least one category is required, since with none ticked ScanFiles could never list a
        ' file.
        If boxArchives.Checked = False And boxMusic.Checked = False And boxPictures.Checked = False And boxVideo.Checked = False Then
            MessageBox.Show(get_string("You have not selected a filetype to detect."))
            Exit Sub
        End If

        If boxDrive.Checked = True Then
            If lbDrives.CheckedItems.Count = 0 Then
                MessageBox.Show(get_string("You did not select a hard drive to scan"))
                Exit Sub
            End If
        End If

        Dim scanlist As List(Of String) = New List(Of String)

        ' In drive mode, the roots are the checked drive names; otherwise the single folder, which
        ' must still exist at click time.
        If boxDrive.Checked Then
            For Each drive As ListViewItem In lbDrives.CheckedItems
                scanlist.Add(drive.SubItems(0).Text)
            Next
        Else
            If IO.Directory.Exists(txtFolder.Text) Then
                scanlist.Add(txtFolder.Text)
            Else
                MessageBox.Show(get_string("The selected directory no longer exists."))
                Exit Sub
            End If
        End If

        ' Scan, delete and export stay disabled until scan_completed or a cancel turns them back
        ' on.
        Me.Cursor = Cursors.WaitCursor
        lbFiles.Items.Clear()
        btnScan.Enabled = False
        DeleteFileToolStripMenuItem.Enabled = False
        ExportResultsToolStripMenuItem.Enabled = False
        pnlScan.Dock = DockStyle.Fill
        pnlScan.BringToFront()

        ' The combo text is compared with translated labels, so its entries must come from the
        ' same translate_string output; for "> 100 MiB" the threshold is 100, and because
        ' ScanFiles uses a strict ">", a file of 100.5 MiB is listed but one of exactly 100 MiB is
        ' not.
        If cboSize.Text = get_string("> 50 MiB") Then
            size_in_mebibytes = 50
        ElseIf cboSize.Text = get_string("> 100 MiB") Then
            size_in_mebibytes = 100
        ElseIf cboSize.Text = get_string("> 512 MiB") Then
            size_in_mebibytes = 512
        ElseIf cboSize.Text = get_string("> 1024 MiB") Then
            size_in_mebibytes = 1024
        End If

        start_progress_marquee(True)

        Try
            AnalysisWorker.WorkerReportsProgress = False
            AnalysisWorker.WorkerSupportsCancellation = True

            ' RunWorkerAsync throws if the worker is still busy, for example while a cancelled
            ' scan is still unwinding; the catch turns that into the busy alert and restores the
            ' button.
            AnalysisWorker.RunWorkerAsync(scanlist)
        Catch ex As Exception
            write_error(ex)
            display_tooltip_alert(get_string("The scanning engine is currently busy. Please try again."))

            btnScan.Enabled = True
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Divides the byte length by 1024 twice as a Double, so 157,286,400 bytes gives 150.0.
    ''' </summary>
    Private Function GetSizeMiB(ByVal filename As String) As Double
        Dim info As New FileInfo(filename)
        Return info.Length / 1024 / 1024
    End Function

    Private Sub lbFiles_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lbFiles.SelectedIndexChanged
        If lbFiles.SelectedItems.Count > 0 Then
            DeleteFileToolStripMenuItem.Enabled = True
        Else
            DeleteFileToolStripMenuItem.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Deletes the file behind each selected row, using the full path in column 1. A row is removed
    ''' even if its file was already gone or the delete failed, in which case the error is logged.
    ''' </summary>
    Private Sub DeleteFileToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DeleteFileToolStripMenuItem.Click
        If MessageBoxEx.Show(get_string("This will permanently delete the selected files. Are you sure?"), get_string("Confirm file deletion"), MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        DeleteFileToolStripMenuItem.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Dim indx As Integer = 0
        ' Iterates over a copied list because removing rows from lbFiles.Items while enumerating
        ' it directly would break the enumeration.
        For Each itm As ListViewItem In lbFiles.Items.Cast(Of ListViewItem).ToList()
            Dim filename As String = itm.SubItems(1).Text
            If itm.Selected Then
                indx += 1
                If File.Exists(filename) Then
                    Try
                        File.Delete(filename)
                    Catch ex As Exception
                        write_error(ex)
                    End Try
                End If
                itm.Remove()
            End If
            ' indx counts only selected rows, so messages are pumped after every 151st deletion
            ' and the count restarts.
            If indx > 150 Then
                Application.DoEvents()
                indx = 0
            End If
        Next
        DeleteFileToolStripMenuItem.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Runs on the worker thread and scans the roots one after another, in list order.
    ''' </summary>
    Private Sub AnalysisWorker_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles AnalysisWorker.DoWork
        For Each scandir As String In DirectCast(e.Argument, List(Of String))
            ' A cancel during one drive leaves the drives after it unscanned.
            If AnalysisWorker.CancellationPending Then Exit For
            ScanFiles(scandir, "*.*")
        Next
    End Sub

    ''' <summary>
    ''' Depth-first: every subfolder is scanned before the files of this folder. Any exception, such
    ''' as access denied or a file that vanishes before its size is read, is logged and abandons the
    ''' rest of this folder, but the caller carries on with the next sibling.
    ''' </summary>
    Private Sub ScanFiles(ByVal rootFolder As String, ByVal fileExtension As String)
        Try
            For Each folder In Directory.GetDirectories(rootFolder)
                ' Junctions and symbolic links are skipped so that a linked tree is neither looped
                ' through nor counted twice.
                If New DirectoryInfo(folder).Attributes.HasFlag(FileAttributes.ReparsePoint) Then Continue For
                ScanFiles(folder, fileExtension)

                ' Cancellation is noticed only after a subfolder returns, so a cancel takes effect
                ' as the recursion unwinds.
                If AnalysisWorker.CancellationPending Then
                    AnalysisWorker.Dispose() 'Cleaning
                    Exit Sub
                End If
            Next
            For Each filename As String In Directory.GetFiles(rootFolder, fileExtension)
                ' The extensions are tested on the name in lower case, so ".JPG" matches ".jpg".
                Dim lower_name As String = filename.ToLowerInvariant()

                If boxPictures.Checked Then
                    If lower_name.EndsWith(".jpg") Or lower_name.EndsWith(".jpeg") Or lower_name.EndsWith(".raw") Or lower_name.EndsWith(".bmp") Or lower_name.EndsWith(".gif") Or lower_name.EndsWith(".png") Then
                        If GetSizeMiB(filename) > size_in_mebibytes Then
                            AddFile(filename, get_string("Image"))
                        End If
                    End If
                End If

                If boxVideo.Checked Then
                    If lower_name.EndsWith(".wmv") Or lower_name.EndsWith(".mp4") Or lower_name.EndsWith(".mkv") Or lower_name.EndsWith(".webm") Or lower_name.EndsWith(".avi") Or lower_name.EndsWith(".flv") Or lower_name.EndsWith(".mov") Then
                        If GetSizeMiB(filename) > size_in_mebibytes Then
                            AddFile(filename, get_string("Video"))
                        End If
                    End If
                End If

                ' ".webm" is also in the video list, so with both boxes ticked the file is listed
                ' once, as a video.
                If boxMusic.Checked And Not (boxVideo.Checked And lower_name.EndsWith(".webm")) Then
                    If lower_name.EndsWith(".wma") Or lower_name.EndsWith(".mp3") Or lower_name.EndsWith(".wav") Or lower_name.EndsWith(".webm") Or lower_name.EndsWith(".flac") Or lower_name.EndsWith(".m4a") Then
                        If GetSizeMiB(filename) > size_in_mebibytes Then
                            AddFile(filename, get_string("Music"))
                        End If
                    End If
                End If

                If boxArchives.Checked Then
                    ' ".tar.gz" is tested as a whole suffix, so a name ending only in ".gz" is not
                    ' matched.
                    If lower_name.EndsWith(".zip") Or lower_name.EndsWith(".7z") Or lower_name.EndsWith(".rar") Or lower_name.EndsWith(".tar.gz") Or lower_name.EndsWith(".gzip") Then
                        If GetSizeMiB(filename) > size_in_mebibytes Then
                            AddFile(filename, get_string("Archive"))
                        End If
                    End If
                End If
            Next
        Catch ex As Exception
            write_error(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Called on the worker thread. The file is listed only if it can be opened for read and write
    ''' with an exclusive lock, so files in use, read-only files or files without write access are
    ''' skipped silently.
    ''' </summary>
    Public Sub AddFile(item As String, category As String)
        Try
            Dim fileNumber As Integer

            Try
                fileNumber = FreeFile()
                FileOpen(fileNumber, item, OpenMode.Binary, OpenAccess.ReadWrite, OpenShare.LockReadWrite)
                FileClose(fileNumber)
            Catch ex As Exception
                'file is locked
                Exit Sub
            End Try

            Dim filesize As Double = GetSizeKB(item)

            Dim last_modif As DateTime = System.IO.File.GetLastWriteTime(item)

            ' Columns are name, full path (read by the delete handler), size in KiB to two
            ' decimals, category and last write time; for example, 1,536 bytes shows as 1.50KiB.
            Dim itm As ListViewItem = New ListViewItem({Path.GetFileName(item), item, FormatNumber(filesize, 2) + "KiB", get_string(category), last_modif})
            ' BeginInvoke queues the row on the ListView's UI thread without waiting, because the
            ' control may be changed only from the thread that created it.
            lbFiles.BeginInvoke(New AddItem(AddressOf AddListviewItem), itm)

        Catch ex As Exception
            write_error(ex)
        End Try
    End Sub

    Delegate Sub AddItem(ByVal item As ListViewItem)
    Public Sub AddListviewItem(ByVal item As ListViewItem)
        lbFiles.Items.Add(item)
    End Sub

    ''' <summary>
    ''' Runs on the UI thread from RunWorkerCompleted. DoEvents first handles pending messages,
    ''' including queued row additions, before the item count decides whether delete and export are
    ''' enabled.
    ''' </summary>
    Public Sub scan_completed()
        Try
            Application.DoEvents()
            If lbFiles.Items.Count > 0 Then
                DeleteFileToolStripMenuItem.Enabled = True
                ExportResultsToolStripMenuItem.Enabled = True
            End If

            start_progress_marquee(False)

            If AnalysisWorker.IsBusy Then
                AnalysisWorker.CancelAsync()
            End If

            GC.Collect() 'Just to be sure
        Catch ex As Exception
            write_error(ex)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub lbFiles_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles lbFiles.ColumnClick
        sort_plugin_listview(Me.lbFiles, e)
    End Sub

    ''' <summary>
    ''' Byte length divided by 1024 as a Double, so 1,536 bytes gives 1.5.
    ''' </summary>
    Public Function GetSizeKB(ByVal filename As String) As Double
        Dim info As New FileInfo(filename)
        Return info.Length / 1024
    End Function

    ''' <summary>
    ''' Only requests cancellation; the worker runs until ScanFiles next checks, and
    ''' RunWorkerCompleted still calls scan_completed later. A scan started in that gap hits the
    ''' busy path in btnScan_Click.
    ''' </summary>
    Private Sub CancelScanToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CancelScanToolStripMenuItem.Click
        AnalysisWorker.CancelAsync()
        Me.Cursor = Cursors.Default
        pnlSettings.Dock = DockStyle.Fill
        pnlSettings.BringToFront()
        start_progress_marquee(False)
        btnScan.Enabled = True
    End Sub

    Private Sub AnalysisWorker_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles AnalysisWorker.RunWorkerCompleted
        scan_completed()
    End Sub

    Private Sub ExportResultsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExportResultsToolStripMenuItem.Click
        save_listview_to_log(lbFiles)
    End Sub

    ''' <summary>
    ''' Switches between drive selection and folder selection; btnScan_Click reads boxDrive to
    ''' decide which of the two supplies the roots.
    ''' </summary>
    Private Sub boxDrive_CheckedChanged(sender As Object, e As EventArgs) Handles boxDrive.CheckedChanged
        If boxDrive.Checked Then
            lbDrives.Enabled = True
            txtFolder.Enabled = False
            btnBrowse.Enabled = False
        Else
            lbDrives.Enabled = False
            txtFolder.Enabled = True
            btnBrowse.Enabled = True
        End If
    End Sub

    Private Sub btnBrowse_Click(sender As Object, e As EventArgs) Handles btnBrowse.Click
        Dim fdb As FolderBrowserDialog = New FolderBrowserDialog
        ' The chosen path is checked again for existence when the scan starts.
        If fdb.ShowDialog = DialogResult.OK Then
            txtFolder.Text = fdb.SelectedPath
        End If
    End Sub
End Class
