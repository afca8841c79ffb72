Imports System.IO

''' <summary>
''' Voice messages, against the radio stand-in: a main screen Record button opens Custom
''' Messages, where a .wav file is played into the radio, and .snd files are saved and uploaded.
''' </summary>
Public Class VoiceTests
    ''' <summary>A memory with valid channels (table value 5) and a 150 to 160 MHz range.</summary>
    Private Shared Function Memory() As Byte()
        Dim m(1023) As Byte
        m(1) = 5 : m(14) = 5 : m(86) = &H30 : m(87) = &H60 : m(88) = &H40
        Return m
    End Function

    ''' <summary>Radio > Read Radio of a radio with valid channels, so the main screen shows.</summary>
    Private Shared Function ReadRadio() As FrmMain
        Dim form = Ui.Program()
        Assert.True(Ui.WaitFor(Function() form.lblComStatus.Text = "Connected"))
        Ui.Answering(DialogResult.OK, Sub() form.tsmReadRadio.PerformClick())
        Return form
    End Function

    ''' <summary>
    ''' Runs body while the open dialogs are answered: Custom Messages by custom, Record by record
    ''' (by default its .wav Record button), Save .snd by save, a file dialog with path, anything
    ''' else with OK. Each answer runs once, after the watching timer's tick, so that dialogs it
    ''' opens are answered too.
    ''' </summary>
    Private Shared Function Answer(custom As Action(Of frmMessages), path As String, body As Action, Optional save As Action(Of diaDotSndSave) = Nothing, Optional record As Action(Of diaRecMsg) = Nothing) As List(Of String)
        Dim done As New HashSet(Of Form)
        If record Is Nothing Then record = Sub(d) d.cmdRecordWav.PerformClick()
        Return Ui.Answering(Sub(f)
                                If done.Add(f) Then f.BeginInvoke(New Action(Sub()
                                    Dim name = f.Controls.OfType(Of ComboBox)().FirstOrDefault(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown)
                                    If TypeOf f Is frmMessages Then
                                        custom(DirectCast(f, frmMessages))
                                        DirectCast(f, frmMessages).cmdDone.PerformClick()
                                    ElseIf TypeOf f Is diaRecMsg Then
                                        record(DirectCast(f, diaRecMsg))
                                    ElseIf TypeOf f Is diaDotSndSave Then
                                        save(DirectCast(f, diaDotSndSave))
                                        DirectCast(f, diaDotSndSave).OK_Button.PerformClick()
                                    ElseIf name IsNot Nothing Then
                                        name.Text = path
                                        f.Controls.OfType(Of Button)().First(Function(b) b.Text = "Open" Or b.Text = "Save").PerformClick()
                                    Else
                                        f.DialogResult = DialogResult.OK
                                    End If
                                End Sub))
                            End Sub, body)
    End Function

    <Fact>
    Public Sub WavRecordedAsBatteryMessageIsWhatTheRadioHolds()
        ' 0.25 s of 8-bit mono sound at 8 kHz.
        Dim samples = Enumerable.Range(0, 2000).Select(Function(i) CByte(128 + 100 * Math.Sin(i / 3.0))).ToArray()
        Dim wav = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".wav")
        Using w As New BinaryWriter(File.Create(wav))
            w.Write("RIFF".ToCharArray()) : w.Write(36 + samples.Length) : w.Write("WAVEfmt ".ToCharArray())
            w.Write(16) : w.Write(1S) : w.Write(1S) : w.Write(8000) : w.Write(8000) : w.Write(1S) : w.Write(8S)
            w.Write("data".ToCharArray()) : w.Write(samples.Length) : w.Write(samples)
        End Using
        Using radio As New RadioLink(Memory(), "--press=200")
            Dim form As FrmMain = Nothing
            Ui.Run(Sub()
                       form = ReadRadio()
                       Answer(Sub(custom)
                                  custom.rbWave.PerformClick()
                                  custom.cmdLowBattRec.PerformClick()
                              End Sub, wav, Sub() form.cmdRecLoBat_2.PerformClick())
                       Assert.True(form.Enabled)
                   End Sub)
            ' The radio stores the recording when the program says "0", as the dialog closes.
            Ui.Run(Sub() Assert.True(Ui.WaitFor(Function() radio.Log().Contains("message 3 stored"))))
            Dim held = File.ReadAllBytes(Path.Combine(radio.MessagesPath, "message3.bin"))
            Assert.Equal(samples, held.Take(samples.Length).ToArray())
        End Using
        File.Delete(wav)
    End Sub

    <Fact>
    Public Sub ClosingAWavRecordingThatWaitsForTheProgramButtonEndsIt()
        Dim wav = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".wav")
        File.WriteAllBytes(wav, {})
        Using radio As New RadioLink(Memory(), "--press=10000")
            Dim seen As List(Of String) = Nothing
            Dim closer As New Timer With {.Interval = 100}
            Ui.Run(Sub()
                       Dim form = ReadRadio()
                       seen = Answer(Sub(custom)
                                         custom.rbWave.PerformClick()
                                         custom.cmdLowBattRec.PerformClick()
                                     End Sub, wav, Sub() form.cmdRecLoBat_2.PerformClick(),
                                     record:=Sub(d)
                                                 ' The close box is used once the dialog waits for the radio. A wait
                                                 ' that the close does not end is cut short 3 s later as a timeout.
                                                 Dim closed As DateTime? = Nothing
                                                 AddHandler closer.Tick, Sub()
                                                                             If closed Is Nothing AndAlso Not d.Cancel_Button.Visible Then
                                                                                 closed = DateTime.Now
                                                                                 d.Close()
                                                                             ElseIf closed IsNot Nothing AndAlso DateTime.Now > closed.Value.AddSeconds(3) Then
                                                                                 closer.Stop()
                                                                                 GetType(diaRecMsg).GetField("RecordErrorTimer", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(d, 401)
                                                                             End If
                                                                         End Sub
                                                 closer.Start()
                                                 d.cmdRecordWav.PerformClick()
                                             End Sub)
                       closer.Dispose()
                   End Sub)
            Assert.DoesNotContain(seen, Function(s) s.StartsWith("Message Record Error!"))
            Assert.Contains("recording of message 3 cancelled", radio.Log())
        End Using
        File.Delete(wav)
    End Sub

    <Fact>
    Public Sub SavedAssistMessageIsRefusedForTheShorterEscalateMessage()
        Dim snd = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".snd")
        Using radio As New RadioLink(Memory())
            Dim seen As List(Of String) = Nothing
            Dim form As FrmMain = Nothing
            Ui.Run(Sub()
                       form = ReadRadio()
                       seen = Answer(Sub(custom)
                                         custom.cmdSndSave.PerformClick()
                                         custom.rbSnd.PerformClick()
                                         custom.cmd_Escalate.PerformClick()
                                     End Sub, snd, Sub() form.cmd_RecordEscalateMsg.PerformClick(),
                                     Sub(save) save.cmdSaveVoiceAlrt.PerformClick())
                   End Sub)
            ' The .snd holds the 12 s message as the radio sent it; GetAudioFile reads it back.
            Ui.Run(Sub() Assert.Empty(Ui.Answering(DialogResult.OK, Sub() GetAudioFile(snd))))
            Assert.Equal(196615, AudioBuffer.Length)
            Assert.Contains(seen, Function(s) s.Contains("That message cannot be programmed into your selected message location."))
            Assert.DoesNotContain("message 4 stored", radio.Log())
            ' A .wav renamed .snd is refused for Assist, and the .snd read before is not sent instead.
            Dim before = radio.Log()
            File.WriteAllText(snd, "RIFF....WAVEfmt ")
            Ui.Run(Sub() seen = Answer(Sub(custom)
                                           custom.rbSnd.PerformClick()
                                           custom.cmdVoiceAlrtRec.PerformClick()
                                       End Sub, snd, Sub() form.cmd_RecordEscalateMsg.PerformClick()))
            Assert.Contains(seen, Function(s) s.StartsWith("Invalid Data File:"))
            Assert.Contains(seen, Function(s) s = "NO MESSAGE PROGRAMMED!: No message was programmed.")
            Ui.Run(Sub() Assert.True(form.Enabled And form.cmd_RecordEscalateMsg.Enabled))
            Assert.Equal(before, radio.Log())
        End Using
        File.Delete(snd)
    End Sub
End Class
