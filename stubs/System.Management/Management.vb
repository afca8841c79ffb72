' Stand-in for Windows' device management (WMI, System.Management), for DetectUSB where WMI is
' not to be had. It answers the two WQL queries DetectUSB asks from a device list file, whose path
' the environment variable WMI_DEVICE_LIST gives: one line per plugged USB device, its PnP DeviceID
' and its Name, separated by a tab, e.g. "USB\VID_0425&PID_041C\0001<TAB>USB Serial Port (COM3)".
' It also stands for Windows' device notifications: from its first use it watches that file, and
' when a line leaves or joins it, it sends WM_DEVICECHANGE (DBT_DEVICEREMOVECOMPLETE or
' DBT_DEVICEARRIVAL) to the program's open forms, on each form's own thread, as Windows does when a
' device is unplugged or plugged in.
Imports System.Collections.Generic
Imports System.IO
Imports System.Linq
Imports System.Reflection
Imports System.Text.RegularExpressions
Imports System.Windows.Forms

Namespace System.Management

    Public Class ManagementObjectSearcher
        Private ReadOnly queryText As String
        Private Const WM_DEVICECHANGE As Integer = &H219
        Private Const DBT_DEVICEARRIVAL As Integer = &H8000
        Private Const DBT_DEVICEREMOVECOMPLETE As Integer = &H8004

        Public Sub New(ByVal queryString As String)
            queryText = queryString
        End Sub

        ''' <summary>The device watcher starts when the stand-in is first used.</summary>
        Shared Sub New()
            Dim watcher As New Threading.Thread(AddressOf WatchDevices) With {.IsBackground = True}
            watcher.Start()
        End Sub

        Private Shared Sub WatchDevices()
            Dim before = DeviceList()
            Do
                Threading.Thread.Sleep(200)
                Dim now = DeviceList()
                If before.Except(now).Any() Then Notify(DBT_DEVICEREMOVECOMPLETE)
                If now.Except(before).Any() Then Notify(DBT_DEVICEARRIVAL)
                before = now
            Loop
        End Sub

        ''' <summary>Hands WM_DEVICECHANGE to each open form's WndProc on the form's thread.</summary>
        Private Shared Sub Notify(ByVal wParam As Integer)
            Dim wndProc = GetType(Control).GetMethod("WndProc", BindingFlags.NonPublic Or BindingFlags.Instance)
            For Each form In Application.OpenForms.Cast(Of Form)().ToArray()
                If form.IsHandleCreated Then form.BeginInvoke(New MethodInvoker(Sub() wndProc.Invoke(form, {Message.Create(form.Handle, WM_DEVICECHANGE, New IntPtr(wParam), IntPtr.Zero)})))
            Next
        End Sub

        ''' <summary>Runs the query against the device list as it is now.</summary>
        Public Function [Get]() As ManagementObjectCollection
            Dim q = Regex.Match(queryText, "^\s*select\s+\*\s+from\s+(\w+)(?:\s+where\s+(\w+)\s*=\s*'((?:[^'\\]|\\.)*)')?\s*$", RegexOptions.IgnoreCase)
            If Not q.Success Then Throw New ManagementException("Invalid query")
            Dim found As New List(Of ManagementObject)
            For Each device In DeviceList()
                Select Case q.Groups(1).Value.ToLowerInvariant()
                    Case "win32_usbcontrollerdevice"
                        ' An association: Dependent is the WMI object path of the device, whose
                        ' key value escapes each backslash as in WQL.
                        found.Add(New ManagementObject(New Dictionary(Of String, Object) From {
                            {"Dependent", "\\" & Environment.MachineName & "\root\cimv2:Win32_PnPEntity.DeviceID=""" & device.Key.Replace("\", "\\") & """"}}))
                    Case "win32_pnpentity"
                        found.Add(New ManagementObject(New Dictionary(Of String, Object) From {
                            {"DeviceID", device.Key}, {"Name", device.Value}}))
                    Case Else
                        Throw New ManagementException("Invalid class")
                End Select
            Next
            If q.Groups(2).Success Then
                Dim wanted = Regex.Unescape(q.Groups(3).Value)
                found = found.FindAll(Function(m) String.Equals(CStr(m(q.Groups(2).Value)), wanted, StringComparison.OrdinalIgnoreCase))
            End If
            Return New ManagementObjectCollection(found)
        End Function

        Private Shared Function DeviceList() As List(Of KeyValuePair(Of String, String))
            Dim devices As New List(Of KeyValuePair(Of String, String))
            Dim path = Environment.GetEnvironmentVariable("WMI_DEVICE_LIST")
            If String.IsNullOrEmpty(path) OrElse Not File.Exists(path) Then Return devices
            ' Whoever plugs or unplugs a device may be writing the list meanwhile.
            Using reader As New StreamReader(New FileStream(path, FileMode.Open, FileAccess.Read, FileShare.ReadWrite Or FileShare.Delete))
                Do While reader.Peek() >= 0
                    Dim parts = reader.ReadLine().Split(ControlChars.Tab)
                    If parts.Length >= 2 Then devices.Add(New KeyValuePair(Of String, String)(parts(0), parts(1)))
                Loop
            End Using
            Return devices
        End Function
    End Class

    Public Class ManagementObjectCollection
        Implements IEnumerable(Of ManagementObject)
        Private ReadOnly items As List(Of ManagementObject)

        Friend Sub New(ByVal found As List(Of ManagementObject))
            items = found
        End Sub

        Public Function GetEnumerator() As IEnumerator(Of ManagementObject) Implements IEnumerable(Of ManagementObject).GetEnumerator
            Return items.GetEnumerator()
        End Function

        Private Function GetEnumerator1() As Collections.IEnumerator Implements Collections.IEnumerable.GetEnumerator
            Return items.GetEnumerator()
        End Function
    End Class

    Public Class ManagementObject
        Public ReadOnly Properties As PropertyDataCollection

        Friend Sub New(ByVal values As Dictionary(Of String, Object))
            Properties = New PropertyDataCollection(values)
        End Sub

        Default Public ReadOnly Property Item(ByVal propertyName As String) As Object
            Get
                Return Properties(propertyName).Value
            End Get
        End Property
    End Class

    Public Class PropertyDataCollection
        Private ReadOnly values As Dictionary(Of String, Object)

        Friend Sub New(ByVal propertyValues As Dictionary(Of String, Object))
            values = New Dictionary(Of String, Object)(propertyValues, StringComparer.OrdinalIgnoreCase)
        End Sub

        Default Public ReadOnly Property Item(ByVal propertyName As String) As PropertyData
            Get
                If Not values.ContainsKey(propertyName) Then Throw New ManagementException("Not found")
                Return New PropertyData(values(propertyName))
            End Get
        End Property
    End Class

    Public Class PropertyData
        Public ReadOnly Property Value As Object

        Friend Sub New(ByVal propertyValue As Object)
            Value = propertyValue
        End Sub
    End Class

    Public Class ManagementException
        Inherits Exception

        Public Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub
    End Class

End Namespace
