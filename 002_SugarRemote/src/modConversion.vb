Option Explicit On

Module modConversion

    Private msModuleName As String = "modConversion"

    ''' <summary>
    ''' The Sugar code of a tool, the inverse of modProgram.ProtocolNumberFromSugar: "P00" to "P12",
    ''' "PM1" for None and any tool without a code.
    ''' </summary>
    Public Function SelectedProtocolToSugar(ByVal MyProtocol As SelectedProtocol) As String
        Dim sReturn As String = "PM1"
        Try
            If MyProtocol >= SelectedProtocol.RemoteDesktop And MyProtocol <= SelectedProtocol.GrEsxi Then
                sReturn = "P" & CInt(MyProtocol).ToString("00")
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "SelectedProtocolToSugar", ex.Message)
        End Try
        Return sReturn
    End Function

End Module
