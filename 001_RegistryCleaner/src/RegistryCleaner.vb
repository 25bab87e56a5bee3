' Shows registry keys listed in a winapp2.ini definitions file and lets the user delete them or
' exclude them from later scans. A scan clears the list and, only if the file exists, fills it
' through return_keys, which drops excluded keys and reports progress. Each list item holds a
' program name in its first column and a key path in its second, and every action reads the key
' from that second column. The delete button clears either the whole list or only the selected
' items, depending on its caption.
Imports System_Ninja.API
Imports System.IO
Imports System.Collections.Generic

Public Class RegistryCleaner

    ''' <summary>
    ''' Path of the definitions file under the working directory; the scan runs only when this file
    ''' exists.
    ''' </summary>
    Private winapp_file As String = getWorkingDirectory() & "\scripts\winapp2.ini"
    Dim reg(1) As String
    Dim itm As ListViewItem

    ''' <summary>
    ''' Moving focus to the list keeps the read-only description from showing a selection.
    ''' </summary>
    Private Sub txtRegistryDescription_MouseMove(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRegistryDescription.MouseMove
        lbRegistry.Focus()
        txtRegistryDescription.DeselectAll()
    End Sub

    ''' <summary>
    ''' Both buttons are disabled during the scan, and the delete button is re-enabled only if at
    ''' least one key was listed.
    ''' </summary>
    Private Sub btnScanRegistry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnScanRegistry.Click
        lbRegistry.SelectedItems.Clear()
        lbRegistry.Items.Clear()
        btnScanRegistry.Enabled = False
        btnDeleteRegKeys.Enabled = False

        If File.Exists(winapp_file) Then
            return_keys()
        Else
            ' When the file is missing, a tooltip shows for one second and the list stays empty.
            ToolTip1.Show(translate_string("The registry cleaning definitions could not be found. Ensure that you have CleanSync enabled."), btnScanRegistry, 0, 0, 1000)
        End If

        If lbRegistry.Items.Count > 0 Then
            btnDeleteRegKeys.Enabled = True
        End If

        btnScanRegistry.Enabled = True
    End Sub

    Private Sub form_load() Handles MyBase.Load
        translate_form(Me)
        mnuDeleteItem.Text = translate_string("Delete Item")
        mnuExcludeItem.Text = translate_string("Exclude Item")
    End Sub


    ''' <summary>
    ''' The mode comes from the button caption set in lbRegistry_SelectedIndexChanged; comparing
    ''' against the translated text keeps the check working in any language.
    ''' </summary>
    Private Sub btnDeleteRegKeys_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDeleteRegKeys.Click
        Dim DeleteAll As Boolean = False

        If btnDeleteRegKeys.Text = translate_string("Delete Everything") Then
            DeleteAll = True
        End If

        ' Looping over a copied list lets items be removed from the ListView inside the loop.
        For Each itm As ListViewItem In lbRegistry.Items.Cast(Of ListViewItem).ToList()
            Dim DeleteKey As String = itm.SubItems(1).Text
            If DeleteAll = True Then
                DeleteFromRegistry(DeleteKey)
                itm.Remove()
            Else
                If itm.Selected = True Then
                    DeleteFromRegistry(DeleteKey)
                    itm.Remove()
                End If
            End If
        Next
        If lbRegistry.Items.Count = 0 Then btnDeleteRegKeys.Enabled = False
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Every definition counts toward progress, even an excluded one, and a final call sets
    ''' progress to 100. Any exception is logged, and the keys added before it stay in the list.
    ''' </summary>
    Public Sub return_keys()
        Try
            Dim items As List(Of ListViewItem) = New List(Of ListViewItem)(GetWinappRegistryValues)
            Dim counter As Integer = 0
            For Each lvi As ListViewItem In items
                If exclusion_exists(lvi.SubItems(1).Text) = False Then
                    lbRegistry.Items.Add(lvi)
                End If

                counter += 1
                ChangeProgress(counter)
                Threading.Thread.Sleep(20)
            Next
            ChangeProgress(100)
        Catch ex As Exception
            write_error(ex)
        End Try

    End Sub

    Private Sub formload(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        lbRegistry.Columns.Clear()
        ' The second column holds the key path that the delete and exclude actions read from
        ' SubItems(1).
        lbRegistry.Columns.Add(translate_string("Program"), 145, HorizontalAlignment.Left)
        lbRegistry.Columns.Add(translate_string("Key"), 400, HorizontalAlignment.Left)
    End Sub

    ''' <summary>
    ''' With nothing selected the delete button acts on the whole list; with a selection it acts
    ''' only on the selected items.
    ''' </summary>
    Private Sub lbRegistry_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbRegistry.SelectedIndexChanged
        If lbRegistry.SelectedItems.Count = 0 Then
            btnDeleteRegKeys.Text = translate_string("Delete Everything")
        Else
            btnDeleteRegKeys.Text = translate_string("Delete Item")
        End If
    End Sub

    Private Sub mnuRegistry_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles mnuRegistry.Opening
        ' The menu is enabled only when exactly one item is selected.
        If lbRegistry.SelectedItems.Count = 1 Then
            mnuRegistry.Enabled = True
            mnuRegistry.Opacity = 100
        Else
            mnuRegistry.Enabled = False
            mnuRegistry.Opacity = 0

        End If
    End Sub

    Private Sub mnuDeleteItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDeleteItem.Click
        For Each itm As ListViewItem In lbRegistry.Items
            Dim DeleteKey As String = itm.SubItems(1).Text
            If itm.Selected = True Then
                DeleteFromRegistry(DeleteKey)
                itm.Remove()
            End If
        Next
        If lbRegistry.Items.Count = 0 Then btnDeleteRegKeys.Enabled = False
    End Sub

    ''' <summary>
    ''' Keys stored with exclusion_set are filtered out by return_keys on later scans.
    ''' </summary>
    Private Sub mnuExcludeItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExcludeItem.Click
        For Each itm As ListViewItem In lbRegistry.Items
            Dim key As String = itm.SubItems(1).Text
            If itm.Selected = True Then
                exclusion_set(key)
                itm.Remove()
            End If
        Next
        If lbRegistry.Items.Count = 0 Then btnDeleteRegKeys.Enabled = False
    End Sub
End Class
