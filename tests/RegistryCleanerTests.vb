Imports System.IO
Imports Microsoft.Win32
Imports System_Ninja
Imports Xunit

''' <summary>
''' Builds a registry tree under HKCU for each test and, when asked, a winapp2.ini whose RegKey
''' lines point into it.
''' </summary>
Public Class RegistryCleanerTests
    Inherits PluginTest

    ''' <summary>
    ''' The suffix is WorkDir's random name, so each test's tree has a key name of its own.
    ''' </summary>
    Private ReadOnly keyPath As String = "Software\RegistryCleanerTests_" & Path.GetFileName(WorkDir)
    Private ReadOnly root As String = "HKCU\" & keyPath
    Private host As HostWindow

    Public Sub New()
        ' Cache has a subkey Old, so deleting Cache must take its subkeys too. Settings holds two
        ' values, of which only LastFile is named in the definitions.
        Using key As RegistryKey = Registry.CurrentUser.CreateSubKey(keyPath)
            key.CreateSubKey("Cache\Old").Close()
            key.CreateSubKey("History").Close()
            key.CreateSubKey("Excluded").Close()
            Using settings As RegistryKey = key.CreateSubKey("Settings")
                settings.SetValue("LastFile", "a.txt")
                settings.SetValue("Keep", "1")
            End Using
        End Using
    End Sub

    Public Overrides Sub Dispose()
        ' The base class closes the hosts and deletes WorkDir first; then the whole test tree is
        ' removed.
        MyBase.Dispose()
        Registry.CurrentUser.DeleteSubKeyTree(keyPath)
    End Sub

    Private Function OpenCleaner(withDefinitions As Boolean) As RegistryCleaner.RegistryCleaner
        If withDefinitions Then
            Directory.CreateDirectory(Path.Combine(WorkDir, "scripts"))
            ' RegKey3 names a key that is never created, so it is never listed. The LangSecRef
            ' line is not a RegKeyN line and is skipped. The " *" in a section name is kept as
            ' written.
            File.WriteAllLines(Path.Combine(WorkDir, "scripts", "winapp2.ini"), {
                "[Some Program *]", "LangSecRef=3021",
                "RegKey1=" & root & "\Cache", "RegKey2=" & root & "\Settings|LastFile", "RegKey3=" & root & "\Missing",
                "[Other Program]", "RegKey1=" & root & "\History", "RegKey2=" & root & "\Excluded"})
        End If
        Dim cleaner As New RegistryCleaner.RegistryCleaner
        host = Open(cleaner)
        Return cleaner
    End Function

    Private Function Exists(subKey As String) As Boolean
        Using key As RegistryKey = Registry.CurrentUser.OpenSubKey(keyPath & "\" & subKey)
            Return key IsNot Nothing
        End Using
    End Function

    Private Function Value(name As String) As Object
        ' Gives Nothing once the value has been deleted.
        Return Registry.CurrentUser.OpenSubKey(keyPath & "\Settings").GetValue(name)
    End Function

    <Fact>
    Public Sub OpensWithColumnsDescriptionAndMenus()
        Dim cleaner As RegistryCleaner.RegistryCleaner = OpenCleaner(False)
        Assert.Equal({"Program", "Key"}, From c As ColumnHeader In cleaner.lbRegistry.Columns Select c.Text)
        Assert.StartsWith("Scans the registry", cleaner.txtRegistryDescription.Text)
        Assert.Equal({"Delete Item", "Exclude Item"}, {cleaner.mnuDeleteItem.Text, cleaner.mnuExcludeItem.Text})
    End Sub

    <Fact>
    Public Sub ScanListsWhatExistsAndIsNotExcluded()
        ' The exclusion goes into exclusions.txt in WorkDir before the form opens, and it is the
        ' listed Key text exactly.
        API.exclusion_set(root & "\Excluded")
        Dim cleaner As RegistryCleaner.RegistryCleaner = OpenCleaner(True)
        cleaner.btnScanRegistry.PerformClick()

        ' Rows follow the order of the ini file. The missing key and the excluded key are absent.
        Assert.Equal({"Some Program *|" & root & "\Cache", "Some Program *|" & root & "\Settings|LastFile", "Other Program|" & root & "\History"},
                     Rows(cleaner.lbRegistry, 0, 1))
        Assert.True(cleaner.btnDeleteRegKeys.Enabled)
        ' A finished scan leaves the progress bar at 100.
        Assert.Equal(100, host.Progress.Value)
    End Sub

    <Fact>
    Public Sub ScanWithoutDefinitionsListsNothing()
        Dim cleaner As RegistryCleaner.RegistryCleaner = OpenCleaner(False)
        ' No scripts\winapp2.ini exists here.
        cleaner.btnScanRegistry.PerformClick()

        Assert.Empty(cleaner.lbRegistry.Items)
        Assert.False(cleaner.btnDeleteRegKeys.Enabled)
    End Sub

    <Fact>
    Public Sub DeleteEverythingDeletesEveryListedKeyAndValue()
        Dim cleaner As RegistryCleaner.RegistryCleaner = OpenCleaner(True)
        cleaner.btnScanRegistry.PerformClick()
        ' With no row selected, the button deletes every listed entry.
        cleaner.btnDeleteRegKeys.PerformClick()

        Assert.Empty(cleaner.lbRegistry.Items)
        Assert.False(cleaner.btnDeleteRegKeys.Enabled)
        Assert.False(Exists("Cache"))
        Assert.False(Exists("History"))
        ' No exclusion is set in this test, so Excluded is listed and deleted too.
        Assert.False(Exists("Excluded"))
        Assert.Null(Value("LastFile"))
        ' Only the value LastFile was named, so Keep and the Settings key stay.
        Assert.Equal("1", Value("Keep"))
    End Sub

    <Fact>
    Public Sub DeleteWithRowsSelectedDeletesJustThose()
        Dim cleaner As RegistryCleaner.RegistryCleaner = OpenCleaner(True)
        cleaner.btnScanRegistry.PerformClick()
        cleaner.lbRegistry.Items(0).Selected = True
        ' Selecting a row changes the button to act on the selection only.
        Assert.Equal("Delete Item", cleaner.btnDeleteRegKeys.Text)
        cleaner.btnDeleteRegKeys.PerformClick()

        Assert.False(Exists("Cache"))
        Assert.Equal("a.txt", Value("LastFile"))
        Assert.True(Exists("History"))
        ' Four entries were listed and one was deleted.
        Assert.Equal(3, cleaner.lbRegistry.Items.Count)
    End Sub

    <Fact>
    Public Sub NewScanAfterASelectionDeletesEverything()
        Dim cleaner As RegistryCleaner.RegistryCleaner = OpenCleaner(True)
        cleaner.btnScanRegistry.PerformClick()
        cleaner.lbRegistry.Items(0).Selected = True
        ' The rescan clears the selection, so the following delete acts on every listed entry
        ' again.
        cleaner.btnScanRegistry.PerformClick()
        cleaner.btnDeleteRegKeys.PerformClick()

        Assert.Empty(cleaner.lbRegistry.Items)
        Assert.False(Exists("Cache"))
        Assert.Null(Value("LastFile"))
    End Sub

    <Fact>
    Public Sub MenuDeleteItemDeletesTheSelectedKey()
        Dim cleaner As RegistryCleaner.RegistryCleaner = OpenCleaner(True)
        cleaner.btnScanRegistry.PerformClick()
        ' Row 2 is History: rows follow ini order, Cache, Settings|LastFile, History, Excluded.
        cleaner.lbRegistry.Items(2).Selected = True
        cleaner.mnuDeleteItem.PerformClick()

        Assert.False(Exists("History"))
        Assert.True(Exists("Cache"))
        Assert.DoesNotContain("Other Program|" & root & "\History", Rows(cleaner.lbRegistry, 0, 1))
        Assert.Equal(3, cleaner.lbRegistry.Items.Count)
    End Sub

    <Fact>
    Public Sub ExcludedItemIsDroppedAndLeftOutOfTheNextScan()
        Dim cleaner As RegistryCleaner.RegistryCleaner = OpenCleaner(True)
        cleaner.btnScanRegistry.PerformClick()
        cleaner.lbRegistry.Items(0).Selected = True
        ' Exclude drops the row and records it, but deletes nothing from the registry.
        cleaner.mnuExcludeItem.PerformClick()
        Assert.Equal(3, cleaner.lbRegistry.Items.Count)

        cleaner.btnScanRegistry.PerformClick()
        Assert.DoesNotContain("Some Program *|" & root & "\Cache", Rows(cleaner.lbRegistry, 0, 1))
        ' The second scan skips the newly excluded Cache, so again only three of the four existing
        ' entries are listed.
        Assert.Equal(3, cleaner.lbRegistry.Items.Count)
        Assert.True(Exists("Cache"))
    End Sub
End Class
