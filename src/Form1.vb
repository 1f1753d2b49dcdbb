''' <summary>
''' Offers an update: the first button passes UpdateLink to a frmProgress dialog, and if
''' ContinueInstall is True once that dialog closes, it empties the BGC folder beside the program
''' before exiting; the second button only closes this form.
''' </summary>
Public Class Form1

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If Not IsNothing(UpdateLink) AndAlso UpdateLink.Length > 0 Then
            ' Reset first, so only this run of the dialog decides whether the folder is emptied.
            ContinueInstall = False
            Dim frm As New frmProgress
            frm.FN = UpdateLink
            frm.ShowDialog()
            If ContinueInstall Then
                Try
                    For Each FN As String In My.Computer.FileSystem.GetFiles(My.Application.Info.DirectoryPath & "\BGC\")
                        My.Computer.FileSystem.DeleteFile(FN)
                    Next
                Catch ex As Exception

                End Try

            End If
        End If
        ' The application exits even when there is no link or the install did not continue.
        Application.Exit()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

End Class
