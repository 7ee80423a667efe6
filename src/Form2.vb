' Main screen of a photo bubble level. On load it sets the app's identity and language, opens the
' tilt sensor, reloads the last photo thumbnail and picks an image scale. It then prepares the bar
' image for drawing and starts a timer. Each timer tick reads the sensor, averages the last ten
' readings, turns them into whole degrees and redraws the bubble, beeping when the angle rounds to
' zero. The photo button shows Form1 over the camera dialog and stores the shot as temp.jpg. State
' is shared through the gsensor and cerun501 modules.
Imports System.Drawing.Imaging
Imports Microsoft.WindowsMobile.Forms

Public Class Form2

    Private Sub Form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cerun501.app = "Foto Wasserwaage"
        cerun501.exe = "foto wasserwaage.exe"
        cerun501.ver = "1.2"
        Call initsprache()
        cerun501.lesen()
        ' The handle kept in gsensor.hwnd is read on every tick and closed only in the Exit menu
        ' handler.
        gsensor.hwnd = gsensor.HTCSensorOpen(1)
        ' Pfad must be set before temp.jpg is looked up here and before Button1 saves to it.
        cerun501.Pfad = cerun501.apath()
        Dim a As String = cerun501.Pfad & "temp.jpg"
        If System.IO.File.Exists(a) Then
            PictureBox1.Image = New Bitmap(a)
        End If
        ' v divides the tilt into pixels. With v = 2, an averaged tilt of 40 moves the bubble 20
        ' pixels; on VGA the larger images from PictureBox4 and PictureBox6 are used and v = 1
        ' moves it 40.
        gsensor.v = 2
        If cerun501.vga() = True Then
            gsensor.v = 1
            PictureBox3.Image = PictureBox4.Image
            PictureBox5.Image = PictureBox6.Image
            PictureBox3.Width = PictureBox3.Image.Width
            PictureBox3.Height = PictureBox3.Image.Height
            PictureBox3.Left = CInt((Me.Width - PictureBox3.Width) / 2)
        End If
        ' display must run before the timer starts, because each tick draws through gsensor.gx1
        ' and reads gsensor.img.
        Me.display()
        ShareReg()
        Timer1.Enabled = True
    End Sub
    Sub initsprache()
        cerun501.readSprache()
        ' Sprache 0 keeps the designer's texts; any other value switches the captions to English.
        Select Case cerun501.Sprache
            Case 0
                Exit Sub
            Case Else
                cerun501.app = "Photo Bubble Level"
                Me.Text = cerun501.app
                Button1.Text = "Photo..."
                MenuItem1.Text = "Exit"
                MenuItem2.Text = "Menu"
                MenuItem3.Text = "Settings..."
                MenuItem5.Text = "Help"
                MenuItem6.Text = "Help"
        End Select
    End Sub
    Sub display()
        On Error Resume Next
        Microsoft.WindowsCE.Forms.SystemSettings.ScreenOrientation = Microsoft.WindowsCE.Forms.ScreenOrientation.Angle270
        ' gx1 draws straight onto PictureBox3's own image, so the Refresh at the end of each tick
        ' shows the new bubble.
        gsensor.img = PictureBox3.Image
        gsensor.gx1 = Graphics.FromImage(gsensor.img)
        Dim ia As New ImageAttributes
        ' A colour key from black to black makes black pixels transparent when the bar is copied
        ' into img2.
        ia.SetColorKey(Color.Black, Color.Black)
        gsensor.img2 = New Bitmap(PictureBox3.Image.Width, PictureBox3.Image.Height)
        gsensor.gx2 = Graphics.FromImage(gsensor.img2)
        gsensor.gx2.DrawImage(gsensor.img, New Rectangle(0, 0, gsensor.img2.Width, gsensor.img2.Height), 0, 0, gsensor.img2.Width, gsensor.img2.Height, GraphicsUnit.Pixel, ia)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        On Error Resume Next
        cerun501.mouse(11)
        ' The timer stops so no tick draws while the overlay and camera dialog are open.
        Timer1.Enabled = False

        Dim cameraDialog As CameraCaptureDialog
        Dim levelOverlay As Form1
        levelOverlay = New Form1
        levelOverlay.Show()
        cameraDialog = New CameraCaptureDialog()
        cameraDialog.Mode = CameraCaptureMode.Still
        cameraDialog.StillQuality = CameraCaptureStillQuality.High
        cameraDialog.ShowDialog()
        levelOverlay.Close()
        ' An empty file name means no photo was taken, and the old thumbnail and temp.jpg stay as
        ' they were.
        If cameraDialog.FileName <> "" Then
            ' The old thumbnail is freed first, as it may have been loaded from temp.jpg and hold it.
            If PictureBox1.Image IsNot Nothing Then PictureBox1.Image.Dispose()
            PictureBox1.Image = New Bitmap(cameraDialog.FileName)
            PictureBox1.Image.Save(cerun501.Pfad & "temp.jpg", System.Drawing.Imaging.ImageFormat.Jpeg)
        End If
        GC.Collect()
        Timer1.Enabled = True
    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        gsensor.HTCSensorClose(gsensor.hwnd)
        Close()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        On Error Resume Next

        Dim S1 As gsensor.SENSORDATA
        gsensor.HTCSensorGetDataOutput(gsensor.hwnd, S1)
        ' n cycles from 1 to 10 as a ring index, so dy always holds the ten latest readings.
        gsensor.n += 1
        If gsensor.n > 10 Then gsensor.n = 1
        gsensor.dy(gsensor.n) = S1.TiltY + gsensor.ky
        Dim d As Object
        ' All ten slots are summed. Before ten ticks have passed, unfilled slots still hold their
        ' default values and count toward the average.
        For i As Object = 1 To 10
            d += gsensor.dy(i)
        Next
        ' t scales the tilt for the arcsine. For example, a sum of 1000 averages to 100, and with
        ' the sign flip d = -100. With t = 998, Asin(-0.1002) is about -5.75 degrees, which
        ' formats to -6.
        If gsensor.c2 = True Then
            gsensor.t = 496
        Else
            gsensor.t = 998
        End If
        d = d / 10 * -1
        Dim a As Object = FormatNumber(Math.Asin(d / gsensor.t) * 180 / Math.PI, 0)
        ' When d is 0, the bubble sits centred on the bar image. The tilt is divided by v so it
        ' matches the image scale chosen in Load.
        gsensor.wasser1(CInt(d / gsensor.v + (gsensor.img.Width / 2 - PictureBox5.Image.Width / 2)), 6 / gsensor.v, a, PictureBox5, gsensor.gx1)

        ' The beep needs r2 set, the angle rounded to 0 and sx false.
        If cerun501.r2 And a = 0 And cerun501.sx = False Then
            gsensor.piep()
        End If
        ' Once the angle leaves zero by at least one degree, sx is cleared, so the next return to
        ' level can beep again.
        If a >= 1 Or a <= -1 Then
            cerun501.sx = False
        End If
        PictureBox3.Refresh()


    End Sub

    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
        Call cerun501.Shellx("\windows\pimg.exe", "")
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        ' The timer is paused while the modal settings form is open and restarts when it closes.
        Timer1.Enabled = False
        Dim settingsForm As Form4
        settingsForm = New Form4()
        settingsForm.ShowDialog()
        Timer1.Enabled = True
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        cerun501.Shellx("\windows\pimg.exe", cerun501.Pfad & "temp.jpg")
    End Sub

    Private Sub MenuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        cerun501.Shellx("\windows\pimg.exe", cerun501.Pfad & "temp.jpg")
    End Sub

    Private Sub MenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem7.Click
        Call cerun501.Programminfo()
    End Sub

    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem8.Click
        cerun501.mailTorvirel()
    End Sub

    Private Sub MenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem9.Click
        cerun501.wwwTorvirel()
    End Sub

    Private Sub MenuItem11_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem11.Click
        Dim deviceForm As Form3
        deviceForm = New Form3()
        deviceForm.ShowDialog()
    End Sub

End Class
