' Stand-in for levolver.exe, the file-layer build of Surface Evolver that the interface starts and
' that can't be had here. It runs the real engine, Debian's evolver (evolver-nox), and joins it to
' the interface's files: each line appended to communication/in/<F> goes to the engine's input,
' all the engine prints is appended to communication/out/<F>, and each "0" appended to
' communication/br/<F> interrupts the engine's running command (SIGINT).
' Arguments: -F=<session file> -X=<interrupt delay in ms, 0: br file not watched> -G=<graphics id>
' (-G is only accepted: evolver-nox has no graphics window). It ends when the engine ends, and the
' engine ends when this program is killed (File -> Quit Evolver).
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Threading

Module levolver

    <DllImport("libc", EntryPoint:="kill")>
    Private Function SendSignal(ByVal pid As Integer, ByVal sig As Integer) As Integer
    End Function

    Private Const SIGINT As Integer = 2
    Private OutLock As New Object
    Private OutFile As String

    Function Main(ByVal args() As String) As Integer
        Dim layerFile As String = ""
        Dim delay As Integer = 1
        For Each arg As String In args
            If arg.StartsWith("-F=") Then layerFile = arg.Substring(3)
            If arg.StartsWith("-X=") Then delay = CInt(Val(arg.Substring(3)))
        Next
        If layerFile = "" Then Return 1
        OutFile = Path.Combine("communication", "out", layerFile)

        Dim engine As New Process()
        With engine.StartInfo
            ' setpriv ends the engine with this program: after an interrupt evolver 2.70 no longer
            ' ends at the end of its input.
            .FileName = "setpriv"
            .Arguments = "--pdeathsig KILL evolver"
            .UseShellExecute = False
            .RedirectStandardInput = True
            .RedirectStandardOutput = True
            .RedirectStandardError = True
        End With
        engine.Start()

        Dim readers() As Thread = {StartCopy(engine.StandardOutput), StartCopy(engine.StandardError)}
        Dim feeder As New Thread(Sub() FeedInput(Path.Combine("communication", "in", layerFile), engine))
        feeder.IsBackground = True
        feeder.Start()
        If delay > 0 Then
            Dim watcher As New Thread(Sub() WatchBreaks(Path.Combine("communication", "br", layerFile), delay, engine))
            watcher.IsBackground = True
            watcher.Start()
        End If

        engine.WaitForExit()
        For Each reader As Thread In readers
            reader.Join()
        Next
        Return engine.ExitCode
    End Function

    ''' <summary>
    ''' Appends what the engine prints, as it comes, to the out file.
    ''' </summary>
    Private Function StartCopy(ByVal source As StreamReader) As Thread
        Dim copier As New Thread(
            Sub()
                Dim buffer(4095) As Char
                Dim count As Integer = source.Read(buffer, 0, buffer.Length)
                While count > 0
                    SyncLock OutLock
                        File.AppendAllText(OutFile, New String(buffer, 0, count))
                    End SyncLock
                    count = source.Read(buffer, 0, buffer.Length)
                End While
            End Sub)
        copier.Start()
        Return copier
    End Function

    ''' <summary>
    ''' Passes each whole line appended to the in file to the engine as it arrives.
    ''' </summary>
    Private Sub FeedInput(ByVal inFile As String, ByVal engine As Process)
        Using reader As New StreamReader(New FileStream(inFile, FileMode.OpenOrCreate, FileAccess.Read, FileShare.ReadWrite Or FileShare.Delete))
            Dim pending As String = ""
            While Not engine.HasExited
                Dim text As String = reader.ReadToEnd()
                If text = "" Then
                    Thread.Sleep(20)
                Else
                    pending &= text
                    Dim lineEnd As Integer = pending.IndexOf(vbLf)
                    While lineEnd >= 0
                        engine.StandardInput.WriteLine(pending.Substring(0, lineEnd).TrimEnd(ChrW(13)))
                        pending = pending.Substring(lineEnd + 1)
                        lineEnd = pending.IndexOf(vbLf)
                    End While
                    engine.StandardInput.Flush()
                End If
            End While
        End Using
    End Sub

    ''' <summary>
    ''' Every delay milliseconds, interrupts the engine once for each "0" appended to the br file.
    ''' </summary>
    Private Sub WatchBreaks(ByVal brFile As String, ByVal delay As Integer, ByVal engine As Process)
        Using reader As New StreamReader(New FileStream(brFile, FileMode.OpenOrCreate, FileAccess.Read, FileShare.ReadWrite Or FileShare.Delete))
            While Not engine.HasExited
                For Each c As Char In reader.ReadToEnd()
                    If c = "0"c Then SendSignal(engine.Id, SIGINT)
                Next
                Thread.Sleep(delay)
            End While
        End Using
    End Sub

End Module
