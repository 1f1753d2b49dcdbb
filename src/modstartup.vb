Module modstartup
    Public UpdateLink As String = ""
    Public ContinueInstall As Boolean = False

    Public Function CheckForUpdates() As Boolean
        Dim IsUpdatable As Boolean = False

        If My.Computer.Network.IsAvailable Then
            Try
                Dim UpdateRequired As Boolean = False
                Dim FVI As FileVersionInfo
                FVI = FileVersionInfo.GetVersionInfo(My.Application.Info.DirectoryPath & "\HerdMASTER.exe")
                Dim CurrentVersion As New Version(FVI.ProductVersion)
                Dim UpdateService As New au.edu.norritec.saltbush.HMS4WS
                Dim LatestVersionNo As String = UpdateService.ReturnLatestVersionNo("SHM4")
                Dim LatestVersion As New Version(LatestVersionNo)

                Try
                    If LatestVersion > CurrentVersion Then UpdateRequired = True Else UpdateRequired = False

                Catch ex As Exception
                    IsUpdatable = False
                End Try

                If UpdateRequired Then
                    Dim request As String = "HerdMasterUpdate_" & LatestVersionNo & ".zip"
                    UpdateLink = UpdateService.ReturnLatestVersionLink("SHM4", request)
                    IsUpdatable = True

                Else
                    IsUpdatable = False
                End If

            Catch ex As Exception
                IsUpdatable = False
            End Try

        Else
            IsUpdatable = False
        End If

        Return IsUpdatable
    End Function
End Module
