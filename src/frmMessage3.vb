''' <summary>
''' Small message dialog. Form1 sets lbMess and the caption, then shows it with ShowDialog.
''' </summary>
Public Class frmMessage3

End Class
