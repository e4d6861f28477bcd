' Stand-in for the web servers that can't be had here, on a loopback port:
' - the licence server (product and trial): it refuses every request, answering INVALID;
' - the finance site's detail page (the previous close) and history page (20 days of open, high, low,
'   close and volume), built from <code>.csv in the data folder: date,open,high,low,close,volume a line,
'   newest first. A code without data gets a page with nothing to match;
' - the IPO listing page, in Shift_JIS, built from ipo.csv in the data folder: code,listing date a line.
' Usage: mono Sites.exe <port> <data folder>
Module Sites
    Sub Main(args As String())
        Dim listener As New HttpListener()
        listener.Prefixes.Add("http://127.0.0.1:" & args(0) & "/")
        listener.Start()
        Console.WriteLine("listening on http://127.0.0.1:" & args(0) & "/")
        Do
            Dim context = listener.GetContext()
            Dim path = context.Request.Url.AbsolutePath
            Dim ipo = path = "/sw2/ipo.aspx"
            Dim encoding = If(ipo, Text.Encoding.GetEncoding("shift_jis"), Text.Encoding.UTF8)
            Dim body = encoding.GetBytes(If(ipo, IpoPage(args(1)), Page(path, context.Request.QueryString("code"), args(1))))
            context.Response.ContentType = "text/html; charset=" & encoding.WebName
            context.Response.OutputStream.Write(body, 0, body.Length)
            context.Response.Close()
        Loop
    End Sub

    Private Function Page(path As String, code As String, folder As String) As String
        If Not path.StartsWith("/stocks/") Then Return "INVALID"
        Dim file = IO.Path.Combine(folder, code & ".csv")
        Dim days = If(IO.File.Exists(file), IO.File.ReadAllLines(file).Where(Function(l) l.Trim() <> "").Select(Function(l) l.Split(","c)).ToArray(), {})
        Dim html As New StringBuilder("<html><body>" & vbLf)
        If days.Length = 0 Then
        ElseIf path.StartsWith("/stocks/detail/") Then
            ' The newest day's close is the previous close before the session opens.
            html.Append("<dd class=""ymuiEditLink mar0""><strong>" & days(0)(4) & "</strong><span class=""date yjSt"">(" & Date.Parse(days(0)(0)).ToString("MM/dd") & ")</span></dd>" & vbLf)
        Else
            For Each row In days.Take(20)
                html.Append("<tr><th scope=""row"" class=""UV2ePijJ _1whprju-"">" & Date.Parse(row(0)).ToString("yyyy年M月d日") & "</th>")
                ' Open, high, low, close, volume and the adjusted close, in the page's order.
                For Each value In {row(1), row(2), row(3), row(4), row(5), row(4)}
                    html.Append("<td><span><span><span class=""_3rXWJKZF"">" & value & "</span></span></span></td>")
                Next
                html.Append("</tr>" & vbLf)
            Next
        End If
        Return html.Append("</body></html>").ToString()
    End Function

    ' A row a listing: the link to its detail page, five further cells a line each, then the listing
    ' date as M/d.
    Private Function IpoPage(folder As String) As String
        Dim file = IO.Path.Combine(folder, "ipo.csv")
        Dim listings = If(IO.File.Exists(file), IO.File.ReadAllLines(file).Where(Function(l) l.Trim() <> "").Select(Function(l) l.Split(","c)).ToArray(), {})
        Dim html As New StringBuilder("<html><body><table>" & vbLf)
        For Each listing In listings
            html.Append("<tr>" & vbLf & "<td><a href=""./ipoDetail.aspx?code=" & listing(0) & "&amp;page="">" & listing(0) & "</a></td>" & vbLf)
            html.Append(String.Concat(Enumerable.Repeat("<td></td>" & vbLf, 5)))
            html.Append("<td>" & Date.Parse(listing(1)).ToString("M/d", Globalization.CultureInfo.InvariantCulture) & "</td>" & vbLf & "</tr>" & vbLf)
        Next
        Return html.Append("</table></body></html>").ToString()
    End Function
End Module
