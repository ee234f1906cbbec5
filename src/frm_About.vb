''' <summary>
''' Declares the form class, with no members or handlers added here.
''' </summary>
Public Class frm_About

End Class
