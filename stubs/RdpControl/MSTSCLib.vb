' Stand-in for the MSTSCLib interop interfaces of the Microsoft RDP client ActiveX control
' (mstscax.dll), limited to what frmRDP and frmRemoteDesktop set through GetOcx() and
' AdvancedSettings7. Mono cannot host ActiveX; AxMSTSCLib.vb holds the control itself.
Namespace MSTSCLib

    Public Interface IMsTscNonScriptable
        Property ClearTextPassword As String
    End Interface

    Public Interface IMsRdpClientNonScriptable4
        Inherits IMsTscNonScriptable
        Property EnableCredSspSupport As Boolean
        Property AllowCredentialSaving As Boolean
        Property PromptForCredentials As Boolean
        Property PromptForCredsOnClient As Boolean
    End Interface

    Public Interface IMsRdpClientNonScriptable5
        Inherits IMsRdpClientNonScriptable4
        ReadOnly Property DriveCollection As IMsRdpDriveCollection
        Property RedirectDynamicDrives As Boolean
    End Interface

    Public Interface IMsRdpDriveCollection
        ReadOnly Property DriveCount As Integer
        Default ReadOnly Property DriveByIndex(index As Integer) As IMsRdpDrive
    End Interface

    Public Interface IMsRdpDrive
        Property RedirectionState As Boolean
    End Interface

    Public Interface IMsRdpClientAdvancedSettings6
        Property SmartSizing As Boolean
        Property RDPPort As Integer
    End Interface

End Namespace
