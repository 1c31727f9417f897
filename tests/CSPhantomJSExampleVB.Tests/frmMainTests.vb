' The window's jobs, run through frmMain's own controls as a user would click them.
Public Class frmMainTests

    ' Opens the window on this thread as Application.Run does, with its synchronization context.
    Private Shared Function Open() As Form
        SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
        Dim form As New CSPhantomJSExampleVB.frmMain()
        form.Show()
        Return form
    End Function

    Private Shared Sub Click(form As Form, name As String)
        CType(form.Controls(name), Button).PerformClick()
    End Sub

    ' Pumps the window's messages until done() holds or the seconds have passed.
    Private Shared Sub PumpUntil(done As Func(Of Boolean), seconds As Integer)
        Dim watch = Stopwatch.StartNew()
        While Not done() AndAlso watch.Elapsed.TotalSeconds < seconds
            Application.DoEvents()
            Thread.Sleep(20)
        End While
    End Sub

    Private Shared Function PreviewOf(form As Form) As PictureBox
        Return CType(form.Controls("picPreview"), PictureBox)
    End Function

    ' A small page written for the test, as a file URL.
    Private Shared Function Page() As String
        Dim file = Path.Combine(Path.GetTempPath(), "frmMainTests.html")
        IO.File.WriteAllText(file, "<html><body style='background:#cde'><h1>Capture test</h1></body></html>")
        Return New Uri(file).AbsoluteUri
    End Function

    ' Captures the test page in the picked format through the named button; returns the preview.
    Private Shared Function CaptureWith(form As Form, format As String, button As String) As PictureBox
        form.Controls("txtURL").Text = Page()
        form.Controls("cboImageFormat").Text = format
        Click(form, button)
        PumpUntil(Function() PreviewOf(form).Image IsNot Nothing, 60)
        Return PreviewOf(form)
    End Function

    ' The files that the form names from Application.StartupPath & "\".
    Private Shared Function CapturedFiles() As String()
        Dim prefix = Application.StartupPath & "\"
        Return Directory.GetFiles(Path.GetDirectoryName(prefix & "x")).Where(Function(f) f.StartsWith(prefix)).ToArray()
    End Function

    <Fact>
    Public Sub WindowOpens()
        Using form = Open()
            Assert.True(form.Visible)
            Assert.NotNull(CType(form.Controls("cmdOrderLicense"), Button).Image)
        End Using
    End Sub

    <Fact>
    Public Sub CaptureWritesThePickedFormatAndShowsIt()
        Using form = Open()
            Assert.Equal(Imaging.ImageFormat.Gif, CaptureWith(form, "gif", "cmdCapture").Image.RawFormat)
            Assert.Equal(3, CType(form.Controls("progressBar1"), ProgressBar).Value)
            ' Each output line shows once, so the renderer's last line "Done" stands there once.
            Dim results = form.Controls("txtResults").Text
            Assert.Contains("Done", results)
            Assert.Equal(results.IndexOf("Done"), results.LastIndexOf("Done"))
            Assert.Equal("Ready.", form.Controls("lblState").Text)
            Assert.True(form.Controls("cmdOpenImage").Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub CaptureAsyncWritesPng()
        Using form = Open()
            Assert.Equal(Imaging.ImageFormat.Png, CaptureWith(form, "bmp", "cmdCaptureAsync").Image.RawFormat)
            Assert.True(form.Controls("cmdCapture").Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub CancelStopsTheCaptureAndLeavesNoImage()
        ' Takes connections and never answers, so the page keeps loading until Cancel; once it
        ' stops, a render that Cancel left running fails and raises OperationDone.
        Dim server As New TcpListener(IPAddress.Loopback, 0)
        server.Start()
        Try
            Using form = Open()
                Dim before = CapturedFiles()
                form.Controls("txtURL").Text = "http://127.0.0.1:" & CType(server.LocalEndpoint, IPEndPoint).Port & "/"
                Click(form, "cmdCapture")
                PumpUntil(Function() form.Controls("txtResults").Text <> "", 30)
                Click(form, "cmdCancel")
                server.Stop()
                PumpUntil(Function() False, 3)
                Assert.Null(PreviewOf(form).Image)
                Assert.NotEqual(3, CType(form.Controls("progressBar1"), ProgressBar).Value)
                Assert.Equal(before, CapturedFiles())
            End Using
        Finally
            server.Stop()
        End Try
    End Sub

    ' Needs stubs/ on PATH, for its explorer.exe.
    <Fact>
    Public Sub OpenPathRunsTheFileManager()
        Using form = Open()
            Click(form, "cmdOpenPath")
        End Using
    End Sub

    <Fact>
    Public Sub PreviewClickBeforeAnyCaptureOpensNothing()
        Using form = Open()
            GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(PreviewOf(form), {EventArgs.Empty})
        End Using
    End Sub
End Class
