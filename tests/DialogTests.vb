''' <summary>
''' Drives the settings dialog and the phone-type dialog through the main form's menus. Checks that
''' the bar changes with each choice, and that lesen reads the choice back after the variable was
''' reset.
''' </summary>
Public Class DialogTests
    Inherits Host

    <Fact>
    Public Sub SettingsTurnTheBeepOnAndCalibrateAndAreKept()
        Tilt(0, 40)
        Dim f = Start()
        Wait(1500)
        Assert.True(Shows(f, "-2", Place(f, -40)))
        File.Delete(Speaker)
        Answer(Sub(d) CType(d, Form4).CheckBox1.Checked = True,
               Sub(d) CType(d, Form4).Button1.PerformClick(),
               Ok,
               Sub(d) CType(d, Form4).Button2.PerformClick())
        f.MenuItem3.PerformClick()
        ' The four Settings entries are the dialog's four steps. The calibration message box
        ' carries the dialog's title.
        Assert.Equal({"Demo...", "Settings", "Settings", "Settings", "Settings"}, Seen)
        Wait(1500)
        Assert.True(Shows(f, "0", Place(f, 0)))
        Assert.True(Heard())
        r2 = False
        ky = 0
        lesen()
        Assert.True(r2)
        Assert.Equal(-40, ky)
    End Sub

    <Fact>
    Public Sub SamsungOmniaHalvesTheScaleAndIsKept()
        Tilt(0, -60)
        Dim f = Start()
        Wait(1500)
        Assert.True(Shows(f, "3", Place(f, 60)))
        Answer(Sub(d) CType(d, Form3).CheckBox1.Checked = True,
               Sub(d) CType(d, Form3).Button2.PerformClick())
        f.MenuItem11.PerformClick()
        Wait(500)
        Assert.True(Shows(f, "7", Place(f, 60)))
        c2 = False
        lesen()
        Assert.True(c2)
    End Sub
End Class
