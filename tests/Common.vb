Imports System.Diagnostics
''' <summary>
''' What the tests share: a fresh kft.mdb beside the exe, the stand-in server on a data folder of
''' the tests' own, and the message boxes a call shows, closed and told back by caption.
''' </summary>
Public Module Common
    Private server As Process
    Public ReadOnly ServerData As String = IO.Path.Combine(IO.Path.GetTempPath(), "zenbevex-tests")

    Public Sub S_freshDb()
        IO.File.Copy(IO.Path.Combine(Application.StartupPath, "..", "..", "..", "..", "src", "kft.mdb"), IO.Path.Combine(Application.StartupPath, "kft.mdb"), True)
    End Sub

    ''' <summary>Writes a file of the stand-in server (e.g. "softupdate/sfvsion.htm") and starts the server once.</summary>
    Public Sub S_serve(ByVal name As String, ByVal text As String)
        Dim path As String = IO.Path.Combine(ServerData, name)
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(path))
        IO.File.WriteAllText(path, text)
        If server IsNot Nothing Then Exit Sub
        Dim exe As String = IO.Path.Combine(Application.StartupPath, "..", "..", "..", "..", "stubs", "bin", "stubserver", "stubserver.exe")
        server = Process.Start(New ProcessStartInfo("mono", """" & exe & """ """ & ServerData & """") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        server.StandardOutput.ReadLine()
        AddHandler AppDomain.CurrentDomain.ProcessExit, Sub() server.Kill()
    End Sub

    ''' <summary>Runs act and closes each message box it shows; returns their captions.</summary>
    Public Function F_boxes(ByVal act As Action) As List(Of String)
        Dim seen As New List(Of String)
        Dim tm As New Timer With {.Interval = 100}
        AddHandler tm.Tick, Sub()
                                For Each f As Form In Application.OpenForms
                                    If f.GetType().Name = "MessageBoxForm" Then
                                        seen.Add(f.Text)
                                        f.Close()
                                        Exit For
                                    End If
                                Next
                            End Sub
        tm.Start()
        act()
        tm.Stop()
        Return seen
    End Function
End Module

''' <summary>
''' The tests share one collection; at its end the open forms are disposed while the display is
''' still there, which mono's finalizers otherwise do at exit and can fail at.
''' </summary>
<CollectionDefinition("forms")>
Public Class FormsCollection
    Implements ICollectionFixture(Of FormsCleanup)
End Class

Public Class FormsCleanup
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            f.Dispose()
        Next
        GC.Collect()
        GC.WaitForPendingFinalizers()
    End Sub
End Class
