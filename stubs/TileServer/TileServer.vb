' Stand-in for the map tile servers (OpenStreetMap, 地理院地図), which can't be reached from here.
' GET of any path ending in /{z}/{x}/{y}.png or .jpg answers a plain 256x256 tile with z/x/y written
' on it, in the format asked for; a path without z/x/y, or x or y outside 0 ... 2^z - 1, answers 404.
' Its prefix http://*:PORT/ answers proxy-form requests too, so http_proxy=http://127.0.0.1:PORT
' routes the program's fixed http sources to it. Usage: mono TileServer.exe PORT
Public Module TileServer

    Public Sub Main(ByVal args As String())
        Serve(CInt(args(0)))
    End Sub

    Public Sub Serve(ByVal port As Integer)
        Dim listener As New HttpListener()
        listener.Prefixes.Add("http://*:" & port & "/")
        listener.Start()
        Do
            Answer(listener.GetContext())
        Loop
    End Sub

    Private Sub Answer(ByVal context As HttpListenerContext)
        Dim m As Match = Regex.Match(context.Request.Url.AbsolutePath, "/(\d{1,2})/(\d{1,9})/(\d{1,9})\.(png|jpg)$")
        If Not m.Success OrElse CInt(m.Groups(2).Value) >= 2 ^ CInt(m.Groups(1).Value) OrElse CInt(m.Groups(3).Value) >= 2 ^ CInt(m.Groups(1).Value) Then
            context.Response.StatusCode = 404
        Else
            Dim tile As New Bitmap(256, 256)
            Dim g As Graphics = Graphics.FromImage(tile)
            g.Clear(Color.White)
            g.DrawString(m.Groups(1).Value & "/" & m.Groups(2).Value & "/" & m.Groups(3).Value, SystemFonts.DefaultFont, Brushes.Black, 10, 10)
            g.Dispose()
            Dim image As New MemoryStream()
            tile.Save(image, If(m.Groups(4).Value = "png", ImageFormat.Png, ImageFormat.Jpeg))
            tile.Dispose()
            context.Response.ContentType = "image/" & If(m.Groups(4).Value = "png", "png", "jpeg")
            context.Response.OutputStream.Write(image.ToArray(), 0, CInt(image.Length))
        End If
        context.Response.Close()
    End Sub
End Module
