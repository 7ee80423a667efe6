Imports Microsoft.Win32

Public Class DemoTests
    Inherits Host

    ''' <summary>
    ''' Puts the coded date from tage1 days ago in the machine key and the one from tage2 days ago
    ''' in the class key. This lets a test age the two copies together or set them apart.
    ''' </summary>
    Private Sub Record(tage1 As Integer, tage2 As Integer)
        Registry.LocalMachine.CreateSubKey("Software\Telvotra").SetValue("21", CodePW(FormatDateTime(Now.AddDays(-tage1), DateFormat.ShortDate)))
        Registry.ClassesRoot.CreateSubKey(Clsid).SetValue("21", CodePW(FormatDateTime(Now.AddDays(-tage2), DateFormat.ShortDate)))
    End Sub

    <Fact>
    Public Sub FirstStartRecordsTheDateAndGoesOn()
        ' Without the machine value the start counts as the first one.
        Registry.LocalMachine.CreateSubKey("Software\Telvotra").DeleteValue("21", False)
        Dim f = Start()
        Dim heute = CodePW(FormatDateTime(Now, DateFormat.ShortDate))
        ' Both copies must now hold today's coded date.
        Assert.Equal(heute, Registry.LocalMachine.OpenSubKey("Software\Telvotra").GetValue("21"))
        Assert.Equal(heute, Registry.ClassesRoot.OpenSubKey(Clsid).GetValue("21"))
        Wait(300)
        Assert.True(f.Visible)
    End Sub

    <Theory>
    <InlineData(8, 8)>
    <InlineData(0, 1)>
    Public Sub ExpiredOrDifferingCopiesEndTheProgram(tage1 As Integer, tage2 As Integer)
        ' (8, 8) ages both copies alike, while (0, 1) makes them differ by a day.
        Record(tage1, tage2)
        Dim f As New Form
        f.Show()
        Answer(Ok)
        ShareReg()
        ' Exactly one form, the demo message, was answered.
        Assert.Equal("Demo...", Seen.Single())
        ' The form shown before the check must be closed once the program ends.
        Assert.False(f.Visible)
        ' Application.Exit leaves a quit message that ends the next modal loop: this one.
        Using d As New Form, uhr As New Timer With {.Interval = 100}
            AddHandler uhr.Tick, Sub() d.Close()
            uhr.Start()
            d.ShowDialog()
        End Using
    End Sub
End Class
