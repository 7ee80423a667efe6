' Enables the trial check via Share, then shows Form2 modally.
Option Explicit On
Module Module1
    Public Sub main()
        Share = True
        Dim f As New Form2
        f.ShowDialog()
    End Sub
End Module
