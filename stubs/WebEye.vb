' Stand-in for the WebEye webcam control (WebEye.Controls.WinForms.WebCameraControl), a device that
' can't be had here. It offers one fake camera, "Câmera de teste", whose picture is a blank light
' grey 640 x 480 image, so that a photo can be started, taken and stopped.
Namespace WebEye.Controls.WinForms.WebCameraControl

    Public Class WebCameraId
        Public ReadOnly Property Name As String

        Friend Sub New(name As String)
            Me.Name = name
        End Sub
    End Class

    Public Class WebCameraControl
        Inherits Control

        Public ReadOnly Property IsCapturing As Boolean

        Public Function GetVideoCaptureDevices() As IEnumerable(Of WebCameraId)
            Return {New WebCameraId("Câmera de teste")}
        End Function

        Public Sub StartCapture(camera As WebCameraId)
            _IsCapturing = True
            Invalidate()
        End Sub

        Public Sub StopCapture()
            _IsCapturing = False
            Invalidate()
        End Sub

        Public Function GetCurrentImage() As Bitmap
            If Not IsCapturing Then Throw New InvalidOperationException("A câmera não está capturando.")
            Dim img As New Bitmap(640, 480)
            Using g = Graphics.FromImage(img)
                g.Clear(Color.LightGray)
            End Using
            Return img
        End Function

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            If IsCapturing Then e.Graphics.Clear(Color.LightGray)
        End Sub
    End Class

End Namespace
