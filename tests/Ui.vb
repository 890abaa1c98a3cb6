Imports System.Reflection
Imports System.Threading
Imports TOOL_ALL_IN_ONE

''' <summary>
''' Runs each test body on the one thread that owns the program's forms, in the tool folder, with the
''' stand-ins of stubs/ first on PATH and a fresh stand-in phone. Dialogs and message boxes that open are
''' recorded in Said and answered from Replies by a timer on that thread.
''' </summary>
Public Module Ui
    Private ReadOnly Work As New Concurrent.BlockingCollection(Of Action)
    Private Worker As Thread
    Private Failures As New List(Of Exception)
    Private ReadOnly Replies As New Queue(Of String)
    Private ReadOnly Seen As New HashSet(Of Form)
    Public ReadOnly Said As New List(Of String)
    Public Stub As String
    Public Const Serial As String = "TEST0001"

    Public Sub Run(body As Action)
        SyncLock Work
            If Worker Is Nothing Then
                Worker = New Thread(Sub()
                                        For Each item As Action In Work.GetConsumingEnumerable()
                                            item()
                                        Next
                                    End Sub)
                Worker.IsBackground = True
                Worker.SetApartmentState(ApartmentState.STA)
                Worker.Start()
                Work.Add(AddressOf Setup)
            End If
        End SyncLock
        Dim failure As Exception = Nothing
        Dim done As New ManualResetEventSlim()
        Work.Add(Sub()
                     Try
                         Reset()
                         body()
                         Pump(100)
                         If Failures.Count > 0 Then Throw Failures(0)
                     Catch ex As Exception
                         failure = ex
                     Finally
                         Cleanup()
                     End Try
                     done.Set()
                 End Sub)
        done.Wait()
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    Private Sub Setup()
        Dim folder As String = Path.GetDirectoryName(GetType(Main).Assembly.Location)
        Environment.CurrentDirectory = folder
        Dim top As String = folder
        Do Until Directory.Exists(Path.Combine(top, "stubs", "bin"))
            top = Path.GetDirectoryName(top)
        Loop
        Environment.SetEnvironmentVariable("PATH", Path.Combine(top, "stubs", "bin") & ":" & Environment.GetEnvironmentVariable("PATH"))
        Stub = Path.Combine(Path.GetTempPath(), "toolallinone-phone-" & Process.GetCurrentProcess().Id)
        Environment.SetEnvironmentVariable("STUB_HOME", Stub)
        AddHandler Application.ThreadException, Sub(s, e) Failures.Add(e.Exception)
        Dim answerer As New Windows.Forms.Timer With {.Interval = 50}
        AddHandler answerer.Tick, AddressOf Answer
        answerer.Start()
    End Sub

    ''' <summary>A fresh phone: connected in the given mode ("none" for unplugged), no files, no packages.</summary>
    Private Sub Reset()
        If Directory.Exists(Stub) Then Directory.Delete(Stub, True)
        Directory.CreateDirectory(Stub)
        SetPhone("mode", "none")
        SetPhone("serial", Serial)
        SetPhone("product", "sargo")
        Failures.Clear()
        Said.Clear()
        Replies.Clear()
    End Sub

    Private Sub Cleanup()
        For Each open As Form In Application.OpenForms.Cast(Of Form).ToList()
            open.Close()
        Next
        Seen.Clear()
    End Sub

    ''' <summary>The program's default form instances; they belong to the thread that runs the tests.</summary>
    Friend ReadOnly Property Forms As Global.TOOL_ALL_IN_ONE.My.MyProject.MyForms
        Get
            Return Global.TOOL_ALL_IN_ONE.My.MyProject.Forms
        End Get
    End Property

    Public Sub SetPhone(name As String, value As String)
        File.WriteAllText(Path.Combine(Stub, name), value & vbLf)
    End Sub

    Public Function PhoneFile(name As String) As String
        Return Path.Combine(Stub, name)
    End Function

    ''' <summary>What a phone partition holds, or Nothing when it was never flashed.</summary>
    Public Function Partition(name As String) As String
        Dim image As String = PhoneFile("partitions/" & name)
        Return If(File.Exists(image), File.ReadAllText(image), Nothing)
    End Function

    ''' <summary>The commands the phone received, one a line.</summary>
    Public Function PhoneLog() As String
        Return If(File.Exists(PhoneFile("log")), File.ReadAllText(PhoneFile("log")), "")
    End Function

    ''' <summary>The main window as the program starts it, with the phone listed and chosen.</summary>
    Public Function StartMain(mode As String, Optional choose As Boolean = True) As Main
        SetPhone("mode", mode)
        Global.TOOL_ALL_IN_ONE.My.MySettings.Default.Username = "vuoto"
        Dim window As Main = Forms.Main
        window.Show()
        If choose Then window.DeviceList.Items(0).Selected = True
        Return window
    End Function

    ''' <summary>Lets the program handle its messages for the given milliseconds.</summary>
    Public Sub Pump(milliseconds As Integer)
        Dim until As Date = Now.AddMilliseconds(milliseconds)
        Do
            Application.DoEvents()
            Thread.Sleep(10)
        Loop While Now < until
    End Sub

    Public Sub PumpUntil(condition As Func(Of Boolean), Optional seconds As Integer = 10)
        Dim until As Date = Now.AddSeconds(seconds)
        Do Until condition()
            If Now > until Then Throw New TimeoutException("condition not met; the phone got:" & vbLf & PhoneLog())
            Application.DoEvents()
            Thread.Sleep(20)
        Loop
    End Sub

    ''' <summary>
    ''' The next dialogs are answered with these buttons (by text or name), in order; "close" closes it,
    ''' "wait" leaves it open.
    ''' "Name=text" first types text into the dialog's control Name.
    ''' </summary>
    Public Sub Reply(ParamArray buttons() As String)
        For Each b As String In buttons
            Replies.Enqueue(b)
        Next
    End Sub

    Private Sub Answer(sender As Object, e As EventArgs)
        ' Mono's common dialogs show the same form again at their next use.
        Seen.RemoveWhere(Function(f) Not f.Visible)
        For Each open As Form In Application.OpenForms.Cast(Of Form).ToList()
            If Not open.Modal OrElse Seen.Contains(open) OrElse Not open.Visible Then Continue For
            Seen.Add(open)
            Dim text As FieldInfo = open.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
            Said.Add(If(text IsNot Nothing, CStr(text.GetValue(open)), open.Name))
            ' A window with no buttons (an extraction in progress) is left to close itself, as is one
            ' answered "wait".
            If Replies.Count = 0 And Not Buttons(open).Any() Then Continue For
            Dim wanted As String = If(Replies.Count > 0, Replies.Dequeue(), "OK")
            If wanted = "wait" Then Continue For
            Do While wanted.Contains("=")
                open.Controls.Find(wanted.Split("="c)(0), True)(0).Text = wanted.Split("="c)(1)
                wanted = Replies.Dequeue()
            Loop
            Dim button As Button = Buttons(open).FirstOrDefault(Function(b) b.Text.Replace("&", "") = wanted Or b.Name = wanted)
            If button IsNot Nothing Then
                button.PerformClick()
            Else
                open.Close()
            End If
        Next
    End Sub

    Private Function Buttons(parent As Control) As IEnumerable(Of Button)
        Dim found As New List(Of Button)
        For Each child As Control In parent.Controls
            If TypeOf child Is Button Then found.Add(child)
            found.AddRange(Buttons(child))
        Next
        Return found
    End Function
