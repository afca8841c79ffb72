' Fills the radio alignment pages of the main form and routes their buttons. Load_rtb_Helps writes
' the instruction text into each page's help box. LoadCommonData and the LoadXxx functions put
' each page's controls into an idle state showing the current values. cmdSelect_Click picks the
' active group box and records it in AlignActiveFrame, taken from the clicked button's text.
' cmdTune_Click and cmdSave_Click both branch on that shared AlignActiveFrame string, so a page
' must be selected before Tune or Save does anything; Tune locks the page selector and Reset, and
' a completed Save unlocks them.
Imports System.Management

Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

#Region " FrmMain Rich Text Box Help Control Events "

#Region "File Load Related Code"

    ''' <summary>
    ''' Builds the instruction text of each help box by appending pieces through SelectedText, which
    ''' inserts at the caret, with the formatting set just before each piece. Each box is cleared
    ''' first, so calling this again replaces the text instead of doubling it.
    ''' </summary>
    Private Sub Load_rtb_Helps()
        Dim BoxFont As Drawing.Font

        ' vbCr ends each paragraph; a pair of them leaves a blank line between paragraphs.
        With rtbFreqHlp
            .Clear()
            .SelectionIndent = 0
            .SelectionHangingIndent = 0
            .SelectedText = vbCr & "This radio was factory aligned for frequency and should require no adjustment. If adjustment is made make sure your equipment is calibrated." & vbCr & vbCr
            .SelectionIndent = 0
            .SelectionHangingIndent = 0
            .SelectedText = "Radio frequency will vary slightly with changes in temperature. For best results, set the radio frequency at a normal room temperature of approximately 25C." & vbCr & vbCr
            .SelectedText = "To adjust frequency of this radio:" & vbCr
            ' The numbered steps start 14 pixels in, and wrapped lines are pushed a further 16
            ' pixels, so they line up under the text after "1.  " rather than under the number.
            .SelectionIndent = 14
            .SelectionHangingIndent = 16
            .SelectedText = "1.  Set Test Receiver to the Alignment Frequency at the top of the page." & vbCr
            .SelectedText = "2.  Press the Tune button." & vbCr
            .SelectedText = "3.  Radio will transmit on Alignment Frequency." & vbCr
            .SelectedText = "4.  Set Frequency adjustment for best center frequency." & vbCr
            .SelectedText = "5.  Press the Save Button." & vbCr
            ' Moving the caret back to 0 makes the box show the top of the text instead of the
            ' last inserted line.
            .SelectionStart = 0
        End With

        With rtbQCDevHlp
            .Clear()
            .SelectionIndent = 0
            .SelectionHangingIndent = 0
            BoxFont = .SelectionFont
            .SelectedText = vbCr & "This radio was factory aligned for Tone Deviation and should require NO adjustment." & vbCr & vbCr
            .SelectedText = "Adjustments to Tone Deviation should be performed in advance of Voice Deviation." & vbCr & vbCr
            .SelectedText = "A unique value is stored for both narrow band and wide band operations. Note: Wide band is not available for all models." & vbCr & vbCr
            .SelectedText = "To adjust Tone Deviation of this radio:" & vbCr
            .SelectionIndent = 14
            .SelectionHangingIndent = 16
            .SelectedText = "1.  Set Test Receiver to Alignment Frequency." & vbCr
            .SelectedText = "2.  Select the Tone Deviation to be adjusted." & vbCr
            .SelectedText = "3.  Press the Tune button." & vbCr
            .SelectedText = "4.  Radio will transmit on Alignment Frequency." & vbCr
            .SelectedText = "5.  Adjust setting for desired Tone Deviation." & vbCr
            .SelectedText = "6.  Press Save button." & vbCr & vbCr
            .SelectionIndent = 0
            .SelectionHangingIndent = 0
            .SelectionStart = 0

        End With

        With rtbVoiceDevHelp
            .Clear()
            .SelectionIndent = 0
            .SelectionHangingIndent = 0
            ' The box's current font is kept so the bold note below can be made in the same family
            ' and size, and the regular style restored after it.
            BoxFont = .SelectionFont
            .SelectedText = vbCr & "This radio was factory aligned for Voice Deviation and should require NO adjustment." & vbCr & vbCr
            .SelectedText = "A unique Voice Deviation value is stored for each of the Tone Signaling formats in both narrow and wide band operation. Note: Wide band is not available for all models." & vbCr & vbCr
            .SelectedText = "Voice Deviation adjustments are made with the associated Tone signals applied, therefore, adjustments to Tone Deviation should always be performed in advance of Voice Deviation." & vbCr & vbCr
            .SelectedText = "To adjust Voice Deviation of this radio:" & vbCr
            .SelectionIndent = 14
            .SelectionHangingIndent = 16
            .SelectedText = "1.  Set Test Receiver to Alignment Frequency." & vbCr
            .SelectedText = "2.  Select the Voice Deviation to be adjusted." & vbCr
            .SelectedText = "3.  Press the Tune button." & vbCr
            .SelectedText = "4.  Radio will transmit on Alignment Frequency." & vbCr
            .SelectedText = "5.  Adjust setting for desired Voice Deviation." & vbCr
            .SelectedText = "6.  Press Save button." & vbCr & vbCr
            .SelectionIndent = 0
            .SelectionHangingIndent = 0
            ' The new Font applies only to text inserted after this point, so only the NOTE
            ' paragraph is bold; the next assignment returns later text to regular.
            .SelectionFont = New Drawing.Font(BoxFont.FontFamily, BoxFont.Size, Drawing.FontStyle.Bold)
            .SelectedText = "NOTE: The resulting deviation measured by your test receiver will be the combined Voice and Tone. Be sure the test receiver does not filter low frequency tones when adjusting Voice Deviation." & vbCr
            .SelectionFont = New Drawing.Font(BoxFont.FontFamily, BoxFont.Size, Drawing.FontStyle.Regular)
            .SelectionStart = 0
        End With

        With rtbDTMFDevHelp
            .Clear()
            .SelectionIndent = .SelectionHangingIndent = 0
            .SelectionIndent = 0
            .SelectionHangingIndent = 0
            .SelectedText = vbCr & "This radio was factory aligned for DTMF Deviation and should require NO adjustment." & vbCr & vbCr
            .SelectedText = "A unique value is stored for DTMF Deviation in both narrow and wide band operation. Note: Wide band is not available for all models." & vbCr & vbCr
            .SelectedText = "To adjust DTMF Deviation of this radio:" & vbCr
            .SelectionIndent = 14
            .SelectionHangingIndent = 16
            .SelectedText = "1.  Set Test Receiver to Alignment Frequency." & vbCr
            .SelectedText = "2.  Select the Deviation to be adjusted." & vbCr
            .SelectedText = "3.  Press the Tune button." & vbCr
            .SelectedText = "4.  Radio will transmit on Alignment Frequency." & vbCr
            .SelectedText = "5.  Adjust setting for desired Deviation." & vbCr
            .SelectedText = "6.  Press the Save Button." & vbCr & vbCr
            .SelectionIndent = 0
            .SelectionHangingIndent = 0
            ' A second instruction block follows, for the timing values. Its 0 to 8000 range
            ' matches the 8000 cap that LoadDTMFData applies when it displays these values.
            .SelectedText = "To adjust the DTMF Start Delay, the DTMF On Time, or the DTMF Off Time of this radio:" & vbCr
            .SelectionIndent = 14
            .SelectionHangingIndent = 16
            .SelectedText = "1.  Select the value to be adjusted." & vbCr
            .SelectedText = "2.  Press the Tune button." & vbCr
            .SelectedText = "3.  Type in a value from 0 to 8000." & vbCr
            .SelectedText = "4.  Press the Save Button." & vbCr & vbCr
            .SelectionStart = 0
        End With

        With rtbPowerHelp
            .Clear()
            .SelectionIndent = 0
            .SelectionHangingIndent = 0
            ' The captured font is used twice below to make the warning bold and then set the
            ' style back to regular.
            BoxFont = rtbPowerHelp.SelectionFont
            .SelectedText = vbCr & "This radio was factory aligned for Transmitter power and should require NO adjustment." & vbCr & vbCr
            .SelectedText = "Factory adjustment allows for:" & vbCr
            .SelectionIndent = 14
            .SelectionHangingIndent = 16
            .SelectedText = "*  Low Battery" & vbCr
            .SelectedText = "*  Variation across the frequency band" & vbCr
            .SelectedText = "*  Maximum Transmitter efficiency" & vbCr & vbCr
            .SelectionIndent = 0
            .SelectionHangingIndent = 0
            .SelectedText = "Any change from the factory values could result in no power at low battery voltage, radical differences in power across the frequency band, or excessively high transmitter current drain on your battery." & vbCr & vbCr
            ' Only the all-caps warning paragraph is bold; the steps after it return to regular.
            .SelectionFont = New Drawing.Font(BoxFont.FontFamily, BoxFont.Size, Drawing.FontStyle.Bold)
            .SelectedText = "IT IS STRONGLY RECOMMENDED THAT YOU DO NOT ADJUST TX POWER ON THIS RADIO!" & vbCr & vbCr
            .SelectionFont = New Drawing.Font(BoxFont.FontFamily, BoxFont.Size, Drawing.FontStyle.Regular)
            .SelectedText = "To adjust power output of this radio:" & vbCr
            .SelectionIndent = 14
            .SelectionHangingIndent = 16
            .SelectedText = "1.  Select Power setting to be adjusted." & vbCr
            .SelectedText = "2.  Press the Tune button." & vbCr
            .SelectedText = "3.  Radio will transmit on Alignment Frequency." & vbCr
            .SelectedText = "4.  Adjust setting for desired Power output." & vbCr
            .SelectedText = "5.  Press the Save Button." & vbCr
            .SelectionIndent = 0
            .SelectionHangingIndent = 0
            .SelectionStart = 0
        End With


    End Sub

#Region " Load Radio Data - Common "
    ''' <summary>
    ''' Fills the header shared by all pages: customer ID, model and alignment frequency. The
    ''' frequency box is centered after its text is set, because replacing Text resets the paragraph
    ''' alignment.
    ''' </summary>
    Private Sub LoadCommonData()

        lblCustID.Text = "Customer ID:  " & RadioData.UserPrefs.EECust
        ' freqToStrRange turns the stored alignment frequency into display text; SetAlignFreqText
        ' writes the same value again when pages change.
        rtb_AlignFreq.Text = freqToStrRange(RadioData.ReadOnlys.ALGNFREQ)
        rtb_AlignFreq.SelectionAlignment = HorizontalAlignment.Center
        lblModel.Text = "Model:  " & ModelDescription
    End Sub
