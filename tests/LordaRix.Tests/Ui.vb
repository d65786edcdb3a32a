Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs every test on one UI thread, where the program's default Form1 lives, in a working folder
''' that holds a fresh copy of the shipped data, and answers the dialogs that a step opens.
''' </summary>
Module Ui
    Private ReadOnly Jobs As New Concurrent.BlockingCollection(Of Action)
    Private ReadOnly Timers As New List(Of Windows.Forms.Timer)
    Private Failure As Exception

    Sub New()
        Dim worker As New Thread(Sub()
                                     For Each job As Action In Jobs.GetConsumingEnumerable()
                                         job()
                                     Next
                                 End Sub)
        worker.SetApartmentState(ApartmentState.STA)
        worker.IsBackground = True
        worker.Start()
    End Sub

    ''' <summary>The program's main window, shown, and so loaded.</summary>
    Function Main() As Form1
        Dim f As Form1 = Global.LordaRix.My.MyProject.Forms.Form1
        f.Show()
        Return f
    End Function

    Sub Run(test As Action)
        Dim done As New ManualResetEventSlim()
        Failure = Nothing
        Dim dir As String = Path.Combine(Path.GetTempPath(), "LordaRix.Tests", Guid.NewGuid().ToString("N"))
        Jobs.Add(Sub()
                     Try
                         For Each name As String In {"data", "dat"}
                             FileIO.FileSystem.CopyDirectory(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, name), Path.Combine(dir, name))
                         Next
                         Environment.CurrentDirectory = dir
                         test()
                     Catch ex As Exception
                         If Failure Is Nothing Then Failure = ex
                     Finally
                         For Each t As Windows.Forms.Timer In Timers
                             t.Dispose()
                         Next
                         Timers.Clear()
                         For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                             f.Dispose()
                         Next
                         Environment.CurrentDirectory = Path.GetTempPath()
                         Directory.Delete(dir, True)
                         done.Set()
                     End Try
                 End Sub)
        If Not done.Wait(TimeSpan.FromSeconds(60)) Then Throw New TimeoutException("a dialog was left open")
        ThrowFailure()
    End Sub

    Private Sub ThrowFailure()
        If Failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(Failure).Throw()
    End Sub

    ''' <summary>
    ''' Runs answer on each open form that fits, until stopped; a failure closes the form and is
    ''' thrown once the step that opened it returns.
    ''' </summary>
    Private Function Watch(fits As Func(Of Form, Boolean), answer As Action(Of Form)) As Windows.Forms.Timer
        Dim timer As New Windows.Forms.Timer With {.Interval = 50}
        Dim busy As Boolean
        AddHandler timer.Tick, Sub()
                                   If busy Then Return
                                   For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                       If Not f.Visible OrElse Not fits(f) Then Continue For
                                       busy = True
                                       Try
                                           answer(f)
                                       Catch ex As Exception
                                           If Failure Is Nothing Then Failure = ex
                                           f.Close()
                                       End Try
                                       busy = False
                                   Next
                               End Sub
        Timers.Add(timer)
        timer.Start()
        Return timer
    End Function

    ''' <summary>Runs open, which shows a T modally, and answer on that T, which closes it.</summary>
    Sub Modal(Of T As Form)(open As Action, answer As Action(Of T))
        Dim seen As Boolean
        Dim timer As Windows.Forms.Timer = Nothing
        timer = Watch(Function(f) TypeOf f Is T AndAlso Not seen,
                      Sub(f)
                          seen = True
                          timer.Stop()
                          answer(DirectCast(f, T))
                          If f.Visible Then Throw New InvalidOperationException(f.Name & " was left open")
                      End Sub)
        open()
        timer.Stop()
        ThrowFailure()
        Assert.True(seen, GetType(T).Name & " did not open")
    End Sub

    ''' <summary>Runs act, answers each message box it shows with result, and gives their texts.</summary>
    Function Messages(result As DialogResult, act As Action) As List(Of String)
        Dim texts As New List(Of String)
        Dim timer As Windows.Forms.Timer =
            Watch(Function(f) f.GetType().Name = "MessageBoxForm",
                  Sub(f)
                      texts.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                      f.DialogResult = result
                  End Sub)
        act()
        timer.Stop()
        ThrowFailure()
        Return texts
    End Function

    ''' <summary>Writes the lines as the program writes its files: CRLF, in the default encoding.</summary>
    Sub WriteLines(sPath As String, ParamArray lines As String())
        File.WriteAllText(sPath, String.Join(vbCrLf, lines) & vbCrLf, Text.Encoding.Default)
    End Sub

    ''' <summary>The file's lines, read as the program reads them.</summary>
    Function Lines(sPath As String) As String()
        Return File.ReadAllLines(sPath, Text.Encoding.Default)
    End Function
End Module