End Module

Public Module Files
    ''' <summary>A new empty folder for a test's own files.</summary>
    Public Function NewFolder() As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), "toolallinone-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Return folder
    End Function

    ''' <summary>Empties a folder that the build put in the tool folder; the folder stays.</summary>
    Public Sub Empty(folder As String)
        For Each inner As String In Directory.GetDirectories(folder)
            Directory.Delete(inner, True)
        Next
        For Each file As String In Directory.GetFiles(folder)
            IO.File.Delete(file)
        Next
    End Sub

    Public Function Write(folder As String, name As String, Optional text As String = "data") As String
        Dim target As String = Path.Combine(folder, name)
        Directory.CreateDirectory(Path.GetDirectoryName(target))
        File.WriteAllText(target, text)
        Return target
    End Function

    ''' <summary>Drops files on a control, as a drag from the desktop does.</summary>
    Public Sub Drop(target As Control, ParamArray paths() As String)
        Dim data As New DataObject(DataFormats.FileDrop, paths)
        Dim args As New DragEventArgs(data, 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy)
        Raise(target, "OnDragDrop", args)
    End Sub

    ''' <summary>Raises a control's event as the user's input does, e.g. Raise(view, "OnDoubleClick", EventArgs.Empty).</summary>
    Public Sub Raise(target As Control, method As String, args As EventArgs)
        Try
            target.GetType().GetMethod(method, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(target, {args})
        Catch ex As Reflection.TargetInvocationException
            Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(ex.InnerException).Throw()
        End Try
    End Sub
End Module

Public Module Archives
    ''' <summary>Zips a folder made from name/text pairs, e.g. Zip(path, "flash-all.bat", "fastboot -w").</summary>
    Public Function Zip(target As String, ParamArray entries() As String) As String
        Dim folder As String = NewFolder()
        For i As Integer = 0 To entries.Length - 1 Step 2
            Write(folder, entries(i), entries(i + 1))
        Next
        Directory.CreateDirectory(Path.GetDirectoryName(target))
        Compression.ZipFile.CreateFromDirectory(folder, target)
        Return target
    End Function
End Module