#End Region

#Region " Load Radio Data - Frequency "
    ''' <summary>
    ''' Puts the frequency page into its idle state: only Tune is usable, and Save, Cancel and the
    ''' adjust scrollbar stay off until a tune starts. Returns True on every normal exit; the early
    ''' False is seen only if an exception cuts the function short.
    ''' </summary>
    Private Function LoadFreqData() As Boolean

        LoadFreqData = False

        'Enable frame        
        flpSelect.Enabled = True        'Enable Location Selection
        lblSelect.Enabled = True
        'Disable inital value spot
        _cmdSave_1.Enabled = False
        cmdCancel_1.Enabled = False
        _cmdTune_1.Enabled = True
        _hsbAdjust_1.Enabled = False

        'Initial Values
        rtbFreqAdj.Text = currAlignmentData.FREF1 'Assume it's pretty close, save the time
        rtbFreqAdj.SelectionAlignment = HorizontalAlignment.Center


        'Normal Light
        _OptSelect_1.Enabled = True
        ' Checking the option both selects the single frequency setting and satisfies
        ' SetAlignFreqText, which only rewrites the alignment frequency for this page while this
        ' option is checked.
        _OptSelect_1.Checked = True
        LoadFreqData = True

    End Function
#End Region

#Region " Load Radio Data - Modulation Balance "
    ''' <summary>
    ''' Idle state for the modulation balance page: Tune on, Save, Cancel and scrollbar off, and the
    ''' balance option preselected. Returns True on every normal exit.
    ''' </summary>
    Private Function LoadModBal() As Boolean

        LoadModBal = False

        'Enable frame        
        flpSelect.Enabled = True        'Enable Location Selection
        lblSelect.Enabled = True
        'Disable inital value spot
        _cmdSave_2.Enabled = False
        cmdCancel_2.Enabled = False
        _cmdTune_2.Enabled = True
        _hsbAdjust_2.Enabled = False

        'Inital Value
        rbAlignBal.Enabled = True
        rbAlignBal.Checked = True

        LoadModBal = True

    End Function
#End Region

#Region " Load Radio Data - Tone Deviation "
    ''' <summary>
    ''' Idle state for the tone deviation page, showing the stored wide band and narrow band values
    ''' from currAlignmentData. The fields are centered after their text is set, since setting Text
    ''' drops the alignment.
    ''' </summary>
    Private Function LoadToneData() As Boolean

        LoadToneData = False

        'Disable frame
        _cmdSave_3.Enabled = False
        cmdCancel_3.Enabled = False
        _cmdTune_3.Enabled = True
        _hsbAdjust_3.Enabled = False

        'Display Values
        rtbQCDevWB.Text = currAlignmentData.WQCDEV
        rtbQCDevWB.SelectionAlignment = HorizontalAlignment.Center

        rtbQCDevNB.Text = currAlignmentData.NQCDEV
        rtbQCDevNB.SelectionAlignment = HorizontalAlignment.Center

        'Normal
        _OptSelect_4.Enabled = True
        ' The first option is checked as the default choice; the second is only enabled, so the
        ' user can switch to it.
        _OptSelect_4.Checked = True

        _OptSelect_5.Enabled = True

        LoadToneData = True

    End Function
