Imports System.Threading
Imports System.Web.Services.Protocols
Imports Xunit
Imports SeltaLor.au.edu.norritec.saltbush
Imports Client = SeltaLor.au.edu.norritec.saltbush.HMS4WS

' Job 6: the HMS4WS client, at the address in its setting.
Public Class ClientTests
    <Fact>
    Public Sub BlockingAndAsyncCallsReturnTheServiceAnswer()
        Using service As New StandIn("4.2.0.0")
            PointSettingAt(service.Url)
            Dim client As New Client
            Assert.Equal("4.2.0.0", client.ReturnLatestVersionNo("SHM4"))
            Assert.Equal("", client.ReturnLatestVersionLink("SHM4", "HerdMasterUpdate_5.0.0.0.zip"))

            ' The async answer arrives on another thread, so the handler signals this event and
            ' the test reads args only after it is set; a 20-second timeout fails the assert
            ' instead of hanging the run.
            Dim answered As New ManualResetEvent(False)
            Dim args As ReturnLatestVersionLinkCompletedEventArgs = Nothing
            AddHandler client.ReturnLatestVersionLinkCompleted, Sub(sender, e)
                                                                   args = e
                                                                   answered.Set()
                                                               End Sub
            client.ReturnLatestVersionLinkAsync("SHM4", "HerdMasterUpdate_4.2.0.0.zip", "state")
            Assert.True(answered.WaitOne(20000))
            Assert.Equal("state", args.UserState)
            Assert.Equal(service.Link("4.2.0.0"), args.Result)
        End Using
    End Sub

    <Fact>
    Public Sub UnservedOperationSurfacesAsSoapException()
        Using service As New StandIn()
            PointSettingAt(service.Url)
            Dim client As New Client
            Assert.Contains("HelloWorld", Assert.Throws(Of SoapException)(Sub() client.HelloWorld()).Message)

            Dim answered As New ManualResetEvent(False)
            Dim args As HelloWorldCompletedEventArgs = Nothing
            AddHandler client.HelloWorldCompleted, Sub(sender, e)
                                                      args = e
                                                      answered.Set()
                                                  End Sub
            client.HelloWorldAsync()
            Assert.True(answered.WaitOne(20000))
            ' On the async path the fault is handed over as args.Error rather than thrown, and
            ' reading Result rethrows it wrapped in TargetInvocationException.
            Assert.IsType(Of SoapException)(args.Error)
            Assert.Throws(Of Reflection.TargetInvocationException)(Function() args.Result)
        End Using
    End Sub

    <Fact>
    Public Sub LocalAddressUsesDefaultCredentialsUntilMovedAwayUnlessChosen()
        PointSettingAt("http://localhost:8080/HMS4WS/HMS4WS.asmx")
        Dim client As New Client
        Assert.True(client.UseDefaultCredentials)
        client.Url = "http://updates.example/HMS4WS/HMS4WS.asmx"
        Assert.False(client.UseDefaultCredentials)

        ' Setting UseDefaultCredentials explicitly must survive a later Url change to another
        ' host, unlike the value the client picked for itself.
        client = New Client With {.UseDefaultCredentials = True}
        client.Url = "http://updates.example/HMS4WS/HMS4WS.asmx"
        Assert.True(client.UseDefaultCredentials)
    End Sub
End Class
