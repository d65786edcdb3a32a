Public Class SettringTests

    Private Shared Function Boxes(s As Settring) As Boolean()
        Return {s.chkShowRuler.Checked, s.chkShowLineNum.Checked, s.chkDrawEof.Checked, s.chkDrawEol.Checked, s.chkDrawFullSpace.Checked,
                s.chkDrawSpace.Checked, s.chkDrawTab.Checked, s.chkTopMost.Checked, s.chkAllowDrop.Checked}
    End Function

    Private Shared Function Stored() As String()
        With Global.LordaRix.My.Settings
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

    <Fact>
    Sub SaveStoresEachBoxAndTheFont()
        Run(Sub()
                Assert.Equal({True, False, True, False, True, False, True, True, False}, Flip(Function(s) s.cmdSave))
                Dim font As String = Global.LordaRix.My.Settings.Font.Name & ",14"
                Global.LordaRix.My.Settings.Reload()
                Assert.Equal({"False", "True", "False", "True", "False", "True", "False", "False", "True", font, "<br>"}, Stored())
            End Sub)
    End Sub

    <Fact>
    Sub CancelStoresNothing()
        Run(Sub()
                Flip(Function(s) s.cmdCancel)
                Assert.Equal({"True", "False", "True", "False", "True", "False", "True", "True", "False", Global.LordaRix.My.Settings.Font.Name & ",14", "<br />"}, Stored())
            End Sub)
    End Sub

End Class
