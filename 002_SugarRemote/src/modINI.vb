Imports System.Runtime.InteropServices
''' <summary>
''' These are thin wrappers over the Windows profile-string API. Nothing is cached: each call reads
''' or writes the file named at the moment of the call.
''' </summary>
Module modINI

    ' Holds the path to the file that this module reads/writes to.
    Public gsIniFilePath As String = System.Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) & "\SugarRemote\Settings.ini"
    Public gbIniFileInExeFolder As Boolean = False


    ''-------------------------------------------------------------------------------
    ''                  Write a String To The INI File.
    ''-------------------------------------------------------------------------------
    Public Sub WriteIni(ByVal Section As String, ByVal ParamName As String, _
                           ByVal ParamVal As String)
        Dim I As Integer

        ' Call the Windows API Function.
        I = WritePrivateProfileString(Section, ParamName, ParamVal, _
                                         gsIniFilePath)

    End Sub
    ''' <summary>
    ''' Writes to iniFileName instead of gsIniFilePath. Section and key handling are the same as in
    ''' WriteIni.
    ''' </summary>
    Public Sub WriteIniWithPath(ByVal Section As String, ByVal ParamName As String, _
                           ByVal ParamVal As String, ByVal IgnoreInteger As Integer, ByVal iniFileName As String)
        ' Provides the same ability to write to the INI file
        ' But allows the user to specify the file to write to.
        ' otherwise it functions exactly like the above Sub.

        Dim I As Integer

        ' Call the Windows API Function.
        I = WritePrivateProfileString(Section, ParamName, ParamVal, _
                                         iniFileName)
    End Sub
    ''' <summary>
    ''' If the key is missing, the API copies ParamDefault into the buffer, so the default comes
    ''' back rather than a blank string. The 1024-character buffer holds at most 1023 characters
    ''' plus the terminator, so longer values come back truncated. For example, the value "abc"
    ''' gives ByteCount 3, and Left keeps "abc" and drops the space padding.
    ''' </summary>
    Public Function ReadIni(ByVal Section As String, ByVal ParamName As String, ByVal ParamDefault As String) As String

        ' Get a string from the INI file

        ' Allocate memory space for the returned string
        Dim ParamVal As String = Space$(1024)

        ' Call the Windows API Function.
        Dim ByteCount As Long = GetPrivateProfileString(Section, ParamName, _
                                ParamDefault, ParamVal, Len(ParamVal), gsIniFilePath)


        ' Return just the string that was found in the INI file
        ' or a blank string if nothing was found.
        ReadIni = Left(ParamVal, CInt(ByteCount))

    End Function

End Module
