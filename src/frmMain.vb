''' <summary>
''' A WinForms form that turns the URL typed by the user into a 1920px-wide static image beside the
''' program, shows it in a preview box, and lets the user open it, cancel it or show its folder. The
''' event-based path keeps its capture object in a field so Cancel can abort it, and takes progress
''' from start, output, closed and done events. The awaited path uses a local object that lives only
''' for one capture. Both paths share _FileName, which names the most recent output for the preview
''' and the open-image action.
''' </summary>
Public Class frmMain

    Private _WebpageCapture As CSPhantomJS.CSPhantomJS
    Private _FileName As String = ""

    Private Sub EnaDisButtons(state As Boolean)
        cmdCapture.Enabled = state
        cmdCaptureAsync.Enabled = state
        cmdOpenImage.Enabled = state
    End Sub

    Private Sub cmdCapture_Click(sender As Object, e As EventArgs) Handles cmdCapture.Click
        ' The name is a timestamp to the second plus the format chosen in the combo box, so two
        ' captures in the same second get the same path.
        _FileName = Application.StartupPath & "\" & DateTime.Now.ToString("yyyy-MM-dd-HH-mm-ss") & "." & cboImageFormat.Text

        ' Only one event-driven capture is kept; the old one is disposed before a new object with
        ' fresh handlers replaces it.
        If _WebpageCapture IsNot Nothing Then
            _WebpageCapture.Dispose()
        End If
        _WebpageCapture = New CSPhantomJS.CSPhantomJS("UserName", "RegKey", "")
        _WebpageCapture.DestinationFormat = CSPhantomJS.DestinationFormat.Static_Image
        _WebpageCapture.ImageFormat = "1920px"
        _WebpageCapture.URL = txtURL.Text
        _WebpageCapture.OutFile = _FileName
        ' The three stages map to values 1 (start), 2 (first and later output) and 3 (done).
        progressBar1.Maximum = 3

        AddHandler _WebpageCapture.OperationStart, Sub(o)
                                                       Debug.WriteLine("Start")
                                                       lblState.Text = "Start"
                                                       EnaDisButtons(False)
                                                       progressBar1.Value = 1
                                                   End Sub

        AddHandler _WebpageCapture.OperationOutput, Sub(o, s)
                                                        Debug.WriteLine(s)
                                                        lblState.Text = "Capturing..."
                                                        ' A newline is added, then the caret is moved to the
                                                        ' end so that setting SelectedText appends s there.
                                                        txtResults.Text = txtResults.Text & vbNewLine
                                                        txtResults.Select(txtResults.TextLength + 1, 0)
                                                        txtResults.SelectedText = s
                                                        progressBar1.Value = 2
                                                    End Sub

        AddHandler _WebpageCapture.OperationClosed, Sub(o)
                                                        Debug.WriteLine("Closed")
                                                        lblState.Text = "Ready."

                                                        ' The previous bitmap is disposed first, because an
                                                        ' image loaded by FromFile keeps its file locked
                                                        ' while it is alive.
                                                        If picPreview.Image IsNot Nothing Then
                                                            picPreview.Image.Dispose()
                                                        End If
                                                        picPreview.Image = Bitmap.FromFile(_FileName)
                                                        picPreview.SizeMode = PictureBoxSizeMode.StretchImage
                                                        picPreview.Refresh()
                                                        EnaDisButtons(True)
                                                    End Sub


        AddHandler _WebpageCapture.OperationDone, Sub(o)
                                                      ' Invoke runs this block on the form's UI thread
                                                      ' before the controls are touched.
                                                      Invoke(New Action(Sub()
                                                                            Debug.WriteLine("Done")
                                                                            lblState.Text = "Ready."
                                                                            progressBar1.Value = 3
                                                                            EnaDisButtons(False)
                                                                        End Sub))
                                                  End Sub
        _WebpageCapture.Capture()

    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        ' Nothing happens if no event-driven capture has been started; the awaited capture is
        ' never reached from here.
        If _WebpageCapture IsNot Nothing Then
            _WebpageCapture.Abort()
        End If
    End Sub

    Private Sub cmdOpenPath_Click(sender As Object, e As EventArgs) Handles cmdOpenPath.Click
        ' /select makes Explorer open the parent folder with the named item highlighted.
        Dim args As String = "/select, """ & Application.StartupPath & """"
        Diagnostics.Process.Start("explorer.exe", args)
    End Sub

    Private Sub cmdOpenImage_Click(sender As Object, e As EventArgs) Handles cmdOpenImage.Click
        ' The preview click also routes here, so this check blocks opening while a capture holds
        ' the buttons disabled.
        If cmdOpenImage.Enabled = False Then
            Exit Sub
        End If
        Dim pImage As New Process
        ' _FileName is empty until the first capture sets it.
        pImage.StartInfo.FileName = _FileName
        pImage.Start()
    End Sub

    Private Async Sub cmdCaptureAsync_Click(sender As Object, e As EventArgs) Handles cmdCaptureAsync.Click


        ' The object is disposed at End Using, after the image has been loaded into the preview.
        Using ObjAWebpageCapture As New CSPhantomJS.CSPhantomJS("UserName", "RegKey", "")
            ' This path always writes PNG, whatever the combo box holds.
            _FileName = Application.StartupPath & "\" & DateTime.Now.ToString("yyyy-MM-dd-HH-mm-ss") & ".png"

            ObjAWebpageCapture.DestinationFormat = CSPhantomJS.DestinationFormat.Static_Image
            ObjAWebpageCapture.ImageFormat = "1920px"
            ObjAWebpageCapture.URL = txtURL.Text
            ObjAWebpageCapture.OutFile = _FileName
            EnaDisButtons(False)
            lblState.Text = "Capturing..."
            ' Await hands control back to the UI, and the lines below resume on the UI thread once
            ' the capture finishes.
            Await ObjAWebpageCapture.CaptureAsync
            Debug.WriteLine("Done.")
            lblState.Text = "Ready."
            EnaDisButtons(True)

            If picPreview.Image IsNot Nothing Then
                picPreview.Image.Dispose()
            End If
            picPreview.Image = Bitmap.FromFile(_FileName)
            picPreview.SizeMode = PictureBoxSizeMode.StretchImage
            picPreview.Refresh()
        End Using
    End Sub

    Private Sub picPreview_Click(sender As Object, e As EventArgs) Handles picPreview.Click
        ' This shares the open-image logic, including its guard while buttons are disabled.
        cmdOpenImage_Click(sender, e)
    End Sub

    Private Sub cmdOrderLicense_Click(sender As Object, e As EventArgs) Handles cmdOrderLicense.Click
        ' Process.Start opens the ordering page with the system's default handler for the link.
        Process.Start("https://www.vendor.example/developers/cs-phantomjs/?cmd=order")
    End Sub
End Class
