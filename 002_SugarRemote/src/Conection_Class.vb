''' <summary>
''' Holds one string property over a private field, and defines ConnectionType_e, which numbers ten
''' remote-access connection kinds from 1 to 10, with Putty marked as ssh.
''' </summary>
Public Class Conection_Class
    Private msModuleName As String = "Conection_Class"

    Private newPropertyValue As String

    Public Property NewProperty As String
        Get
            Return newPropertyValue
        End Get
        Set(ByVal value As String)
            newPropertyValue = value
        End Set
    End Property
    Enum ConnectionType_e
        RemoteDesktop = 1
        AnyDesk = 2
        RustDesk = 3
        TeamViewer = 4
        vSphere = 5
        WebBrowser = 6
        GR_Esxi = 7
        Winbox = 8
        FileZilla = 9
        Putty = 10 'ssh
    End Enum

End Class