#End Region

#Region " Load Radio Data - Voice Deviation "
    ''' <summary>
    ''' Idle state for the voice deviation page, showing the four stored deviation values: wide and
    ''' narrow band, each with and without the QC variant.
    ''' </summary>
    Private Function LoadVoiceData() As Boolean

        LoadVoiceData = False

        'Disable frame
        _cmdSave_4.Enabled = False
        cmdCancel_4.Enabled = False
        _cmdTune_4.Enabled = True
        _hsbAdjust_4.Enabled = False

        'Display values
        rtbVoiceWB.Text = currAlignmentData.WVDEV
        rtbVoiceWB.SelectionAlignment = HorizontalAlignment.Center

        rtbVoiceQCWB.Text = currAlignmentData.WVQCDEV
        rtbVoiceQCWB.SelectionAlignment = HorizontalAlignment.Center

        rtbVoiceNB.Text = currAlignmentData.NVDEV
        rtbVoiceNB.SelectionAlignment = HorizontalAlignment.Center

        rtbVoiceQCNB.Text = currAlignmentData.NVQCDEV
        rtbVoiceQCNB.SelectionAlignment = HorizontalAlignment.Center

        ' The digital deviation controls are hidden on this page, yet they are still enabled just
        ' below, the same way cmdSave_Click re-enables them.
        rbDigitalDev.Visible = False
        rtbDigitalDev.Visible = False
        rbDigitalSuperDev.Visible = False
        rtbDigitalSuperDev.Visible = False

        'Normal fill values
        _OptSelect_10.Enabled = True
        _OptSelect_11.Enabled = True
        _OptSelect_12.Enabled = True
        _OptSelect_13.Enabled = True

        rbDigitalDev.Enabled = True
        rbDigitalSuperDev.Enabled = True

        'Normal
        _OptSelect_10.Checked = True

        LoadVoiceData = True

    End Function
