Module modstartup
    Public UpdateLink As String = ""
    Public ContinueVar As Boolean = False

    Public Function CheckForUpdates() As Boolean
        Dim IsUpdatable As Integer = 0

        If My.Computer.Network.IsAvailable Then
            Try
                Dim UpdateRequired As Boolean = False
                Dim FVI As FileVersionInfo
                FVI = FileVersionInfo.GetVersionInfo(My.Application.Info.DirectoryPath & "\HerdMASTER.exe")
                Dim CurrentVersion As String = FVI.ProductVersion
                Dim CV As New Version(FVI.ProductVersion)
                Dim Update_Service As New au.edu.norritec.saltbush.HMS4WS
                Dim x As String = Update_Service.ReturnLatestVersionNo("SHM4")
                Dim LatestVersion As New Version(x)

                Try
                    Dim newip As New Version(x)
                    Dim curip As New Version(CurrentVersion)
                    If newip > curip Then UpdateRequired = True Else UpdateRequired = False

                Catch ex As Exception
                    IsUpdatable = 0
                End Try

                If UpdateRequired Then
                    Dim request As String = "HerdMasterUpdate_" & x & ".zip"
                    UpdateLink = Update_Service.ReturnLatestVersionLink("SHM4", request)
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
