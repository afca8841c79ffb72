' Runs the main form's startup, exit and serial-port handling, plus the OK and Cancel handlers for
' its edit panels. On load it reads command-line flags, sizes buffers and tables, sets up dialogs
' and menus, then starts a background port detector. That detector's FoundUSB event re-enables the
' menus on the form thread and, with -ar, triggers ReadRadio once. ReadRadio needs a "Connected"
' status, identifies the model, pulls all data and loads it into the form. OK copies the open
' panel's edits into RadioData and Cancel restores the panel from RadioData; both then set
' ChanIndex back to 1. FindPorts fills a list control and the AvComPorts table, which OpenINI uses
' to choose the saved port, and FixRCPSfile writes defaults when the settings file is absent or
' its port is out of range.
Imports System
Imports System.Runtime.InteropServices
Imports System.IO
Imports System.IO.IsolatedStorage
Imports FENMERIA.Types
Imports FENMERIA.Globals
Imports System.IO.Ports
Imports System.Threading
Imports System.Security.Permissions
Imports Microsoft.VisualBasic.ApplicationServices

Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

    Public WithEvents rtbTxFreq1_2 As System.Windows.Forms.RichTextBox


    ''' <summary>
    ''' Start app
    ''' </summary>
    Public Function StartDoc(ByRef DocName As String) As Integer
        ' The desktop window is the owner and "Open" the verb, so the document opens in whatever
        ' program is associated with it; by Win32 convention a result above 32 means success.
        Return ShellExecute(GetDesktopWindow, "Open", DocName, "", "", SW_SHOWNORMAL)
    End Function

    ''' <summary>
    ''' Find all unhandled exceptions and Display
    ''' </summary>
    Private Sub CatchUnhandledExceptions(ByVal sender As Object, ByVal e As System.UnhandledExceptionEventArgs)
        ' ToString gives the exception type, message and stack trace, not only the message.
        MessageBox.Show(e.ExceptionObject.ToString())
    End Sub
    ''' <summary>
    ''' handles OK button click to commit data
    ''' </summary>
    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        Dim index As Byte
        index = ChanIndex - 1
        EnableMenus()

        gbMain_2.Visible = True

        ' ChanIndex says which panel is open: 1 to 4 are the expanded channel inputs, 6 is program
        ' ID and 7 is selcall; any other value only resets the view below.
        If ChanIndex >= 1 And ChanIndex <= 4 Then
            ' The input panel is hidden only when CommitExpandedData returns True.
            If CommitExpandedData() Then
                gbInput1.Visible = False
            End If
        ElseIf ChanIndex = 6 Then
            ' Nothing is copied back for program ID in this handler; Cancel undoes the change
            ' through OldValueFinger.
            gbProgID.Visible = False
        ElseIf ChanIndex = 7 Then
            'Selcall
            RadioData.IDCodeTable.IDCODE(0) = rtbIDCode0.Text
            RadioData.IDCodeTable.IDCODE(1) = rtbIDCode1.Text
            RadioData.IDCodeTable.IDCODE(2) = rtbIDCode2.Text
            RadioData.IDCodeTable.IDCODE(3) = rtbIDCode3.Text
            RadioData.IDCodeTable.IDCODE(4) = rtbIDCode4.Text
            RadioData.IDCodeTable.IDCODE(5) = rtbIDCode5.Text
            RadioData.IDCodeTable.IDCODE(6) = rtbIDCode6.Text
            RadioData.IDCodeTable.IDCODE(7) = rtbIDCode7.Text
            RadioData.IDCodeTable.IDCODE(8) = rtbIDCode8.Text
            RadioData.IDCodeTable.IDCODE(9) = rtbIDCode9.Text
            RadioData.IDCodeTable.IDCODE(14) = rtbIDCodeE.Text

            ' Milliseconds are stored as ticks of 1/32 s, so 500 ms becomes 500 / 1000 * 32 = 16.
            ' Anything above 7984 ms is stored as 255. Val reads an empty box as 0.
            If Val(rtbIDDelay.Text) > 7984 Then
                RadioData.IDCodeTable.IDDelay = 255
            Else
                RadioData.IDCodeTable.IDDelay = Val(rtbIDDelay.Text) / 1000 * 32
                ' A result of zero or less, such as from an empty box, is raised to 1, so a stored
                ' delay is never 0.
                If RadioData.IDCodeTable.IDDelay <= 0 Then
                    RadioData.IDCodeTable.IDDelay = 1
                End If
            End If

            ' Duration uses the same 1/32 s scale, the same 7984 ms cutoff and the same minimum of
            ' 1 as the delay.
            If Val(rtbIDDuration.Text) > 7984 Then
                RadioData.IDCodeTable.IDDuration = 255
            Else
                RadioData.IDCodeTable.IDDuration = Val(rtbIDDuration.Text) / 1000 * 32
                If RadioData.IDCodeTable.IDDuration <= 0 Then
                    RadioData.IDCodeTable.IDDuration = 1
                End If
            End If

            gbSelcall.Visible = False
        End If

        ' Whichever panel was open, ChanIndex goes back to 1 and the expanded data is reloaded, so
        ' the main view shows the committed values.
        ChanIndex = 1
        gbFreq_2.Text = "Radio Operation"
        Load_Expanded_Data()

        MenuStripMain.Visible = True
        tlpOK_Cancel.Visible = False

    End Sub

    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click
        ' Only expanded models are returned to the channel 1 main view; for other models the menu
        ' strip is simply shown again.
        If ExpandedModel Then
            gbMain_2.Visible = True
            ChanIndex = 1
            gbFreq_2.Text = "Radio Operation"
            Load_Expanded_Data()
        End If
        MenuStripMain.Visible = True
        tlpOK_Cancel.Visible = False

        ' The visible panel decides what is restored; the input panel is the fallback when neither
        ' program ID nor selcall is showing.
        If gbProgID.Visible Then
            'Program ID
            gbProgID.Visible = False
            ' The finger code saved in OldValueFinger goes back into both RadioData and the box,
            ' which undoes edits made while the panel was open.
            RadioData.Hidden.FINGER = OldValueFinger
            rtbFinger.Text = OldValueFinger
            rtbFinger.SelectionAlignment = HorizontalAlignment.Center
        ElseIf gbSelcall.Visible Then
            'Selcall
            rtbIDCode0.Text = RadioData.IDCodeTable.IDCODE(0)
            rtbIDCode0.SelectionAlignment = HorizontalAlignment.Center
            rtbIDCode1.Text = RadioData.IDCodeTable.IDCODE(1)
            rtbIDCode1.SelectionAlignment = HorizontalAlignment.Center
            rtbIDCode2.Text = RadioData.IDCodeTable.IDCODE(2)
            rtbIDCode2.SelectionAlignment = HorizontalAlignment.Center
            rtbIDCode3.Text = RadioData.IDCodeTable.IDCODE(3)
            rtbIDCode3.SelectionAlignment = HorizontalAlignment.Center
            rtbIDCode4.Text = RadioData.IDCodeTable.IDCODE(4)
            rtbIDCode4.SelectionAlignment = HorizontalAlignment.Center
            rtbIDCode5.Text = RadioData.IDCodeTable.IDCODE(5)
            rtbIDCode5.SelectionAlignment = HorizontalAlignment.Center
            rtbIDCode6.Text = RadioData.IDCodeTable.IDCODE(6)
            rtbIDCode6.SelectionAlignment = HorizontalAlignment.Center
            rtbIDCode7.Text = RadioData.IDCodeTable.IDCODE(7)
            rtbIDCode7.SelectionAlignment = HorizontalAlignment.Center
            rtbIDCode8.Text = RadioData.IDCodeTable.IDCODE(8)
            rtbIDCode8.SelectionAlignment = HorizontalAlignment.Center
            rtbIDCode9.Text = RadioData.IDCodeTable.IDCODE(9)
            rtbIDCode9.SelectionAlignment = HorizontalAlignment.Center
            rtbIDCodeE.Text = RadioData.IDCodeTable.IDCODE(14)
            rtbIDCodeE.SelectionAlignment = HorizontalAlignment.Center

            ' Stored ticks are turned back into milliseconds: 255 shows as 8000, otherwise ticks /
            ' 32 * 1000 truncated, so 16 ticks shows 500. A zero result shows as 1.
            If RadioData.IDCodeTable.IDDelay = 255 Then
                rtbIDDelay.Text = 8000
            Else
                rtbIDDelay.Text = Int((RadioData.IDCodeTable.IDDelay / 32) * 1000)
                If rtbIDDelay.Text <= 0 Then
                    rtbIDDelay.Text = 1
                End If
            End If
            rtbIDDelay.SelectionAlignment = HorizontalAlignment.Center

            If RadioData.IDCodeTable.IDDuration = 255 Then
                rtbIDDuration.Text = 8000
            Else
                rtbIDDuration.Text = Int((RadioData.IDCodeTable.IDDuration / 32) * 1000)
                If rtbIDDuration.Text <= 0 Then
                    rtbIDDuration.Text = 1
                End If
            End If
            rtbIDDuration.SelectionAlignment = HorizontalAlignment.Center

            gbSelcall.Visible = False
        Else
            gbInput1.Visible = False
        End If
        EnableMenus()

    End Sub

    ''' <summary>
    ''' Returns False only when the status label is not "Connected"; once past that check it returns
    ''' True whether or not a model was recognised or the data arrived.
    ''' </summary>
    Public Function ReadRadio() As Boolean

        Dim ProductName As String
        Dim Rev As Single
        Dim RType As Byte

        ReadRadio = False
        If lblComStatus.Text <> "Connected" Then
            MsgBox("Radio is not Connected.",, "Radio Not Connected")
            Exit Function
        End If

        ProductName = ""
        ' ListenForModel fills RType, ProductName, Rev and MemMapId by reference; the read goes on
        ' only if it succeeds and the name is not "Unrecognized".
        If ListenForModel(RType, ProductName, Rev, MemMapId) And Not ProductName = "Unrecognized" Then

            ' Model properties and tooltips are loaded first, so the rest of the read works with
            ' the detected model.
            ModelProperties()
            Load_Tool_Tips()

            ' The progress bar is reset with a range of 129 and a step of 10 before the status
            ' panel is raised over the form.
            ProgressBar1.Maximum = 129
            ProgressBar1.Step = 10
            LabelStatus.Text = "Reading Radio"
            ProgressBar1.Value = 0

            pnlStatus.BringToFront()
            pnlStatus.Visible = True
            pnlStatus.Refresh()

            ' The expanded main panel is hidden during the read and shown again afterwards,
            ' whether or not the data read succeeded.
            If ExpandedModel Then
                gbMain_2.Visible = False
            End If

            Refresh()
            ' The menus are enabled only when ListenForAllData succeeds; expanded models also
            ' decode inBuf into RadioData and show channel 1.
            If ListenForAllData() Then
                LoadTableFreq()
                If ExpandedModel Then

                    InBuftoExpRadioData(RadioData, inBuf)
                    ChanIndex = 1
                    LoadMainFormData2()

                End If

                RadioRead = True
                tsmFileSave.Enabled = True
                tsmPrint.Enabled = True
                tsmPrintPreview.Enabled = True
                tsmReadRadio.Enabled = True
                tsmProgramRadio.Enabled = True
                tsmUpgradeFirmware.Enabled = True
                tsmProgramID.Enabled = True
                tsmSelcallFrequencyTablle.Enabled = True
                tsmTuneRaido.Enabled = True
                rtbCustID.Enabled = True
            End If

            pnlStatus.SendToBack()
            pnlStatus.Visible = False

            If ExpandedModel Then
                gbMain_2.Visible = True
            End If
        End If
        ' Reading is cleared and the cursor restored on every path past the connection check.
        Reading = False
        ReadRadio = True
        Me.Cursor = Cursors.Default
    End Function

    Private Sub FrmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Answering No cancels the close. When disconnected, both port numbers are set to -1 and
        ' the handler returns without touching SerialPort1.
        If MsgBox("Do you really want to exit the application?", vbQuestion + vbYesNo, Text) = vbNo Then
            e.Cancel = True
        Else
            If lblComStatus.Text = "Dis-Connected" Then
                CurrComPort = -1
                USBComPort = -1
                Windows.Forms.Application.DoEvents()
                Exit Sub
            End If
            ' When tuning is active, cmdExit is clicked first so tuning ends before the port
            ' closes; errors from Close are ignored.
            If tsmTuneRaido.Checked = True Then
                cmdExit.PerformClick()
            End If

            Try
                SerialPort1.Close()
            Catch ex As Exception
            Finally
            End Try
        End If
    End Sub

    Private Sub CheckOsVersion()
        Dim os As String
        Dim Ver As Double

        os = Environment.OSVersion.ToString()

        ' Reads four characters after "NT " in the OS string. For example, "Microsoft Windows NT
        ' 6.1.7601" gives "6.1.", Val makes that 6.1, and the result is "7". Versions below 5.1
        ' leave CurrentOsVersion unchanged.
        Ver = Val(Mid(os, InStr(os, "NT") + 3, 4))
        If Ver >= 10 Then
            CurrentOsVersion = "10"
        ElseIf Ver >= 6.2 And Ver < 6.4 Then
            If Ver = 6.2 Then
                CurrentOsVersion = "8"
            Else
                CurrentOsVersion = "8"
            End If
        ElseIf Ver >= 6.1 And Ver < 6.2 Then
            CurrentOsVersion = "7"
        ElseIf Ver >= 6.0 And Ver < 6.1 Then
            CurrentOsVersion = "Vista"
        ElseIf Ver >= 5.1 And Ver < 6.0 Then
            CurrentOsVersion = "XP"
        End If

    End Sub
    '**********************************************************************
    '                             Main Form Load
    '**********************************************************************

    Public Sub FrmMain_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) _
                            Handles MyBase.Load
        Dim args() As String = System.Environment.GetCommandLineArgs
        Dim iParam, i As Integer
        Dim sParam As String

        ' Index 0 is the program path, so the loop starts at 1; matching ignores case, only -ar is
        ' acted on, and other arguments are ignored.
        For iParam = 1 To UBound(args)
            sParam = args(iParam).ToLower
            Select Case sParam
                Case "-ar"
                    DoAutoRead = True
            End Select
        Next

        Call CheckOsVersion()

        RadioData.Initialize()

        DestRadio.Buf = New Byte(1023) {} '[1024]
        DestRadio.Future = New Byte(12) {} '[13]
        UHF_Freq_Table = New Byte(123) {} '[124]
        ' Entries 0 to 122 get the values 1 to 123; the last entry, 123, stays 0.
        For i = 0 To 122
            UHF_Freq_Table(i) = i + 1
        Next

        'Setup open and save dialog boxes.
        open_FW_FileDialog.InitialDirectory = Application.StartupPath
        openFileDialog1.InitialDirectory = Application.StartupPath
        SaveFileDialog1.InitialDirectory = Application.StartupPath

        Init_QCTable()
        LoadRadioList()

        Init_Freq_Table_NB2()
        Init_TwoTone_Table()

        ' Turns off the cross-thread check on controls for the whole form.
        CheckForIllegalCrossThreadCalls = False

        RadioData.UserPrefs.ChnlLim = 4

        pnlStatus.Visible = False
        pnlTune.Visible = False
        rtbTerminal.Visible = False

        ' A nonzero minor revision marks the build as Beta and shows ProductVersion; otherwise the
        ' title shows major.minor.build.
        If (My.Application.Info.Version.MinorRevision > 0) Then
            Me.Text = Application.ProductName + " ver: " + Application.ProductVersion + " Beta"
        Else
            Me.Text = Application.ProductName & " ver: " & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Build
        End If

        Try
            If Not Directory.Exists(AppPath) Then
                Directory.CreateDirectory(AppPath)
            End If
        Finally
        End Try

        Load_Tool_Tips()

        With PrintDocument1.DefaultPageSettings
            .Margins.Left = 50
            .Margins.Right = 50
            .Margins.Top = 50
            .Margins.Bottom = 50
        End With
        tsmFileSave.Enabled = False
        tsmPrintPreview.Enabled = False
        tsmPrint.Enabled = False
        tsmProgramRadio.Enabled = False
        ' The menus start disabled; the detector thread started next re-enables them through
        ' FoundUSBEventHandler once a device is found.
        DisableMenusNoComm()
        StartThread()
        LastPW = ""
        Refresh()

        Visible = True

    End Sub
    Public Sub StartThread()
        ' The handler is attached before the thread starts, so an event raised right away still
        ' reaches the form. Each call replaces the reference held in Thread.
        Dim Detector As New DetectUSB

        AddHandler Detector.FoundUSB, AddressOf FoundUSBEventHandler

        Thread = New System.Threading.Thread(AddressOf Detector.FindPorts)
        Thread.Start()

    End Sub
    Public Sub FoundUSBEventHandler()
        ' This runs on whichever thread raises FoundUSB; the form is changed on its own thread, as
        ' painting from another thread can bring the program down under Mono.
        BeginInvoke(New MethodInvoker(AddressOf EnableMenus_wComm))
        ' With -ar the radio is read as soon as it is first found, on the form's own thread; not
        ' again when it comes back, e.g. as its boot loader during a firmware upgrade.
        If DoAutoRead Then DoAutoRead = False : BeginInvoke(New MethodInvoker(AddressOf ReadRadio))
    End Sub
    ''' <summary>
    ''' sender is used late bound as a list control through Items, Text and SelectedIndex. Under On
    ''' Error Resume Next, any statement that fails is skipped.
    ''' </summary>
    Public Function FindPorts(Optional ByVal sender As Object = Nothing) As Boolean
        Dim i As Short
        Dim PortName As String

        FindPorts = False
        comavail = False
        On Error Resume Next
        Array.Clear(AvComPorts, 0, 256)

        sender.Items.Clear()
        For Each PortName In IO.Ports.SerialPort.GetPortNames()
            ' Mid from position 4 takes the text after "COM": "COM12" gives 12, so slot 12 holds
            ' 12. Names without a positive number there are skipped.
            If Val(Mid(PortName, 4)) > 0 Then
                AvComPorts(CInt(Mid(PortName, 4))) = Mid(PortName, 4)
                comavail = True
                FindPorts = True
            End If
        Next

        If comavail Then
            ' Every port number the array holds is listed.
            For i = 1 To 256
                If AvComPorts(i) <> 0 Then
                    If AvComPorts(i) <> 0 Then
                        sender.Items.Add("COM " & AvComPorts(i))
                    End If
                End If
            Next i
        Else
            ' When GetPortNames yields nothing usable, COM1 to COM50 are probed by opening each
            ' one through SerialPort1.
            For i = 1 To 50
                If IsComPortAvailable(i) Then
                    AvComPorts(i) = i
                    sender.Items.Add("COM " & AvComPorts(i))
                    comavail = True
                    FindPorts = True
                End If
            Next i
        End If

        ' With no port found, a placeholder entry is added and selected, so the list is never
        ' empty.
        If Not FindPorts Then
            sender.Items.Add("No Comport Available")
            sender.SelectedIndex = 0
        End If
    End Function
    ''' <summary>
    ''' Reuses the form's SerialPort1, so its PortName stays set to the last port probed; if Open
    ''' fails, the error is skipped and the result stays False.
    ''' </summary>
    Public Function IsComPortAvailable(portNum As Integer) As Boolean
        On Error Resume Next
        IsComPortAvailable = False
        SerialPort1.PortName = ("COM" & portNum)
        SerialPort1.Open()
        If SerialPort1.IsOpen Then
            IsComPortAvailable = True
        End If
        SerialPort1.Close()


    End Function

    ''' <summary>
    ''' Acts only when FindPorts has set comavail; the settings file is read as one binary IniData
    ''' record, and the result is always True.
    ''' </summary>
    Public Function OpenINI(ByVal sender As Object) As Boolean
        Dim FileNum As Integer

        OpenINI = True
        If comavail Then
            If Len(Dir(MyPath & "\" & "rcps.ini")) Then
                'Get the IniData from disk
                FileNum = FreeFile()
                FileOpen(FileNum, MyPath & "\" & "rcps.ini", OpenMode.Binary, OpenAccess.Default, OpenShare.Default)
                FileGet(FileNum, IniData)

                CurrFingerCode = RTrim(IniData.CurrFingerCode)

                ModelName = RTrim(IniData.ModelName)
                FileClose(FileNum)

                ' A saved port of 0 or above 256 is replaced with defaults from the first list
                ' entry; the port is then selected only if AvComPorts holds it.
                If CurrComPort = 0 Or CurrComPort > 256 Then
                    FixRCPSfile(sender)
                End If
                If AvComPorts(CurrComPort) > 0 Then
                    sender.Text = "COM " & CurrComPort.ToString
                Else
                    sender.SelectedIndex = 0
                End If

            Else
                FixRCPSfile(sender)
            End If
            Refresh()
        Else
            sender.Items.Add("No Comport Available")
            sender.SelectedIndex = 0
        End If

    End Function
    Public Sub FixRCPSfile(ByVal sender As Object)
        Dim FileNum As Integer

        ' Mid from position 5 strips "COM " from the first list entry, so "COM 3" gives
        ' CurrComPort 3.
        CurrComPort = Mid(sender.Items.Item(0), 5)
        CurrFingerCode = "ATE"
        ModelName = "DTXM-X60"
        ComSpeed = 38400
        iniCfg1 = 0
        iniCfg2 = 0
        ' Only the finger code and model name are copied into IniData before it is written; the
        ' port, speed and config values are set in globals only.
        FileNum = FreeFile()
        FileOpen(FileNum, MyPath & "\" & "rcps.ini", OpenMode.Binary, OpenAccess.Default, OpenShare.Default)
        IniData.CurrFingerCode = CurrFingerCode
        IniData.ModelName = ModelName
        FilePut(FileNum, IniData)
        FileClose(FileNum)
    End Sub

    Public Sub TsmProgrammerHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmProgrammerHelp.Click
        OpenHelpFile()
    End Sub

End Class
