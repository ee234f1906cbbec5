''' <summary>
''' Clicking Button1 opens a font dialog; only if the user confirms with OK is the chosen font
''' assigned to frm_Feedback, otherwise its font stays unchanged.
''' </summary>
Public Class frm_Options

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Dim dlgfont As New FontDialog

        If dlgfont.ShowDialog = Windows.Forms.DialogResult.OK Then
            frm_Feedback.Font = dlgfont.Font
        End If

    End Sub
End Class
