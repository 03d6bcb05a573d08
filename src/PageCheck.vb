' Checks whether a web page answers over HTTP. GetStatusCode returns the status even when the
' server replies with an error, GetURLCheck turns any failure into False, and Main queries one
' page without the default proxy and prints the result.
Imports System.Net

Class PageCheck
    ''' <summary>
    ''' 指定されたURLのResponseStatusを返す
    ''' </summary>
    ''' <param name="url">URL</param>
    ''' <returns>HttpStatusCode</returns>
    Public Shared Function GetStatusCode(ByVal url As String) As HttpStatusCode
        Dim req As HttpWebRequest = CType(WebRequest.Create(url), HttpWebRequest)
        Dim res As HttpWebResponse = Nothing
        ' Stays at its default of 0 when no response arrives at all, which Main reports as
        ' missing.
        Dim statusCode As HttpStatusCode
        Try
            '応答を受信する
            res = CType(req.GetResponse(), HttpWebResponse)
            statusCode = res.StatusCode
        Catch ex As WebException
            ' GetResponse throws for error statuses such as 404, but the server's response is
            ' still attached here; it is Nothing when the connection itself failed.
            res = CType(ex.Response, HttpWebResponse)
            '見つからなかった時の処理をする
            If Not (res Is Nothing) Then
                statusCode = res.StatusCode
            End If
        Finally
            '閉じる
            If Not (res Is Nothing) Then
                ' Closing in Finally releases the connection on both the success and error paths.
                res.Close()
            End If
        End Try
        Return statusCode
    End Function

    Public Shared Function GetURLCheck(ByVal url As String) As Boolean
        Try
            'WebRequestの作成
            Dim req As HttpWebRequest = CType(WebRequest.Create(url), HttpWebRequest)
            'サーバーからの応答を受信するためのWebResponseを取得
            'この時点で、初めて接続が行われる
            Dim res As HttpWebResponse = CType(req.GetResponse(), HttpWebResponse)
            '閉じる
            res.Close()
            Return True
        Catch ex As Exception
            ' An error status such as 404 also lands here, so False does not tell a missing page
            ' from a network failure.
            Return False
        End Try
    End Function

    Public Shared Sub Main()
        Dim url As String = "http://www.atmarkit.co.jp/nosuchpage.html"
        '.NET 2.0以降の場合
        System.Net.WebRequest.DefaultWebProxy = Nothing
        Dim statusCode As HttpStatusCode = GetStatusCode(url)
        '見つかったかどうかを確認
        Dim iStatusCode As Integer = statusCode
        ' Codes 400 and above, client and server errors, and 0 (no response at all) are reported as missing.
        If 400 <= iStatusCode Or iStatusCode = 0 Then
            Console.WriteLine("ページは存在しないようです：" & iStatusCode)
        Else
            Console.WriteLine("ページは存在します：" & iStatusCode)
        End If
    End Sub
End Class
