' Stand-in for the phone's camera (Microsoft.WindowsMobile.Forms) and screen orientation
' (Microsoft.WindowsCE.Forms). The camera's picture is the image file named by CAMERA_STILL.
Imports System
Imports System.Drawing
Imports System.Windows.Forms

Namespace Microsoft.WindowsMobile.Forms
    Public Enum CameraCaptureMode
        Still
    End Enum

    Public Enum CameraCaptureStillQuality
        High
    End Enum

    Public Class CameraCaptureDialog
        Public Mode As CameraCaptureMode
        Public StillQuality As CameraCaptureStillQuality
        Public FileName As String = ""

        ''' <summary>
        ''' Shows the still as a viewfinder for two seconds, then hands it on as the photo. With no
        ''' still the user has closed the camera.
        ''' </summary>
        Public Function ShowDialog() As DialogResult
            Dim still As String = Environment.GetEnvironmentVariable("CAMERA_STILL")
            FileName = ""
            If String.IsNullOrEmpty(still) OrElse Not IO.File.Exists(still) Then Return DialogResult.Cancel
            Using sucher As New Form, bild As New PictureBox, uhr As New Timer
                sucher.Text = "Camera"
                sucher.StartPosition = FormStartPosition.Manual
                sucher.Bounds = Screen.PrimaryScreen.WorkingArea
                bild.Dock = DockStyle.Fill
                bild.SizeMode = PictureBoxSizeMode.Zoom
                bild.ImageLocation = still
                sucher.Controls.Add(bild)
                uhr.Interval = 2000
                AddHandler uhr.Tick, Sub() sucher.Close()
                uhr.Start()
                sucher.ShowDialog()
            End Using
            FileName = still
            Return DialogResult.OK
        End Function
    End Class
End Namespace

Namespace Microsoft.WindowsCE.Forms
    Public Enum ScreenOrientation
        Angle0
        Angle270
    End Enum

    Public Class SystemSettings
        Public Shared Property ScreenOrientation As ScreenOrientation
    End Class
End Namespace
