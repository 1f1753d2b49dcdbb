Imports System.IO
Imports Xunit
Imports SeltaLor

' Job 1: modstartup.CheckForUpdates against the main program's stand-in (version 4.0.0.0) beside the program.
Public Class UpdateCheckTests
    ''' <summary>
    ''' UpdateLink is module state shared by all tests, so each test starts with it empty.
    ''' </summary>
    Public Sub New()
        modstartup.UpdateLink = ""
    End Sub

    <Fact>
    Public Sub NewerVersionOnTheServiceOffersItsUpdateLink()
        ' The versions are written out of order, so the offered link must come from the
        ' numerically highest version, 4.1.0.0.
        Using service As New StandIn("3.9.0.0", "4.1.0.0", "4.0.9.0")
            PointSettingAt(service.Url)
            Assert.True(modstartup.CheckForUpdates())
            Assert.Equal(service.Link("4.1.0.0"), modstartup.UpdateLink)
        End Using
    End Sub

    <Fact>
    Public Sub SameVersionOrUnreachableServiceOffersNothing()
        Using service As New StandIn("4.0.0.0")
            PointSettingAt(service.Url)
            Assert.False(modstartup.CheckForUpdates())
        End Using
        ' Nothing listens on a port FreePort returns, so the check must give false and leave
        ' UpdateLink empty rather than throw.
        PointSettingAt("http://localhost:" & StandIn.FreePort() & "/HMS4WS/HMS4WS.asmx")
        Assert.False(modstartup.CheckForUpdates())
        Assert.Equal("", modstartup.UpdateLink)
    End Sub

    <Fact>
    Public Sub MissingMainProgramOffersNothing()
        Dim main As String = Path.Combine(ProgramFolder, "HerdMASTER.exe")
        Using service As New StandIn("4.1.0.0")
            PointSettingAt(service.Url)
            File.Move(main, main & ".away")
            Try
                Assert.False(modstartup.CheckForUpdates())
            Finally
                File.Move(main & ".away", main)
            End Try
        End Using
    End Sub
End Class
