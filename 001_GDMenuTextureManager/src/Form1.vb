''' <summary>
''' Main window: opens the ReadMe, and names the theme .bin that Games Per Page patches.
''' </summary>
Public Class Form1
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Form2.Show()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Form5 reads the chosen path from SaveFileDialog1 when it loads.
        If SaveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            Form5.Show()
        End If
    End Sub
End Class
