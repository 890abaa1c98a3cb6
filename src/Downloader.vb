Imports System.ComponentModel
Imports System.IO
Imports System.Net

Public Class Downloader

    Dim baselink As String = ""
    Dim filename As String = ""
    Dim destpath As String = ""
    Private WithEvents filedownloader As New WebClient

    Dim returner As String = "delete"

    Private Sub Downloader_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Path and URL are built by plain concatenation, so ValueAssign must run before the form
        ' loads and baselink and destpath need their own trailing separators. The folder is made when missing.
        Directory.CreateDirectory(destpath)
        filedownloader.DownloadFileAsync(New Uri(baselink + filename), destpath + filename)
    End Sub

    Private Sub filedownloader_DownloadProgressChanged(sender As Object, e As DownloadProgressChangedEventArgs) Handles filedownloader.DownloadProgressChanged
        ProgressBar1.Value = e.ProgressPercentage
        ' 1048576 bytes per MB, so 5242880 bytes shows as 5.0 MB.
        Label3.Text = "Downloading " + CDec(e.BytesReceived / 1048576).ToString("0.0") + " MB / " + CDec(e.TotalBytesToReceive / 1048576).ToString("0.0") + " MB"
    End Sub

    Private Sub filedownloader_DownloadFileCompleted(sender As Object, e As ComponentModel.AsyncCompletedEventArgs) Handles filedownloader.DownloadFileCompleted

        ' The form closes on the next timer tick, 1000 ms after completion.
        Timer1.Enabled = True
        Timer1.Interval = 1000
        Timer1.Start()

        ' A stopped download stays "delete"; a failed one is "error" for the callers.
        If Not e.Cancelled Then returner = If(e.Error Is Nothing, "go", "error")
        ' A failed download leaves no partial file behind, so the callers find it missing.
        If e.Error IsNot Nothing Then
            File.Delete(destpath + filename)
        End If

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        returner = "delete"
        Main.fileyes = "delete"
        filedownloader.CancelAsync()
        If File.Exists(destpath + filename) Then
            Try
                File.Delete(destpath + filename)
            Catch ex As Exception

            End Try

        End If
        Me.Close()

    End Sub

    Private Sub Downloader_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        ProgressBar1.Value = 0
        Label3.Text = "Downloading 0 MB / 0 MB"
    End Sub

    Sub ValueAssign(ByVal link As String, ByVal name As String, ByVal folder As String)
        baselink = link
        filename = name
        destpath = folder
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
        Me.Close()
    End Sub
    ''' <summary>
    ''' Returns go once the download has completed, error when it failed, otherwise delete.
    ''' </summary>
    Public Function ReturnValue() As String
        Return returner
    End Function

End Class
