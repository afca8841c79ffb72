Imports System.Collections.Concurrent
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The program keeps its forms as default instances of the thread that made them, so every test
''' drives it from this one thread, which starts the program once through its own start class.
''' </summary>
Module Ui
    Private ReadOnly work As New BlockingCollection(Of Action)
    Private ReadOnly owner As Thread = StartOwner()
    Private started As FrmMain

    Private Function StartOwner() As Thread
        Dim t As New Thread(Sub()
                                For Each job In work.GetConsumingEnumerable()
                                    job()
                                Next
                            End Sub)
        t.IsBackground = True
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        Return t
    End Function

    ''' <summary>Runs body on the forms' thread and rethrows what it threw.</summary>
    Public Sub Run(ByVal body As Action)
        Dim failure As Exception = Nothing
        Using done As New ManualResetEventSlim()
            work.Add(Sub()
                         Try
                             body()
                         Catch ex As Exception
                             failure = ex
                         Finally
                             done.Set()
                         End Try
                     End Sub)
            done.Wait()
        End Using
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    Private Class Start
        Inherits Global.FENMERIA.My.MyApplication

        Public Function MakeMainForm() As Form
            OnCreateMainForm()
            Return MainForm
        End Function
    End Class

    ''' <summary>
    ''' The main form as the program's start makes it, shown once (its Load runs then), with the
    ''' device list named by WMI_DEVICE_LIST. Call it on the forms' thread.
    ''' </summary>
    Public Function Program() As FrmMain
        If started Is Nothing Then
            If Environment.GetEnvironmentVariable("WMI_DEVICE_LIST") Is Nothing Then
                Environment.SetEnvironmentVariable("WMI_DEVICE_LIST", IO.Path.GetFullPath("devices.txt"))
            End If
            started = DirectCast(New Start().MakeMainForm(), FrmMain)
            started.Show()
        End If
        Return started
    End Function

    ''' <summary>Pumps the forms' messages until done says so; False after the timeout.</summary>
    Public Function WaitFor(ByVal done As Func(Of Boolean), Optional ByVal seconds As Double = 10) As Boolean
        Dim limit = DateTime.Now.AddSeconds(seconds)
        Do Until done()
            If DateTime.Now > limit Then Return False
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
        Return True
    End Function

    ''' <summary>
    ''' Runs body while each modal form that opens is handed to answer (which closes it, e.g. by
    ''' setting its DialogResult); returns the caption and text of each, one line a form.
    ''' </summary>
    Public Function Answering(ByVal answer As Action(Of Form), ByVal body As Action) As List(Of String)
        Dim seen As New List(Of String)
        Dim handled As New HashSet(Of Form)
        Dim watch As New Windows.Forms.Timer With {.Interval = 100}
        AddHandler watch.Tick, Sub()
                                   For Each f In Application.OpenForms.Cast(Of Form).ToList()
                                       If f.Modal AndAlso f.Visible AndAlso handled.Add(f) Then
                                           seen.Add(f.Text & ": " & ShownText(f))
                                           answer(f)
                                           handled.Remove(f)
                                       End If
                                   Next
                               End Sub
        watch.Start()
        Try
            body()
        Finally
            watch.Stop()
            watch.Dispose()
        End Try
        Return seen
    End Function

    ''' <summary>Answers every modal form with result.</summary>
    Public Function Answering(ByVal result As DialogResult, ByVal body As Action) As List(Of String)
        Return Answering(Sub(f) f.DialogResult = result, body)
    End Function

    Private Function ShownText(ByVal f As Form) As String
        ' A message box keeps its text in a field of its own; other forms show their labels.
        Dim field = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        If field IsNot Nothing Then Return CStr(field.GetValue(f))
        Return String.Join(" ", f.Controls.OfType(Of Label)().Select(Function(l) l.Text))
    End Function
End Module

''' <summary>
''' The radio's memory put into inBuf and carried onto the screen the way Read Radio does after
''' ListenForAllData (type &H38, firmware 56.5, the model named as a file names it, by default that
''' of slot 12; both channels on table value 5 unless mem sets them).
''' </summary>
Module AfterRead
    Public Function Loaded(ByVal mem As Action(Of Byte()), Optional ByVal model As String = "QUARINOR-151") As FrmMain
        Dim form = Ui.Program()
        form.ActiveControl = Nothing
        Array.Clear(inBuf, 0, inBuf.Length)
        inBuf(1) = 5 : inBuf(14) = 5
        mem(inBuf)
        fwrev = 56.5F
        Assert.True(SearchBy_File_Info(fwrev, &H38, model))
        form.ModelProperties()
        form.Load_Tool_Tips()
        form.LoadTableFreq()
        InBuftoExpRadioData(RadioData, inBuf)
        form.ChanIndex = 1
        form.LoadMainFormData2()
        form.tsmProgramID.Enabled = True
        form.tsmSelcallFrequencyTablle.Enabled = True
        Return form
    End Function
End Module
