' Declares native calls for a tilt sensor and for vibration, and holds module-wide images,
' Graphics objects, counters and offset arrays shared with other code. wasser1 redraws one
' level-display frame onto a given Graphics: the background from img2, the bubble image at x,y
' with white keyed out, two guide lines, the angle text, and a red marker when the angle reads as
' zero. piep plays a wave file and sets cerun501.sx.
Option Explicit On
Imports System.Drawing.Imaging
Module gsensor

    ''' <summary>
    ''' Field order and sizes define the memory layout that the native read call fills ByRef, so
    ''' fields must not be reordered or retyped.
    ''' </summary>
    Public Structure SENSORDATA
        Public TiltX As Short
        Public TiltY As Short
        Public Orientation As Short
        Public Unknown1 As Short
        Public AngleY As Integer
        Public AngleX As Integer
        Public Unknown2 As Integer
    End Structure

    Declare Function HTCSensorOpen Lib "HTCSensorSDK.dll" (ByVal sensor As Integer) As Integer
    Declare Function HTCSensorClose Lib "HTCSensorSDK.dll" (ByVal handle As Integer)
    Declare Function HTCSensorGetDataOutput Lib "HTCSensorSDK.dll" (ByVal handle As Integer, ByRef data As SENSORDATA) As Integer
    Declare Function VibratePlay Lib "aygshell" Alias "Vibrate" (ByVal cvn As Integer, ByVal rgvn As IntPtr, ByVal fRepeat As Boolean, ByVal dwTimeout As Integer) As Integer
    Declare Function VibrateStop Lib "aygshell" Alias "VibrateStop" ()

    Public hwnd As Integer
    Public img As System.Drawing.Image
    Public img2 As System.Drawing.Image

    Public gx1 As Graphics
    Public gx2 As Graphics
    Public gx3 As Graphics

    Public v As Integer
    Public t As Integer
    Public c As Integer
    Public c2 As Boolean
    Public nx As Integer
    Public ny As Integer
    Public kx As Integer
    Public ky As Integer
    Public k45 As Integer
    Public n As Integer
    Public gx As Integer
    Public gy As Integer

    ''' <summary>
    ''' Each array holds 11 elements, indexes 0 through 10.
    ''' </summary>
    Public dx(10) As Integer
    Public dy(10) As Integer

    Public Sub wasser1(ByVal x As Integer, ByVal y As Integer, ByVal grad As String, ByVal blase As PictureBox, ByVal gx As Graphics)
        On Error Resume Next
        Dim a As Object
        Dim ia As New ImageAttributes
        Dim iax As New ImageAttributes
        iax.SetColorKey(Color.White, Color.White)
        Dim bild As Image = blase.Image
        Dim stift As Pen = New Pen(Color.Black)
        Dim stift2 As Pen = New Pen(Color.Red)
        Dim farbe As SolidBrush = New SolidBrush(Color.Black)
        Dim farbe3 As SolidBrush = New SolidBrush(Color.Red)
        Dim schrift As Font = New Font("Tahoma", 8, FontStyle.Regular)
        ' v works as a scale divisor for pen widths and offsets; with v = 2 the pen is 1.5 wide.
        stift.Width = 3 / v
        a = bild.Width / 2
        gx.DrawImage(img2, New Rectangle(0, 0, img2.Width, img2.Height), 0, 0, img2.Width, img2.Height, GraphicsUnit.Pixel, ia)
        gx.DrawImage(bild, New Rectangle(x, y, bild.Width, bild.Height), 0, 0, bild.Width, bild.Height, GraphicsUnit.Pixel, iax)
        ' The guide lines sit half the bubble width, divided by v, on each side of img's centre: a
        ' bubble 40 wide, img 240 wide and v = 2 give x = 110 and x = 130.
        gx.DrawLine(stift, CInt((img.Width / 2) - (a / v)), CInt(1 / v), CInt((img.Width / 2) - (a / v)), img2.Height)
        gx.DrawLine(stift, CInt((img.Width / 2) + (a / v)), CInt(1 / v), CInt((img.Width / 2) + (a / v)), img2.Height)
        gx.DrawString(grad & "°", schrift, farbe, img.Width - 40 / v, 10 / v)
        ' Int converts the text and rounds down, so readings from 0 up to just below 1 count as
        ' level and get the red dot and frame.
        If Int(grad) = 0 Then
            gx.FillEllipse(farbe3, CInt(8 / v), CInt(18 / v), CInt(8 / v), CInt(8 / v))
            gx.DrawRectangle(stift2, CInt((img.Width / 2) - (a / v)), CInt(1 / v), bild.Width, CInt(img.Height - 4 / v))
        End If
        stift.Dispose()
        stift2.Dispose()
        farbe.Dispose()
        farbe3.Dispose()
        schrift.Dispose()
        ia.Dispose()
        iax.Dispose()
    End Sub

    Public Sub piep()
        Dim snd As New cerun501.Sound
        snd.Play(cerun501.Pfad & "piep.wav")
        cerun501.sx = True
    End Sub

End Module
