''' <summary>
''' Tells how the knowledge list is used; its OK button closes it.
''' </summary>
Public Class frmInfo

    Private msModuleName As String = "frmInfo"

End Class
