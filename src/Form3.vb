Public Class Form3

    Private Sub Form3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If cerun501.Sprache <> 0 Then CheckBox1.Text = "This phone is a Samsung Omnia"
        CheckBox1.Checked = gsensor.c2
    End Sub

    ''' <summary>
    ''' The Samsung Omnia's sensor has a full scale of 496 instead of 998.
    ''' </summary>
    Private Sub Form3_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        If Me.DialogResult <> DialogResult.OK Then Exit Sub
        gsensor.c2 = CheckBox1.Checked
        cerun501.schreiben()
    End Sub

End Class
