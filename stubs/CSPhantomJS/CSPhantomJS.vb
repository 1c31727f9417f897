' Stand-in for the CSPhantomJS capture library, which is not in this repository: the render that
' the library hands to PhantomJS goes to Debian's wkhtmltoimage (package wkhtmltopdf) here, and
' System.Drawing converts to GIF, which wkhtmltoimage cannot write.

Public Enum DestinationFormat
    Static_Image
End Enum

Public Class CSPhantomJS
    Implements IDisposable

    Public Event OperationStart(sender As Object)
    Public Event OperationOutput(sender As Object, line As String)
    Public Event OperationDone(sender As Object)
    Public Event OperationClosed(sender As Object)

    Public Property DestinationFormat As DestinationFormat
    ' The page width in pixels, such as "1920px".
    Public Property ImageFormat As String
    Public Property URL As String
    Public Property OutFile As String

    Private _Process As Process
    Private _Aborted As Boolean

    ' The stand-in checks no licence: userName and regKey are not used.
    Public Sub New(userName As String, regKey As String, url As String)
        Me.URL = url
    End Sub

    ' Starts the render and returns at once. OperationStart, OperationOutput and OperationClosed
    ' arrive on the calling thread's SynchronizationContext; OperationDone on the worker.
    Public Sub Capture()
        Dim context = If(SynchronizationContext.Current, New SynchronizationContext())
        Task.Run(Sub() Render(context))
    End Sub

    ' Completes once the image file is written; fails when none is.
    Public Function CaptureAsync() As Task
        Dim context = If(SynchronizationContext.Current, New SynchronizationContext())
        Return Task.Run(Sub()
                            If Not Render(context) Then
                                Throw New IOException("No image was captured from " & URL)
                            End If
                        End Sub)
    End Function

    ' Stops the render in progress: its image is deleted and no more events are raised.
    Public Sub Abort()
        SyncLock Me
            _Aborted = True
            If _Process IsNot Nothing AndAlso Not _Process.HasExited Then _Process.Kill()
        End SyncLock
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If _Process IsNot Nothing Then _Process.Dispose()
    End Sub

    ' Renders URL into OutFile, the format chosen by its extension; returns whether it was written.
    Private Function Render(context As SynchronizationContext) As Boolean
        context.Send(Sub(state) RaiseEvent OperationStart(Me), Nothing)
        Dim isGif = Path.GetExtension(OutFile).Equals(".gif", StringComparison.OrdinalIgnoreCase)
        Dim target = If(isGif, OutFile & ".png", OutFile)
        Dim info As New ProcessStartInfo("wkhtmltoimage", String.Format("--width {0} ""{1}"" ""{2}""", CInt(Val(ImageFormat)), URL, target))
        info.UseShellExecute = False
        info.RedirectStandardError = True
        SyncLock Me
            If _Aborted Then Return False
            _Process = Process.Start(info)
        End SyncLock
        ' wkhtmltoimage prints its progress on stderr.
        Dim line = _Process.StandardError.ReadLine()
        While line IsNot Nothing
            context.Send(Sub(state) RaiseEvent OperationOutput(Me, line), Nothing)
            line = _Process.StandardError.ReadLine()
        End While
        _Process.WaitForExit()
        If _Aborted Then
            File.Delete(target)
            Return False
        End If
        RaiseEvent OperationDone(Me)
        If _Process.ExitCode <> 0 Then Return False
        If isGif Then
            Using image = Drawing.Image.FromFile(target)
                image.Save(OutFile, Drawing.Imaging.ImageFormat.Gif)
            End Using
            File.Delete(target)
        End If
        context.Send(Sub(state) RaiseEvent OperationClosed(Me), Nothing)
        Return True
    End Function
End Class
