Option Explicit On
Module cerun501
    Public app As String
    Public exe As String
    Public ver As String
    Public Pfad As String
    ' 0 is German, any other value English.
    Public Sprache As Integer
    ' r2 turns the beep at level on. sx is set once the beep has sounded.
    Public r2 As Boolean
    Public sx As Boolean

    ''' <summary>
    ''' SoundPlayer.Play returns without waiting for the sound to end, and the player is not kept
    ''' after Play.
    ''' </summary>
    Public Class Sound
        Public Sub Play(ByVal datei As String)
            Dim spieler As New System.Media.SoundPlayer(datei)
            spieler.Play()
        End Sub
    End Class

    Public Sub readSprache()
        ' Only a German UI culture selects German. Every other language gets English, as the de-DE
        ' and en-US cases in HelperTests check.
        If System.Globalization.CultureInfo.CurrentUICulture.TwoLetterISOLanguageName = "de" Then
            Sprache = 0
        Else
            Sprache = 1
        End If
    End Sub

    ''' <summary>
    ''' The settings are kept under HKCU\Software\Telvotra\ and the exe name. A value that is not
    ''' there keeps its default.
    ''' </summary>
    Public Sub lesen()
        Dim key As Microsoft.Win32.RegistryKey
        ' OpenSubKey returns Nothing when the key is missing, as on a first start, and then every
        ' setting keeps its current value.
        key = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\Telvotra\" & exe)
        If key Is Nothing Then Exit Sub
        ' Each current value is the default passed to GetValue. schreiben stores r2 and c2 as
        ' text, which CBool parses back.
        r2 = CBool(key.GetValue("r2", r2))
        gsensor.ky = CInt(key.GetValue("ky", gsensor.ky))
        gsensor.c2 = CBool(key.GetValue("c2", gsensor.c2))
        key.Close()
    End Sub

    Public Sub schreiben()
        Dim key As Microsoft.Win32.RegistryKey
        ' CreateSubKey opens the key or creates it, so writing also works before lesen has ever
        ' found one.
        key = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\Telvotra\" & exe)
        ' r2 and c2 go in as the strings True or False, ky as a number.
        key.SetValue("r2", r2.ToString())
        key.SetValue("ky", gsensor.ky)
        key.SetValue("c2", gsensor.c2.ToString())
        key.Close()
    End Sub

    Public Function apath() As String
        ' The trailing separator lets callers append a file name directly, as the tests do with
        ' temp.jpg.
        Dim ort As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location)
        Return ort & System.IO.Path.DirectorySeparatorChar
    End Function

    Public Function vga() As Boolean
        Dim b As Rectangle = Screen.PrimaryScreen.Bounds
        ' The shorter side decides, so 480 by 640 counts as VGA whether the phone is held upright
        ' or turned.
        Return Math.Min(b.Width, b.Height) >= 480
    End Function

    Public Sub mouse(ByVal n As Integer)
        ' Only 11 and 0 act, and any other number leaves the cursor as it is.
        Select Case n
            Case 11
                Cursor.Current = Cursors.WaitCursor
            Case 0
                Cursor.Current = Cursors.Default
        End Select
    End Sub

    Public Sub Shellx(ByVal datei As String, ByVal args As String)
        Process.Start(datei, args)
    End Sub

    Public Sub Programminfo()
        MsgBox(app & " " & ver & vbCrLf & "© Torvirel", MsgBoxStyle.Information, "Info")
    End Sub

    Public Sub mailTorvirel()
        Shellx("\windows\tmail.exe", "-to info@torvirel.example")
    End Sub

    Public Sub wwwTorvirel()
        Shellx("\windows\iexplore.exe", "http://www.torvirel.example")
    End Sub

    Public Sub hinten(ByVal f As Form)
        f.SendToBack()
    End Sub

    Public Sub vorne(ByVal f As Form)
        f.TopMost = True
        f.BringToFront()
    End Sub
End Module