#End Region

#Region " Load Radio Data - DTMF Tone "
    ''' <summary>
    ''' Idle state for the DTMF page: shows the stored wide and narrow band DTMF deviations, then
    ''' turns four stored timing values into display numbers. Each raw value is scaled by 1000/32
    ''' and truncated with Int; any result above 7960 is shown as 8000.
    ''' </summary>
    Private Function LoadDTMFData() As Boolean

        LoadDTMFData = False

        'Disable frame
        _cmdSave_7.Enabled = False
        cmdCancel_7.Enabled = False
        _cmdTune_7.Enabled = True
        _hsbAdjust_7.Enabled = False

        'Inital Value Spots
        rtbAlign_W_DTMF.Text = currAlignmentData.WDTMFDEV
        rtbAlign_W_DTMF.SelectionAlignment = HorizontalAlignment.Center

        rtbAlign_N_DTMF.Text = currAlignmentData.NDTMFDEV
        rtbAlign_N_DTMF.SelectionAlignment = HorizontalAlignment.Center

        ' Worked example: a raw value of 16 gives 16 / 32 * 1000 = 500, shown as 500. A raw value
        ' of 255 gives 7968.75, truncated to 7968, which is above 7960, so "8000" is shown. The
        ' string "7960" is converted to a number for the comparison.
        If Int(RadioData.UserPrefs.TwoToneEnStartDel / 32.0 * 1000.0) > "7960" Then
            rtbTwoToneEnStartDel.Text = "8000"
        Else
            rtbTwoToneEnStartDel.Text = Int(RadioData.UserPrefs.TwoToneEnStartDel / 32.0 * 1000.0)
        End If
        rtbTwoToneEnStartDel.SelectionAlignment = HorizontalAlignment.Center

        ' The three DTMF timing values follow the same scaling and the same 8000 cap as the
        ' two-tone start delay above.
        If Int(RadioData.DTMFCodeTable.DtmfDel / 32.0 * 1000.0) > "7960" Then
            rtbDTMFStartDly.Text = "8000"
        Else
            rtbDTMFStartDly.Text = Int(RadioData.DTMFCodeTable.DtmfDel / 32.0 * 1000.0)
        End If
        rtbDTMFStartDly.SelectionAlignment = HorizontalAlignment.Center
        If Int(RadioData.DTMFCodeTable.DtmfOn / 32.0 * 1000.0) > "7960" Then
            rtbDTMFOnTime.Text = "8000"
        Else
            rtbDTMFOnTime.Text = Int(RadioData.DTMFCodeTable.DtmfOn / 32.0 * 1000.0)
        End If
        rtbDTMFOnTime.SelectionAlignment = HorizontalAlignment.Center
        If Int(RadioData.DTMFCodeTable.DtmfOff / 32.0 * 1000.0) > "7960" Then
            rtbDTMFOffTime.Text = "8000"
        Else
            rtbDTMFOffTime.Text = Int(RadioData.DTMFCodeTable.DtmfOff / 32.0 * 1000.0)
        End If
        rtbDTMFOffTime.SelectionAlignment = HorizontalAlignment.Center

        'Normal Settings
        rbAlign_W_DTMF.Enabled = True
        rbAlign_N_DTMF.Enabled = True
        rbSidetoneLvl.Enabled = True
        rbTwoToneEnStartDel.Enabled = True
        rbDTMFStartDly.Enabled = True
        rbDTMFOnTime.Enabled = True
        rbDTMFOffTime.Enabled = True

        LoadDTMFData = True

    End Function
#End Region

#Region " Load Radio Data - Power "
    ''' <summary>
    ''' Idle state for the power page, showing the stored low power value, with the first power
    ''' option preselected and all four power options enabled.
    ''' </summary>
    Private Function LoadPowerData() As Boolean

        'Loads all variables used in data entry.
        ' loading is True only while the controls below are filled. It is cleared only by reaching
        ' the end of this function.
        loading = True
        LoadPowerData = False
        'Disable frame
        _cmdSave_5.Enabled = False
        cmdCancel_5.Enabled = False
        _cmdTune_5.Enabled = True
        _hsbAdjust_5.Enabled = False

        'Inital Vlues spots
        rtbLowPwr.Text = currAlignmentData.PWRL
        rtbLowPwr.SelectionAlignment = HorizontalAlignment.Center

        'Normal Lite
        _OptSelect_20.Enabled = True
        _OptSelect_20.Checked = True
        _OptSelect_21.Enabled = True
        _OptSelect_22.Enabled = True
        _OptSelect_23.Enabled = True
        LoadPowerData = True
        loading = False

    End Function
#End Region

#Region " Align Freq Selection Event Handlers "

    ''' <summary>
    ''' Shared handler for the page buttons. It first disables all six group boxes, then enables and
    ''' raises only the one that matches the clicked button's text, and records that choice in
    ''' AlignActiveFrame for Tune and Save. If the text matches no case, every box stays disabled
    ''' and AlignActiveFrame keeps its old value.
    ''' </summary>
    Private Sub cmdSelect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdFreq.Click, cmdTone.Click, _
            cmdDev.Click, cmdDTMF.Click, cmdModBal.Click, cmdPower.Click, cmdUser.Click

        gbFreqAlign.Enabled = False   'Disable FrequencyAdj
        gbTone.Enabled = False
        gbDev.Enabled = False
        gb2Tone.Enabled = False
        gbPowerAlign.Enabled = False
        gbModBalance.Enabled = False
        ' sender is an Object, so .text is resolved at run time and works for any control with a
        ' Text property; the match is exact and case sensitive.
        Select Case sender.text
            Case "Frequency"
                AlignActiveFrame = "Frequency"
                gbFreqAlign.Enabled = True       'Enable FrequencyAdj Frame
                gbFreqAlign.BringToFront()

            Case "Tone"
                AlignActiveFrame = "Tone"
                gbTone.Enabled = True         'Enable QC Dev
                gbTone.BringToFront()

            Case "Voice"
                AlignActiveFrame = "Voice"
                gbDev.Enabled = True          'Enable Voice Dev
                gbDev.BringToFront()

            Case "DTMF"                           'Enable 2Tone Stuff
                ' The DTMF timing rows are shown only when DTMFEncode is set, and the two-tone
                ' start delay row only when TwoToneEncode is set, so the page offers only the
                ' values the radio encodes.
                If Not DTMFEncode Then
                    rbDTMFStartDly.Visible = False
                    rtbDTMFStartDly.Visible = False
                    rbDTMFOnTime.Visible = False
                    rtbDTMFOnTime.Visible = False
                    rbDTMFOffTime.Visible = False
                    rtbDTMFOffTime.Visible = False
                Else
                    rbDTMFStartDly.Visible = True
                    rtbDTMFStartDly.Visible = True
                    rbDTMFOnTime.Visible = True
                    rtbDTMFOnTime.Visible = True
                    rbDTMFOffTime.Visible = True
                    rtbDTMFOffTime.Visible = True
                End If
                If Not TwoToneEncode Then
                    rbTwoToneEnStartDel.Visible = False
                    rtbTwoToneEnStartDel.Visible = False
                Else
                    rbTwoToneEnStartDel.Visible = True
                    rtbTwoToneEnStartDel.Visible = True
                End If

                AlignActiveFrame = "DTMF"
                gb2Tone.Enabled = True
                gb2Tone.BringToFront()

            Case "Power"
                AlignActiveFrame = "Power"
                gbPowerAlign.Enabled = True
                gbPowerAlign.BringToFront()

            ' The button text "Mod Bal" is stored as "Balance", the name that cmdTune_Click looks
            ' for.
            Case "Mod Bal"
                AlignActiveFrame = "Balance"
                gbModBalance.Enabled = True
                gbModBalance.BringToFront()
        End Select
        ' Called after the switch so the header frequency is refreshed for the page just chosen.
        SetAlignFreqText(sender)
        cmdReset.BringToFront()
    End Sub

    ''' <summary>
    ''' Refreshes the alignment frequency box for the given page button. Every branch writes the
    ''' same ALGNFREQ value; the branches differ only in whether they write it.
    ''' </summary>
    Public Sub SetAlignFreqText(ByVal sender As Object)
        Select Case sender.text()
            Case "Power"
                ' On the power page the box is rewritten only while the first or second power
                ' option is checked; with other options checked it keeps its current text.
                If _OptSelect_20.Checked = True Or _OptSelect_21.Checked = True Then
                    rtb_AlignFreq.Text = freqToStrRange(RadioData.ReadOnlys.ALGNFREQ)
                End If
            Case "Frequency"
                If _OptSelect_1.Checked Then
                    rtb_AlignFreq.Text = freqToStrRange(RadioData.ReadOnlys.ALGNFREQ)
                End If
            ' Every other page always rewrites the box. The text is centered afterward in every
            ' case, even when it was not rewritten.
            Case Else
                rtb_AlignFreq.Text = freqToStrRange(RadioData.ReadOnlys.ALGNFREQ)
        End Select
        rtb_AlignFreq.SelectionAlignment = HorizontalAlignment.Center
    End Sub

    ''' <summary>
    ''' Leaves alignment by first running cmdCancel_Click, which handles any tune in progress, then,
    ''' if the status label reads "Connected", turns off transmit and sends "*00" with no
    ''' acknowledgement expected. tsmTuneRaido_Click is called last in every case.
    ''' </summary>
    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        'Clean up align mode before leaving
        cmdCancel_Click(sender, e)
        'close connection
        If lblComStatus.Text = "Connected" Then
            ' Transmit is turned off before the "*00" command is sent.
            DeactivateRadioTx()
            Dim CMD As String = "*00"
            Dim noAck As Integer = 0
            SendCommandToRadio(CMD, noAck, Echo, DebugLevels.Redundant)
        End If

        ' A fresh EventArgs is passed because this call is a direct call, not a real click on the
        ' menu item.
        tsmTuneRaido_Click(tsmTuneRaido, New EventArgs)

    End Sub
    ''' <summary>
    ''' Shared handler for the Tune buttons on each page; it branches on AlignActiveFrame, not on
    ''' the button clicked, so the page chosen in cmdSelect_Click decides which tune routine runs.
    ''' </summary>
    Private Sub cmdTune_Click(ByVal sender As System.Object,
                              ByVal e As System.EventArgs) Handles _cmdTune_1.Click, _cmdTune_2.Click, _
                                                                    _cmdTune_3.Click, _cmdTune_4.Click, _cmdTune_5.Click, _cmdTune_7.Click

        ' The page selector and Reset are locked while tuning, so AlignActiveFrame cannot change
        ' before Save; cmdSave_Click unlocks them when a save finishes.
        flpSelect.Enabled = False
        lblSelect.Enabled = True
        cmdReset.Enabled = False

        Select Case AlignActiveFrame
            Case "Frequency"
                TuneFreq()
            Case "Tone"
                TuneTone()
            Case "Voice"
                TuneVoice()
            Case "DTMF"
                TuneAudioTone()
            Case "Power"
                TunePower()
            Case "Balance"
                TuneModBalance()
        End Select
        cmdReset.BringToFront()
        ' The cursor is set back to the default once the tune routine returns.
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Shared handler for the Save buttons. It turns transmit off, then, for the active page,
    ''' commits the edited values and programs them into the radio, and returns that page to its
    ''' idle button state. A completed save ends by unlocking the page selector and Reset.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _cmdSave_1.Click, _cmdSave_3.Click, _
             _cmdSave_4.Click, _cmdSave_5.Click, _cmdSave_7.Click


        'DMR saving turns transmitter off
        DeactivateRadioTx()
        ' Each case commits before it programs, so the programming step works from the values just
        ' committed.
        Select Case AlignActiveFrame
            Case Is = "Frequency"
                ' Two statements on one line: commit, then program.
                CommitFreqData()                            : ProgramFrequencyData()
                _cmdSave_1.Enabled = False
                cmdCancel_1.Enabled = False
                _cmdTune_1.Enabled = True
                _cmdTune_1.Focus()
                _hsbAdjust_1.Enabled = False
                _OptSelect_1.Enabled = True
            Case Is = "Tone"
                CommitToneData()
                ProgramDeviationData()
                _cmdSave_3.Enabled = False
                cmdCancel_3.Enabled = False
                _cmdTune_3.Enabled = True
                _cmdTune_3.Focus()
                _hsbAdjust_3.Enabled = False
                _OptSelect_4.Enabled = True
                _OptSelect_5.Enabled = True
            Case Is = "Voice"
                CommitVoiceData()
                ProgramDeviationData()
                _cmdSave_4.Enabled = False
                cmdCancel_4.Enabled = False
                _cmdTune_4.Enabled = True
                _cmdTune_4.Focus()
                _hsbAdjust_4.Enabled = False
                _OptSelect_10.Enabled = True
                _OptSelect_11.Enabled = True
                _OptSelect_12.Enabled = True
                _OptSelect_13.Enabled = True
                rbDigitalDev.Enabled = True
                rbDigitalSuperDev.Enabled = True
            Case Is = "DTMF"
                ' Each timing field is range checked only if its option is checked. The first
                ' failure restores that field's previous text from OldValue and leaves the sub
                ' before anything is sent or committed.
                If rbDTMFStartDly.Checked = True Then
                    If CompareMinMax(rtbDTMFStartDly) = False Then
                        ' After this early exit the transmitter is already off, but the selector
                        ' and Reset stay locked, because the unlock lines at the end are skipped.
                        rtbDTMFStartDly.Text = OldValue
                        rtbDTMFStartDly.SelectionAlignment = HorizontalAlignment.Center
                        Me.Cursor = Cursors.Default
                        'all or nothing
                        Exit Sub
                    End If
                End If
                If rbDTMFOnTime.Checked = True Then
                    If CompareMinMax(rtbDTMFOnTime) = False Then
                        rtbDTMFOnTime.Text = OldValue
                        rtbDTMFOnTime.SelectionAlignment = HorizontalAlignment.Center
                        Me.Cursor = Cursors.Default
                        'all or nothing
                        Exit Sub
                    End If
                End If
                If rbDTMFOffTime.Checked = True Then
                    If CompareMinMax(rtbDTMFOffTime) = False Then
                        rtbDTMFOffTime.Text = OldValue
                        rtbDTMFOffTime.SelectionAlignment = HorizontalAlignment.Center
                        Me.Cursor = Cursors.Default
                        'all or nothing
                        Exit Sub
                    End If
                End If

                'All or nothing check
                Sleep(10)
                ' This command is sent only after all timing checks pass, and before
                ' CommitDTMFData and ProgramMiscData. The 4 is passed as the echo count.
                SendCommandToRadio("*828A00", 4, GLOBALS.Echo, DebugLevels.Redundant)
                ' Runs only after every checked timing value passed its range check and the
                ' "*828A00" command was sent.
                CommitDTMFData()

                'Updates DTMF related data in the radio.
                ProgramMiscData()
                ' Back to the idle state: the timing text boxes are made read-only again, and
                ' every DTMF selector is enabled once more.
                _cmdSave_7.Enabled = False
                cmdCancel_7.Enabled = False
                _cmdTune_7.Enabled = True
                _cmdTune_7.Focus()
                _hsbAdjust_7.Enabled = False
                rtbSidetoneLvl.Enabled = False
                rtbTwoToneEnStartDel.Enabled = False
                rtbDTMFStartDly.Enabled = False
                rtbDTMFOnTime.Enabled = False
                rtbDTMFOffTime.Enabled = False
                rbAlign_W_DTMF.Enabled = True
                rbAlign_N_DTMF.Enabled = True
                rbSidetoneLvl.Enabled = True
                rbTwoToneEnStartDel.Enabled = True
                rbDTMFStartDly.Enabled = True
                rbDTMFOnTime.Enabled = True
                rbDTMFOffTime.Enabled = True

            Case Is = "Power"
                CommitPowerData()                 'Makes changes to the RadioData.
                ProgramPowerData()
                _OptSelect_20.Enabled = True
                _OptSelect_21.Enabled = True
                _OptSelect_22.Enabled = True
                _OptSelect_23.Enabled = True
                _cmdSave_5.Enabled = False
                cmdCancel_5.Enabled = False
                _cmdTune_5.Enabled = True
                _cmdTune_5.Focus()
                _hsbAdjust_5.Enabled = False
            Case Is = "Mod Bal"

        End Select
        ' Reached after each non-failing case, including an AlignActiveFrame with no matching
        ' case, so the page selector and Reset are unlocked even when nothing was saved.
        flpSelect.Enabled = True
        lblSelect.Enabled = True
        cmdReset.Enabled = True
        cmdReset.BringToFront()
        Me.Cursor = Cursors.Default


    End Sub

#End Region

#End Region

#End Region

End Class
