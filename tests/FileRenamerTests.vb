Imports System.IO
Imports System_Ninja
Imports Xunit

''' <summary>
''' Drives the FileRenamer form through its controls inside a HostWindow and reads each message
''' box's text through Answer.
''' </summary>
Public Class FileRenamerTests
    Inherits PluginTest

    ''' <summary>
    ''' Set by OpenRenamer. Each call replaces it with a new form, so the helpers below always act
    ''' on the form opened last.
    ''' </summary>
    Private renamer As FileRenamer.FileRenamer

    Private Function OpenRenamer() As HostWindow
        renamer = New FileRenamer.FileRenamer
        Return Open(renamer)
    End Function

    ''' <summary>
    ''' Returns the text of the message box the Add click shows, or Nothing when the rule is taken
    ''' without a box.
    ''' </summary>
    Private Function AddRule(original As String, replacement As String) As String
        renamer.txtOriginalString.Text = original
        renamer.txtNewString.Text = replacement
        Return Answer(AddressOf renamer.btnAddRule.PerformClick)
    End Function

    ''' <summary>
    ''' Column 0 and column 1 are joined with "|", so a rule IMG to Photo reads "IMG|Photo".
    ''' </summary>
    Private Function Rules() As String()
        Return Rows(renamer.lbStrings, 0, 1)
    End Function

    <Fact>
    Public Sub RulesRenameEveryFileInListOrder()
        Dim folder As String = Path.Combine(WorkDir, "photos")
        Directory.CreateDirectory(Path.Combine(folder, "IMG sub"))
        File.WriteAllText(Path.Combine(folder, "IMG_1.jpg"), "1")
        File.WriteAllText(Path.Combine(folder, "IMG sub", "IMG_2.jpg"), "2")
        File.WriteAllText(Path.Combine(folder, "notes.txt"), "3")
        OpenRenamer()
        AddRule("IMG", "Photo")
        ' Rules run in list order. IMG_1.jpg becomes Photo_1.jpg by the first rule, and the second
        ' rule then finds "Photo_" and gives Holiday-1.jpg.
        AddRule("Photo_", "Holiday-")
        renamer.txtPath.Text = folder

        ' The count is of files, 2, not of rule applications, 4. notes.txt matches no rule.
        Assert.Equal("2 files were renamed.", Answer(AddressOf renamer.btnScan.PerformClick))
        Assert.Equal({"Holiday-1.jpg", "notes.txt"}, Directory.GetFiles(folder).Select(AddressOf Path.GetFileName).OrderBy(Function(n) n))
        Assert.Equal({"Holiday-2.jpg"}, Directory.GetFiles(Path.Combine(folder, "IMG sub")).Select(AddressOf Path.GetFileName))
    End Sub

    <Fact>
    Public Sub RenameThatFailsIsLoggedAndTheRoutineGoesOn()
        Dim folder As String = Path.Combine(WorkDir, "photos")
        Directory.CreateDirectory(folder)
        ' Photo_1.jpg exists before the scan, so renaming IMG_1.jpg by the first rule collides
        ' with it.
        For Each name As String In {"IMG_1.jpg", "IMG_2.jpg", "Photo_1.jpg"}
            File.WriteAllText(Path.Combine(folder, name), name)
        Next
        OpenRenamer()
        AddRule("IMG", "Photo")
        AddRule("IMG_", "Scan_")
        renamer.txtPath.Text = folder

        ' IMG_1.jpg can't become Photo_1.jpg, which exists, so the second rule makes it Scan_1.jpg.
        Assert.Equal("2 files were renamed.", Answer(AddressOf renamer.btnScan.PerformClick))
        ' IMG_2.jpg becomes Photo_2.jpg and no longer matches "IMG_". The existing Photo_1.jpg is
        ' untouched, so the count is 2.
        Assert.Equal({"Photo_1.jpg", "Photo_2.jpg", "Scan_1.jpg"}, Directory.GetFiles(folder).Select(AddressOf Path.GetFileName).OrderBy(Function(n) n))
        ' errors.log is found in WorkDir because write_error builds its path from the current
        ' directory that PluginTest sets.
        Assert.Contains("Photo_1.jpg", File.ReadAllText(Path.Combine(WorkDir, "errors.log")))
    End Sub

    <Fact>
    Public Sub RoutineChecksFolderAndRules()
        OpenRenamer()
        renamer.txtPath.Text = Path.Combine(WorkDir, "missing")
        ' The directory is checked before the rules; no rule exists here either, yet only the
        ' directory message shows.
        Assert.Equal("You must select a valid directory", Answer(AddressOf renamer.btnScan.PerformClick))

        renamer.txtPath.Text = WorkDir
        Assert.Equal("Please create a replacement rule.", Answer(AddressOf renamer.btnScan.PerformClick))
    End Sub

    <Fact>
    Public Sub AddRuleRefusesInvalidCharactersAnEmptyOriginalAndExactDuplicates()
        OpenRenamer()
        ' "/" cannot be part of a file name, so the rule is refused.
        Assert.Equal("Your replacement rule contains invalid characters.", AddRule("a/b", "c"))
        ' An empty original string is refused with the same message as invalid characters.
        Assert.Equal("Your replacement rule contains invalid characters.", AddRule("", "c"))
        Assert.Null(AddRule("IMG", "Photo"))
        Assert.Equal("A matching replacement rule already exists.", AddRule("IMG", "Photo"))
        Assert.Null(AddRule("IMG", "Picture"))

        Assert.Equal({"IMG|Photo", "IMG|Picture"}, Rules())
    End Sub

    <Fact>
    Public Sub RulesAreKeptWhenClosedAndRemovedOnesStayRemoved()
        Dim host As HostWindow = OpenRenamer()
        AddRule("a", "1")
        AddRule("b", "2")
        AddRule("c", "3")
        ' HostWindow closes the plug-in's form first, so its FormClosing runs and stores the rules
        ' before the next form opens in the same WorkDir.
        host.Close()

        host = OpenRenamer()
        Assert.Equal({"a|1", "b|2", "c|3"}, Rules())
        renamer.lbStrings.Items(1).Selected = True
        renamer.lbStrings.Items(2).Selected = True
        ' A single click removes every selected row, here two.
        renamer.RemoveToolStripMenuItem.PerformClick()
        Assert.Equal({"a|1"}, Rules())
        host.Close()

        OpenRenamer()
        ' The stored list after the removal replaces the earlier one, so b and c do not come back.
        Assert.Equal({"a|1"}, Rules())
    End Sub
End Class
