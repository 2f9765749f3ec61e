' Stand-in for DirectShow, the Windows device layer, which has no COM here. It offers one capture
' device whose graph, while running, paints a moving test pattern that it makes itself into the
' control named by SetVideoRenderer; its sample grabber hands out that frame as RGB24 bytes.
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices

Public NotInheritable Class DirectShowDefine
    Public Interface IPin
        ReadOnly Property Name As String
    End Interface

    Public Interface IGraphBuilder
        Function Render(ByVal pin As IPin) As Integer
    End Interface

    ''' <summary>
    ''' Each interface here declares only one or two members, while the real DirectShow interfaces
    ''' of these names declare many more, such as IMediaControl's Pause and GetState.
    ''' </summary>
    Public Interface IMediaControl
        Function Run() As Integer
        Function [Stop]() As Integer
    End Interface

    Public Interface ISampleGrabber
        Function GetCurrentBuffer(ByRef bufferSize As Integer, ByVal buffer As IntPtr) As Integer
    End Interface
End Class

Public NotInheritable Class DirectShowUtility
    Public Const E_FAIL As Integer = &H80004005

    Public Enum RendererScale
        Fill
        KeepAspect
    End Enum

    Public Class DirectShowException
        Inherits Exception
        Public Sub New(ByVal hr As Integer, ByVal message As String)
            MyBase.New(String.Format("{0} (0x{1:X8})", message, hr))
            Me.HResult = hr
        End Sub
    End Class

    ''' <summary>The names of the capture devices this stand-in offers.</summary>
    Public Shared Function CaptureDevices() As String()
        Return New String() {"Test Pattern Camera"}
    End Function

    ''' <summary>A new graph for the device at the index, and the device's output pin.</summary>
    Public Shared Sub CreateCaptureGraph(ByVal index As Integer, ByRef graph As DirectShowDefine.IGraphBuilder, ByRef pin As DirectShowDefine.IPin)
        If index < 0 OrElse index >= CaptureDevices().Length Then Throw New DirectShowException(E_FAIL, "デバイスがありません。")
        Dim g As New PatternGraph
        graph = g
        pin = New PatternGraph.OutputPin(CaptureDevices()(index), g)
    End Sub

    Public Shared Sub ReleaseInstance(Of T As Class)(ByRef obj As T)
        Dim d As IDisposable = TryCast(obj, IDisposable)
        If d IsNot Nothing Then d.Dispose()
        obj = Nothing
    End Sub

    Public Shared Sub SetVideoRenderer(ByVal graph As DirectShowDefine.IGraphBuilder, ByVal target As Control, ByVal scale As RendererScale)
        Dim g As PatternGraph = graph
        g.Target = target
        g.KeepAspect = (scale = RendererScale.KeepAspect)
    End Sub

    Public Shared Function GetVideoSize(ByVal graph As DirectShowDefine.IGraphBuilder) As Size
        Return PatternGraph.FrameSize
    End Function

    Private Class PatternGraph
        Implements DirectShowDefine.IGraphBuilder, DirectShowDefine.IMediaControl, DirectShowDefine.ISampleGrabber, IDisposable

        Public Shared ReadOnly FrameSize As New Size(160, 120)
        Public Target As Control
        Public KeepAspect As Boolean
        Private connected As Boolean
        Private frame As Integer
        Private current As Bitmap
        Private WithEvents clock As New Timer With {.Interval = 100}

        Public Class OutputPin
            Implements DirectShowDefine.IPin
            Private ReadOnly mName As String
            Public ReadOnly Owner As PatternGraph
            Public Sub New(ByVal name As String, ByVal owner As PatternGraph)
                mName = name
                Me.Owner = owner
            End Sub
            Public ReadOnly Property Name As String Implements DirectShowDefine.IPin.Name
                Get
                    Return mName
                End Get
            End Property
        End Class

        Public Function Render(ByVal pin As DirectShowDefine.IPin) As Integer Implements DirectShowDefine.IGraphBuilder.Render
            Dim p As OutputPin = TryCast(pin, OutputPin)
            If p Is Nothing OrElse p.Owner IsNot Me Then Return E_FAIL
            ' This stub only records that its own pin was given. The real IGraphBuilder.Render
            ' adds and connects the filters needed to render the pin's output.
            connected = True
            Return 0
        End Function

        Public Function Run() As Integer Implements DirectShowDefine.IMediaControl.Run
            If Not connected Then Return E_FAIL
            Paint()
            clock.Start()
            Return 0
        End Function

        Public Function [Stop]() As Integer Implements DirectShowDefine.IMediaControl.Stop
            clock.Stop()
            Return 0
        End Function

        Private Sub clock_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles clock.Tick
            Paint()
        End Sub

        ''' <summary>Colour bars that move one step a frame, with the frame number written on them.</summary>
        Private Sub Paint()
            frame += 1
            Dim bmp As New Bitmap(FrameSize.Width, FrameSize.Height, PixelFormat.Format24bppRgb)
            Dim colours As Color() = {Color.White, Color.Yellow, Color.Cyan, Color.Lime, Color.Magenta, Color.Red, Color.Blue}
            Using gr As Graphics = Graphics.FromImage(bmp)
                Dim w As Integer = FrameSize.Width \ colours.Length + 1
                For i As Integer = 0 To colours.Length - 1
                    Using b As New SolidBrush(colours((i + frame) Mod colours.Length))
                        gr.FillRectangle(b, i * w, 0, w, FrameSize.Height)
                    End Using
                Next
                gr.DrawString(frame.ToString(), SystemFonts.DefaultFont, Brushes.Black, 4, 4)
            End Using
            Dim old As Bitmap = current
            current = bmp
            If TypeOf Target Is PictureBox Then
                CType(Target, PictureBox).SizeMode = If(KeepAspect, PictureBoxSizeMode.Zoom, PictureBoxSizeMode.StretchImage)
                CType(Target, PictureBox).Image = bmp
            ElseIf Target IsNot Nothing Then
                Target.BackgroundImageLayout = If(KeepAspect, ImageLayout.Zoom, ImageLayout.Stretch)
                Target.BackgroundImage = bmp
            End If
            If old IsNot Nothing Then old.Dispose()
        End Sub

        ''' <summary>The current frame as a bottom-up RGB24 buffer; with a null buffer only its size.</summary>
        Public Function GetCurrentBuffer(ByRef bufferSize As Integer, ByVal buffer As IntPtr) As Integer Implements DirectShowDefine.ISampleGrabber.GetCurrentBuffer
            If current Is Nothing Then Return E_FAIL
            Dim stride As Integer = FrameSize.Width * 3
            If buffer = IntPtr.Zero Then
                bufferSize = stride * FrameSize.Height
                Return 0
            End If
            Dim data As BitmapData = current.LockBits(New Rectangle(Point.Empty, FrameSize), ImageLockMode.ReadOnly, PixelFormat.Format24bppRgb)
            Dim row(stride - 1) As Byte
            For y As Integer = 0 To FrameSize.Height - 1
                Marshal.Copy(data.Scan0 + y * data.Stride, row, 0, stride)
                Marshal.Copy(row, 0, buffer + (FrameSize.Height - 1 - y) * stride, stride)
            Next
            current.UnlockBits(data)
            Return 0
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            clock.Stop()
            clock.Dispose()
            If TypeOf Target Is PictureBox AndAlso CType(Target, PictureBox).Image Is current Then CType(Target, PictureBox).Image = Nothing
            If Target IsNot Nothing AndAlso Target.BackgroundImage Is current Then Target.BackgroundImage = Nothing
            Target = Nothing
        End Sub
    End Class
End Class
