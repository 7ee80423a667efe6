' Runs a fixed-length trial check. On first run it stores the encoded current date under the same
' value name in two registry keys; on later runs it compares the two copies and counts the days
' left. While the period lasts it shows the remaining days in German or English, as chosen by
' cerun501.Sprache, and returns; otherwise it shows an expiry message and exits the application.
Option Explicit On
Module shareware
    Public Share As Boolean
    Public Demo As Boolean

    Public Sub ShareReg()
        On Error Resume Next
        ' Does nothing unless Share was set, as main does before showing the form.
        If Share = False Then Exit Sub
        Dim reg1, reg2 As String
        Dim pw, pwx, pwx2
        Dim key, key2, key3 As Microsoft.Win32.RegistryKey
        Dim Test1, t As Date, dt, y

        '------------------
        y = "21"
        ' y names the registry value in both keys, and pwx2 is the trial length in days used in
        ' every message and date step.
        pwx2 = 7
        '------------------

        key = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software", True)
        key.CreateSubKey("Telvotra")
        key2 = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software\Telvotra", True)
        key = Microsoft.Win32.Registry.ClassesRoot.OpenSubKey("CLSID", True)
        key.CreateSubKey("{2ACAB547-4DB5-4d04-846C-486955B4C149}")
        key3 = Microsoft.Win32.Registry.ClassesRoot.OpenSubKey("CLSID\{2ACAB547-4DB5-4d04-846C-486955B4C149}", True)
        reg1 = CType(key2.GetValue(y, "0"), String)
        reg2 = CType(key3.GetValue(y, "0"), String)
        ' A missing value reads back as the default "0", which marks a first run, so today's short
        ' date is encoded and written to both keys.
        If reg1 = "0" Then
            pwx = CodePW(FormatDateTime(Now, DateFormat.ShortDate))
            key2.SetValue(y, pwx)
            reg1 = key2.GetValue(y)
            key3.SetValue(y, pwx)
            reg2 = key3.GetValue(y)
        End If
        ' Differing copies skip the count and fall through to the expiry message.
        If reg1 <> reg2 Then
        Else
            Test1 = DecodePW(reg1)
            ' The decoded text is parsed back as a date, and the end date is that date plus pwx2
            ' days. dt is the number of days from now to the end date, so dt = 3 shows 4 days and
            ' dt = 0 shows today.
            t = DateAdd(DateInterval.Day, pwx2, Test1)
            dt = DateDiff(DateInterval.Day, Now, t)
            If dt >= 0 And dt <= pwx2 Then
                If cerun501.Sprache = 0 Then pwx = dt + 1 & " Tage"
                If cerun501.Sprache = 1 Then pwx = dt + 1 & " days"
                If cerun501.Sprache = 0 Then If dt = 0 Then pwx = " Heute"
                If cerun501.Sprache = 1 Then If dt = 0 Then pwx = " today"
                If cerun501.Sprache = 0 Then pw = "Dies ist eine " & pwx2 & "-Tage-Demoversion, es sind alle Funktionen verfügbar. Sie können das Programm noch " & pwx & " benutzen. Wenn Ihnen das Programm gefällt, dann können Sie es auf www.vendor-shop.example kaufen."
                If cerun501.Sprache = 1 Then pw = "This is a " & pwx2 & "-days demo version, all functions available. You still can use the program " & pwx & ". If you like the program, then you can buy it at www.vendor-shop-en.example/asp/en."
                MsgBox(pw, MsgBoxStyle.Information, "Demo...")
                Exit Sub
            End If
        End If
99:
        If cerun501.Sprache = 0 Then pw = "Die " & pwx2 & "-Tage Demo ist abgelaufen. Wenn Ihnen das Programm gefällt, dann können Sie es auf www.vendor-shop.example kaufen."
        If cerun501.Sprache = 1 Then pw = "The " & pwx2 & "-days demo has expired. If you like the program, then you can buy it at www.vendor-shop-en.example/asp/en."
        MsgBox(pw, MsgBoxStyle.Information, "Demo...")
        Application.Exit()
    End Sub

    Function DecodePW(ByVal Pw)
        On Error Resume Next
        Dim i, Pw2
        Pw2 = ""
        For i = 1 To Len(Pw) Step 1
            Pw2 = Pw2 & Chr(Asc(Mid(Pw, i, 1)) - 128)
        Next
        DecodePW = Pw2
    End Function

    ''' <summary>
    ''' Shifts each character code up by 128, so code 49 becomes 177; DecodePW subtracts the same
    ''' amount to reverse it.
    ''' </summary>
    Function CodePW(ByVal Pw)
        On Error Resume Next
        Dim i, Pw2
        Pw2 = ""
        For i = 1 To Len(Pw) Step 1
            Pw2 = Pw2 & Chr(Asc(Mid(Pw, i, 1)) + 128)
        Next
        CodePW = Pw2
    End Function
End Module
