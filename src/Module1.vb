' Shared state and helpers for a blog-building tool. Public fields pass settings, dialog results
' and per-blog values between forms, and the functions edit strings, maintain comma-keyed list
' files and fill HTML templates. Each Set*Html function takes a template string and returns it
' with one family of <%...%> placeholders replaced, reading per-blog files under
' .\data\blogsdata\<blog name>. SetSiteMainHtml calls GetBlogIni itself before reading the ini_
' fields that call fills. List files are read with the system default encoding and rewritten whole
' in shift_jis. GetWeb and TagTrim are used by the ruigo form to fetch and strip a synonym page.
Imports System.IO
Imports System.IO.Path
Module Module1

    Public TreePath As String
    Public MenuType As String
    Public AutoSave As Boolean

    ''' <summary>
    ''' These relative paths resolve against the process's current working directory, which need not
    ''' be the executable's folder.
    ''' </summary>
    Public KijiDataPath As String = ".\一覧"
    Public DataPath As String = ".\dat"
    Public tblFileIchiran As New DataTable
    Public iSaveRow As Integer 'もし9999を超えること無ければInteger
    ''' <summary>
    ''' SetLastHtml stops once the list index exceeds this value, so the default 3 writes up to four
    ''' recent entries (indices 0 to 3).
    ''' </summary>
    Public iLastestCount As Integer = 3

    Public KanryoFolder As String = ".\一覧\完了"


    ''' <summary>
    ''' Holds the word to look up when the ruigo form opens, and the chosen synonym after a
    ''' selection there.
    ''' </summary>
    Public sRuigoWord As String
    ''' <summary>
    ''' The ruigo form uses these to position itself beside the mouse.
    ''' </summary>
    Public iMousePosX As Integer
    Public iMousePosY As Integer
    Public bOkCancel As Boolean

    Public bsKensakuWord As String

    Public sEditBlogName As String
    Public Pub_sBlogName As String
    Public sImageFileName As String
    Public sImageFileName_s As String

    ''' <summary>
    ''' Filled by GetBlogIni; a key missing from the file leaves whatever value an earlier call
    ''' stored.
    ''' </summary>
    Public ini_Title As String
    Public ini_1line As String
    Public ini_FtpHost As String
    Public ini_FtpUser As String
    Public ini_FtpPass As String
    Public ini_Cont As String
    Public ini_Copyright As String

    ''' <summary>
    ''' Returns the text between the first sFrom and the next sTo after it, or "" when sFrom is
    ''' absent. InStr is 1-based, so s11 + length - 1 is the 0-based start; for "[", "]", "x[ab]y"
    ''' s11 is 2 and s12 is 5, giving Substring(2, 2) = "ab". If sTo is missing, s12 is 0, the
    ''' negative length throws and the Catch returns "".
    ''' </summary>
    Function FindChr(ByVal sFrom As String, ByVal sTo As String, ByVal sData As String)
        Dim sSave As Object = ""
        Dim s11 As Integer
        Try
            s11 = InStr(sData, sFrom)
            If s11 > 0 Then
                Dim s12 As Integer = InStr(s11 + sFrom.Length, sData, sTo)
                sSave = sData.Substring(s11 + sFrom.Length - 1, s12 - s11 - sFrom.Length)
            End If
        Catch
            sSave = ""
        End Try
        Return sSave
    End Function

    ''' <summary>
    ''' Inserts sInsData directly after the first sFrom. For sFrom "&lt;b&gt;" found at 1-based
    ''' position 3 the index is 3 + 3 - 1 = 5, just past "&gt;". Without a match the input comes
    ''' back unchanged.
    ''' </summary>
    Function InsChr(ByVal sFrom As String, ByVal sInsData As String, sData As String)
        Dim sSave As Object = sData
        Dim s1 As Integer
        s1 = InStr(sData, sFrom)
        If s1 > 0 Then
            sSave = (sData.Insert(s1 + sFrom.Length - 1, sInsData))
        End If
        Return sSave
    End Function

    ''' <summary>
    ''' Empties the text between the first sFrom and the following sTo but keeps both delimiters.
    ''' For "&lt;", "&gt;", "a&lt;b&gt;c": s11 is 2, s12 is 4, and Remove(2, 1) gives "a&lt;&gt;c".
    ''' If sTo is not found, the negative count throws and the original string is returned.
    ''' </summary>
    Function DelChr(ByVal sFrom As String, ByVal sTo As String, ByVal sData As String)
        Dim sSave As Object
        Try
            sSave = sData
            Dim s11 As Integer = InStr(sData, sFrom)
            If s11 > 0 Then
                Dim s12 As Integer = InStr(s11 + sFrom.Length - 1, sData, sTo)
                sSave = sData.Remove(s11 + sFrom.Length - 1, s12 - s11 - sFrom.Length)
            End If
            Return sSave
        Catch
            Return sData
        End Try
    End Function

    ''' <summary>
    ''' Moves sInsData to the first line. Every existing line equal to it is dropped, the other
    ''' lines keep their order, and the file is created if it does not exist.
    ''' </summary>
    Sub FileInsertRowTop(ByVal sInsData As String, ByVal sFilePath As String)
        Dim WriteStr As String = ""
        If File.Exists(sFilePath) Then
            Dim readData As New System.IO.StreamReader(sFilePath, System.Text.Encoding.Default)
            Do Until readData.Peek() < 0
                Dim stReadLine As String = readData.ReadLine()
                If stReadLine <> sInsData Then
                    WriteStr = WriteStr + stReadLine + ControlChars.NewLine
                End If
            Loop
            readData.Close()
        End If
        WriteStr = sInsData + ControlChars.NewLine + WriteStr
        ' The file is read with the default code page but always rewritten whole in shift_jis.
        Dim writeData As New System.IO.StreamWriter(sFilePath, False, System.Text.Encoding.GetEncoding("shift_jis"))
        writeData.Write(WriteStr)
        writeData.Close()

    End Sub

    ''' <summary>
    ''' Removes every line whose first comma field equals sDelData; a missing file is left missing.
    ''' </summary>
    Sub FileDelRow(ByVal sDelData As String, ByVal sFilePath As String)
        Dim WriteStr As String = ""
        If File.Exists(sFilePath) Then

            Dim readData As New System.IO.StreamReader(sFilePath, System.Text.Encoding.Default)
            Do Until readData.Peek() < 0
                Dim stReadLine As String = readData.ReadLine()
                Dim sKey() As String = stReadLine.Split(New Char() {","c})
                If sKey(0) <> sDelData Then
                    WriteStr = WriteStr + stReadLine + ControlChars.NewLine
                End If
            Loop
            readData.Close()
            Dim writeData As New System.IO.StreamWriter(sFilePath, False, System.Text.Encoding.GetEncoding("shift_jis"))
            writeData.Write(WriteStr)
            writeData.Close()
        End If
    End Sub

    ''' <summary>
    ''' Upserts by the first comma field. Each line whose key matches the key of sUpdata is replaced
    ''' with sUpdata; if none match, sUpdata is prepended. Nothing is written when the file does not
    ''' exist.
    ''' </summary>
    Sub ListUpdate(ByVal sUpdata As String, ByVal sFilePath As String)
        Dim WriteStr As String = ""
        Dim sKey() As String = sUpdata.Split(New Char() {","c})

        If File.Exists(sFilePath) Then
            Dim readData As New System.IO.StreamReader(sFilePath, System.Text.Encoding.Default)
            Dim bFlg As Boolean = False
            Do Until readData.Peek() < 0
                Dim stReadLine As String = readData.ReadLine()
                Dim sKey2() As String = stReadLine.Split(New Char() {","c})
                If sKey2(0) <> sKey(0) Then
                    WriteStr = WriteStr + stReadLine + ControlChars.NewLine
                Else
                    bFlg = True
                    WriteStr = WriteStr + sUpdata + ControlChars.NewLine
                End If
            Loop

            If bFlg = False Then
                WriteStr = sUpdata + ControlChars.NewLine + WriteStr
            End If

            readData.Close()

            Dim writeData As New System.IO.StreamWriter(sFilePath, False, System.Text.Encoding.GetEncoding("shift_jis"))
            writeData.Write(WriteStr)
            writeData.Close()
        End If

    End Sub


    ''' <summary>
    ''' Reads "key;value" lines from Blogini.txt into the ini_ fields and ignores unknown keys. The
    ''' first blank line ends the header: ReadToEnd puts everything after it into ini_Cont, which
    ''' also ends the loop.
    ''' </summary>
    Sub GetBlogIni(sBlogName As String)

        Dim sIniPath As String = ".\data\blogsdata\" & sBlogName & "\Blogini.txt"


        Dim readData As New System.IO.StreamReader(sIniPath, System.Text.Encoding.Default)

        Do Until readData.Peek() < 0

            Dim stReadLine As String = readData.ReadLine()

            If stReadLine.Trim <> "" Then
                ' Only the text between the first and second semicolons becomes the value.
                Dim StCol() As String = stReadLine.Split(New Char() {";"c})
                Select Case StCol(0)
                    Case "Title"
                        ini_Title = StCol(1)
                    Case "FtpHost"
                        ini_FtpHost = StCol(1)
                    Case "FtpUser"
                        ini_FtpUser = StCol(1)
                    Case "FtpPass"
                        ini_FtpPass = StCol(1)
                    Case "1line"
                        ini_1line = StCol(1)
                    Case "Copyright"
                        ini_Copyright = StCol(1)
                End Select
            Else
                ini_Cont = readData.ReadToEnd
            End If

        Loop
        readData.Close()

    End Sub


    Function SetSiteMainHtml(sBlogName As String, ByVal sUpdata As String)
        GetBlogIni(sBlogName)

        sUpdata = sUpdata.Replace("<%site_1line%>", ini_1line)
        sUpdata = sUpdata.Replace("<%site_title%>", ini_Title)
        'ini_cont
        sUpdata = sUpdata.Replace("<%site_cont%>", ini_Cont)
        sUpdata = sUpdata.Replace("<%Copyright%>", Module1.ini_Copyright)
        Return sUpdata
    End Function


    ''' <summary>
    ''' Each Category.txt line is "type:name:id". Type "1" becomes an h3 heading; any other type
    ''' becomes a link to category&lt;id&gt;.html labelled with the name.
    ''' </summary>
    Function SetCategoryHtml(sBlogName As String, ByVal sUpdata As String)

        Dim StrTmp As String = ""
        Dim sCatePath As String = ".\data\blogsdata\" + sBlogName & "\Category.txt"
        Dim readData As New System.IO.StreamReader(sCatePath, System.Text.Encoding.Default)

        Dim iCnt As Integer = 0
        Do Until readData.Peek() < 0
            Dim stReadLine As String = readData.ReadLine()
            Dim sKey() As String = stReadLine.Split(New Char() {":"c})
            If sKey(0) = "1" Then
                StrTmp = StrTmp + "<h3>" + sKey(1) + "</h3>" + ControlChars.NewLine
            Else
                StrTmp = StrTmp + "<a href=""../category/category" + sKey(2) + ".html"">" + sKey(1) + "</a>" + ControlChars.NewLine
            End If
        Loop
        readData.Close()

        sUpdata = sUpdata.Replace("<%category_list%>", StrTmp)
        Return sUpdata
    End Function

    ''' <summary>
    ''' Builds month archive links from entry CSV rows. Field 5 is a date like "yyyy/MM/dd", and its
    ''' characters 0-3 and 5-6 form a "yyyyMM" key; IndexOf skips duplicates. Because the keys are
    ''' fixed-width digits, Sort followed by Reverse puts the newest month first.
    ''' </summary>
    Function SetMonthHtml(sBlogName As String, ByVal sUpdata As String, ByRef sEntryListData As ArrayList)

        Dim StrTmp As String = ""

        Dim usList As New ArrayList

        For s1 As Integer = 0 To (sEntryListData.Count - 1)
            'CSV分解しなて日付取り出し
            Dim str As String = sEntryListData(s1)
            Dim sKey() As String = str.Split(New Char() {","c})

            Dim j As Integer = 0
            ' Rows marked "d" in field 1 or with an empty date are skipped. Each row needs at
            ' least six fields and a date of at least seven characters, or indexing throws to the
            ' caller.
            If sKey(5) <> "" And sKey(1) <> "d" Then
                j = usList.IndexOf(sKey(5).Substring(0, 4) & sKey(5).Substring(5, 2))
                'usListにあるか
                If j = -1 Then   '無ければ追加
                    usList.Add(sKey(5).Substring(0, 4) & sKey(5).Substring(5, 2))
                End If
            End If
        Next

        usList.Sort()
        usList.Reverse()

        For s2 As Integer = 0 To (usList.Count - 1)
            ' The yyyyMM key becomes the file name, and the label is the year, 年, the month and 月.
            StrTmp = StrTmp & "<a href=""../month/" & usList(s2).Substring(0, 4) & usList(s2).Substring(4, 2) & ".html"">" & usList(s2).Substring(0, 4) & "年" + usList(s2).Substring(4, 2) & "月" + "</a>" + ControlChars.NewLine
        Next

        sUpdata = sUpdata.Replace("<%month_list%>", StrTmp)
        Return sUpdata
    End Function

    ''' <summary>
    ''' Only rows with field 1 equal to "1" and a non-empty date are listed. Each is stored as
    ''' "date,id,title", so sorting by string orders by date and Reverse puts the newest first.
    ''' </summary>
    Function SetLastHtml(sBlogName As String, ByVal sUpdata As String, ByRef sEntryListData As ArrayList)
        Dim StrTmp As String = ""
        Dim usList As New ArrayList
        For s1 As Integer = 0 To (sEntryListData.Count - 1)
            'CSV分解しなて日付取り出し
            Dim str As String = sEntryListData(s1)
            Dim sKey() As String = str.Split(New Char() {","c})

            If sKey(5) <> "" And sKey(1) = "1" Then
                usList.Add(sKey(5) + "," + sKey(0) + "," + sKey(6))
            End If
        Next
        usList.Sort()
        usList.Reverse()
        For s2 As Integer = 0 To (usList.Count - 1)
            Dim sDataArry() As String = usList(s2).ToString.Split(New Char() {","c})
            If s2 > iLastestCount Then
                Exit For
            Else
                ' The label takes the month from date characters 5-6 and the day from 8-9, then a
                ' full-width space and a link to entry<id>.html titled with field 6.
                StrTmp = StrTmp & sDataArry(0).Substring(5, 2) + "月" + sDataArry(0).Substring(8, 2) + "日" + "　" + "<a href=""../entry/entry" & sDataArry(1) & ".html"">" & sDataArry(2) & "</a><br />" + ControlChars.NewLine
            End If
        Next
        sUpdata = sUpdata.Replace("<%lastest_list%>", "<div class=""bun"">" & StrTmp & "</div>")
        Return sUpdata
    End Function


    ''' <summary>
    ''' Each plugin*.txt in htmldata fills the placeholder named after it; for example, plugin2.txt
    ''' replaces &lt;%plugin2%&gt; with its whole content.
    ''' </summary>
    Function SetPlugInHtml(sBlogName As String, ByVal sUpdata As String)
        Dim MyFolder As String = ".\data\blogsdata\" & sBlogName & "\htmldata"
        Dim files As String() =
                Directory.GetFiles(MyFolder, "plugin*.txt", IO.SearchOption.TopDirectoryOnly)

        For Each FI As String In files

            Dim readData As New System.IO.StreamReader(FI, System.Text.Encoding.Default)
            sUpdata = sUpdata.Replace("<%" + GetFileNameWithoutExtension(FI) + "%>", readData.ReadToEnd)
            readData.Close()

        Next

        Return sUpdata
    End Function

    ''' <summary>
    ''' The first argument is opened directly as the file path. Returns the name from the first type
    ''' "2" line whose third field equals sCateID, or "" when none matches.
    ''' </summary>
    Function GetCateNameFromID(sBlogName As String, sCateID As String)
        Dim sSave As String = ""
        Using readData As New System.IO.StreamReader(sBlogName, System.Text.Encoding.Default)

            Do Until readData.Peek() < 0
                Dim stReadLine As String = readData.ReadLine()
                Dim sKey() As String = stReadLine.Split(New Char() {":"c})

                If sKey(0) = "2" AndAlso sCateID = sKey(2) Then
                    sSave = sKey(1)
                    Exit Do
                End If

            Loop
        End Using
        Return sSave

    End Function


    ''' <summary>
    ''' Strips tags one at a time. Each pass empties the first remaining &lt;...&gt; with DelChr and
    ''' deletes the resulting "&lt;&gt;", until a pass changes nothing. For example,
    ''' "a&lt;b&gt;c&lt;i&gt;d" becomes "ac&lt;i&gt;d" and then "acd". An unmatched "&lt;" stops the
    ''' loop because DelChr then returns its input unchanged.
    ''' </summary>
    Function TagTrim(ByVal sMoto As String) As String

        Dim sSave As String = sMoto
        Dim sSaveSub As String = ""

        sSaveSub = DelChr("<", ">", sSave)
        sSaveSub = sSaveSub.Replace("<>", "")
        Do While sSave <> sSaveSub
            sSave = sSaveSub
            sSaveSub = DelChr("<", ">", sSave)
            sSaveSub = sSaveSub.Replace("<>", "")
        Loop
        Return sSaveSub
    End Function

    ''' <summary>
    ''' The security protocol setting is process-wide, so it also applies to later requests made
    ''' anywhere in the program.
    ''' </summary>
    Function GetWeb(ByVal sRequestUriString As String, ByVal sUserAgent As String)

        'セキュリティプロトコルの指定
        System.Net.ServicePointManager.SecurityProtocol =
        System.Net.SecurityProtocolType.Tls Or
        System.Net.SecurityProtocolType.Tls11 Or
        System.Net.SecurityProtocolType.Tls12


        'WebRequestの作成
        Dim wReq As System.Net.HttpWebRequest =
            DirectCast(System.Net.WebRequest.Create(sRequestUriString), System.Net.HttpWebRequest)
        ' With no proxy, the request goes directly to the host.
        wReq.Proxy = Nothing

        If sUserAgent <> "" Then wReq.UserAgent = sUserAgent

        '応答を取得
        Dim wResp As System.Net.HttpWebResponse =
            DirectCast(wReq.GetResponse(), System.Net.HttpWebResponse)

        '応答データを受信するStreamを取得
        Dim enc As System.Text.Encoding = System.Text.Encoding.GetEncoding("UTF-8")
        ' The body is decoded as UTF-8 whatever charset the response declares. HTTP errors throw
        ' from GetResponse to the caller.
        Dim resStream As System.IO.Stream = wResp.GetResponseStream()
        Dim sr As System.IO.StreamReader = New System.IO.StreamReader(resStream, enc)
        '受信
        Dim sTmp As String
        sTmp = sr.ReadToEnd()
        '閉じる
        sr.Close()
        Return sTmp

    End Function

End Module
