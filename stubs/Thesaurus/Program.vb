' Stand-in for the thesaurus web site that ruigo looks words up on, which can't be reached here.
' It serves GET /content/<word> on 127.0.0.1 and the port named on its command line, from the
' UTF-8 file thesaurus.txt beside it (word, section, meaning and comma-separated synonyms, split
' by tabs), in the page shape that ruigo's GetRuigo cuts up.
Imports System.IO
Imports System.Net
Imports System.Text

Public Module Program

    ''' <summary>Each section's marker title, by the class prefix of its table cells.</summary>
    Private ReadOnly Sections As New Dictionary(Of String, String) From {
        {"nwnts", "日本語WordNet(類語)"},
        {"wrugj", "Weblio類語辞書"}}

    Sub Main(args As String())
        Dim listener As New HttpListener()
        listener.Prefixes.Add("http://127.0.0.1:" & args(0) & "/")
        listener.Start()
        Console.WriteLine("Thesaurus stand-in on http://127.0.0.1:" & args(0) & "/content/")
        Do
            Dim context As HttpListenerContext = listener.GetContext()
            Dim sPath As String = context.Request.Url.AbsolutePath
            If sPath.StartsWith("/content/") Then
                Dim page As Byte() = Encoding.UTF8.GetBytes(RenderPage(Uri.UnescapeDataString(sPath.Substring(9))))
                context.Response.ContentType = "text/html; charset=utf-8"
                context.Response.OutputStream.Write(page, 0, page.Length)
            Else
                context.Response.StatusCode = 404
            End If
            context.Response.Close()
        Loop
    End Sub

    ''' <summary>
    ''' One section a class prefix that holds the word, each a table of rows: a meaning cell, then
    ''' a synonyms cell with one li a synonym. The tables have no line breaks inside, since the
    ''' synonym text runs up to the next row.
    ''' </summary>
    Function RenderPage(word As String) As String
        Dim entries As String()() = File.ReadAllLines(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "thesaurus.txt"), Encoding.UTF8) _
            .Select(Function(line) line.Split(ControlChars.Tab)).Where(Function(f) f.Length = 4 AndAlso f(0) = word).ToArray()
        Dim page As New StringBuilder("<html><body>" & vbLf)
        For Each section As KeyValuePair(Of String, String) In Sections
            Dim rows As String()() = entries.Where(Function(f) f(1) = section.Key).ToArray()
            If rows.Length = 0 Then Continue For
            page.Append("<!--開始 " & section.Value & "-->" & vbLf & "<table>")
            For Each f As String() In rows
                page.Append("<tr><td class=" & section.Key & "L>" & f(2) & "</td><td class=" & section.Key & "R><ul>")
                For Each synonym As String In f(3).Split(","c)
                    page.Append("<li>" & synonym & "</li>")
                Next
                page.Append("</ul></td></tr>")
            Next
            page.Append("</table>" & vbLf & "<!--終了 " & section.Value & "-->" & vbLf)
        Next
        Return page.Append("</body></html>" & vbLf).ToString()
    End Function

End Module
