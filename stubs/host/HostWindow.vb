' Stand-in for the host program that loads these plug-ins, which can't be had here.
' Start: Host.exe <plug-in dll>. It shows the plug-in's form inside its window, above the
' progress bar that the API module drives.
Imports System.IO
Imports System.Reflection

Public Class HostWindow
    Inherits Form

    Friend ReadOnly Progress As New ProgressBar With {.Dock = DockStyle.Bottom}
    Private ReadOnly plugin As Form

    Public Shared Sub Main(args As String())
        Dim types() As Type = Assembly.LoadFrom(Path.GetFullPath(args(0))).GetTypes()
        Dim formType As Type = types.First(Function(t) GetType(Form).IsAssignableFrom(t))
        Application.Run(New HostWindow(CType(Activator.CreateInstance(formType), Form)))
    End Sub

    Public Sub New(plugin As Form)
        Me.plugin = plugin
        Text = plugin.Text
        ClientSize = New Size(plugin.Width, plugin.Height + Progress.Height)
        plugin.TopLevel = False
        plugin.Dock = DockStyle.Fill
        Controls.Add(plugin)
        Controls.Add(Progress)
        API.host = Me
        plugin.Show()
    End Sub

    ''' <summary>The plug-in's form is closed first, so its FormClosing runs.</summary>
    Protected Overrides Sub OnFormClosing(e As FormClosingEventArgs)
        plugin.Close()
        MyBase.OnFormClosing(e)
    End Sub
End Class
