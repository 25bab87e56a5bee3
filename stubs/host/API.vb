' Stand-in for the host program's API (System_Ninja.API), which can't be had here: the members
' the plug-ins call, each doing its work on this machine. It ships English only.
Imports System.IO
Imports System.Reflection
Imports System.Runtime.CompilerServices
Imports System.Text.RegularExpressions
Imports Microsoft.Win32

Public Module API

    Friend host As HostWindow
    Private ReadOnly tip As New ToolTip
    Private ReadOnly errorLock As New Object
    Private ReadOnly hives As New Dictionary(Of String, RegistryKey) From {
        {"HKCU", Registry.CurrentUser}, {"HKLM", Registry.LocalMachine},
        {"HKCR", Registry.ClassesRoot}, {"HKU", Registry.Users}}

    Public Function translate_string(text As String) As String
        Return text
    End Function

    Public Sub translate_form(form As Control)
        form.Text = translate_string(form.Text)
        For Each child As Control In form.Controls
            translate_form(child)
        Next
    End Sub

    Public Function getWorkingDirectory() As String
        Return Directory.GetCurrentDirectory().TrimEnd(Path.DirectorySeparatorChar)
    End Function

    ''' <summary>Also called from worker threads.</summary>
    Public Sub write_error(ex As Exception)
        SyncLock errorLock
            File.AppendAllText(Path.Combine(getWorkingDirectory(), "errors.log"), Date.Now & " " & ex.ToString() & Environment.NewLine)
        End SyncLock
    End Sub

    Public Sub ChangeProgress(value As Integer)
        host.Progress.Value = Math.Min(value, 100)
    End Sub

    Public Sub start_progress_marquee(running As Boolean)
        host.Progress.Style = If(running, ProgressBarStyle.Marquee, ProgressBarStyle.Blocks)
        If Not running Then host.Progress.Value = 0
    End Sub

    ''' <summary>Shown over the progress bar; Mono shows a tooltip only at a given place.</summary>
    Public Sub display_tooltip_alert(text As String)
        tip.Show(text, host, 0, host.Progress.Top, 5000)
    End Sub

    ''' <summary>
    ''' One item {section, RegKey text} for each RegKeyN line of scripts\winapp2.ini whose key, and
    ''' value where one is named after "|", exists in the registry.
    ''' </summary>
    Public Function GetWinappRegistryValues() As List(Of ListViewItem)
        Dim found As New List(Of ListViewItem)
        Dim section As String = ""
        For Each line As String In File.ReadAllLines(Path.Combine(getWorkingDirectory(), "scripts", "winapp2.ini"))
            line = line.Trim()
            If line.StartsWith("[") AndAlso line.EndsWith("]") Then
                section = line.Substring(1, line.Length - 2)
            ElseIf Regex.IsMatch(line, "^RegKey\d+=", RegexOptions.IgnoreCase) Then
                Dim entry As String = line.Substring(line.IndexOf("="c) + 1)
                Dim hive As RegistryKey = Nothing, keyPath As String = Nothing, valueName As String = Nothing
                If SplitEntry(entry, hive, keyPath, valueName) Then
                    Using key As RegistryKey = hive.OpenSubKey(keyPath)
                        If key IsNot Nothing AndAlso (valueName Is Nothing OrElse key.GetValue(valueName) IsNot Nothing) Then
                            found.Add(New ListViewItem({section, entry}))
                        End If
                    End Using
                End If
            End If
        Next
        Return found
    End Function

    ''' <summary>Deletes the value named after "|", or else the key with its subkeys.</summary>
    Public Sub DeleteFromRegistry(entry As String)
        Try
            Dim hive As RegistryKey = Nothing, keyPath As String = Nothing, valueName As String = Nothing
            If Not SplitEntry(entry, hive, keyPath, valueName) Then Throw New ArgumentException("Not a registry entry: " & entry)
            If valueName Is Nothing Then
                hive.DeleteSubKeyTree(keyPath)
            Else
                Using key As RegistryKey = hive.OpenSubKey(keyPath, True)
                    key.DeleteValue(valueName)
                End Using
            End If
        Catch ex As Exception
            write_error(ex)
        End Try
    End Sub

    ''' <summary>"HKCU\Software\Key|Value" gives the hive, "Software\Key" and "Value".</summary>
    Private Function SplitEntry(entry As String, ByRef hive As RegistryKey, ByRef keyPath As String, ByRef valueName As String) As Boolean
        Dim parts() As String = entry.Split("|"c)
        Dim slash As Integer = parts(0).IndexOf("\"c)
        If slash < 0 OrElse Not hives.TryGetValue(parts(0).Substring(0, slash), hive) Then Return False
        keyPath = parts(0).Substring(slash + 1)
        valueName = If(parts.Length > 1, parts(1), Nothing)
        Return True
    End Function

    Public Function exclusion_exists(entry As String) As Boolean
        Return File.Exists(ExclusionsFile()) AndAlso File.ReadAllLines(ExclusionsFile()).Contains(entry)
    End Function

    Public Sub exclusion_set(entry As String)
        File.AppendAllText(ExclusionsFile(), entry & Environment.NewLine)
    End Sub

    Private Function ExclusionsFile() As String
        Return Path.Combine(getWorkingDirectory(), "exclusions.txt")
    End Function

    ''' <summary>Appends one line to the calling plug-in's settings.</summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Public Sub addSetting(text As String)
        File.AppendAllText(SettingsFile(Assembly.GetCallingAssembly()), text & Environment.NewLine)
    End Sub

    ''' <summary>Hands over the calling plug-in's stored lines and empties the store.</summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Public Function getAssemblySettings() As String()
        Dim store As String = SettingsFile(Assembly.GetCallingAssembly())
        If Not File.Exists(store) Then Return New String() {}
        Dim lines() As String = File.ReadAllLines(store)
        File.Delete(store)
        Return lines
    End Function

    Private Function SettingsFile(plugin As Assembly) As String
        Return Path.Combine(getWorkingDirectory(), plugin.GetName().Name & ".settings")
    End Function

    ''' <summary>Sorts by the clicked column's dates, leading numbers or text; a second click on it reverses the order.</summary>
    Public Sub sort_plugin_listview(list As ListView, e As ColumnClickEventArgs)
        Dim sorter As RowSorter = TryCast(list.ListViewItemSorter, RowSorter)
        If sorter IsNot Nothing AndAlso sorter.Column = e.Column Then
            sorter.Descending = Not sorter.Descending
        Else
            list.ListViewItemSorter = New RowSorter With {.Column = e.Column}
        End If
        list.Sort()
    End Sub

    Private Class RowSorter
        Implements IComparer

        Public Column As Integer
        Public Descending As Boolean

        Public Function Compare(x As Object, y As Object) As Integer Implements IComparer.Compare
            Dim a As String = CType(x, ListViewItem).SubItems(Column).Text, b As String = CType(y, ListViewItem).SubItems(Column).Text
            Dim dateA, dateB As Date, numberA, numberB As Double
            Dim order As Integer
            If Date.TryParse(a, dateA) AndAlso Date.TryParse(b, dateB) Then
                order = dateA.CompareTo(dateB)
            ElseIf LeadingNumber(a, numberA) AndAlso LeadingNumber(b, numberB) Then
                order = numberA.CompareTo(numberB)
            Else
                order = String.Compare(a, b)
            End If
            Return If(Descending, -order, order)
        End Function

        ''' <summary>"71,680.00KiB" gives 71680, read in the current culture.</summary>
        Private Shared Function LeadingNumber(text As String, ByRef number As Double) As Boolean
            Return Double.TryParse(Regex.Match(text, "^\d[\d\W]*").Value, number)
        End Function
    End Class

    ''' <summary>Each row's texts, tab-separated, one row a line, in the file the user picks.</summary>
    Public Sub save_listview_to_log(list As ListView)
        Using dialog As New SaveFileDialog
            If dialog.ShowDialog() <> DialogResult.OK Then Return
            File.WriteAllLines(dialog.FileName, From row As ListViewItem In list.Items
                                                Select String.Join(vbTab, From cell As ListViewItem.ListViewSubItem In row.SubItems Select cell.Text))
        End Using
    End Sub
End Module
