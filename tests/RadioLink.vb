Imports System.IO

''' <summary>
''' Test helper: plugs the radio stand-in (stubs/radio) in for a test. socat joins it to a
''' pseudo-terminal linked as COM3 in the tests' folder, which the program opens as its port, and its
''' line goes into the device list that WMI_DEVICE_LIST names; Dispose unplugs it again. Its memory,
''' voice messages, flash and log are files in a folder of its own. The test process must run with
''' LD_PRELOAD naming stubs/ptyline/ptyline.so, or the program cannot open a pty (tests/run.sh sets it,
''' with ALSA_CONFIG_PATH and SOUND_OUTPUT_FILE for the sound stand-in). Make one outside Ui.Run: it
''' closes the program's port, so that the program opens the new pty on its next command.
''' </summary>
Public NotInheritable Class RadioLink
    Implements IDisposable

    Public Const Line As String = "USB\VID_0425&PID_041C\0001" & vbTab & "USB Serial Port (COM3)"
    Public ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "radio-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly socat As Process
    Private ReadOnly devices As String

    ''' <summary>Starts the radio with memory (its factory memory if Nothing) and more stand-in options.</summary>
    Public Sub New(Optional ByVal memory As Byte() = Nothing, Optional ByVal options As String = "")
        If Not ("" & Environment.GetEnvironmentVariable("LD_PRELOAD")).Contains("ptyline.so") Then
            Throw New InvalidOperationException("Run the tests with LD_PRELOAD=stubs/ptyline/ptyline.so, as tests/run.sh does.")
        End If
        Ui.Run(Sub() Ui.Program().SerialPort1.Close())
        devices = Environment.GetEnvironmentVariable("WMI_DEVICE_LIST")
        Directory.CreateDirectory(Folder)
        If memory IsNot Nothing Then File.WriteAllBytes(MemoryPath, memory)
        Dim radio = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../stubs/radio/bin/Debug/net48/radio.exe"))
        Dim sound = Environment.GetEnvironmentVariable("SOUND_OUTPUT_FILE")
        File.Delete("COM3")
        socat = Process.Start(New ProcessStartInfo("socat", String.Format(
            "pty,link={0},raw,echo=0 ""EXEC:mono {1} --memory={2} --messages={3} --flash={4} --log={5} --devices={6} --com=3{7} {8}""",
            Path.GetFullPath("COM3"), radio, MemoryPath, MessagesPath, FlashPath, LogPath, devices,
            If(sound Is Nothing, "", " --sound=" & sound), options)) With {
            .UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True})
        Dim limit = DateTime.Now.AddSeconds(10)
        Do Until File.Exists("COM3") AndAlso File.Exists(LogPath) AndAlso Log().Contains("started")
            If DateTime.Now > limit OrElse socat.HasExited Then
                Dispose()
                Throw New InvalidOperationException("The radio stand-in did not start.")
            End If
            Threading.Thread.Sleep(50)
        Loop
        If Not Lines().Contains(Line) Then File.AppendAllText(devices, Line & vbLf)
        AwaitStatus("Connected")
    End Sub

    ''' <summary>Waits until the program has taken the plugging or unplugging in.</summary>
    Private Shared Sub AwaitStatus(ByVal status As String)
        Ui.Run(Sub() Ui.WaitFor(Function() Ui.Program().lblComStatus.Text = status))
    End Sub

    Private Function Lines() As String()
        Return If(File.Exists(devices), File.ReadAllLines(devices), {})
    End Function

    Public ReadOnly Property MemoryPath As String
        Get
            Return Path.Combine(Folder, "memory.bin")
        End Get
    End Property

    Public ReadOnly Property MessagesPath As String
        Get
            Return Path.Combine(Folder, "messages")
        End Get
    End Property

    Public ReadOnly Property FlashPath As String
        Get
            Return Path.Combine(Folder, "flash.bin")
        End Get
    End Property

    Public ReadOnly Property LogPath As String
        Get
            Return Path.Combine(Folder, "radio.log")
        End Get
    End Property

    ''' <summary>The radio's memory as it keeps it now.</summary>
    Public Function Memory() As Byte()
        Return File.ReadAllBytes(MemoryPath)
    End Function

    ''' <summary>What the radio has done, a line each (e.g. "radio: memory written 0000-0033").</summary>
    Public Function Log() As String
        Using reader As New StreamReader(New FileStream(LogPath, FileMode.Open, FileAccess.Read, FileShare.ReadWrite))
            Return reader.ReadToEnd()
        End Using
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        File.WriteAllLines(devices, Lines().Where(Function(l) l <> Line))
        AwaitStatus("Dis-Connected")
        If Not socat.HasExited Then Process.Start("kill", socat.Id.ToString()).WaitForExit()
        socat.WaitForExit(5000)
        Directory.Delete(Folder, True)
    End Sub
End Class
