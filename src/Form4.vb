''' <summary>
''' Lets the user switch on the beep at level and calibrate the tilt. The check box starts from
''' cerun501.r2. The button stores a new gsensor.ky at once. Only a close with OK copies the check
''' box back and writes every setting through cerun501.schreiben.
''' </summary>
Public Class Form4

    Private Sub Form4_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If cerun501.Sprache <> 0 Then
            Me.Text = "Settings"
            CheckBox1.Text = "Beep at 0°"
            Button1.Text = "Calibrate"
        End If
        CheckBox1.Checked = cerun501.r2
    End Sub

    ''' <summary>
    ''' The current reading becomes level: ky is added to every TiltY.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim S1 As gsensor.SENSORDATA
        gsensor.HTCSensorGetDataOutput(gsensor.hwnd, S1)
        ' Negating the reading makes that reading plus ky come to zero. For example, a TiltY of 40
        ' gives ky -40, as DialogTests expects.
        gsensor.ky = -S1.TiltY
        If cerun501.Sprache = 0 Then
            MsgBox("Die Wasserwaage ist kalibriert.", MsgBoxStyle.Information, Me.Text)
        Else
            MsgBox("The level is calibrated.", MsgBoxStyle.Information, Me.Text)
        End If
    End Sub

    Private Sub Form4_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        If Me.DialogResult <> DialogResult.OK Then Exit Sub
        cerun501.r2 = CheckBox1.Checked
        cerun501.schreiben()
    End Sub

End Class
