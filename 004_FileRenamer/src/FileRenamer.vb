' Renames files under a chosen folder tree by applying a list of substring replacement rules kept
' in a ListView, and keeps those rules between sessions through the host API's settings. On load,
' each stored entry "original|replacement" becomes a rule row. Rules are added or removed in the
' list and written back when the form closes. A scan checks the folder and rule count, resets the
' counter, then walks the tree depth-first, running every rule in list order against each file's
' current name.
Imports System.IO
Imports System.ComponentModel
Imports System_Ninja

Public Class FileRenamer
    ''' <summary>
    ''' Shared by btnScan_Click, which zeroes and reports it, and ScanFiles, which raises it during
    ''' the recursive walk.
    ''' </summary>
    Dim files_renamed As Integer

    Private Sub FileRenamer_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If lbStrings.Items.Count > 0 Then
            For Each item As ListViewItem In lbStrings.Items
                ' Each rule is saved as one string joined by "|", the same separator
                ' FileRenamer_Load splits on.
                API.addSetting(item.SubItems(0).Text & "|" & item.SubItems(1).Text)
            Next
        End If
        lbStrings.Items.Clear()
    End Sub

    Private Sub FileRenamer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        lbStrings.Columns(0).Text = get_string("Original String")
        lbStrings.Columns(1).Text = get_string("Replacement String")
        ' These texts act as placeholders; the click handlers on the two boxes clear them only
        ' while they still equal the translated placeholder.
        txtOriginalString.Text = get_string("Replace")
        txtNewString.Text = get_string("this")
        API.translate_form(Me)

        For Each item As String In API.getAssemblySettings
            ' The first "|" splits the entry: "ab|cd" gives {"ab", "cd"}.
            Dim values() As String = {item.Substring(0, item.IndexOf("|")), item.Replace(item.Substring(0, item.IndexOf("|") + 1), "")}
            lbStrings.Items.Add(New ListViewItem(values))
        Next
    End Sub

    Private Function get_string(ByVal oldString As String) As String
        Return API.translate_string(oldString)
    End Function

    Private Sub btnAddRule_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddRule.Click
        ' An empty original would match every name and can't be replaced, so it is refused too.
        If txtOriginalString.Text = "" Or Not ValidString(txtOriginalString.Text) Or Not ValidString(txtNewString.Text) Then
            MessageBox.Show(get_string("Your replacement rule contains invalid characters."))
            Exit Sub
        End If


        ' Only an exact pair counts as a duplicate, so the same original may appear with different
        ' replacements, and each will apply in turn.
        For Each item As ListViewItem In lbStrings.Items
            If item.SubItems(0).Text = txtOriginalString.Text And item.SubItems(1).Text = txtNewString.Text Then
                MessageBox.Show(get_string("A matching replacement rule already exists."))
                Exit Sub
            End If
        Next
        Dim values() As String = {txtOriginalString.Text, txtNewString.Text}
        Dim item_to_add As New ListViewItem(values)

        lbStrings.Items.Add(item_to_add)

    End Sub

    Private Sub btnScan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnScan.Click
        If Not IO.Directory.Exists(txtPath.Text) Then
            MessageBox.Show(get_string("You must select a valid directory"))
            Exit Sub
        End If
        
        If lbStrings.Items.Count <1 Then
            MessageBox.Show(get_string("Please create a replacement rule."))
            Exit Sub
        End If

        files_renamed = 0
        ' The "*.*" pattern passes every file in each folder to the rules.
        ScanFiles(txtPath.Text, "*.*")
        MessageBox.Show(files_renamed & " " & get_string("files were renamed."))


    End Sub

    Private Sub ScanFiles(ByVal rootFolder As String, ByVal fileExtension As String)
        ' A folder that can't be read goes to the host's error log, and renames already done stay
        ' in place.
        Try
            ' Subfolders are handled before this folder's own files. Each recursive call has its
            ' own Try, so one unreadable subfolder doesn't stop its siblings.
            For Each dir As String In System.IO.Directory.GetDirectories(rootFolder)
                ScanFiles(dir, fileExtension)
            Next
            For Each f As String In IO.Directory.GetFiles(rootFolder, fileExtension)
                Dim renamed As Boolean = False
                For Each rule As ListViewItem In lbStrings.Items
                    ' The test uses the name as already changed by earlier rules, so rules chain:
                    ' "a_b.txt" with "a"→"x" then "x"→"y" ends as "y_b.txt".
                    If Path.GetFileName(f).Contains(rule.SubItems(0).Text) Then
                        ' String.Replace is case-sensitive and replaces every occurrence, so
                        ' "aa.txt" with "a"→"b" becomes "bb.txt".
                        Dim new_filename As String = Path.GetFileName(f).Replace(rule.SubItems(0).Text, rule.SubItems(1).Text)

                        ' A rename that fails, for example onto a name that exists, goes to the
                        ' host's error log; the file keeps its name and the next rules still apply.
                        Try
                            My.Computer.FileSystem.RenameFile(f, new_filename)
                            ' The path is updated so later rules test, and rename, the file under
                            ' its new name.
                            f = Path.Combine(Path.GetDirectoryName(f), new_filename)
                            ' A file counts once, at its first rename, however many rules change it.
                            If Not renamed Then files_renamed = files_renamed + 1
                            renamed = True
                        Catch ex As Exception
                            API.write_error(ex)
                        End Try
                        ' Lets the form repaint and respond to input between renames during a long
                        ' scan.
                        Application.DoEvents()

                    End If
                Next

            Next
        Catch ex As Exception
            API.write_error(ex)
        End Try

    End Sub

    Private Function ValidString(ByVal str As String) As Boolean
        For Each character In str
            ' An empty string has no characters and passes. An empty replacement is therefore
            ' allowed and simply deletes the matched text.
            If Path.GetInvalidFileNameChars.Contains(character) Then
                Return False
            End If
        Next
        Return True
    End Function

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        Using dlg As New FolderBrowserDialog

            dlg.ShowNewFolderButton = False
            If dlg.ShowDialog = DialogResult.OK Then
                txtPath.Text = dlg.SelectedPath
            End If
        End Using
    End Sub

    Private Sub txtOriginalString_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtOriginalString.Click
        If txtOriginalString.Text = get_string("Replace") Then
            txtOriginalString.Text = ""
        End If
    End Sub

    Private Sub txtNewString_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNewString.Click
        If txtNewString.Text = get_string("this") Then
            txtNewString.Text = ""
        End If
    End Sub

    Private Sub RemoveToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoveToolStripMenuItem.Click
        ' The items are copied to a list first, so removing them doesn't change the collection
        ' being looped over.
        For Each item As ListViewItem In lbStrings.Items.Cast(Of ListViewItem).ToList()
            If item.Selected Then
                item.Remove()
            End If
        Next
    End Sub

    Private Sub ContextMenuStrip1_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening
        ' Remove is enabled only while at least one rule row is selected.
        If lbStrings.SelectedItems.Count > 0 Then
            RemoveToolStripMenuItem.Enabled = True
        Else
            RemoveToolStripMenuItem.Enabled = False
        End If
    End Sub
End Class
