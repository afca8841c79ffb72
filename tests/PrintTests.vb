''' <summary>
''' Checks that Print Preview builds its page from the values on the screen, not from the data that
''' was loaded. Globals and RadioData are set as Read Radio would set them, the screen is loaded,
''' and then two fields are edited before previewing. The preview helper clears P_Data and clicks
''' the menu item. Its dialog handler waits until P_data is filled before cancelling, and the page's
''' lines are joined with "|" so that each label and its value can be matched as neighbours. A
''' second preview, with no time between transmissions selected, must leave out only that line while
''' the other labels remain.
''' </summary>
Public Class PrintTests
    <Fact>
    Public Sub PreviewPageHoldsTheScreensValues()
        Ui.Run(Sub()
                   Dim form = Ui.Program()
                   ' The model Read Radio finds for type &H38 at firmware 56.5, and channels as it reads them.
                   SearchResult = 12
                   fwrev = 56.5
                   form.ModelProperties()
                   RadioData.ChanStruct(0, 0) = 51         ' 151.82 MHz
                   RadioData.ChanStruct(0, 1) = 56
                   RadioData.ChanStruct(0, 2) = &H80       ' DQC 023
                   RadioData.ChanStruct(0, 3) = 19
                   RadioData.ChanStruct(1, 1) = 1          ' escalate channel: table value 1
                   RadioData.DTMFCodeTable.DTMFLen(0, 1) = 3
                   RadioData.DTMFCodeTable.DTMFData(0, 11) = 1
                   RadioData.DTMFCodeTable.DTMFData(0, 12) = 2
                   RadioData.DTMFCodeTable.DTMFData(0, 13) = 11
                   RadioData.MessageRepeatData.TimeBetweenMsg(0, 0) = 4
                   form.LoadTableFreq()
                   form.Load_Expanded_Data()
                   ' What the screen shows when it is printed, not what was loaded.
                   form.rtbCustID.Text = "Dock 7"
                   form.rtbTxFreq1_2.Text = "151.835000"
                   form.tsmPrintPreview.Enabled = True
                   Dim preview = Function()
                                     P_Data = Nothing
                                     Ui.Answering(Sub(f)
                                                      Ui.WaitFor(Function() P_Data.P_data IsNot Nothing)
                                                      f.DialogResult = DialogResult.Cancel
                                                  End Sub, Sub() form.tsmPrintPreview.PerformClick())
                                     Return String.Join("|", P_Data.P_data)
                                 End Function
                   Dim page = preview()
                   Assert.Contains("Customer ID:|Dock 7|", page)
                   Assert.Contains("Transmit Frequency:|151.835000 MHz|", page)
                   Assert.Contains("QC or DQC Code:|DQC 23|", page)
                   Assert.Contains("ANI:|DTMF 12#|", page)
                   Assert.Contains("Time between transmissions:|1 minute|", page)
                   Assert.Contains("Frequency Table #:|03  151.62500  Red Dot|", page)
                   ' A time between transmissions stored as 0 has no name: only its own line is left out.
                   form.cmbTimeBetweenMsgCL1_2.SelectedIndex = -1
                   page = preview()
                   Assert.DoesNotContain("Time between transmissions:", page)
                   For Each label In {"Message Delay on TX:", "Low Battery Message:", "Number of message transmissions:", "Assist Message plays:", "Reset Message plays:"}
                       Assert.Contains("|" & label & "|", page)
                   Next
               End Sub)
    End Sub
End Class
