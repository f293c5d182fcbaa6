' Stand-in for the Windows Script Host COM library: the WScript.Shell object (found by
' CreateObject("WScript.Shell") through its ProgId) and IWshRuntimeLibrary.IWshShortcut.
' Save writes the shortcut's fields to the .lnk file as plain "Name=Value" lines.
Imports System.IO
Imports System.Runtime.InteropServices

Namespace IWshRuntimeLibrary
    Public Interface IWshShortcut
        ReadOnly Property FullName As String
        Property TargetPath As String
        Property Arguments As String
        Property WorkingDirectory As String
        Property WindowStyle As Integer
        Property Description As String
        Property IconLocation As String
        Sub Save()
    End Interface

    Public Class WshShortcut
        Implements IWshShortcut
        Private msFullName As String

        Public Sub New(ByVal sFullName As String)
            msFullName = sFullName
        End Sub

        Public ReadOnly Property FullName As String Implements IWshShortcut.FullName
            Get
                Return msFullName
            End Get
        End Property
        Public Property TargetPath As String = "" Implements IWshShortcut.TargetPath
        Public Property Arguments As String = "" Implements IWshShortcut.Arguments
        Public Property WorkingDirectory As String = "" Implements IWshShortcut.WorkingDirectory
        Public Property WindowStyle As Integer = 1 Implements IWshShortcut.WindowStyle
        Public Property Description As String = "" Implements IWshShortcut.Description
        Public Property IconLocation As String = ",0" Implements IWshShortcut.IconLocation

        ''' <summary>
        ''' This stub writes plain Name=Value text lines, whereas the real WshShortcut.Save writes a
        ''' binary Windows shell link file.
        ''' </summary>
        Public Sub Save() Implements IWshShortcut.Save
            File.WriteAllLines(msFullName, New String() {"[Shortcut]",
                "TargetPath=" & TargetPath,
                "Arguments=" & Arguments,
                "WorkingDirectory=" & WorkingDirectory,
                "WindowStyle=" & WindowStyle,
                "Description=" & Description,
                "IconLocation=" & IconLocation})
        End Sub
    End Class

    <ProgId("WScript.Shell")>
    Public Class WshShell
        ''' <summary>The folder's path; "Desktop" is made if missing, as Windows always has one.</summary>
        Public ReadOnly Property SpecialFolders(ByVal Name As Object) As Object
            Get
                Dim sPath As String = ""
                ' Any name other than Desktop gives "" here, while the real WScript.Shell also
                ' resolves names such as Startup, Programs and StartMenu.
                If CStr(Name) = "Desktop" Then
                    sPath = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
                    Directory.CreateDirectory(sPath)
                End If
                Return sPath
            End Get
        End Property

        Public Function CreateShortcut(ByVal PathLink As String) As Object
            Return New WshShortcut(PathLink)
        End Function

        Public Function ExpandEnvironmentStrings(ByVal Src As String) As String
            Return Environment.ExpandEnvironmentVariables(Src)
        End Function
    End Class
End Namespace
