<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs each test on one UI thread, as the program runs its forms, from a fresh database,
''' config.ini and registry; answers the message boxes and serves the HTTP requests of the test.
''' </summary>
Friend Module UI
    Friend ReadOnly Folder As String = AppDomain.CurrentDomain.BaseDirectory
    ''' <summary>"caption: text" of each message box shown.</summary>
    Friend ReadOnly Boxes As New List(Of String)
    ''' <summary>The answers to the next message boxes; a box beyond them is answered No.</summary>
    Friend ReadOnly Replies As New Queue(Of DialogResult)
    ''' <summary>The file name typed into the next open or save dialog.</summary>
    Friend FileAnswer As String
    ''' <summary>While set, message boxes that a background worker shows wait for an answer.</summary>
    Friend HoldWorkerBoxes As Boolean
    ''' <summary>What the local HTTP server answers, by URL; any other URL gets 404.</summary>
    Friend ReadOnly Pages As New Dictionary(Of String, String)
    Private ReadOnly work As New Concurrent.BlockingCollection(Of Action)
    Private WithEvents boxTimer As System.Windows.Forms.Timer
    Private dialogTicks As Integer

    ' REMS keeps config.ini and its logs beside REMS.exe (Application.StartupPath, from argv[0]);
    ' under the test host argv[0] is the host, so it is pointed at REMS.exe in the test folder.
    <DllImport("__Internal")>
    Private Function mono_runtime_set_main_args(ByVal argc As Integer, ByVal argv As String()) As Integer
    End Function

    Sub New()
        mono_runtime_set_main_args(1, {Path.Combine(Folder, "REMS.exe")})
        Environment.CurrentDirectory = Folder
        Environment.SetEnvironmentVariable("MONO_REGISTRY_PATH", Path.Combine(Folder, "registry"))
        Dim free As New Sockets.TcpListener(IPAddress.Loopback, 0)
        free.Start()
        Dim port As Integer = CType(free.LocalEndpoint, IPEndPoint).Port
        free.Stop()
        Dim server As New HttpListener
        server.Prefixes.Add("http://*:" & port & "/")
        server.Start()
        Environment.SetEnvironmentVariable("http_proxy", "http://127.0.0.1:" & port)
        Dim http As New Thread(Sub() Serve(server)) With {.IsBackground = True}
        http.Start()
        Dim ui As New Thread(AddressOf Pump) With {.IsBackground = True}
        ui.SetApartmentState(ApartmentState.STA)
        ui.Start()
    End Sub

    Private Sub Serve(ByVal server As HttpListener)
        While True
            Dim context As HttpListenerContext = server.GetContext()
            Dim page As String = Nothing
            SyncLock Pages
                Pages.TryGetValue("http://" & context.Request.Url.Host & Uri.UnescapeDataString(context.Request.Url.PathAndQuery), page)
            End SyncLock
            Dim body As Byte() = Text.Encoding.UTF8.GetBytes(If(page, "not found"))
            context.Response.StatusCode = If(page Is Nothing, 404, 200)
            context.Response.ContentLength64 = body.Length
            context.Response.OutputStream.Write(body, 0, body.Length)
            context.Response.Close()
        End While
    End Sub

    Private Sub Pump()
        boxTimer = New System.Windows.Forms.Timer With {.Interval = 50}
        boxTimer.Start()
        For Each job As Action In work.GetConsumingEnumerable()
            job()
        Next
    End Sub

    Private Sub boxTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles boxTimer.Tick
        For Each f As Form In Application.OpenForms
            If f.Visible And f.GetType().Name = "MessageBoxForm" And Not (HoldWorkerBoxes And f.InvokeRequired) Then
                Boxes.Add(f.Text & ": " & CStr(Field(f, "msgbox_text")))
                f.DialogResult = If(Replies.Count > 0, Replies.Dequeue(), DialogResult.No)
                Exit For
            ElseIf f.Visible And f.GetType().Name = "DialogForm" Then
                ' Mono's file dialog deadlocks when closed while it still draws thumbnails, so it is
                ' given a second. Its form's owner holds the file name box and the Open/Save button.
                dialogTicks += 1
                If dialogTicks < 20 Then Exit For
                dialogTicks = 0
                Dim dialog As Object = Field(f, "owner")
                CType(Field(dialog, "fileNameComboBox"), ComboBox).Text = FileAnswer
                CType(Field(dialog, "openSaveButton"), Button).PerformClick()
                Exit For
            End If
        Next
    End Sub

    Private Function Field(ByVal owner As Object, ByVal name As String) As Object
        Dim type As Type = owner.GetType()
        While type.GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance) Is Nothing
            type = type.BaseType
        End While
        Return type.GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(owner)
    End Function

    ''' <summary>Runs a test on the UI thread, after resetting what the program keeps.</summary>
    Friend Sub Run(ByVal test As Action)
        Dim failure As ExceptionDispatchInfo = Nothing
        Using done As New ManualResetEventSlim
            work.Add(Sub()
                         Try
                             Reset()
                             test()
                         Catch ex As Exception
                             failure = ExceptionDispatchInfo.Capture(ex)
                         Finally
                             done.Set()
                         End Try
                     End Sub)
            done.Wait()
        End Using
        If failure IsNot Nothing Then failure.Throw()
    End Sub

    Private Sub Reset()
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If f IsNot m Then f.Dispose()
        Next
        m.Hide()
        Boxes.Clear()
        Replies.Clear()
        Pages.Clear()
        con.Close()
        File.Create("REMS.sdf").Close()
        Sql(File.ReadAllText("REMS.sql"))
        File.WriteAllText("config.ini", "[UserInfo]" & vbLf & "Name=Tester" & vbLf & "Email=tester@example.com" & vbLf & "Country=India" & vbLf & "Send=True" & vbLf)
        For Each folder As String In {"Company", "Errors"}
            If Directory.Exists(folder) Then Directory.Delete(folder, True)
        Next
        Registry.LocalMachine.DeleteSubKeyTree("Software\LanneRen", False)
        strfilepath = Path.Combine(Folder, "config.ini")
    End Sub

    ''' <summary>Runs SQL on the program's own connection; returns the first value it selects.</summary>
    Friend Function Sql(ByVal text As String, ByVal ParamArray values As Object()) As Object
        Dim closed As Boolean = con.State = ConnectionState.Closed
        If closed Then con.Open()
        Try
            Dim command As New SqlCeCommand(text, con)
            For i As Integer = 0 To values.Length - 1
                command.Parameters.AddWithValue("@p" & i, values(i))
            Next
            Return command.ExecuteScalar()
        Finally
            If closed Then con.Close()
        End Try
    End Function

    ''' <summary>Lets the program work until the condition holds.</summary>
    Friend Sub WaitFor(ByVal condition As Func(Of Boolean), Optional ByVal seconds As Integer = 15)
        Dim deadline As Date = Now.AddSeconds(seconds)
        While Not condition()
            If Now > deadline Then Throw New TimeoutException("the program did not get there")
            Application.DoEvents()
            Thread.Sleep(10)
        End While
    End Sub

    ''' <summary>The newest open form of a type, waiting for it to open.</summary>
    Friend Function Opened(Of T As Form)() As T
        WaitFor(Function() Application.OpenForms.OfType(Of T)().Any())
        Return Application.OpenForms.OfType(Of T)().Last()
    End Function

    ''' <summary>Clicks a cell of a grid, as the user's mouse would.</summary>
    Friend Sub ClickCell(ByVal grid As DataGridView, ByVal row As Integer, ByVal column As Integer)
        grid.CurrentCell = grid.Rows(row).Cells(column)
        GetType(DataGridView).GetMethod("OnCellClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(grid, {New DataGridViewCellEventArgs(column, row)})
    End Sub

    ''' <summary>Moves the focus from one control to another, as the user's click would.</summary>
    Friend Sub Leave(ByVal from As Control, ByVal [to] As Control)
        from.Focus()
        Application.DoEvents()
        [to].Focus()
        Application.DoEvents()
    End Sub
End Module
