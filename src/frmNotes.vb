''' <summary>
''' A plain message; its OK button closes it with DialogResult.OK.
''' </summary>
Public Class frmNotes

End Class
