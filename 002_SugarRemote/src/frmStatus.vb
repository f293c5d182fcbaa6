''' <summary>
''' A plain window whose multi-line TextBox1 collects the page log that frmLogMeIn writes to it.
''' </summary>
Public Class frmStatus

    Private msModuleName As String = "frmStatus"

End Class
