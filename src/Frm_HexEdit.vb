''' <summary>
''' Form class that handles its own Load event, where the handler takes no action.
''' </summary>
Public Class frm_HexEdit

    Private Sub frm_HexEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
