Imports System.IO
Imports System.Management

''' <summary>
''' Polls WMI for one specific USB device that appears as a COM port, stores its port number in the
''' shared USBComPort, and raises FoundUSB once that number is nonzero.
''' </summary>
Public Class DetectUSB
    Public Event FoundUSB()

    ''' <summary>
    ''' Blocks the calling thread with no timeout until FindPortOnce sets USBComPort, so it should
    ''' not run on a thread that must stay responsive.
    ''' </summary>
    Public Sub FindPorts()
        ' Resetting USBComPort forces at least one fresh search even when a port was found
        ' earlier.
        USBComPort = 0
        ' Returns only once a matching port has been found; each pass runs a fresh WMI query,
        ' half a second after the last.
        While USBComPort = 0
            FindPortOnce()
            If USBComPort = 0 Then Sleep(500)
        End While
        ' The event is raised on the same thread that called FindPorts, after the loop has ended.
        If USBComPort > 0 Then RaiseEvent FoundUSB()
    End Sub

    ''' <summary>
    ''' Runs one WMI pass. It lists USB controller-to-device links and keeps devices whose ID holds
    ''' the fixed VID/PID fragment. It then looks up the matching PnP entity, whose name carries the
    ''' COM port. Searching4Com is True only during the pass.
    ''' </summary>
    Private Function FindPortOnce() As Boolean
        Dim mc As System.Management.ManagementObjectSearcher = New System.Management.ManagementObjectSearcher("Select * from Win32_USBControllerDevice")
        Dim moc As System.Management.ManagementObjectCollection
        Dim mo As System.Management.ManagementObject
        Dim mo2 As System.Management.ManagementObject
        Dim ss As String
        Dim ss2 As String
        Dim i As Integer
        Dim arrSplitData As Array
        Dim FoundPort As Boolean
        FoundPort = False
        Searching4Com = True
        moc = mc.Get
        For Each mo In moc
            ' Dependent is a WMI object path of the form Win32_PnPEntity.DeviceID="...". Removing
            ' the quotes and splitting on "=" leaves the device ID in element 1.
            ss = mo.Properties("Dependent").Value.ToString
            ss = Replace(ss, """", "")
            arrSplitData = Split(ss, "=")
            ' The device ID keeps the doubled backslashes of the object path, which is the escaped
            ' form the WQL string literal on the next query needs.
            ss = arrSplitData(1)
            ' InStr returns a position, so any nonzero result counts as a match.
            If (InStr(ss, "VID_0425&PID_041C")) Then
                Dim s2 As ManagementObjectSearcher = New System.Management.ManagementObjectSearcher("Select * From Win32_PnPEntity Where DeviceID = '" & ss & "'")
                Dim moc2 As System.Management.ManagementObjectCollection = s2.Get
                For Each mo2 In moc2
                    ss2 = mo2("Name").ToString
                    If (InStr(ss2, "COM")) Then
                        ' This second test uses the PnP entity's own DeviceID, with single
                        ' backslashes, and requires the USB enumerator prefix and the trailing
                        ' separator.
                        If (InStr(mo2("DeviceID").ToString, "USB\VID_0425&PID_041C\")) Then
                            FoundPort = True
                            ' Example: for the name "USB Serial Port (COM7)", "COM" starts at 18,
                            ' so i is 21 and ")" is at 22. Mid then takes one character, "7". This
                            ' relies on the port number ending at the first ")".
                            i = InStr(ss2, "COM") + 3
                            USBComPort = Mid(ss2, i, InStr(ss2, ")") - i)
                            Searching4Com = False
                            ' The first matching device wins, and the remaining devices are not
                            ' examined.
                            Return (FoundPort)
                        End If
                    End If
                Next
            End If
        Next

        Searching4Com = False
        Return (FoundPort)
    End Function


End Class


''' <summary>
''' Holds the file dialogs and the binary or text file I/O for radio data, firmware selection and
''' audio files, all exchanged through shared globals.
''' </summary>
Module DiskLayer
    ''' <summary>
    ''' Returns True when the user cancels, so callers treat a cancelled save as not a failure.
    ''' Refresh repaints the main form before the modal dialog opens.
    ''' </summary>
    Function saveRadioData() As Boolean
        Dim path As String
        saveRadioData = False
        My.Forms.FrmMain.Refresh()
        SaveFileDialog1.Filter = "Radio Data Files (*.rdf)|*.rdf"
        SaveFileDialog1.FilterIndex = 2
        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            path = SaveFileDialog1.FileName
            saveRadioData = writeData(RadioData, path)
        Else
            saveRadioData = True
        End If
    End Function

    ''' <summary>
    ''' Writes the shared DestRadio structure to path as one FilePut record, starting at the
    ''' beginning of the file.
    ''' </summary>
    Public Function writeData(ByRef dataIn As t_Radio, ByRef path As String) As Boolean
        Dim F As Short
        Dim LoopCounter As Short
        ' Any runtime error jumps to problem, which closes the file and returns False.
        On Error GoTo problem
        F = FreeFile()

        'need to load the FileId and future bytes so the decrypttion formula will return the correct value...        
        DestRadio.FileID = "RRCP5"

        ' Fills Future(0) to Future(12) with 50 to 62.
        For LoopCounter = 0 To 12
            DestRadio.Future(LoopCounter) = LoopCounter + 50
        Next LoopCounter

        FileOpen(F, path, OpenMode.Binary)
        FilePut(F, DestRadio)
        FileClose(F)
        ' Returning here keeps the success path from falling into the error handler below.
        Return (True)
problem:
        FileClose(F)
        writeData = False
    End Function

    ''' <summary>
    ''' On cancel, sets MyCancel and returns False. On OK, the result is whatever readData returns
    ''' for the chosen file.
    ''' </summary>
    Function readRadioData() As Boolean
        Dim path As String
        readRadioData = False
        My.Forms.FrmMain.Refresh()
        openFileDialog1.Filter = "Radio Data Files (*.rdf)|*.rdf"
        openFileDialog1.FilterIndex = 2

        If openFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' Strips the file name and its separator to remember the folder. For "C:\Data\a.rdf"
            ' that is 13 - 5 - 1 = 7 characters, giving "C:\Data".
            openFileDialog1.InitialDirectory = Mid(openFileDialog1.FileName, 1, Len(openFileDialog1.FileName) - Len(openFileDialog1.SafeFileName) - 1)
            path = openFileDialog1.FileName

            If path <> "" Then
                readRadioData = readData(RadioData, path)
            End If
        Else
            MyCancel = True
        End If

    End Function

    'Reads radio data into Byte array used throughout the program
    Public Function readData(ByRef dataIn As t_Radio, ByRef path As String) As Boolean
        ' Any runtime error below closes F and returns False.
        On Error GoTo problem

        Dim F As Short
        Dim FileIDTemp As String
        Dim i As Integer
        ' Holds 65537 bytes, but only the first 1024 come from the file. The rest stay zero.
        Dim TempBuffer(65536) As Byte

        '======================== Reading the data file to our data structure and list =============================================================
        If My.Computer.FileSystem.FileExists(path) = False Then
            ' A missing default file for one of these three models reports the model as
            ' unavailable and leaves MyCancel unchanged. Any other missing path sets MyCancel.
            If InStr(path, "NRB-147D_default.rdf") > 0 Or InStr(path, "NRB-147M_default.rdf") > 0 Or InStr(path, "NRB-447D_default.rdf") > 0 Then
                MsgBox("The Model selected is not available at this time.", MsgBoxStyle.Critical, "Model Not Available")
                Return (False)
            Else
                MyCancel = True
                MsgBox("File Not Found.  " & path, MsgBoxStyle.Critical, "File Not Found")
                Return (False)
            End If
        End If

        F = FreeFile()
        FileOpen(F, path, OpenMode.Binary, OpenAccess.Read)
        ' Space(5) fixes the string length, so FileGet reads exactly five bytes as the file ID.
        FileIDTemp = Space(5)
        FileGet(F, FileIDTemp)

        If FileIDTemp = "RRCP5" Then
            ' Reopening rewinds to the start, so SourceRadio2 is read whole, including its ID
            ' field.
            FileClose(F)
            FileOpen(F, path, OpenMode.Binary, OpenAccess.Read)
            FileGet(F, SourceRadio2)

            For i = 0 To 1023
                TempBuffer(i) = SourceRadio2.Buf(i)
            Next i
            RadioType = SourceRadio2.RadioType
            ModelName = SourceRadio2.ModelName
            ModelName = RTrim(ModelName)
            fwrev = SourceRadio2.fwrev
            FileClose(F)

        Else
            MsgBox("This doesn't appear to be a valid Radio data file...Please try again.", MsgBoxStyle.Critical, "Invalid Data File")
            readData = False
            FileClose(F)
            Return (False)
        End If

        ' Drops the top bit and reads the hex digits as a decimal number. For example, &H93
        ' becomes &H13, then "13", then 13.
        RadioType = Val(Hex(RadioType And &H7F))
        ' On a failed lookup this returns before inBuf is replaced, so the previously loaded
        ' buffer stays in place.
        If Not SearchBy_File_Info(fwrev, RadioType, ModelName) Then
            Return (False)
        End If
        ' ModelProperties runs only after inBuf holds the new data.
        inBuf = TempBuffer

        My.Forms.FrmMain.ModelProperties()

        Return (True)

problem:
        FileClose(F)
        Return (False)
    End Function


    ''' <summary>
    ''' Goes ahead only when ProcType equals CY8C6. Menus are disabled and the status panel shown
    ''' before UpgradeFirmware_CY8C6 starts.
    ''' </summary>
    Sub GetFirmwareFile()
        Dim path As String
        path = ""
        open_FW_FileDialog.Filter = "Radio Data Files (*.srec)|*.srec"
        open_FW_FileDialog.FilterIndex = 1

        If open_FW_FileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            open_FW_FileDialog.InitialDirectory = Mid(open_FW_FileDialog.FileName, 1, Len(open_FW_FileDialog.FileName) - Len(open_FW_FileDialog.SafeFileName) - 1)
            path = open_FW_FileDialog.FileName
            If ProcType = CY8C6 Then
                If path <> "" Then
                    My.Forms.FrmMain.DisableMenus()
                    My.Forms.FrmMain.pnlStatus.Visible = True
                    ' Updated to use the 6 series programming 
                    UpgradeFirmware_CY8C6(path)
                End If
            Else
                MsgBox("Cannot Upgrade Firmware!,wrong radio type or older hardware version", MsgBoxStyle.Critical, "Cannot Upgrade Firmware!")
            End If

        End If
    End Sub

    ''' <summary>
    ''' Same dialog flow as readRadioData, but for text dumps. The result lands in outBuf through
    ''' readHexData.
    ''' </summary>
    Function readHexRadioData() As Boolean
        Dim path As String
        readHexRadioData = False
        My.Forms.FrmMain.Refresh()
        openFileDialog1.Filter = "Radio Data Files (*.txt)|*.txt"
        openFileDialog1.FilterIndex = 2

        If openFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            openFileDialog1.InitialDirectory = Mid(openFileDialog1.FileName, 1, Len(openFileDialog1.FileName) - Len(openFileDialog1.SafeFileName) - 1)
            path = openFileDialog1.FileName

            If path <> "" Then
                readHexRadioData = readHexData(RadioData, path)
            End If
        Else
            MyCancel = True
        End If

    End Function

    'Reads radio data y line from text file...
    Public Function readHexData(ByRef dataIn As t_Radio, ByRef path As String) As Boolean

        ' Skips lines until one starts with "0000". Each data line then has a four-character hex
        ' address, one ignored separator character, and sixteen two-digit hex bytes.
        Dim LineIn As String
        Dim i As Integer
        Dim baseAddress As Integer
        Dim tempString As String
        Dim TempBuffer(65536) As Byte

        '======================== Reading the data file to our data structure and list =============================================================
        If My.Computer.FileSystem.FileExists(path) = False Then
            MyCancel = True
            MsgBox("File Not Found.  " & path, MsgBoxStyle.Critical, "File Not Found")
            Return (False)
        End If
        Try

            ' Create an instance of StreamReader to read from a file.
            Using sr As StreamReader = New StreamReader(path)
                Do
                    LineIn = sr.ReadLine()
                    If LineIn Is Nothing Then
                        Exit Do
                    End If
                    ' The "0000" line stays in LineIn, so the second loop parses it first.
                    If (Mid(LineIn, 1, 4) = "0000") Then Exit Do
                Loop While LineIn IsNot Nothing
                Do
                    ' If no line began with "0000", LineIn is Nothing here. Nothing is parsed, and
                    ' the function still returns True with an untouched buffer.
                    If LineIn IsNot Nothing And LineIn <> "" Then
                        tempString = Mid(LineIn, 1, 4)
                        ' Each line fills 16 consecutive slots from its base address. With a base
                        ' of 16, the bytes land in slots 16 to 31. An address whose last slot
                        ' passes 65536 ends in the Catch.
                        baseAddress = hex2decimal(tempString)
                        For i = 0 To 15
                            ' Byte i starts at column i * 2 + 6, so i = 0 reads columns 6 and 7
                            ' and i = 15 reads columns 36 and 37.
                            tempString = Mid(LineIn, i * 2 + 6, 2)
                            TempBuffer(baseAddress + i) = hex2decimal(tempString)
                        Next

                    End If
                    LineIn = sr.ReadLine()
                    ' UCase lets "end" in any case stop the read, and that line itself is not
                    ' parsed.
                    If LineIn Is Nothing Or UCase(LineIn) = "END" Then Exit Do
                Loop While LineIn IsNot Nothing
            End Using
        Catch e As Exception
            ' Read errors go only to the console; the user sees no message box.
            Console.WriteLine("The file could not be read:")
            Console.WriteLine(e.Message)
            Return (False)
        End Try

        outBuf = TempBuffer

        '============================================================================================================================================

        Return (True)
    End Function

    Public Function GetAudioFileName() As String
        ' This function gets the name of an audio file using the file dialog object
        Dim open_Audio_File_Dialog As New OpenFileDialog
        ' Returns an empty string on cancel. On OK, the chosen folder is remembered in
        ' SNDFileLocation for the next audio dialog.
        GetAudioFileName = ""
        If SNDFileLocation = "" Then
            open_Audio_File_Dialog.InitialDirectory = Application.StartupPath
        Else
            open_Audio_File_Dialog.InitialDirectory = SNDFileLocation
        End If
        open_Audio_File_Dialog.Filter = "Digital Audio Files (*.snd)|*.snd"
        open_Audio_File_Dialog.FilterIndex = 2
        If open_Audio_File_Dialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            GetAudioFileName = open_Audio_File_Dialog.FileName
            SNDFileLocation = Mid(open_Audio_File_Dialog.FileName, 1, Len(open_Audio_File_Dialog.FileName) - Len(open_Audio_File_Dialog.SafeFileName) - 1)
        End If
    End Function
    Public Function SaveAudioFileName() As String
        ' This function gets the name of an audio file using the file dialog object
        Dim save_Audio_File_Dialog As New SaveFileDialog
        SaveAudioFileName = ""
        save_Audio_File_Dialog.Filter = "Digital Audio Files (*.snd)|*.snd"
        save_Audio_File_Dialog.FilterIndex = 2
        If SNDFileLocation = "" Then
            save_Audio_File_Dialog.InitialDirectory = Application.StartupPath
        Else
            save_Audio_File_Dialog.InitialDirectory = SNDFileLocation
        End If
        If save_Audio_File_Dialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            SaveAudioFileName = save_Audio_File_Dialog.FileName
            ' Path.GetFileName is used for the name length here, unlike the open dialogs, which
            ' use SafeFileName.
            SNDFileLocation = Mid(save_Audio_File_Dialog.FileName, 1, Len(save_Audio_File_Dialog.FileName) - Len(IO.Path.GetFileName(save_Audio_File_Dialog.FileName)) - 1)
        End If

    End Function


    Public Function SaveAudioFile() As Boolean
        Dim F As Short
        F = FreeFile()
        SaveAudioFile = False
        Try
            ' Deleting first means Binary mode starts from an empty file, so no old bytes remain
            ' past the new record. A failed delete, such as a missing file, is ignored.
            Kill(Audio_File_Name)
        Catch e As Exception

        End Try
        Try
            FileOpen(F, Audio_File_Name, OpenMode.Binary)
        Catch ex As Exception
            ' we get here we can not access the file so assume it is in use. 
            MsgBox("Can not access " & Audio_File_Name & " " & ex.Message)
            ' After a failed open, the function returns False without writing anything.
            FileClose(F)
            Exit Function
        End Try
        ' The ID, the length and the bytes of ByteBuffer2 are written together as one AudioData
        ' record.
        AudioData.FileID = "RRAD1"
        AudioData.BufLen = ByteBuffer2.Length
        AudioData.Buf = ByteBuffer2
        FilePut(F, AudioData)
        FileClose(F)
        SaveAudioFile = True
    End Function

    Public Sub GetAudioFile(ByVal AudioFilename As String)
        Dim f As Short
        Dim FileIDTemp As String
        ' This also makes AudioBuffer Nothing when the file cannot be opened.
        AudioBuffer = Nothing   ' stays Nothing when the file is refused
        f = FreeFile()
        Try
            FileOpen(f, AudioFilename, OpenMode.Binary, OpenAccess.Read)
        Catch ex As Exception
            ' we get here we can not access the file so assume it is in use. 
            MsgBox("Can not access " & AudioFilename & " " & ex.Message)
            FileClose(f)
            Exit Sub
        End Try
        FileIDTemp = Space(5)
        FileGet(f, FileIDTemp)
        ' Only a file whose first five bytes read "RRAD1" is loaded.
        If FileIDTemp = "RRAD1" Then
            FileClose(f)
            FileOpen(f, AudioFilename, OpenMode.Binary, OpenAccess.Read)
            FileGet(f, AudioData)
            ' ReDim with BufLen gives BufLen + 1 elements, so the copy below takes that many bytes
            ' from AudioData.Buf. For example, a BufLen of 1000 copies 1001 bytes.
            ReDim AudioBuffer(AudioData.BufLen)
            FileClose(f)
            System.Array.Copy(AudioData.Buf, 0, AudioBuffer, 0, AudioBuffer.Length)
        Else
            MsgBox("This doesn't appear to be a valid audio data file...Please try again.", MsgBoxStyle.Critical, "Invalid Data File")
            FileClose(f)
            Exit Sub
        End If
        FileClose(f)

    End Sub


End Module
