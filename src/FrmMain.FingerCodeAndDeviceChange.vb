' Edits the FINGER value of Types.RadioData.Hidden through rtbFinger, and also defines the wParam
' codes of the Windows WM_DEVICECHANGE message. Typed letters are forced to upper case, Escape
' restores OldValueFinger, and Enter or leaving the box stores the trimmed text.
Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

    Private Sub rtbFinger_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbFinger.KeyPress

        ' Upper-casing comes first, so the later A-Z test also matches lower-case input: "q"
        ' becomes "Q" before the checks.
        If e.KeyChar >= "a" And e.KeyChar <= "z" Then 'Convert lower case to upper case.
            e.KeyChar = UCase(e.KeyChar)
        End If

        If e.KeyChar = vbBack Then
            'Let the keypress propagate if it's a backspace
        ElseIf e.KeyChar = ChrW(Keys.Escape) Then
            e.KeyChar = ""
            ' Escape throws away the edits by restoring the saved text, and the box is centred
            ' again after its text is replaced.
            rtbFinger.Text = OldValueFinger
            rtbFinger.SelectionAlignment = HorizontalAlignment.Center

        ElseIf e.KeyChar >= "A" And e.KeyChar <= "Z" Then
            'Keep the character if it's just a letter
        ElseIf e.KeyChar = vbCr Then 'Enter key
            'Don't propagate this character
            e.KeyChar = ""

            ' Enter stores the trimmed text, so "  AB " is stored as "AB".
            Types.RadioData.Hidden.FINGER = Trim(rtbFinger.Text)

        End If

    End Sub

    Private Sub rtbFinger_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbFinger.Leave
        ' Leaving the box stores the same trimmed value that Enter does, so the value is kept
        ' without pressing Enter.
        Types.RadioData.Hidden.FINGER = Trim(rtbFinger.Text)
        OldValue = rtbFinger.Text
    End Sub

    ''' <summary>
    ''' These are the Windows DBT_ codes carried in the wParam of WM_DEVICECHANGE; for example,
    ''' DBT_DEVICEARRIVAL is 32768 (0x8000).
    ''' </summary>
    Public Enum WM_DEVICECHANGE_WPARAMS As Integer

        DBT_CONFIGCHANGECANCELED = 25
        DBT_CONFIGCHANGED = 24
        DBT_CUSTOMEVENT = 32774
        DBT_DEVICEARRIVAL = 32768
        DBT_DEVICEQUERYREMOVE = 32769
        DBT_DEVICEQUERYREMOVEFAILED = 32770
        DBT_DEVICEREMOVECOMPLETE = 32772
        DBT_DEVICEREMOVEPENDING = 32771
        DBT_DEVICETYPESPECIFIC = 32773
        DBT_DEVNODES_CHANGED = 7
        DBT_QUERYCHANGECONFIG = 23
        DBT_USERDEFINED = 65535

    End Enum

End Class
