Imports System.IO
Imports System.Net
Imports System.Windows.Forms
Imports Xunit
Imports SeltaLor

' Jobs 3 to 5: the Update dialog (Form1) and the download dialog (frmProgress), driven as a user would.
Public Class DialogTests
    ''' <summary>
    ''' xUnit makes a new instance for each test, so this constructor gives every test a missing
    ''' Update.zip and a cleared ContinueInstall flag before any dialog runs.
    ''' </summary>
    Private ReadOnly UpdateZip As String = Path.Combine(ProgramFolder, "Updates", "Update.zip")

    Public Sub New()
        File.Delete(UpdateZip)
        modstartup.ContinueInstall = False
    End Sub

    <Fact>
    Public Sub InstallDownloadsThenEmptiesBGC()
        ' BGC is given a file first, so an empty folder afterwards shows that the install path
        ' cleared it.
        Dim bgc As String = Path.Combine(ProgramFolder, "BGC")
        Directory.CreateDirectory(bgc)
        File.WriteAllText(Path.Combine(bgc, "old.bgc"), "old")
        Using service As New StandIn("4.1.0.0")
            modstartup.UpdateLink = service.Link("4.1.0.0")
            OnUiThread(Sub()
                           Dim update As New Form1
                           ' Both timers are armed before ShowDialog because it blocks until the
                           ' dialog closes; they tick on the message loop ShowDialog pumps. The
                           ' first presses Button1 once the form shows, and the second waits for
                           ' the progress dialog that click opens and presses its Finish button
                           ' once enabled.
                           WhenTrue(Function() update.Visible, Sub() update.Button1.PerformClick())
                           WhenTrue(Function() OpenForm(Of frmProgress)() IsNot Nothing AndAlso OpenForm(Of frmProgress)().btnFinish.Enabled,
                                    Sub() OpenForm(Of frmProgress)().btnFinish.PerformClick())
                           update.ShowDialog()
                       End Sub)
            Assert.True(modstartup.ContinueInstall)
            Assert.Equal(File.ReadAllBytes(service.UpdateFile("4.1.0.0")), File.ReadAllBytes(UpdateZip))
            Assert.Empty(Directory.GetFiles(bgc))
        End Using
    End Sub

    <Fact>
    Public Sub WithoutLinkNothingIsDownloaded()
        ' With an empty link, pressing Button1 must still let the dialog close, since OnUiThread
        ' fails after 60 seconds otherwise, and no Update.zip may appear.
        modstartup.UpdateLink = ""
        OnUiThread(Sub()
                       Dim update As New Form1
                       WhenTrue(Function() update.Visible, Sub() update.Button1.PerformClick())
                       update.ShowDialog()
                   End Sub)
        Assert.False(File.Exists(UpdateZip))
    End Sub

    ''' <summary>
    ''' FN takes the link and LFN the target file; passing Nothing leaves the dialog's default,
    ''' which DownloadCompletesAndOffersInstall shows to be Updates/Update.zip. The form is returned
    ''' after it closes so the test thread can read its labels and buttons.
    ''' </summary>
    Private Shared Function Download(ByVal link As String, Optional ByVal localFile As String = Nothing) As frmProgress
        Dim progress As frmProgress = Nothing
        OnUiThread(Sub()
                       progress = New frmProgress With {.FN = link, .LFN = localFile}
                       WhenTrue(Function() progress.btnFinish.Enabled, Sub() progress.btnFinish.PerformClick())
                       progress.ShowDialog()
                   End Sub)
        Return progress
    End Function

    <Fact>
    Public Sub DownloadCompletesAndOffersInstall()
        Using service As New StandIn("4.1.0.0")
            Dim progress As frmProgress = Download(service.Link("4.1.0.0"))
            Assert.Equal("Download Complete", progress.lblStatus.Text)
            Assert.Equal("Install", progress.btnFinish.Text)
            Assert.Equal(File.ReadAllBytes(service.UpdateFile("4.1.0.0")), File.ReadAllBytes(UpdateZip))
            Assert.True(modstartup.ContinueInstall)
        End Using
    End Sub

    <Fact>
    Public Sub DownloadToOwnFileCompletes()
        Dim ownFile As String = Path.Combine(ProgramFolder, "Updates", "Own.zip")
        Using service As New StandIn("4.1.0.0")
            Dim progress As frmProgress = Download(service.Link("4.1.0.0"), ownFile)
            Assert.Equal("Install", progress.btnFinish.Text)
            Assert.Equal(File.ReadAllBytes(service.UpdateFile("4.1.0.0")), File.ReadAllBytes(ownFile))
        End Using
        File.Delete(ownFile)
    End Sub

    <Fact>
    Public Sub MissingFileEndsInErrors()
        Using service As New StandIn()
            Dim progress As frmProgress = Download(service.Link("4.1.0.0"))
            Assert.StartsWith("Errors occured while downloading: ", progress.lblStatus.Text)
            Assert.Equal("Finish", progress.btnFinish.Text)
            Assert.False(modstartup.ContinueInstall)
        End Using
    End Sub

    ' A server of the test's own that sends 2 MB slowly, so that a download stays open.
    Private Shared Function SlowServer(ByVal port As Integer) As HttpListener
        ' Only one request is served, because BeginGetContext is called once. 600 chunks of 1024
        ' bytes at 50 ms each take about 30 seconds and send 614400 bytes, far short of the
        ' 2097152 declared. The download therefore never completes, and the Catch swallows the
        ' write failure once the client goes away.
        Dim listener As New HttpListener
        listener.Prefixes.Add("http://localhost:" & port & "/")
        listener.Start()
        listener.BeginGetContext(Sub(result)
                                     Dim response As HttpListenerResponse = listener.EndGetContext(result).Response
                                     response.ContentLength64 = 2 * 1024 * 1024
                                     Try
                                         For chunk As Integer = 1 To 600
                                             response.OutputStream.Write(New Byte(1023) {}, 0, 1024)
                                             Threading.Thread.Sleep(50)
                                         Next
                                     Catch ex As Exception
                                     End Try
                                     response.Abort()
                                 End Sub, Nothing)
        Return listener
    End Function

    Private Shared Sub Answer(ByVal button As String)
        ' The confirmation box raised by Cancel is the open form that is not the progress dialog.
        ' Button texts are compared with any mnemonic ampersand removed.
        Dim box As Form = Application.OpenForms.Cast(Of Form)().First(Function(f) TypeOf f IsNot frmProgress)
        box.Controls.OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = button).PerformClick()
    End Sub

    <Fact>
    Public Sub ProgressShowsAndCancelAsksFirst()
        Dim port As Integer = StandIn.FreePort()
        Dim shown As New List(Of String)
        Using server As HttpListener = SlowServer(port)
            OnUiThread(Sub()
                           Dim progress As New frmProgress With {.FN = "http://localhost:" & port & "/slow.zip"}
                           ' The test waits until more than 10240 has been reached on the bar, so
                           ' data has arrived and the byte, speed and time labels hold values
                           ' before they are read.
                           WhenTrue(Function() progress.lblStatus.Text = "Downloading" AndAlso progress.ProgressBar1.Value > 10 * 1024,
                                    Sub()
                                        shown.AddRange({progress.lblBytesDown.Text, progress.lblSpeed.Text, progress.lblTimeLeft.Text})
                                        ' Cancel shows a modal box and the click does not return
                                        ' until it is answered, so the timer that answers No is
                                        ' armed first. It fires once a second form is open.
                                        WhenTrue(Function() Application.OpenForms.Count > 1, Sub() Answer("No"))
                                        progress.btnCancel.PerformClick()
                                        ' After No, the download must still be running with Cancel
                                        ' usable; the next round answers Yes.
                                        shown.Add(progress.lblStatus.Text & "," & progress.btnCancel.Enabled)
                                        WhenTrue(Function() Application.OpenForms.Count > 1, Sub() Answer("Yes"))
                                        progress.btnCancel.PerformClick()
                                    End Sub)
                           ' The status is recorded at close, which is the fifth entry, after the
                           ' Yes answer ended the download.
                           AddHandler progress.FormClosed, Sub() shown.Add(progress.lblStatus.Text)
                           progress.ShowDialog()
                       End Sub)
        End Using
        Assert.StartsWith("Downloaded ", shown(0))
        ' The two spaces before "2mb" are expected as shown, from the 2 MB length the slow server
        ' declares.
        Assert.EndsWith("of  2mb", shown(0))
        Assert.StartsWith("Estimated Download Speed ", shown(1))
        Assert.StartsWith("Estimated Time Remaining ", shown(2))
        Assert.Equal("Downloading,True", shown(3))
        Assert.Equal("Download Cancelled", shown(4))
    End Sub
End Class
