' STAND-IN SERVER, not the real hosts: WinWeb reaches it through http_proxy, so no URL in the code
' changes. It answers gdata.youtube.com's video search from catalogue.txt, www.youtube.com/v/ID
' with bytes made from that catalogue entry, and weather.yahoo.com's Colombo page (and the icon
' that page names) from weather.txt; anything else gets 404. Run: mono StandInServer.exe PORT
Imports System.Collections.Generic
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports <xmlns="http://www.w3.org/2005/Atom">
Imports <xmlns:media="http://search.yahoo.com/mrss/">

Public Module StandInServer

    Private Const WeatherPage As String = "<html><body>" &
        "<div class=""yw-cond"">{condition}</div><div class=""yw-temp"">{temperature}&#176;</div>" &
        "<p>Current conditions as of {time} LKT</p><div style=""background:url('{icon}')""></div>" &
        "<p>High: {high}&#176; Low: {low}&#176;</p><dl>" &
        "<dt>Feels Like:</dt><dd>{feelslike}&deg;F</dd>" &
        "<dt>Barometer:</dt><dd style=""color:#333;"">{barometer}</dd>" &
        "<dt>Humidity:</dt><dd>{humidity}%</dd>" &
        "<dt>Visibility:</dt><dd>{visibility} mi</dd>" &
        "<dt>Dewpoint:</dt><dd>{dewpoint}&#176;F</dd>" &
        "<dt>Wind:</dt><dd>{winddirection} {windspeed} mph</dd>" &
        "<dt>Sunrise:</dt><dd>{sunrise}</dd><dt>Sunset:</dt><dd>{sunset}</dd></dl></body></html>"

    Public Sub Main(ByVal args() As String)
        Dim listener As New TcpListener(IPAddress.Loopback, CInt(args(0)))
        listener.Start()
        Serve(listener, AppDomain.CurrentDomain.BaseDirectory)
    End Sub

    ''' <summary>
    ''' Answers the listener's connections one at a time, from the data files in folder, until the
    ''' listener is stopped.
    ''' </summary>
    Public Sub Serve(ByVal listener As TcpListener, ByVal folder As String)
        Do
            Using client As TcpClient = listener.AcceptTcpClient()
                Try
                    Answer(client.GetStream(), folder)
                Catch ex As IOException
                End Try
            End Using
        Loop
    End Sub

    ''' <summary>
    ''' Unlike an ordinary web server, this answers a single request per connection over HTTP/1.0
    ''' and then closes, with no keep-alive.
    ''' </summary>
    Private Sub Answer(ByVal stream As NetworkStream, ByVal folder As String)
        Dim reader As New StreamReader(stream, Encoding.ASCII)
        Dim url As New Uri(reader.ReadLine().Split(" "c)(1))
        Do Until String.IsNullOrEmpty(reader.ReadLine())
        Loop
        Dim type As String = "text/html"
        Dim body As Byte() = Find(url, folder, type)
        Dim status As String = "200 OK"
        If body Is Nothing Then
            status = "404 Not Found"
            body = Encoding.ASCII.GetBytes("Not Found")
        End If
        Dim head As Byte() = Encoding.ASCII.GetBytes("HTTP/1.0 " & status & vbCrLf & "Content-Type: " & type & vbCrLf &
            "Content-Length: " & body.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
        stream.Write(head, 0, head.Length)
        stream.Write(body, 0, body.Length)
    End Sub

    Private Function Find(ByVal url As Uri, ByVal folder As String, ByRef type As String) As Byte()
        Dim catalogue As String()() = ReadLines(Path.Combine(folder, "catalogue.txt")).Select(Function(l) l.Split(ControlChars.Tab)).ToArray()
        Dim weather As New Dictionary(Of String, String)
        For Each line As String In ReadLines(Path.Combine(folder, "weather.txt"))
            weather(line.Substring(0, line.IndexOf("="c))) = line.Substring(line.IndexOf("="c) + 1)
        Next
        Dim place As String = url.Host & url.AbsolutePath

        If place = "gdata.youtube.com/feeds/api/videos" Then
            type = "application/atom+xml"
            Return Encoding.UTF8.GetBytes(Feed(Query(url), catalogue).ToString())
        ElseIf place.StartsWith("www.youtube.com/v/") Then
            Dim video = catalogue.FirstOrDefault(Function(v) "www.youtube.com/v/" & v(0) = place)
            type = "video/x-flv"
            ' A real video page gives binary video. This one gives the text "FLV " followed by the
            ' catalogue entry's tab-joined fields, so a download is a small text file whose bytes
            ' a test can compare.
            If video IsNot Nothing Then Return Encoding.UTF8.GetBytes("FLV " & String.Join(ControlChars.Tab, video))
        ElseIf place = "weather.yahoo.com/sri-lanka/western/colombo-2189783/" AndAlso weather.Count > 0 Then
            Dim page As String = WeatherPage
            For Each pair In weather
                page = page.Replace("{" & pair.Key & "}", pair.Value)
            Next
            Return Encoding.UTF8.GetBytes(page)
        ElseIf weather.ContainsKey("icon") AndAlso url.AbsoluteUri = weather("icon") Then
            type = "image/png"
            Return File.ReadAllBytes(Path.Combine(folder, "weather.png"))
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' The entries whose title or keywords hold every word of vq, from start-index, at most
    ''' max-results, as the video feed gave them.
    ''' </summary>
    Private Function Feed(ByVal query As Dictionary(Of String, String), ByVal catalogue As String()()) As XElement
        ' Unlike a real search, matching here is plain case-insensitive substring containment of
        ' every word in the title and keywords. There is no ranking, and paging follows the file's
        ' order.
        Dim words = query("vq").Split("+"c).Where(Function(w) w <> "").Select(Function(w) Uri.UnescapeDataString(w).ToLowerInvariant())
        Dim found = catalogue.Where(Function(v) words.All(Function(w) (v(1) & " " & v(2)).ToLowerInvariant().Contains(w))).
            Skip(CInt(query("start-index")) - 1).Take(CInt(query("max-results")))
        Return <feed>
                   <title type="text">YouTube Videos matching query: <%= query("vq") %></title>
                   <%= From v In found Select
                       <entry>
                           <id>http://gdata.youtube.com/feeds/api/videos/<%= v(0) %></id>
                           <title type="text"><%= v(1) %></title>
                           <media:group>
                               <media:description type="plain"><%= v(4) %></media:description>
                               <media:keywords><%= v(2) %></media:keywords>
                               <media:category><%= v(3) %></media:category>
                               <media:title type="plain"><%= v(1) %></media:title>
                               <media:content url=<%= "http://www.youtube.com/v/" & v(0) & "?f=videos&app=youtube_gdata" %> type="application/x-shockwave-flash"/>
                               <media:player url=<%= "http://www.youtube.com/watch?v=" & v(0) %>/>
                           </media:group>
                       </entry> %>
               </feed>
    End Function

    Private Function Query(ByVal url As Uri) As Dictionary(Of String, String)
        Dim pairs As New Dictionary(Of String, String)
        For Each pair As String In url.Query.TrimStart("?"c).Split("&"c)
            pairs(pair.Split("="c)(0)) = pair.Substring(pair.IndexOf("="c) + 1)
        Next
        Return pairs
    End Function

    Private Function ReadLines(ByVal file As String) As String()
        If Not IO.File.Exists(file) Then Return New String() {}
        Return IO.File.ReadAllLines(file).Where(Function(l) l <> "").ToArray()
    End Function
End Module
