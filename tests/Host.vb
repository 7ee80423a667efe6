Imports Microsoft.Win32

''' <summary>
''' What every test shares: the program's state and the registry values it writes are put back
''' afterwards, the demo check is on, and forms are driven as a user would.
''' </summary>
Public MustInherit Class Host
    Implements IDisposable

    Public Const Speaker As String = "/tmp/fotowasserwaage-speaker.raw"
    Public Const Clsid As String = "CLSID\{2ACAB547-4DB5-4d04-846C-486955B4C149}"
    Public ReadOnly Sensor As String = Path.GetTempFileName()
    ' Titles of the forms that Answer acted on, in order.
    Public ReadOnly Seen As New List(Of String)
    Private ReadOnly saved As New List(Of Tuple(Of RegistryKey, String, String, Object))

    Protected Sub New()
        Keep(Registry.LocalMachine, "Software\Telvotra", "21")
        Keep(Registry.ClassesRoot, Clsid, "21")
        ' The settings start as on a new phone.
        For Each name In {"r2", "ky", "c2"}
            Keep(Registry.CurrentUser, "Software\Telvotra\foto wasserwaage.exe", name)
            Registry.CurrentUser.CreateSubKey("Software\Telvotra\foto wasserwaage.exe").DeleteValue(name, False)
        Next
        Share = True
        r2 = False
        sx = False
        ky = 0
        c2 = False
        n = 0
        Array.Clear(dy, 0, dy.Length)
        Tilt(0, 0)
        Environment.SetEnvironmentVariable("GSENSOR_FILE", Sensor)
    End Sub

    Private Sub Keep(root As RegistryKey, key As String, name As String)
        Dim k = root.OpenSubKey(key)
        saved.Add(Tuple.Create(root, key, name, If(k Is Nothing, Nothing, k.GetValue(name))))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f In Application.OpenForms.Cast(Of Form).ToList()
            f.Close()
        Next
        For Each s In saved
            Dim k = s.Item1.CreateSubKey(s.Item2)
            If s.Item4 Is Nothing Then k.DeleteValue(s.Item3, False) Else k.SetValue(s.Item3, s.Item4)
        Next
        File.Delete(Sensor)
        File.Delete(apath() & "temp.jpg")
    End Sub

    Public Sub Tilt(x As Integer, y As Integer)
        File.WriteAllText(Sensor, x & " " & y)
    End Sub

    ''' <summary>
    ''' Each step acts on the form open on top, one step every 400 ms, while the test waits in a
    ''' modal call.
    ''' </summary>
    Public Sub Answer(ParamArray steps() As Action(Of Form))
        Dim i As Integer = 0
        Dim uhr As New Timer With {.Interval = 400}
        AddHandler uhr.Tick, Sub()
                                 Dim f = Application.OpenForms(Application.OpenForms.Count - 1)
                                 Dim s = steps(i)
                                 Seen.Add(f.Text)
                                 i += 1
                                 If i = steps.Length Then uhr.Dispose()
                                 f.BeginInvoke(Sub() s(f))
                             End Sub
        uhr.Start()
    End Sub

    Public Shared ReadOnly Ok As Action(Of Form) = Sub(f) f.Close()

    ''' <summary>The program's start behind the demo check, its message answered.</summary>
    Public Function Start() As Form2
        Dim f As New Form2
        Answer(Ok)
        f.Show()
        Assert.Equal("Demo...", Seen.Last())
        Return f
    End Function

    Public Shared Sub Wait(ms As Integer)
        Dim bis = Now.AddMilliseconds(ms)
        While Now < bis
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
    End Sub

    ''' <summary>
    ''' True when a sound has been played since the speaker's file was last removed: ALSA's file
    ''' device makes it anew each time a player opens it.
    ''' </summary>
    Public Shared Function Heard() As Boolean
        Wait(500)
        Return File.Exists(Speaker)
    End Function

    ''' <summary>
    ''' True when the bar shows this angle, the level mark as it goes with it, and the bubble
    ''' at x0: the bar is drawn anew by the program's own wasser1 and compared.
    ''' </summary>
    Public Shared Function Shows(f As Form2, grad As String, x0 As Integer) As Boolean
        Dim bar As Bitmap = f.PictureBox3.Image
        Dim soll As New Bitmap(bar.Width, bar.Height)
        wasser1(x0, 6 / v, grad, f.PictureBox5, Graphics.FromImage(soll))
        For x = 0 To bar.Width - 1
            For y = 0 To bar.Height - 1
                If bar.GetPixel(x, y).ToArgb() <> soll.GetPixel(x, y).ToArgb() Then Return False
            Next
        Next
        Return True
    End Function

    ''' <summary>The left edge of the bubble on the bar, found by its colour.</summary>
    Public Shared Function BubbleAt(f As Form2) As Integer
        Dim bar As Bitmap = f.PictureBox3.Image
        Dim blase As Color = CType(f.PictureBox5.Image, Bitmap).GetPixel(1, 1)
        For x = 0 To bar.Width - 1
            If bar.GetPixel(x, 6 / v + 2).ToArgb() = blase.ToArgb() Then Return x
        Next
        Return -1
    End Function

    ''' <summary>Where Timer1_Tick puts the bubble for an averaged, sign-flipped tilt d.</summary>
    Public Shared Function Place(f As Form2, d As Integer) As Integer
        Return CInt(d / v + (img.Width / 2 - f.PictureBox5.Image.Width / 2))
    End Function
End Class
