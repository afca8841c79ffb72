Imports System.Reflection

Public Class TerminalTests
    ''' <summary>Hands a key to one of FrmMain's key handlers, as the form's keyboard events do.</summary>
    Private Shared Sub Key(ByVal form As FrmMain, ByVal handler As String, ByVal e As EventArgs)
        GetType(FrmMain).GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form, {form, e})
    End Sub

    <Fact>
    Public Sub CtrlShiftTabOpensATerminalOnTheRadiosLineAndEscLeavesIt()
        Using radio As New RadioLink()
            Ui.Run(Sub()
                       Dim form = Ui.Program()
                       Assert.True(Ui.WaitFor(Function() form.lblComStatus.Text = "Connected"))
                       Dim menus = Function() {form.tsmFileOpen.Enabled, form.tsmFileSave.Enabled, form.tsmPrintPreview.Enabled, form.tsmPrint.Enabled}
                       Key(form, "frmMain_KeyDown", New KeyEventArgs(Keys.Control Or Keys.Shift Or Keys.Tab))
                       Assert.True(form.rtbTerminal.Visible)
                       Assert.Equal({False, False, False, False}, menus())
                       For Each c In "?*07"
                           Key(form, "rtbTerminal_KeyPress", New KeyPressEventArgs(c))
                       Next
                       ' Each character comes back twice, the last as the radio's identity: 77, type 56, model 80.
                       Assert.True(Ui.WaitFor(Function() form.rtbTerminal.Text.Contains("??**00775680")), form.rtbTerminal.Text)
                       Key(form, "frmMain_KeyDown", New KeyEventArgs(Keys.Escape))
                       Assert.False(form.rtbTerminal.Visible)
                       ' Open as always, Save and printing as a read or an opened file left them.
                       Assert.Equal({True, form.RadioRead, form.RadioRead, form.RadioRead}, menus())
                   End Sub)
        End Using
    End Sub
End Class
