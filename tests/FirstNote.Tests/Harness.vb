Imports System.Net
Imports System.Net.Sockets
Imports System.Reflection
Imports FirstNote

''' <summary>Starts the program's forms as it does itself, and runs their events.</summary>
Friend Module Harness
    Public ReadOnly Settings As FirstNote.My.MySettings = FirstNote.My.MySettings.Default

    ''' <summary>The version that the program shows as Application.ProductVersion.</summary>
    Public ReadOnly ProgramVersion As String = FileVersionInfo.GetVersionInfo(GetType(MainForm).Assembly.Location).ProductVersion

    ''' <summary>A new empty folder in the test's HOME, holding the named empty files.</summary>
    Public Function NewFolder(ParamArray files As String()) As String
        Dim folder As String = Directory.CreateDirectory(Path.Combine(Environment.GetEnvironmentVariable("HOME"), Path.GetRandomFileName())).FullName
        For Each name As String In files
            File.WriteAllText(Path.Combine(folder, name), "")
        Next
        Return folder
    End Function

    ''' <summary>Shows a MainForm after a first start, with OutputPath at folder and UpdateUrl at url.</summary>
    Public Function ShowMainForm(url As String, folder As String) As MainForm
        Settings("UpdateUrl") = url
        Settings.OutputPath = folder
        Settings.HasAlreadyLaunchedApp = True
        Dim window As New MainForm()
        window.Show()
        Pump()
        Return window
    End Function

    ''' <summary>Runs the queued events, Shown and timer ticks among them, for a while.</summary>
    Public Sub Pump(Optional milliseconds As Integer = 300)
        Dim watch As Stopwatch = Stopwatch.StartNew()
        While watch.ElapsedMilliseconds < milliseconds
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
    End Sub

    ''' <summary>Raises a control's event as a user does, through its protected On... method.</summary>
    Public Sub Raise(target As Control, onEvent As String, Optional args As EventArgs = Nothing)
        args = If(args, EventArgs.Empty)
        target.GetType().GetMethod(onEvent, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {args.GetType()}, Nothing).Invoke(target, {args})
    End Sub

    ''' <summary>Shows a NoteForm with the caption that the program gives it: "Note", or a file's path.</summary>
    Public Function OpenNote(caption As String) As NoteForm
        Dim note As New NoteForm()
        note.Text = caption
        note.Show()
        Return note
    End Function

    ''' <summary>A note file with the given content, in a new folder.</summary>
    Public Function NoteFile(content As String) As String
        NoteFile = Path.Combine(NewFolder(), "note.1stnote")
        File.WriteAllText(NoteFile, content)
    End Function

    Public Function FreePort() As Integer
        Dim probe As New TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        FreePort = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
    End Function
End Module

''' <summary>Serves one version text over HTTP on 127.0.0.1, as the update server does.</summary>
Public Class VersionServer
    Implements IDisposable

    Public ReadOnly Url As String
    Private ReadOnly listener As New HttpListener()
    Private ReadOnly body As Byte()

    Public Sub New(version As String)
        Dim port As Integer = FreePort()
        Url = "http://127.0.0.1:" & port & "/vrs.txt"
        body = Text.Encoding.UTF8.GetBytes(version)
        listener.Prefixes.Add("http://127.0.0.1:" & port & "/")
        listener.Start()
        listener.BeginGetContext(AddressOf Serve, Nothing)
    End Sub

    Private Sub Serve(result As IAsyncResult)
        Try
            Dim context As HttpListenerContext = listener.EndGetContext(result)
            listener.BeginGetContext(AddressOf Serve, Nothing)
            context.Response.OutputStream.Write(body, 0, body.Length)
            context.Response.Close()
        Catch ex As ObjectDisposedException
        End Try
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        listener.Close()
    End Sub
End Class
