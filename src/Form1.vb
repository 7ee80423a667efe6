' Shows a tilt reading graphically from sensor data. On load, the form sizes itself to
' PictureBox1, swaps in alternate images when vga() is true, and builds img2, a copy of the image.
' Timer2 averages the last ten TiltY readings, turns the average into an angle and hands a
' position and that angle to wasser1, then refreshes PictureBox1. Timer1 calls hinten and vorne
' each tick. Both timers stop when the form closes.
Imports System.Threading.Thread


Public Class Form1


    Private Sub Form1_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Timer1.Enabled = False
        Timer2.Enabled = False
    End Sub
    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Top = 0
        Me.Left = 130
        Me.Width = Me.PictureBox1.Width
        Me.Height = PictureBox1.Height - 2


        If vga() = True Then
            PictureBox1.Image = PictureBox2.Image
            PictureBox3.Image = PictureBox4.Image
        End If
        ' img and gx3 must exist before the timers start, because Timer2 reads img.Width and draws
        ' through gx3.
        img = PictureBox1.Image
        gx3 = Graphics.FromImage(img)
        Dim w1 As New System.Drawing.Imaging.ImageAttributes
        ' Keying black to black leaves pure black pixels undrawn, so they stay as the new bitmap's
        ' transparent background in img2.
        w1.SetColorKey(Color.Black, Color.Black)
        img2 = New Bitmap(PictureBox1.Image.Width, PictureBox1.Image.Height)
        gx2 = Graphics.FromImage(img2)
        gx2.DrawImage(img, New Rectangle(0, 0, img2.Width, img2.Height), 0, 0, img2.Width, img2.Height, GraphicsUnit.Pixel, w1)

        Timer1.Enabled = True
        Timer2.Enabled = True
        mouse(0)

    End Sub
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        hinten(Me)
        vorne(Me)

    End Sub
    Private Sub Form1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.LostFocus


    End Sub

    Private Sub Timer2_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        On Error Resume Next

        Dim sensorWerte As SENSORDATA

        Call HTCSensorGetDataOutput(hwnd, sensorWerte)

        n += 1
        ' n cycles 1 to 10, so dy(1..10) works as a ring buffer: the eleventh reading overwrites
        ' dy(1).
        If n > 10 Then n = 1
        dy(n) = sensorWerte.TiltY + ky


        Dim tilt, angle, f
        For f = 1 To 10
            tilt += dy(f)
        Next

        ' c2 chooses which full-scale value the averaged tilt is divided by.
        If c2 Then t = 496 Else t = 998
        tilt /= 10
        tilt *= -1
        ' Tilt is averaged, negated, divided by the full-scale value t, then Asin gives degrees.
        ' Example: tilt = 499 with t = 998 gives Asin(0.5) = 30.
        angle = FormatNumber(Math.Asin(tilt / t) * 180 / Math.PI, 0)

        ' The x position is the tilt plus the offset that centres PictureBox3's image in img, all
        ' divided by v. For example, widths 240 and 40 with tilt 0 and v = 1 give 100.
        wasser1(CInt((tilt + (img.Width / 2 - PictureBox3.Image.Width / 2)) / v), (6 / v), angle, PictureBox3, gx3)


        If (r2 And angle = 0 And sx = False) Then piep()
        ' sx is cleared once the angle moves at least one degree off zero.
        If (angle >= 1 Or angle <= -1) Then sx = False

        PictureBox1.Refresh()

    End Sub
    Private Sub Form1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown


        If e.KeyCode = Keys.Up Then

        End If
        If e.KeyCode = Keys.Down Then


        End If
        If e.KeyCode = Keys.Left Then

        End If

        If e.KeyCode = Keys.Right Then


        End If
        If e.KeyCode = Keys.Enter Then

        End If


    End Sub

End Class
