''' <summary>
''' Tests the main window's thesaurus command against a thesaurus server that runs in this process
''' and is started once, on first use of the shared Url. LookUp points the RuigoURL setting at that
''' server, fills Form1's editor and selects a word, and opens the ruigo dialog modally. It records
''' each grid row as "flag:word" and then hands the dialog to the test's answer. One test picks a
''' heading row and then a word row; the other closes the dialog without a choice.
''' </summary>
Public Class RuigoTests

    ''' <summary>The thesaurus stand-in's address, started once on a free loopback port.</summary>
    Private Shared ReadOnly Url As String = StartThesaurus()

    Private Shared Function StartThesaurus() As String
        ' Binding to port 0 lets the OS pick a free port; the probe is stopped at once so the
        ' thesaurus server can bind that same port.
        Dim probe As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        probe.Start()
        Dim port As Integer = CType(probe.LocalEndpoint, Net.IPEndPoint).Port
        probe.Stop()
        ' A background thread keeps the server loop from holding the test process open after the
        ' tests end.
        Dim server As New Threading.Thread(Sub() Thesaurus.Program.Main({port.ToString()})) With {.IsBackground = True}
        server.Start()
        ' Polls up to 50 times, 100 ms apart (about 5 s), until a connection succeeds; if none
        ' does, the URL is still returned.
        For i As Integer = 1 To 50
            Try
                Using client As New Net.Sockets.TcpClient("127.0.0.1", port)
                End Using
                Exit For
            Catch ex As Net.Sockets.SocketException
                Threading.Thread.Sleep(100)
            End Try
        Next
        Return "http://127.0.0.1:" & port & "/content/"
    End Function

    ''' <summary>Selects word in Form1's editor, runs the thesaurus command and answers ruigo.</summary>
    Private Shared Function LookUp(f As Form1, text As String, word As String, answer As Action(Of ruigo)) As List(Of String)
        ' Set before the menu click so the command reads this server's address.
        Global.LordaRix.My.Settings("RuigoURL") = Url
        f.txtBody.Text = text
        ' Selects the first occurrence, so word is expected to appear in text.
        f.txtBody.Select(text.IndexOf(word), word.Length)
        Dim rows As New List(Of String)
        Modal(Of ruigo)(Sub() f.mnuRuigo.PerformClick(),
                        Sub(r)
                            For Each row As DataGridViewRow In r.gridViewRuigo.Rows
                                ' Rows are read before answer runs, so they reflect the list as
                                ' first shown.
                                rows.Add(CStr(row.Cells("フラグ").Value) & ":" & CStr(row.Cells("類語").Value))
                            Next
                            answer(r)
                        End Sub)
        Return rows
    End Function

    <Fact>
    Sub ChoosingASynonymReplacesTheSelection()
        Run(Sub()
                Dim f As Form1 = Main()
                Dim rows As List(Of String) = LookUp(f, "明日の天気は晴れ", "天気",
                    Sub(r)
                        Dim choose = Sub(i As Integer)
                                         r.gridViewRuigo.CurrentCell = r.gridViewRuigo.Rows(i).Cells("類語")
                                         r.cmdSelect.PerformClick()
                                     End Sub
                        ' Row 0 is a "0:" heading; choosing it must leave the dialog open, which
                        ' the next assert checks.
                        choose(0)
                        Assert.True(r.Visible)
                        choose(6)
                    End Sub)
                Assert.Equal({"0:<<-- 大気の状態 -->>", "1:　天候", "1:　気象", "1:　空模様",
                              "0:<<-- 空の様子 -->>", "1:　天候", "1:　日和",
                              "0:<<-- 晴れていること -->>", "1:　好天", "1:　晴天"}, rows)
                Assert.Equal("明日の日和は晴れ", f.txtBody.Text)
            End Sub)
    End Sub

    <Fact>
    Sub ClosingWithoutAChoiceLeavesTheText()
        Run(Sub()
                Dim f As Form1 = Main()
                Dim rows As List(Of String) = LookUp(f, "明日の天気は晴れ", "晴れ", Sub(r) r.cmdClose.PerformClick())
                Assert.Empty(rows)
                Assert.Equal("明日の天気は晴れ", f.txtBody.Text)
            End Sub)
    End Sub

End Class
