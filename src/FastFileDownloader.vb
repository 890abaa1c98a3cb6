' Downloads a file synchronously into a folder unless it already exists there or the network is
' reported unavailable.
Imports System.IO
Imports System.Net
Public Class FastFileDownloader
    Private WithEvents downloader As New WebClient

    Public Sub Download(ByVal baselink As String, ByVal filename As String, ByVal destpath As String)
        If File.Exists(destpath + filename) Then
        ElseIf My.Computer.Network.IsAvailable Then

            Try
                ' Blocks until done; baselink and destpath are joined by plain concatenation, so
                ' they need their own trailing separators.
                downloader.DownloadFile(New Uri(baselink + filename), destpath + filename)
            Catch
                MsgBox("Internet Connection Error")
            End Try

        End If
    End Sub

End Class
