''' <summary>
''' Covers the beep at level, the programs started from the menus and the thumbnail, the photo taken
''' through the camera dialog, and the texts chosen by system language. Each test starts the main
''' form through Host.Start and then checks the speaker file, a log of started programs, the saved
''' photo or the form's texts.
''' </summary>
Public Class HelperTests
    Inherits Host

    <Fact>
    Public Sub BeepsOnceAtLevelAndAgainAfterLeavingIt()
        r2 = True
        File.Delete(Speaker)
        Dim f = Start()
        ' With r2 on and the level reading set by Host, the first reading beeps.
        Assert.True(Heard())
        File.Delete(Speaker)
        Wait(1000)
        ' No second beep comes while the reading stays level.
        Assert.False(Heard())
        Tilt(0, -60)
        Wait(1500)
        Tilt(0, 0)
        Wait(1500)
        Assert.True(Heard())
    End Sub

    <Fact>
    Public Sub MenusAndThumbnailStartThePhonesPrograms()
        Dim log = Path.GetTempFileName()
        Environment.SetEnvironmentVariable("HOST_LOG", log)
        Dim f = Start()
        f.MenuItem4.PerformClick()
        ' OnClick is protected, so it is invoked by reflection to act as a tap on the thumbnail.
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.PictureBox1, {EventArgs.Empty})
        f.MenuItem8.PerformClick()
        f.MenuItem9.PerformClick()
        Answer(Ok)
        f.MenuItem7.PerformClick()
        Assert.Equal("Info", Seen.Last())
        Wait(2000)
        ' Sorting removes any dependence on the order in which the started programs wrote to the
        ' log.
        Dim lines = File.ReadAllLines(log).Select(Function(l) l.Trim()).OrderBy(Function(l) l)
        ' The image viewer is started twice: once bare and once with the saved photo.
        Assert.Equal({"iexplore.exe http://www.torvirel.example", "pimg.exe", "pimg.exe " & apath() & "temp.jpg", "tmail.exe -to info@torvirel.example"}, lines)
        File.Delete(log)
    End Sub

    <Fact>
    Public Sub PhotoIsKeptAndShownAndAClosedCameraChangesNothing()
        Dim still = Path.GetTempFileName() & ".png"
        Using b As New Bitmap(64, 48)
            Graphics.FromImage(b).Clear(Color.Red)
            b.Save(still, Imaging.ImageFormat.Png)
        End Using
        Environment.SetEnvironmentVariable("CAMERA_STILL", still)
        Dim f = Start()
        Dim overlay As Boolean
        ' This step runs while the camera dialog is open, so it records whether the overlay form
        ' is visible at that moment.
        Answer(Sub(c) overlay = Application.OpenForms.OfType(Of Form1).Single().Visible)
        f.Button1.PerformClick()
        Assert.True(overlay)
        Assert.Empty(Application.OpenForms.OfType(Of Form1))
        Using b As New Bitmap(apath() & "temp.jpg")
            ' JPEG changes pixels slightly, so the red is checked within margins rather than
            ' exactly.
            Assert.True(b.GetPixel(32, 24).R > 200 And b.GetPixel(32, 24).G < 50)
        End Using
        Assert.Equal(Color.Red.ToArgb(), CType(f.PictureBox1.Image, Bitmap).GetPixel(32, 24).ToArgb())
        Dim bild = f.PictureBox1.Image
        Dim zeit = File.GetLastWriteTime(apath() & "temp.jpg")
        Environment.SetEnvironmentVariable("CAMERA_STILL", Nothing)
        ' Without CAMERA_STILL the camera returns Cancel, and both the shown image and the file
        ' must stay unchanged.
        f.Button1.PerformClick()
        Assert.Same(bild, f.PictureBox1.Image)
        Assert.Equal(zeit, File.GetLastWriteTime(apath() & "temp.jpg"))
        File.Delete(still)
    End Sub

    <Theory>
    <InlineData("de-DE", "Foto Wasserwaage", "Foto...", "Beenden")>
    <InlineData("en-US", "Photo Bubble Level", "Photo...", "Exit")>
    Public Sub TextsFollowTheSystemLanguage(kultur As String, titel As String, knopf As String, ende As String)
        Dim alt = Threading.Thread.CurrentThread.CurrentUICulture
        ' readSprache reads CurrentUICulture, so the culture is changed on this thread and
        ' restored in Finally for the tests that follow.
        Threading.Thread.CurrentThread.CurrentUICulture = New Globalization.CultureInfo(kultur)
        Try
            Dim f = Start()
            Assert.Equal({titel, knopf, ende}, {f.Text, f.Button1.Text, f.MenuItem1.Text})
        Finally
            Threading.Thread.CurrentThread.CurrentUICulture = alt
        End Try
    End Sub
End Class
