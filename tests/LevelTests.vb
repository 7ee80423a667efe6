''' <summary>
''' Runs the program from Module1.main and checks that the bubble's place and the angle text follow
''' the tilt from the sensor file. Also checks the bar with the half-scale images of a screen
''' smaller than VGA.
''' </summary>
Public Class LevelTests
    Inherits Host

    <Fact>
    Public Sub StartShowsTheDemoThenTheLevelAndExitEndsIt()
        Dim bar As Size
        ' The bar size is read while the form is still open. Exit through the menu then lets main
        ' return.
        Answer(Ok, Sub(f)
                       bar = CType(f, Form2).PictureBox3.Image.Size
                       CType(f, Form2).MenuItem1.PerformClick()
                   End Sub)
        Share = False
        Module1.main()
        Assert.Equal({"Demo...", "Photo Bubble Level"}, Seen)
        Assert.Equal(If(vga(), New Size(240, 48), New Size(120, 24)), bar)
        Assert.Empty(Application.OpenForms)
    End Sub

    <Fact>
    Public Sub BubbleAndAngleFollowTheTilt()
        Tilt(0, -60)
        Dim f = Start()
        Wait(1500)
        ' Place takes the sign-flipped tilt, so TiltY -60 puts the bubble at +60.
        Assert.Equal(Place(f, 60), BubbleAt(f))
        Assert.True(Shows(f, "3", Place(f, 60)))
        Tilt(0, 60)
        Wait(1500)
        Assert.Equal(Place(f, -60), BubbleAt(f))
        Assert.True(Shows(f, "-3", Place(f, -60)))
        Tilt(0, 0)
        Wait(1500)
        Assert.True(Shows(f, "0", Place(f, 0)))
        ' As on a screen smaller than VGA: the designer's images at half scale.
        Dim klein As New Form2
        f.PictureBox3.Image = klein.PictureBox3.Image
        f.PictureBox5.Image = klein.PictureBox5.Image
        ' v = 2 matches the half-scale images, so at level the bubble sits centred on the smaller
        ' bar.
        v = 2
        f.display()
        Wait(1500)
        Assert.Equal((f.PictureBox3.Image.Width - f.PictureBox5.Image.Width) \ 2, BubbleAt(f))
    End Sub
End Class
