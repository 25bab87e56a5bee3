Imports System.IO
Imports System.Reflection
Imports System.Threading
Imports System_Ninja
Imports Xunit

''' <summary>
''' Gives each test a working directory of its own, starts plug-ins in the host window as the host
''' does, and answers the message boxes they show.
''' </summary>
Public MustInherit Class PluginTest
    Implements IDisposable

    ''' <summary>
    ''' xUnit makes a new instance for each test, so each test gets a fresh random folder under the
    ''' temp directory.
    ''' </summary>
    Protected ReadOnly WorkDir As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private ReadOnly hosts As New List(Of HostWindow)

    Protected Sub New()
        Directory.CreateDirectory(WorkDir)
        ' The API stub builds its paths from the current directory, so errors.log, exclusions.txt,
        ' the .settings files and scripts\winapp2.ini all land in WorkDir. The current directory
        ' is process-wide.
        Directory.SetCurrentDirectory(WorkDir)
    End Sub

    Protected Function Open(plugin As Form) As HostWindow
        ' With this context, BackgroundWorker events are posted back to the test thread, where
        ' DoEvents in WaitFor runs them.
        SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
        Dim host As New HostWindow(plugin)
        hosts.Add(host)
        host.Show()
        ' Lets the messages queued by showing the form, such as its Load, run before the test
        ' touches the controls.
        Application.DoEvents()
        Return host
    End Function

    ''' <summary>Runs the action and clicks the button on the (Mono) message box it shows; returns the box's text, or Nothing.</summary>
    Protected Shared Function Answer(action As Action, Optional button As String = "OK") As String
        Dim text As String = Nothing
        ' A Windows Forms timer ticks on this thread, so it runs only inside the message box's
        ' modal loop while the action blocks. Every 50 ms it looks for the box.
        Dim timer As New Windows.Forms.Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                Dim box As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.GetType().Name = "MessageBoxForm")
                If box Is Nothing Then Return
                timer.Stop()
                ' The message is read from the private msgbox_text field of Mono's MessageBoxForm.
                ' If the action shows no box, text stays Nothing.
                text = CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box))
                ' "&" marks a mnemonic in button text, so "&Yes" matches "Yes".
                box.Controls.OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = button).PerformClick()
            End Sub
        timer.Start()
        action()
        timer.Dispose()
        Return text
    End Function

    Protected Shared Sub WaitFor(done As Func(Of Boolean))
        Dim timeout As Date = Date.Now.AddSeconds(30)
        ' Polls every 10 ms, pumping messages, for up to 30 seconds. On a timeout, the Assert
        ' after the loop fails the test.
        Do Until done() OrElse Date.Now > timeout
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
        Assert.True(done())
    End Sub

    ''' <summary>
    ''' Gives one string per row in list order, with the chosen columns joined by "|".
    ''' </summary>
    Protected Shared Function Rows(list As ListView, ParamArray columns() As Integer) As String()
        Return (From row As ListViewItem In list.Items
                Select String.Join("|", From c In columns Select row.SubItems(c).Text)).ToArray()
    End Function

    Public Overridable Sub Dispose() Implements IDisposable.Dispose
        For Each host As HostWindow In hosts
            ' Closing each host also closes its plug-in form, which runs that form's closing code
            ' while WorkDir still exists.
            host.Close()
        Next
        ' Moves the current directory out of WorkDir before the whole tree is deleted.
        Directory.SetCurrentDirectory(Path.GetTempPath())
        Directory.Delete(WorkDir, True)
    End Sub
End Class
