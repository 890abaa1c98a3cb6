' Extracts a zip archive into a folder after the form is shown, then closes itself and keeps a
' status string for the caller. The caller must call AssignValues before showing the form and call
' ReturnValues after it closes, which gives ok, basenotexist or error. All the work runs in one
' timer tick about two seconds after the Shown event.
Imports System.IO
Imports System.IO.Compression
Public Class ZipExtractor
    Dim basezip As String = ""
    Dim destzip As String = ""
    ''' <summary>
    ''' This starts as error, so ReturnValues gives error until a tick finishes successfully.
    ''' </summary>
    Dim retval As String = "error"

    Public Function ReturnValues() As String
        Return retval
    End Function

    Public Sub AssignValues(zipPath As String, destination As String)
        basezip = zipPath
        destzip = destination
    End Sub

    Private Sub ZipExtractor_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Timer1.Enabled = True
        Timer1.Interval = 2000
        Timer1.Start()
    End Sub
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Stopping the timer first makes the extraction run only once.
        Timer1.Enabled = False
        If My.Computer.FileSystem.FileExists(basezip) Then
            ' Good Going
        Else
            retval = "basenotexist"
            Me.Close()
            Return
        End If

        ' An existing destination is extracted into; it is made only when missing.
        If Not My.Computer.FileSystem.DirectoryExists(destzip) Then
            Directory.CreateDirectory(destzip)
        End If

        Try
            Dim destroot As String = Path.GetFullPath(destzip)
            ' The trailing separator keeps the prefix test strict. With C:\out\ as the root, an
            ' entry that resolves to C:\out2\x fails the test, but a bare C:\out would let it
            ' through.
            If Not destroot.EndsWith(Path.DirectorySeparatorChar.ToString()) Then
                destroot &= Path.DirectorySeparatorChar
            End If
            Using archive As ZipArchive = ZipFile.OpenRead(basezip)
                For Each entry As ZipArchiveEntry In archive.Entries
                    Dim entrypath As String = Path.GetFullPath(Path.Combine(destroot, entry.FullName))
                    ' An entry name such as ..\x resolves above destroot and is rejected here. The
                    ' throw is caught below and reports error, and any files already written stay
                    ' in place.
                    If Not entrypath.StartsWith(destroot, StringComparison.OrdinalIgnoreCase) Then
                        Throw New IOException("Archive entry is outside the destination folder: " & entry.FullName)
                    End If

                    Dim directoryName As String = Path.GetDirectoryName(entrypath)
                    If Not Directory.Exists(directoryName) Then
                        Directory.CreateDirectory(directoryName)
                    End If

                    Dim filename As String = Path.GetFileName(entrypath)
                    ' A folder entry ends in a separator, so its file name is empty and only the
                    ' folder is created.
                    If Not String.IsNullOrEmpty(filename) Then
                        entry.ExtractToFile(entrypath, True)
                    End If
                Next
            End Using
        Catch
            retval = "error"
            Me.Close()
            Return
        End Try

        retval = "ok"
        Me.Close()

    End Sub
End Class
