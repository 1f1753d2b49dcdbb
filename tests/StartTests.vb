Imports System.IO
Imports Xunit

' Job 2: SeltaLor.exe run as a user runs it, under Mono, with no update on offer.
Public Class StartTests
    Private Shared Function RunSeltaLor(ByVal serviceUrl As String, ByVal ParamArray args() As String) As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(folder)
        For Each file As String In Directory.GetFiles(AppDomain.CurrentDomain.BaseDirectory)
            Dim name As String = Path.GetFileName(file)
            If name.StartsWith("SeltaLor.exe") OrElse name = "HerdMASTER.exe" OrElse (name.StartsWith("System.") AndAlso name.EndsWith(".dll")) Then
                IO.File.Copy(file, Path.Combine(folder, name))
            End If
        Next
        Dim config As String = Path.Combine(folder, "SeltaLor.exe.config")
        ' The settings value ending in HMS4WS.asmx in the copied config is replaced, so the copy
        ' asks the chosen service.
        IO.File.WriteAllText(config, Text.RegularExpressions.Regex.Replace(IO.File.ReadAllText(config), "<value>[^<]*HMS4WS.asmx</value>", "<value>" & serviceUrl & "</value>"))

        ' Each argument is quoted, so "/CallingAssembly <path>" reaches the program as a single
        ' argument despite its space. MONO_IOMAP=all lets Mono match paths regardless of case and
        ' separator.
        Dim start As New ProcessStartInfo("mono", "SeltaLor.exe " & String.Join(" ", args.Select(Function(a) """" & a & """"))) With {.WorkingDirectory = folder, .UseShellExecute = False}
        start.EnvironmentVariables("MONO_IOMAP") = "all"
        Using seltaLor As Process = Process.Start(start)
            Dim exited As Boolean = seltaLor.WaitForExit(60000)
            ' A process still running after 60 seconds is killed, so it does not outlive the
            ' failed test.
            If Not exited Then seltaLor.Kill()
            Assert.True(exited, "SeltaLor did not exit")
        End Using
        Return folder
    End Function

    ''' <summary>
    ''' The main program runs on its own after SeltaLor exits, so the log is polled for up to 20
    ''' seconds and read after a further 500 ms. The result is Nothing if the log never appears,
    ''' which fails the caller's Equal.
    ''' </summary>
    Private Shared Function LogOf(ByVal folder As String, ByVal exeName As String) As String
        Dim log As String = Path.Combine(folder, exeName & ".log")
        Dim deadline As Date = Date.Now.AddSeconds(20)
        While Not File.Exists(log) AndAlso Date.Now < deadline
            Threading.Thread.Sleep(200)
        End While
        Threading.Thread.Sleep(500)
        Return If(File.Exists(log), File.ReadAllText(log).Trim(), Nothing)
    End Function

    <Fact>
    Public Sub StartsTheMainProgramWhenNoUpdateIsOffered()
        Using service As New StandIn("4.0.0.0")
            Dim folder As String = RunSeltaLor(service.Url)
            Assert.Equal("started", LogOf(folder, "HerdMASTER"))
            Directory.Delete(folder, True)
        End Using
    End Sub

    <Fact>
    Public Sub StartsTheCallingAssemblyInstead()
        Dim other As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName() & ".exe")
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "HerdMASTER.exe"), other)
        ' FreePort's probe is already closed, so nothing answers at this address. The copied exe
        ' logs under its own name, and the absence of HerdMASTER.log shows the default main
        ' program was not started.
        Dim folder As String = RunSeltaLor("http://localhost:" & StandIn.FreePort() & "/HMS4WS/HMS4WS.asmx", "/CallingAssembly " & other)
        Assert.Equal("started", LogOf(folder, Path.GetFileNameWithoutExtension(other)))
        Assert.False(File.Exists(Path.Combine(folder, "HerdMASTER.log")))
        File.Delete(other)
        Directory.Delete(folder, True)
    End Sub
End Class
