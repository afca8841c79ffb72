Option Strict On
Option Explicit On

Imports System.Runtime.InteropServices
Imports System.Threading
Imports System.IO.Ports
Imports System.io
Imports System.Math
Imports System.Drawing.Printing
Imports System.ComponentModel
Imports System.Management

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents cmbDebounceTimeOp1 As System.Windows.Forms.ComboBox
    Friend WithEvents pnlInOPClosed As System.Windows.Forms.Panel
    Friend WithEvents cmbDebounceTimeCl1 As System.Windows.Forms.ComboBox
    Friend WithEvents lblInputOpKeyfobCl As System.Windows.Forms.Label
    Friend WithEvents lblInputOpClosed As System.Windows.Forms.Label
    Friend WithEvents lblInputOpAssist As System.Windows.Forms.Label

#Region "Fields"

    Private loading As Boolean
    Private InProcess As Boolean
    ''' <summary>
    ''' This starts as Nothing, not an empty string. The VB = operator treats Nothing and "" as
    ''' equal, but calling a member such as Length on it throws NullReferenceException until it is
    ''' assigned.
    ''' </summary>
    Public OldValueFinger As String
    ''' <summary>
    ''' The field name Thread hides the System.Threading.Thread type inside this class, so any use
    ''' of the type here has to be written fully qualified, as this declaration is.
    ''' </summary>
    Private Thread As System.Threading.Thread
    ''' <summary>
    ''' As a Byte this holds only 0 to 255. Under Option Strict On an Integer cannot be assigned
    ''' here without CByte, and CByte throws OverflowException outside that range. Byte arithmetic
    ''' on this field that passes 255 also throws while overflow checks are on.
    ''' </summary>
    Public ChanIndex As Byte
    Public RadioRead As Boolean
    Private WM_DEVICECHANGE As Integer = &H219

    ''' <summary>
    ''' This is passed as the show command. A value of 1 shows the launched window at its normal
    ''' size and position.
    ''' </summary>
    Private Const SW_SHOWNORMAL As Short = 1
    ''' <summary>
    ''' These are the values ShellExecute returns on failure. Every one is 32 or less, so a caller
    ''' tests for success with a result greater than 32. A result of 0 is also a failure.
    ''' </summary>
    Private Const SE_ERR_FNF As Short = 2 'File not found.
    Private Const SE_ERR_PNF As Short = 3 'Path not found.
    Private Const SE_ERR_ACCESSDENIED As Short = 5 'Access denied.
    Private Const SE_ERR_OOM As Short = 8 'Out of memory.
    Private Const SE_ERR_DLLNOTFOUND As Short = 32 'DLL not found.
    Private Const SE_ERR_SHARE As Short = 26 'A sharing violation occurred.
    Private Const SE_ERR_ASSOCINCOMPLETE As Short = 27 'Incomplete fileAssociation information.
    Private Const SE_ERR_DDETIMEOUT As Short = 28 'DDE operation timed out.
    Private Const SE_ERR_DDEFAIL As Short = 29 'DDE operation failed.
    Private Const SE_ERR_DDEBUSY As Short = 30 'DDE operation is busy.
    Private Const SE_ERR_NOASSOC As Short = 31 'File association not available.
    ''' <summary>
    ''' This code falls in the same failure range as the SE_ERR codes. Since 11 is at most 32, a
    ''' greater-than-32 check already treats it as a failure.
    ''' </summary>
    Private Const ERROR_BAD_FORMAT As Short = 11 'Bad .exe file format.

#End Region 'Fields

#Region "Methods"

    ''' <summary>
    ''' A Declare with no Ansi, Unicode or Auto modifier marshals its strings as ANSI, which is what
    ''' the ShellExecuteA entry point expects. Characters outside the current ANSI code page do not
    ''' survive that conversion. Passing Nothing for lpszOp uses the file's default verb, and a
    ''' return above 32 means success.
    ''' </summary>
    Private Declare Function ShellExecute Lib "shell32.dll" Alias "ShellExecuteA" (ByVal hWnd As Integer, ByVal lpszOp As String, ByVal lpszFile As String, ByVal lpszParams As String, ByVal lpszDir As String, ByVal FsShowCmd As Integer) As Integer
    ''' <summary>
    ''' This returns the desktop window's handle, which can serve as the owner window for
    ''' ShellExecute when no form handle is passed.
    ''' </summary>
    Private Declare Function GetDesktopWindow Lib "user32" () As Integer

    ''' <summary>
    ''' Windows tells every top-level window when a device leaves or joins the USB bus: a removal
    ''' drops the connection, and an arrival starts the search for the radio again.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As Message)
        If m.Msg = WM_DEVICECHANGE Then
            Select Case m.WParam.ToInt32()
                Case WM_DEVICECHANGE_WPARAMS.DBT_DEVICEREMOVECOMPLETE
                    DisableMenusNoComm()
                Case WM_DEVICECHANGE_WPARAMS.DBT_DEVICEARRIVAL
                    StartThread()
            End Select
        End If
        MyBase.WndProc(m)
    End Sub

#End Region 'Methods

End Class
