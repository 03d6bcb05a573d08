<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Drives the program as a user would: each test runs on a thread of its own, so the program's
' default forms are new; meanwhile a timer answers each message box with Yes (or OK), keeping its
' text, and hands each other dialog to the test.
Module UI
    Public Texts As New List(Of String)
    Public OnDialog As Action(Of Form)
    Public ReadOnly Setting As String = Application.StartupPath & "/setting/"
    Public Folder As String

    ' The tile-server stand-in on a free port of this machine, reached through a proxy as http_proxy would.
    Public ReadOnly Server As String = Serve()

    Private Function Serve() As String
        Dim free As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        free.Start()
        Dim port = CType(free.LocalEndpoint, Net.IPEndPoint).Port
        free.Stop()
        Dim t As New Threading.Thread(Sub() TileServer.TileServer.Serve(port)) With {.IsBackground = True}
        t.Start()
        Threading.Thread.Sleep(500)
        Net.WebRequest.DefaultWebProxy = New Net.WebProxy("http://127.0.0.1:" & port)
        Return "http://127.0.0.1:" & port
    End Function

    ' F_メイン ready to download the grid's rows (at zoom 5) at the given levels from the stand-in,
    ' as "その他の地理院地図", into a new folder under the name t.
    Function Ready(ByVal csv As String, ParamArray levels() As Integer) As F_メイン
        Dim m = Start(csv)
        Folder = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        m.txt_名前.Text = "t"
        m.txt_保存フォルダ.Text = Folder
        m.cmb_MinZoom.Text = "5"
        For Each n In levels
            CType(m.GroupBox2.Controls("ck_" & n.ToString("00")), CheckBox).Checked = True
        Next
        OnDialog = Sub(d)
                       CType(d, F_地理院地図アドレス入力).txt_アドレス.Text = Server & "/{z}/{x}/{y}.png"
                       CType(d, F_地理院地図アドレス入力).Butt_OK.PerformClick()
                   End Sub
        m.rd_その他地理院地図.Checked = True
        Return m
    End Function

    ' The files under Folder/t, as z/x/y.ext.
    Function Tiles() As String()
        If Not Directory.Exists(Folder & "/t") Then Return {}
        Return Directory.GetFiles(Folder & "/t", "*", SearchOption.AllDirectories).Select(Function(f) f.Substring(Folder.Length + 3)).OrderBy(Function(f) f, StringComparer.Ordinal).ToArray()
    End Function

    Function Main() As F_メイン
        Return GeopapaOfflineTile.My.MyProject.Forms.F_メイン
    End Function

    ' Starts the program's main form on a first start: no Setting.config, and XY.csv with these rows.
    Function Start(ByVal csv As String) As F_メイン
        Directory.CreateDirectory(Setting)
        File.Delete(Setting & "Setting.config")
        File.WriteAllText(Setting & "XY.csv", csv)
        Main.Show()
        Application.DoEvents()
        Return Main()
    End Function

    Sub Run(ByVal body As Action)
        Texts.Clear()
        OnDialog = Nothing
        Dim err As Exception = Nothing
        Dim t As New Threading.Thread(
            Sub()
                Dim timer As New Timer With {.Interval = 100}
                AddHandler timer.Tick, AddressOf Tick
                timer.Start()
                Try
                    body()
                Catch ex As Exception
                    err = ex
                End Try
                timer.Dispose()
                For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
                    f.Dispose()
                Next
            End Sub)
        t.SetApartmentState(Threading.ApartmentState.STA)
        t.Start()
        t.Join()
        If err IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(err).Throw()
    End Sub

    Private Sub Tick(ByVal sender As Object, ByVal e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
            If Not f.Visible OrElse Not f.Modal Then
            ElseIf f.GetType().Name = "MessageBoxForm" Then
                Texts.Add(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f))
                f.DialogResult = DialogResult.Yes
            ElseIf OnDialog IsNot Nothing Then
                OnDialog(f)
            End If
        Next
    End Sub

    ' Calls a protected method of a control, as the user's mouse or keyboard would.
    Function Raise(ByVal target As Object, ByVal name As String, ByVal ParamArray args() As Object) As Object
        Return target.GetType().GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, args)
    End Function
End Module
