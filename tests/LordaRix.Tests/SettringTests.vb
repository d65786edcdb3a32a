''' <summary>
''' Tests the editor settings dialog. Flip seeds My.Settings with known values, opens Settring from
''' Form1 and records the boxes it shows. It then inverts every box, changes the newline text and
''' presses the given button. Save is checked across two starts of LordaRix.exe, each in its own
''' AppDomain: the first runs Flip with Save, the second reads the stored settings back. Each job is
''' armed through OnceShown and returns its result or error text through domain data. Cancel is
''' checked in this process by reading the settings right after Flip.
''' </summary>
Public Class SettringTests

    ''' <summary>
    ''' Same order as the first nine entries of Stored, so the two arrays line up.
    ''' </summary>
    Private Shared Function Boxes(s As Settring) As Boolean()
        Return {s.chkShowRuler.Checked, s.chkShowLineNum.Checked, s.chkDrawEof.Checked, s.chkDrawEol.Checked, s.chkDrawFullSpace.Checked,
                s.chkDrawSpace.Checked, s.chkDrawTab.Checked, s.chkTopMost.Checked, s.chkAllowDrop.Checked}
    End Function

    Private Shared Function Stored() As String()
        With Global.LordaRix.My.Settings
            ' TopMost and AllowDrop are already strings; the Boolean settings turn into "True" or
            ' "False" through CStr, and the font becomes "name,size", for example ",14".
            Return {CStr(.ShowRuler), CStr(.ShowLineNum), CStr(.DrawEof), CStr(.DrawEol), CStr(.DrawFullSpace), CStr(.DrawSpace), CStr(.DrawTab),
                    .TopMost, .AllowDrop, .Font.Name & "," & .Font.Size, .NewLineChr}
        End With
    End Function

    ''' <summary>Opens Settring from Form1 over stored values, ticks every box the other way, then answers with button.</summary>
    Private Shared Function Flip(button As Func(Of Settring, Button)) As Boolean()
        With Global.LordaRix.My.Settings
            .ShowRuler = True : .ShowLineNum = False : .DrawEof = True : .DrawEol = False : .DrawFullSpace = True
            .DrawSpace = False : .DrawTab = True : .TopMost = "True" : .AllowDrop = "False"
            .Font = New Font(FontFamily.GenericSansSerif, 14) : .NewLineChr = "<br />"
        End With
        Dim shown As Boolean() = Nothing
        Dim f As Form1 = Main()
        Modal(Of Settring)(AddressOf f.mnuEditorSetting.PerformClick,
                           Sub(s)
                               shown = Boxes(s)
                               ' The dialog shows the size with its unit, for example "14Point",
                               ' unlike Stored's plain "14".
                               Assert.Equal(Global.LordaRix.My.Settings.Font.Name & ",14Point", s.txtFont.Text)
                               Assert.Equal("<br />", s.txtNewLine.Text)
                               For Each box As CheckBox In {s.chkShowRuler, s.chkShowLineNum, s.chkDrawEof, s.chkDrawEol, s.chkDrawFullSpace, s.chkDrawSpace, s.chkDrawTab, s.chkTopMost, s.chkAllowDrop}
                                   box.Checked = Not box.Checked
                               Next
                               s.txtNewLine.Text = "<br>"
                               button(s).PerformClick()
                           End Sub)
        Return shown
    End Function

    ''' <summary>
    ''' Starts LordaRix.exe in a domain of its own, with its own LordaRix.exe.config, which the test host does not
    ''' read, and its user.config; job, run in that domain first, arms a step through OnceShown. Gives the step's result.
    ''' </summary>
    Private Shared Function Start(job As CrossAppDomainDelegate) As String()
        Dim exe As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "LordaRix.exe")
        ' ApplicationBase is this folder so the exe's assemblies resolve; ConfigurationFile gives
        ' that domain its own settings file.
        Dim d As AppDomain = AppDomain.CreateDomain("LordaRix.exe", Nothing,
                                                    New AppDomainSetup With {.ApplicationBase = AppDomain.CurrentDomain.BaseDirectory, .ConfigurationFile = exe & ".config"})
        Try
            ' The job runs before ExecuteAssembly on this same thread, so its Idle handler is in
            ' place when the program's message loop starts.
            d.DoCallBack(job)
            d.ExecuteAssembly(exe)
            ' The error crosses domains only as text, so it is rethrown as a plain Exception.
            If d.GetData("error") IsNot Nothing Then Throw New Exception(CStr(d.GetData("error")))
            Return DirectCast(d.GetData("result"), String())
        Finally
            ' Unloading in Finally discards the domain even when the job failed.
            AppDomain.Unload(d)
        End Try
    End Function

    ''' <summary>
    ''' Once the start's message loop first idles, with Form1 shown and loaded, runs job there, keeps the result, and closes
    ''' Form1, which ends the start.
    ''' </summary>
    Private Shared Sub OnceShown(job As Func(Of String()))
        Dim idle As EventHandler = Nothing
        ' The handler removes itself first, so it runs only on the first idle; idle is declared
        ' beforehand so the lambda can refer to itself.
        idle = Sub()
                   RemoveHandler Application.Idle, idle
                   Try
                       AppDomain.CurrentDomain.SetData("result", job())
                   Catch ex As Exception
                       AppDomain.CurrentDomain.SetData("error", ex.ToString())
                   End Try
                   ' Closing Form1 ends the message loop, which lets ExecuteAssembly return.
                   Application.OpenForms.OfType(Of Form1).Single().Close()
               End Sub
        AddHandler Application.Idle, idle
    End Sub

    Private Shared Sub SaveAtStart()
        ' The Booleans are turned into strings because the result must cross domains as a
        ' String().
        OnceShown(Function() Array.ConvertAll(Flip(Function(s) s.cmdSave), Function(b) CStr(b)))
    End Sub

    Private Shared Sub ReadAtStart()
        OnceShown(Function() Stored())
    End Sub

    <Fact>
    Sub SaveStoresEachBoxAndTheFontForTheNextStart()
        Run(Sub()
                ' The first start reports the seeded values the dialog showed.
                Assert.Equal({"True", "False", "True", "False", "True", "False", "True", "True", "False"}, Start(AddressOf SaveAtStart))
                ' The second start reads every box inverted, the font unchanged and the newline
                ' "<br>", proving Save stored them.
                Assert.Equal({"False", "True", "False", "True", "False", "True", "False", "False", "True", FontFamily.GenericSansSerif.Name & ",14", "<br>"},
                             Start(AddressOf ReadAtStart))
            End Sub)
    End Sub

    <Fact>
    Sub CancelStoresNothing()
        Run(Sub()
                ' Cancel after inverting must leave the values seeded by Flip.
                Flip(Function(s) s.cmdCancel)
                Assert.Equal({"True", "False", "True", "False", "True", "False", "True", "True", "False", Global.LordaRix.My.Settings.Font.Name & ",14", "<br />"}, Stored())
            End Sub)
    End Sub

End Class
