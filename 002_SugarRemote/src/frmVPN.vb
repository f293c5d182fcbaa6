''' <summary>
''' A form class that adds no members or event handlers here.
''' </summary>
Public Class frmVPN

End Class
