''' <summary>
''' Edit > Tune Radio, against the radio stand-in (RadioLink): each test reads the radio,
''' opens the tune screen and leaves it with Exit.
''' </summary>
Public Class TuneTests
    ''' <summary>A QUARINOR-151 memory with frequency adjust 128, wideband QC deviation 32, power 40
    ''' and a DTMF start delay of 16 (500 ms).</summary>
    Private Shared Function Memory() As Byte()
        ' Matches the RadioTests image, plus the four tune bytes; 16 at &HE0 appears as "500", at
        ' 31.25 ms a unit.
        Dim m(1023) As Byte
        m(1) = 5 : m(14) = 5
        m(86) = &H30 : m(87) = &H60 : m(88) = &H40
        m(&HA0) = 128 : m(&HA4) = 32 : m(&HAA) = 40 : m(&HE0) = 16
        Return m
    End Function

    ''' <summary>Radio > Read Radio, then Edit > Tune Radio; no message may come up.</summary>
    Private Shared Function TuneScreen() As FrmMain
        Dim form = Ui.Program()
        Assert.True(Ui.WaitFor(Function() form.lblComStatus.Text = "Connected"))
        Assert.Empty(Ui.Answering(DialogResult.OK, Sub() form.tsmReadRadio.PerformClick()))
        ' Read and Tune must both finish without any message box, leaving the tune panel shown.
        Assert.Empty(Ui.Answering(DialogResult.OK, Sub() form.tsmTuneRaido.PerformClick()))
        Assert.True(form.pnlTune.Visible)
        Return form
    End Function

    ''' <summary>Moves the slider one step to value, as a click on its arrow does (a step, then its end).</summary>
    Private Shared Sub Slide(ByVal bar As HScrollBar, ByVal value As Integer)
        ' OnScroll is protected, so it is called by reflection, because setting Value alone raises
        ' no Scroll event. Sending both a step and an EndScroll reaches handlers that act on
        ' either.
        Dim scroll = GetType(ScrollBar).GetMethod("OnScroll", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Dim old = bar.Value
        bar.Value = value
        scroll.Invoke(bar, {New ScrollEventArgs(ScrollEventType.SmallIncrement, old, value)})
        scroll.Invoke(bar, {New ScrollEventArgs(ScrollEventType.EndScroll, value, value)})
    End Sub

    ''' <summary>Types s into c as the keyboard does, one WM_CHAR a character.</summary>
    Private Shared Sub TypeIn(ByVal c As Control, ByVal s As String)
        For Each ch In s
            ' &H102 is WM_CHAR; feeding each character through WndProc runs the control's KeyPress
            ' handling as typing does.
            GetType(Control).GetMethod("WndProc", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance) _
                .Invoke(c, New Object() {Message.Create(c.Handle, &H102, New IntPtr(AscW(ch)), IntPtr.Zero)})
        Next
    End Sub

    <Fact>
    Public Sub TuneSlideAndSaveWriteTheToneDeviationIntoTheRadio()
        Using radio As New RadioLink(Memory())
            Ui.Run(Sub()
                       Dim form = TuneScreen()
                       ' The Radio menu stays off while the tune screen is up; Exit must bring it
                       ' back.
                       Assert.False(form.tsmRadio.Enabled)
                       form.cmdTone.PerformClick()
                       Assert.Equal("32", form.rtbQCDevWB.Text)
                       ' The Tune button enables the slider; the slide updates the box, and Save
                       ' sends it to the radio.
                       form._cmdTune_3.PerformClick()
                       Slide(form._hsbAdjust_3, 33)
                       Assert.Equal("33", form.rtbQCDevWB.Text.Trim())
                       form._cmdSave_3.PerformClick()
                       form.cmdExit.PerformClick()
                       Assert.True(form.gbMain_2.Visible And form.MenuStripMain.Visible And form.tsmRadio.Enabled)
                   End Sub)
            Assert.Contains("adjust *14 = 21", radio.Log())
            ' Byte &HA4 now holds the slid value 33.
            Assert.Equal(33, radio.Memory()(&HA4))
        End Using
    End Sub

    <Fact>
    Public Sub DtmfTimeAbove8000msIsRefusedOnEnterAndOnSave()
        Dim m = Memory()
        Using radio As New RadioLink(m)
            Dim seen As New List(Of String)
            Ui.Run(Sub()
                       Dim form = TuneScreen()
                       form.cmdDTMF.PerformClick()
                       form.rbDTMFStartDly.Checked = True
                       form._cmdTune_7.PerformClick()
                       ' The entry and Enter are refused, and the box returns to the stored 500.
                       seen.AddRange(Ui.Answering(DialogResult.OK, Sub() TypeIn(form.rtbDTMFStartDly, "9x000" & vbCr)))
                       Assert.Equal("500", form.rtbDTMFStartDly.Text)
                       ' Selecting all first makes "8001" replace the text rather than append to
                       ' it.
                       form.rtbDTMFStartDly.SelectAll()
                       TypeIn(form.rtbDTMFStartDly, "8001")
                       seen.AddRange(Ui.Answering(DialogResult.OK, Sub() form._cmdSave_7.PerformClick()))
                       Assert.Equal("500", form.rtbDTMFStartDly.Text)
                       form.cmdCancel_7.PerformClick()
                       form.cmdExit.PerformClick()
                   End Sub)
            ' Exactly two refusals: one on Enter and one on Save.
            Assert.Equal(2, seen.Count)
            Assert.All(seen, Sub(s) Assert.Contains("Value must be between 0 and 8000", s))
            ' Neither refusal changed the radio's memory.
            Assert.Equal(m, radio.Memory())
        End Using
    End Sub

    <Fact>
    Public Sub CancelPutsTheOldPowerBackAndWritesNothing()
        Using radio As New RadioLink(Memory())
            Ui.Run(Sub()
                       Dim form = TuneScreen()
                       form.cmdPower.PerformClick()
                       form._cmdTune_5.PerformClick()
                       Slide(form._hsbAdjust_5, 41)
                       Assert.Equal("41", form.rtbLowPwr.Text.Trim())
                       ' Cancel puts back 40, re-enables Tune and disables the slider.
                       form.cmdCancel_5.PerformClick()
                       Assert.Equal("40", form.rtbLowPwr.Text)
                       Assert.True(form._cmdTune_5.Enabled And Not form._hsbAdjust_5.Enabled)
                       form.cmdExit.PerformClick()
                   End Sub)
            ' Even when cancelled, the power tuning logs the transmitter being turned off.
            Assert.Contains("transmitter off", radio.Log())
            Assert.Equal(40, radio.Memory()(&HAA))
        End Using
    End Sub

    <Fact>
    Public Sub SavedFrequencyAdjustmentReadsBackUnchanged()
        Using radio As New RadioLink(Memory())
            Ui.Run(Sub()
                       Dim form = TuneScreen()
                       form._cmdTune_1.PerformClick()
                       Slide(form._hsbAdjust_1, 131)
                       form._cmdSave_1.PerformClick()
                       form.cmdExit.PerformClick()
                       ' A second TuneScreen reads the radio again, so "131" proves the saved
                       ' value came back from its memory.
                       form = TuneScreen()
                       Assert.Equal("131", form.rtbFreqAdj.Text)
                       form.cmdExit.PerformClick()
                   End Sub)
            Assert.Equal(131, radio.Memory()(&HA0))
        End Using
    End Sub
End Class
