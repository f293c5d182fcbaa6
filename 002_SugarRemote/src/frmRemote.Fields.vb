Partial Public Class frmRemote
    Inherits System.Windows.Forms.Form

    Private msModuleName As String = "frmRemote"

    ' Contact List:
    ' a collection of names for the remote sites
    Private moContactList As New ListView

    ' Current active remote structure:

    Private miSecondsToCheck As Integer = 60

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Managed components are released only on an explicit dispose, never from the
            ' finalizer.
            If disposing AndAlso components IsNot Nothing Then components.Dispose()
        Finally
            ' Runs even if releasing the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
