Imports System.IO
Imports System.Net
Imports System.Threading
Imports Xunit

' The forms share one display and the program's module state: tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' The HMS4WS stand-in on a free localhost port over a fresh folder of SHM4 update files.
Friend Class StandIn
    Implements IDisposable

    Public ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Public ReadOnly Port As Integer = FreePort()
    Private ReadOnly Listener As HttpListener

    Sub New(ParamArray versions() As String)
        Directory.CreateDirectory(Path.Combine(Folder, "SHM4"))
        For Each version As String In versions
            File.WriteAllBytes(UpdateFile(version), Guid.NewGuid().ToByteArray())
        Next
        Listener = Global.HMS4WS.Service.Start(Port, Folder)
    End Sub

    Public ReadOnly Property Url As String
        Get
            Return "http://localhost:" & Port & "/HMS4WS/HMS4WS.asmx"
        End Get
    End Property

    Public Function UpdateFile(ByVal version As String) As String
        Return Path.Combine(Folder, "SHM4", "HerdMasterUpdate_" & version & ".zip")
    End Function

    Public Function Link(ByVal version As String) As String
        Return "http://localhost:" & Port & "/SHM4/HerdMasterUpdate_" & version & ".zip"
    End Function

    Public Shared Function FreePort() As Integer
        Dim probe As New Sockets.TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        FreePort = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Listener.Close()
        Directory.Delete(Folder, True)
    End Sub
End Class

Friend Module Helpers
    ' Where the program looks for the main program, Updates and BGC: SeltaLor.exe's folder, here the tests' output folder.
    Public ReadOnly Property ProgramFolder As String
        Get
            Return Global.SeltaLor.My.Application.Info.DirectoryPath
        End Get
    End Property

    Public Sub PointSettingAt(ByVal url As String)
        Global.SeltaLor.My.MySettings.Default("SeltaLor_au_edu_norritec_saltbush_HMS4WS") = url
    End Sub

    ' Windows Forms under Mono serves one user interface thread well: every dialog of the tests runs on this one.
    Private ReadOnly Work As New Concurrent.BlockingCollection(Of Action)
    Private ReadOnly UiThread As Thread = StartUiThread()

    Private Function StartUiThread() As Thread
        Dim ui As New Thread(Sub()
                                 For Each item As Action In Work.GetConsumingEnumerable()
                                     item()
                                 Next
                             End Sub) With {.IsBackground = True}
        ui.SetApartmentState(ApartmentState.STA)
        ui.Start()
        Return ui
    End Function

    ' Runs a piece of user interface on that thread and rethrows what it threw.
    Public Sub OnUiThread(ByVal action As Action)
        Dim failure As Exception = Nothing
        Dim done As New ManualResetEvent(False)
        Work.Add(Sub()
                     Try
                         action()
                     Catch ex As Exception
                         failure = ex
                     Finally
                         done.Set()
                     End Try
                 End Sub)
        Assert.True(done.WaitOne(60000), "the dialog did not close")
        If failure IsNot Nothing Then Throw New Exception("on the UI thread", failure)
    End Sub

    ' Once the condition holds, on the UI thread's message loop, does what a user would do next.
    Public Sub WhenTrue(ByVal condition As Func(Of Boolean), ByVal act As Action)
        Dim timer As New System.Windows.Forms.Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   If condition() Then
                                       timer.Stop()
                                       act()
                                   End If
                               End Sub
        timer.Start()
    End Sub

    Public Function OpenForm(Of T As System.Windows.Forms.Form)() As T
        Return System.Windows.Forms.Application.OpenForms.OfType(Of T)().FirstOrDefault()
    End Function
End Module
