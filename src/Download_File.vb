''' <summary>
''' Shown by a DownloadFile line. It downloads Form1.fileURL to Form1.filetodownload and closes
''' itself when the download ends, so the script goes on.
''' </summary>
Public Class Download_File
    Dim WithEvents downloadfile As New System.Net.WebClient

    Private Sub Download_File_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        ProgressBar1.Value = 0

        Try
            downloadfile.DownloadFileAsync(New Uri(Form1.fileURL), Form1.filetodownload)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)

            Close()
        End Try
    End Sub

    Private Sub downloadfile_DownloadProgressChanged(ByVal sender As System.Object, ByVal e As System.Net.DownloadProgressChangedEventArgs) Handles downloadfile.DownloadProgressChanged
        ProgressBar1.Value = e.ProgressPercentage
    End Sub

    Private Sub downloadfile_DownloadFileCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs) Handles downloadfile.DownloadFileCompleted
        ' A failed download is told like the script's own errors; either way the script goes on.
        If e.Error IsNot Nothing Then
            MsgBox(e.Error.Message, MsgBoxStyle.Critical)
        End If

        Close()
    End Sub
End Class
