''' <summary>
''' Converts decimal text to hexadecimal and back, with one button for each direction.
''' </summary>
Public Class frm_Converter

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        TextBox2.Text = Hex(Val(TextBox1.Text))
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' The &H prefix makes Val read the box as hex, so 1F4 gives 500.
        TextBox1.Text = Val("&H" & TextBox2.Text)
    End Sub
End Class
