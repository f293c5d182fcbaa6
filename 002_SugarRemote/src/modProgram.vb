Imports System.IO
Imports System.Data.OleDb
Imports System.Threading


''' <summary>
''' Keeps the program's shared state as module-level globals, together with the helpers that read,
''' translate and save it. LoadProgramSettings fills the globals from INI keys through ReadIni and
''' takes the UDP port from the registry. It decrypts stored passwords with Crypt_class keyed by
''' sEncryptionKey, and SaveProgramSettings writes them back encrypted. Remote-tool choices move
''' between the SelectedProtocol enum, its "Pnn" codes and UI labels, and WhatProtocolIsSelected
''' stores the current choice in mSelectedProtocol. LogMeIn login rows are read and written either
''' in a local Jet file over OleDb or as SQL sent through RESTBigGet and RESTUpdateFromStatement,
''' and gbUsingMySQL chooses which. The version checks set gsNewVersionToDownload, which the
''' download routines then fetch and start.
''' </summary>
Module modProgram

    Public gDB As OleDbConnection
    Public gsSoftPhonePath As String
    Public Enum SearchFor_Enum
        PhoneNumber
        Corporation
        Contact
    End Enum
    Public Enum SelectedBrowser
        InternetExplorer = 1
        MozillaFirefox = 2
        GoogleChrome = 3
        Other = 4
    End Enum
    Public Enum FormState_e
        Read
        Edit
        Locked
    End Enum
    ''' <summary>
    ''' Each value equals the two digits of the "Pnn" code that ProtocolNumberFromSugar maps to it,
    ''' so "P07" gives vSphere (7) and "PM1" gives None (-1); LogMeIn (13) has no code there.
    ''' </summary>
    Public Enum SelectedProtocol
        None = -1
        RemoteDesktop = 0
        Winbox = 1
        FileZilla = 2
        TeamViewer = 3
        Ammyy = 4
        UltraVNC = 5
        WebBrowser = 6
        vSphere = 7
        AnyDesk = 8
        GrMikro = 9
        Putty = 10
        RustDesk = 11
        GrEsxi = 12
        LogMeIn = 13
    End Enum


    ''' <summary>
    ''' Numbered on its own, apart from SelectedProtocol: RemoteDesktop is 3 here and 0 there, and
    ''' Winbox is 8 here and 1 there. A value of one enum must not be cast to the other; convert
    ''' through the name functions instead.
    ''' </summary>
    Public Enum ConnectionType_enum
        None = -1
        Ammyy = 0
        AnyDesk = 1
        LogMeIn = 2
        RemoteDesktop = 3
        TeamViewer = 4
        UltraVNC = 5
        vSphere = 6
        WebBrowser = 7
        Winbox = 8
        Putty = 9
        GrEsxi = 10
    End Enum

    Public gsAppName As String = My.Application.Info.AssemblyName
    ''' <summary>
    ''' Passed as the source name to every WriteToErrorLog and WriteToLog call in this module.
    ''' </summary>
    Private msModuleName As String = "modProgram"
    ''' <summary>
    ''' Starts as None; WhatProtocolIsSelected changes it here only when a radio button is checked
    ''' or the combo text matches a known label.
    ''' </summary>
    Public mSelectedProtocol As SelectedProtocol = SelectedProtocol.None
    ''' <summary>
    ''' Holds one four-part version; ThisVersion is filled from the running assembly in
    ''' LoadProgramSettings, and the version checks fill a local copy of this shape from the
    ''' database row.
    ''' </summary>
    Public Structure Version_Struc
        Public a_Major As Integer
        Public b_Minor As Integer
        Public c_Build As Integer
        Public d_Revision As Integer
        Public LatestExeLocation As String
    End Structure
    Public gbEditModally As Boolean = True
    Public gsUserFullName As String = ""
    Public gsUserID As String = ""
    Public gsDatabasePath As String = ""
    Public gsDatabaseUser As String = ""
    Public gsDatabasePass As String = ""
    Public gsTeamViewerPath As String = ""
    Public gsAmmyyPath As String = ""
    Public gsUltraVNCPath As String = ""
    Public gsvSpherePath As String = ""
    Public gsAnyDeskPath As String = ""
    Public gbTransparentWhileMoving As Boolean = True
    Public gdTransparentLevel As Double = 0.5
    Public gsPathOfGoogleChrome As String = ""
    Public gsPathOfInternetExplorer As String = ""
    Public gsPathOfMozillaFirefox As String = ""
    Public gsPathOfOtherBrowser As String = ""
    Public gsSelectedBrowser As String = ""
    Public gsPathOfSelectedBrowser As String = ""
    ''' <summary>
    ''' Fixed to rdp.exe beside the program; it is neither read from nor written to the INI file.
    ''' </summary>
    Public gsPathOfRdp_exe As String = My.Application.Info.DirectoryPath & "\rdp.exe"
    Public gbGoogleChrome As Boolean = False
    Public gbInternetExplorer As Boolean = False
    Public gbMozillaFirefox As Boolean = False
    Public gbOtherBrowser As Boolean = False
    Public gsUserName As String = ""
    Public gbRdpClipboardAccess As Boolean = False
    ''' <summary>
    ''' Chooses the REST/MySQL path over the local Jet file in UpdateLogMeInAccountInfo; the
    ''' initializer value is also the default handed to ReadIni when the key is missing.
    ''' </summary>
    Public gbUsingMySQL As Boolean = True
    Public gbOpenMyTasksAtStartup As Boolean = False
    Public gbUseFortiNet As Boolean = True
    Public gsPhoneIP As String = ""
    Public gsPhoneUserName As String = "admin"
    ''' <summary>
    ''' Replaced at load by the decrypted INI value, or by an empty string when that key is empty,
    ''' and saved encrypted. This initializer only matters if LoadProgramSettings is never called or
    ''' fails before reaching that key.
    ''' </summary>
    Public gsPhonePassword As String = "PHONE_PASSWORD"
    Public gsPhonePrefix As String = "9"
    Public gsPhoneNumberDialAsFile As String = My.Application.Info.DirectoryPath & "\DialAs.xml"
    Public gsSoftPhoneProcessName As String = ""
    Public gbUseFortinetPhone As Boolean = True
    Public gbMapDrives As Boolean = False
    ''' <summary>
    ''' Every Crypt_class built in this module is keyed with this field, so passwords saved by
    ''' SaveProgramSettings decrypt correctly only while the same key is in place at the next load.
    ''' </summary>
    Public sEncryptionKey As String = "ENCRYPTION_KEY_PLACEHOLDER"
    ''' <summary>
    ''' Default port; LoadProgramSettings replaces it with the registry value when one exists.
    ''' </summary>
    Public giUdpPort As Integer = 55001

    Public ThisVersion As Version_Struc = New Version_Struc
    Public LatestViersion As Version_Struc = New Version_Struc
    ''' <summary>
    ''' Set by CheckNewVersion as Major.Minor.Build.Revision followed by a trailing dot.
    ''' </summary>
    Public gsVersionAvailable As String = ""
    ''' <summary>
    ''' Overwritten with file_to_download from the first version row by CheckNewVersion or
    ''' ThereIsNewVersion; DownloadAndRunUpdate downloads whatever it holds at call time.
    ''' </summary>
    Public gsNewVersionToDownload As String = "https://sugarcrm.zaldatia.com/zips/SugarRemote/SugarRemote_Install.exe"
    ''' <summary>
    ''' Turns a ConnectionType_enum into the text that ConnectionTypeFromName accepts, so Winbox
    ''' round-trips as "Winbox". Values without a case, such as Putty and GrEsxi, come back as
    ''' "None". Erl is 0 in the log call because the method carries no numeric labels.
    ''' </summary>
    Public Function ConnectionNameFromType(MyType As ConnectionType_enum) As String
        Dim sReturn As String = "None"
        Try
            Select Case MyType
                Case ConnectionType_enum.Ammyy
                    sReturn = "Ammyy"
                Case ConnectionType_enum.AnyDesk
                    sReturn = "AnyDesk"
                Case ConnectionType_enum.LogMeIn
                    sReturn = "LogMeIn"
                Case ConnectionType_enum.None
                    sReturn = "None"
                Case ConnectionType_enum.RemoteDesktop
                    sReturn = "RemoteDesktop"
                Case ConnectionType_enum.TeamViewer
                    sReturn = "TeamViewer"
                Case ConnectionType_enum.UltraVNC
                    sReturn = "UltraVNC"
                Case ConnectionType_enum.vSphere
                    sReturn = "vSphere"
                Case ConnectionType_enum.WebBrowser
                    sReturn = "WebBrowser"
                Case ConnectionType_enum.WinBox
                    sReturn = "Winbox"
            End Select
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "ConnectionNameFromType", ex.Message, Erl)
        End Try
        Return sReturn
    End Function
    ''' <summary>
    ''' Inverse of ConnectionNameFromType for the ten names it lists; any other text, including an
    ''' empty string, leaves the default None.
    ''' </summary>
    Public Function ConnectionTypeFromName(ConnectionName As String) As ConnectionType_enum
        Dim eReturn As ConnectionType_enum = ConnectionType_enum.None

        Try
            Select Case ConnectionName
                Case "Ammyy"
                    eReturn = ConnectionType_enum.Ammyy
                Case "AnyDesk"
                    eReturn = ConnectionType_enum.AnyDesk
                Case "LogMeIn"
                    eReturn = ConnectionType_enum.LogMeIn
                Case "None"
                    eReturn = ConnectionType_enum.None
                Case "RemoteDesktop"
                    eReturn = ConnectionType_enum.RemoteDesktop
                Case "TeamViewer"
                    eReturn = ConnectionType_enum.TeamViewer
                Case "UltraVNC"
                    eReturn = ConnectionType_enum.UltraVNC
                Case "vSphere"
                    eReturn = ConnectionType_enum.vSphere
                Case "WebBrowser"
                    eReturn = ConnectionType_enum.WebBrowser
                Case "Winbox"
                    eReturn = ConnectionType_enum.WinBox
            End Select
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "ConnectionTypeFromName", ex.Message, Erl)
        End Try
        Return eReturn
    End Function
    ''' <summary>
    ''' Returns the number written in each case, not the enum's own value: None (-1) gives 0,
    ''' RemoteDesktop (0) gives 1, FileZilla (2) gives 2. Members with no case, Winbox and LogMeIn
    ''' among them, fall to Case Else and give -1, as does any exception.
    ''' </summary>
    Public Function ReturnConnectionTypeNumber(iType As SelectedProtocol) As Integer

        Try
            Select Case iType
                Case SelectedProtocol.None
                    Return 0
                Case SelectedProtocol.RemoteDesktop
                    Return 1
                Case SelectedProtocol.FileZilla
                    Return 2
                Case SelectedProtocol.TeamViewer
                    Return 3
                Case SelectedProtocol.Ammyy
                    Return 4
                Case SelectedProtocol.UltraVNC
                    Return 5
                Case SelectedProtocol.WebBrowser
                    Return 6
                Case SelectedProtocol.vSphere
                    Return 7
                Case SelectedProtocol.AnyDesk
                    Return 8
                Case SelectedProtocol.GrMikro
                    Return 9
                Case SelectedProtocol.Putty
                    Return 10
                Case SelectedProtocol.RustDesk
                    Return 11
                Case SelectedProtocol.GrEsxi
                    Return 12
                Case Else
                    Return -1
            End Select
        Catch ex As Exception
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' Produces the short label for a protocol, which differs from the enum name in several cases:
    ''' RemoteDesktop gives "RDP", TeamViewer "TeamV", UltraVNC "Uvnc" and WebBrowser "Web". LogMeIn
    ''' has no case and gives an empty string.
    ''' </summary>
    Public Function NameOfProtocol(MyProtocol As SelectedProtocol) As String
        Dim sRetun As String = ""

        Select Case MyProtocol
            Case SelectedProtocol.Ammyy
                sRetun = "Ammy"
            Case SelectedProtocol.AnyDesk
                sRetun = "AnyDesk"
            Case SelectedProtocol.FileZilla
                sRetun = "FileZilla"
            Case SelectedProtocol.GrEsxi
                sRetun = "GrEsxi"
            Case SelectedProtocol.GrMikro
                sRetun = "GrMikro"
            Case SelectedProtocol.None
                sRetun = "None"
            Case SelectedProtocol.Putty
                sRetun = "Putty"
            Case SelectedProtocol.RemoteDesktop
                sRetun = "RDP"
            Case SelectedProtocol.RustDesk
                sRetun = "RustDesk"
            Case SelectedProtocol.TeamViewer
                sRetun = "TeamV"
            Case SelectedProtocol.UltraVNC
                sRetun = "Uvnc"
            Case SelectedProtocol.vSphere
                sRetun = "vSphere"
            Case SelectedProtocol.WebBrowser
                sRetun = "Web"
            Case SelectedProtocol.WinBox
                sRetun = "WinBox"
        End Select
        Return sRetun
    End Function
    ''' <summary>
    ''' Maps a "Pnn" code to the SelectedProtocol whose value is nn, so "P10" gives Putty (10), and
    ''' "PM1" stands for -1 and gives None. An unrecognised code, Nothing or an empty string also
    ''' gives None, so the result cannot tell a missing code from an explicit "PM1".
    ''' </summary>
    Public Function ProtocolNumberFromSugar(MyProtocol As String) As SelectedProtocol
        Dim eReturn As SelectedProtocol = SelectedProtocol.None

        Select Case MyProtocol
            Case "PM1"
                eReturn = SelectedProtocol.None
            Case "P00"
                eReturn = SelectedProtocol.RemoteDesktop
            Case "P01"
                eReturn = SelectedProtocol.WinBox
            Case "P02"
                eReturn = SelectedProtocol.FileZilla
            Case "P03"
                eReturn = SelectedProtocol.TeamViewer
            Case "P04"
                eReturn = SelectedProtocol.Ammyy
            Case "P05"
                eReturn = SelectedProtocol.UltraVNC
            Case "P06"
                eReturn = SelectedProtocol.WebBrowser
            Case "P07"
                eReturn = SelectedProtocol.vSphere
            Case "P08"
                eReturn = SelectedProtocol.AnyDesk
            Case "P09"
                eReturn = SelectedProtocol.GrMikro
            Case "P10"
                eReturn = SelectedProtocol.Putty
            Case "P11"
                eReturn = SelectedProtocol.RustDesk
            Case "P12"
                eReturn = SelectedProtocol.GrEsxi
        End Select
        Return eReturn
    End Function
    ''' <summary>
    ''' Uses the same code table as ProtocolNumberFromSugar, passed through NameOfProtocol: "P00"
    ''' gives "RDP" and "PM1" gives "None". Unlike that function, an unrecognised code gives an
    ''' empty string rather than "None", so callers can tell the two apart. Both tables must be kept
    ''' in step when a code is added.
    ''' </summary>
    Public Function NameOfProtocolFromSugar(MyProtocol As String) As String
        Dim sRetun As String = ""

        Select Case MyProtocol
            Case "PM1"
                sRetun = NameOfProtocol(SelectedProtocol.None)
            Case "P00"
                sRetun = NameOfProtocol(SelectedProtocol.RemoteDesktop)
            Case "P01"
                sRetun = NameOfProtocol(SelectedProtocol.WinBox)
            Case "P02"
                sRetun = NameOfProtocol(SelectedProtocol.FileZilla)
            Case "P03"
                sRetun = NameOfProtocol(SelectedProtocol.TeamViewer)
            Case "P04"
                sRetun = NameOfProtocol(SelectedProtocol.Ammyy)
            Case "P05"
                sRetun = NameOfProtocol(SelectedProtocol.UltraVNC)
            Case "P06"
                sRetun = NameOfProtocol(SelectedProtocol.WebBrowser)
            Case "P07"
                sRetun = NameOfProtocol(SelectedProtocol.vSphere)
            Case "P08"
                sRetun = NameOfProtocol(SelectedProtocol.AnyDesk)
            Case "P09"
                sRetun = NameOfProtocol(SelectedProtocol.GrMikro)
            Case "P10"
                sRetun = NameOfProtocol(SelectedProtocol.Putty)
            Case "P11"
                sRetun = NameOfProtocol(SelectedProtocol.RustDesk)
            Case "P12"
                sRetun = NameOfProtocol(SelectedProtocol.GrEsxi)
        End Select
        Return sRetun
    End Function


    ''' <summary>
    ''' Sets the global mSelectedProtocol from one of two sources. With no combo box it reads the
    ''' option buttons on frmMain; otherwise it matches the combo's text. When nothing matches, the
    ''' previous value stays, so callers see the last selection rather than None.
    ''' </summary>
    Public Sub WhatProtocolIsSelected(Optional ByRef MyComboBox As ComboBox = Nothing)

        Try
            ' The checks run in sequence without Else, so if more than one button is checked the
            ' last one listed wins. There is no button here for FileZilla, UltraVNC or GrMikro, so
            ' those can be set only through the combo path.
            If MyComboBox Is Nothing Then
                'frmMain
                If frmMain.rdAmmyy.Checked Then mSelectedProtocol = SelectedProtocol.Ammyy
                If frmMain.rdWinbox.Checked Then mSelectedProtocol = SelectedProtocol.WinBox
                If frmMain.rdGrEsxi.Checked Then mSelectedProtocol = SelectedProtocol.GrEsxi
                If frmMain.rdAnyDesk.Checked Then mSelectedProtocol = SelectedProtocol.AnyDesk
                If frmMain.rdRemoteDesktop.Checked Then mSelectedProtocol = SelectedProtocol.RemoteDesktop
                If frmMain.rdTeamViewer.Checked Then mSelectedProtocol = SelectedProtocol.TeamViewer
                If frmMain.rdPutty.Checked Then mSelectedProtocol = SelectedProtocol.Putty
                If frmMain.rbRustDesk.Checked Then mSelectedProtocol = SelectedProtocol.RustDesk
                If frmMain.rdvSphere.Checked Then mSelectedProtocol = SelectedProtocol.vSphere
                If frmMain.rdWebBrowser.Checked Then mSelectedProtocol = SelectedProtocol.WebBrowser

            Else
                ' The combo labels are their own set and differ from NameOfProtocol and the enum
                ' names; "GR_Mikro", "uVNC" and "WinBox" must be spelled exactly so to match.
                Select Case MyComboBox.Text
                    Case "AnyDesk"
                        mSelectedProtocol = SelectedProtocol.AnyDesk
                    Case "FileZilla"
                        mSelectedProtocol = SelectedProtocol.FileZilla
                    Case "GrEsxi"
                        mSelectedProtocol = SelectedProtocol.GrEsxi
                    Case "GR_Mikro"
                        mSelectedProtocol = SelectedProtocol.GrMikro
                    Case "None"
                        mSelectedProtocol = SelectedProtocol.None
                    Case "Putty"
                        mSelectedProtocol = SelectedProtocol.Putty
                    Case "RemoteDesktop"
                        mSelectedProtocol = SelectedProtocol.RemoteDesktop
                    Case "RustDesk"
                        mSelectedProtocol = SelectedProtocol.RustDesk
                    Case "TeamViewer"
                        mSelectedProtocol = SelectedProtocol.TeamViewer
                    Case "uVNC"
                        mSelectedProtocol = SelectedProtocol.UltraVNC
                    Case "vSphere"
                        mSelectedProtocol = SelectedProtocol.vSphere
                    Case "WebBrowser"
                        mSelectedProtocol = SelectedProtocol.WebBrowser
                    Case "WinBox"
                        mSelectedProtocol = SelectedProtocol.WinBox

                End Select
            End If
        Catch ex As Exception
            ' Errors here go only to the debug output, not to the error log.
            Debug.Print(ex.Message)
        End Try


    End Sub


    ''' <summary>
    ''' Fills the globals from the INI file through ReadIni, whose third argument is the value used
    ''' when a key is missing. Returns False if any step throws. Globals assigned before the failure
    ''' keep their new values, and later ones keep whatever they held.
    ''' </summary>
    Public Function LoadProgramSettings() As Boolean
        Dim bReturn As Boolean = False

        Try


            ' Read first because it moves gsIniFilePath to Settings.ini in the program folder.
            ' This one key comes from the file in effect at start, and every later ReadIni reads
            ' the program-folder file when the key is True.
            gbIniFileInExeFolder = ReadIni("Settings", "gbIniFileInExeFolder", False)

            If gbIniFileInExeFolder Then
                gsIniFilePath = My.Application.Info.DirectoryPath & "\Settings.ini"
            End If

            ' A missing key gives Nothing, so the default port is kept then.
            giUdpPort = If(My.Computer.Registry.GetValue(
                "HKEY_CURRENT_USER\Software\VB and VBA Program Settings\SugarRemote",
            "giUdpPort", giUdpPort), giUdpPort)

            ' Records the running assembly version; the version checks compare against
            ' My.Application.Info.Version directly instead.
            ThisVersion.a_Major = My.Application.Info.Version.Major
            ThisVersion.b_Minor = My.Application.Info.Version.Minor
            ThisVersion.c_Build = My.Application.Info.Version.Build
            ThisVersion.d_Revision = My.Application.Info.Version.Revision

            ' Passing the current global as the default keeps its initializer value when the key
            ' is absent, so gbEditModally stays True on a fresh file.
            gbUsingMySQL = ReadIni("Settings", "gbUsingMySQL", gbUsingMySQL)
            gbEditModally = ReadIni("Settings", "gbEditModally", gbEditModally)
            gbUseFortiNet = ReadIni("Settings", "gbUseFortiNet", True)

            gsSoftPhonePath = ReadIni("Settings", "gsSoftPhonePath", "")
            gsSoftPhoneProcessName = ReadIni("Settings", "gsSoftPhoneProcessName", "")
            gsPhoneIP = ReadIni("Settings", "gsPhoneIP", "")
            gsPhonePrefix = ReadIni("Settings", "gsPhonePrefix", "9")
            gsPhoneUserName = ReadIni("Settings", "gsPhoneUserName", "admin")
            ' An empty stored value is copied as it is without building a Crypt_class, so an unset
            ' password loads as an empty string; anything else is decrypted with sEncryptionKey.
            Dim sEncryptedPhonePassword As String = ReadIni("Settings", "gsPhonePassword", "")
            If sEncryptedPhonePassword = "" Then
                gsPhonePassword = sEncryptedPhonePassword
            Else
                Dim oCrypt As New Crypt_class(sEncryptionKey)
                gsPhonePassword = oCrypt.DecryptData(sEncryptedPhonePassword)
            End If
            gbUseFortinetPhone = ReadIni("Settings", "gbUseFortinetPhone", True)
            gsDatabasePath = ""
            gsMySQLDatabasePath = ReadIni("Settings", "gsMySQLDatabasePath", gsMySQLDatabasePath)
            gsMySQLDatabaseUser = ReadIni("Settings", "gsMySQLDatabaseUser", "root")
            ' Follows the same rule as the phone password: empty stays empty, and anything else is
            ' decrypted.
            Dim sEncryptedMySQLDatabasePassword As String = ReadIni("Settings", "gsMySQLDatabasePassword", "")
            If sEncryptedMySQLDatabasePassword = "" Then
                gsMySQLDatabasePassword = sEncryptedMySQLDatabasePassword
            Else
                Dim oCrypt As New Crypt_class(sEncryptionKey)
                gsMySQLDatabasePassword = oCrypt.DecryptData(sEncryptedMySQLDatabasePassword)
            End If
            ' The default argument is evaluated before ReadIni runs, so the App Paths registry
            ' lookup happens on every load, even when the INI key already holds a path.
            gsPathOfGoogleChrome = ReadIni("Settings", "gsPathOfGoogleChrome", FindMyEXEPath("chrome.exe"))
            gsPathOfInternetExplorer = ReadIni("Settings", "gsPathOfInternetExplorer", FindMyEXEPath("IEXPLORE.EXE"))
            gsPathOfMozillaFirefox = ReadIni("Settings", "gsPathOfMozillaFirefox", FindMyEXEPath("firefox.exe"))
            gsPathOfOtherBrowser = ReadIni("Settings", "gsPathOfOtherBrowser", "")
            ' Defaults to the Internet Explorer path read just before, so that assignment must
            ' stay ahead of this one.
            gsPathOfSelectedBrowser = ReadIni("Settings", "gsPathOfSelectedBrowser", gsPathOfInternetExplorer)
            gsSelectedBrowser = ReadIni("Settings", "gsSelectedBrowser", "")
            gbTransparentWhileMoving = ReadIni("Settings", "gbTransparentWhileMoving", True)
            gdTransparentLevel = MakeBlankIfNull(ReadIni("Settings", "gdTransparentLevel", 0.5), 0.5)

            gbGoogleChrome = ReadIni("Settings", "gbGoogleChrome", False)
            gbInternetExplorer = ReadIni("Settings", "gbInternetExplorer", True)
            gbMozillaFirefox = ReadIni("Settings", "gbMozillaFirefox", False)
            gbOtherBrowser = ReadIni("Settings", "gbOtherBrowser", False)

            ' FindVSphere and the Get...Path probes only supply ReadIni defaults, but like all
            ' default arguments they run on every load whether or not the key exists.
            gsvSpherePath = ReadIni("Settings", "gsvSpherePath", FindVSphere())

            gsTeamViewerPath = ReadIni("Settings", "TeamViewer", GetTeamViewerPath())
            gsAmmyyPath = ReadIni("Settings", "Ammyy", GetFileZillaPath())
            gsAnyDeskPath = ReadIni("Settings", "gsAnyDeskPath", GetAnyDeskPath())
            gbOpenMyTasksAtStartup = ReadIni("Settings", "gbOpenMyTasksAtStartup", False)

            ' Defaults to vncviewer.exe beside the program.
            gsUltraVNCPath = ReadIni("Settings", "UltraVNC", My.Application.Info.DirectoryPath & "\vncviewer.exe")
            gsUserName = ReadIni("Settings", "gsUserName", "")
            gbRdpClipboardAccess = ReadIni("Settings", "RdpClipboard", False)
            gbMapDrives = ReadIni("Settings", "gbMapDrives", False)
            gsWebService = ReadIni("Settings", "gsWebService", "sugarcrm.zaldatia.com")
            gsWebServicePath = ReadIni("Settings", "gsWebServicePath", "https://" & gsWebService & "/sugarcrm/rest/")
            goSecurityProtocolType = ReadIni("Settings", "goSecurityProtocolType", 192)
            gsSugarURL = ReadIni("Settings", "gsSugarURL", "https://" & gsWebService & "/sugarcrm/soap.php")
            ' DecryptString returns an empty string unchanged, so a missing password key loads as
            ' empty.
            gsSugarPassword = DecryptString(ReadIni("Settings", "gsSugarPassword", ""))
            ' Only when this override flag is True are the secure-connection and certificate flags
            ' read; otherwise they keep their previous values. goSecurityProtocolType is read
            ' again here with a different default, which changes the result only when the key is
            ' missing from the file.
            gbWebServiceOverWriteSecurity = ReadIni("Settings", "gbWebServiceOverWriteSecurity", False)
            If gbWebServiceOverWriteSecurity = True Then
                gbWebServiceSecure = ReadIni("Settings", "gbWebServiceSecure", True)
                gbCertificateAcceptAny = ReadIni("Settings", "gbCertificateAcceptAny", False)
                goSecurityProtocolType = ReadIni("Settings", "goSecurityProtocolType", 48)
            End If

            bReturn = True
        Catch ex As Exception
            Debug.Print(ex.Message)
            bReturn = False
        End Try

        Return bReturn
    End Function
    ''' <summary>
    ''' Looks up sExeName under the App Paths registry key and returns its default value if that
    ''' file exists. When the key is absent, OpenSubKey returns Nothing, the GetValue call throws,
    ''' and the catch yields an empty string.
    ''' </summary>
    Private Function FindMyEXEPath(sExeName As String) As String
        Dim sReturn As String = ""

        Try
            Dim sRegKey As String = My.Computer.Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\App Paths\" & sExeName & "", False).GetValue("").ToString
            If FileExists(sRegKey) Then
                sReturn = sRegKey
            End If
        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try
        Return sReturn
    End Function

    ''' <summary>
    ''' Checks the two install folders in turn. If both hold the client, the second check overwrites
    ''' the first, so the Program Files path is returned; an empty string means neither exists.
    ''' </summary>
    Private Function FindVSphere() As String
        Dim sReturn As String = ""

        Try
            If FileExists("C:\Program Files (x86)\VMware\Infrastructure\Virtual Infrastructure Client\Launcher\VpxClient.exe") Then
                sReturn = "C:\Program Files (x86)\VMware\Infrastructure\Virtual Infrastructure Client\Launcher\VpxClient.exe"
            End If
            If FileExists("C:\Program Files\VMware\Infrastructure\Virtual Infrastructure Client\Launcher\VpxClient.exe") Then
                sReturn = "C:\Program Files\VMware\Infrastructure\Virtual Infrastructure Client\Launcher\VpxClient.exe"
            End If
        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try
        Return sReturn
    End Function
    ''' <summary>
    ''' Pulls the executable out of the shell open command, which starts with a quoted path followed
    ''' by quoted arguments. For "C:\App\x.exe" "%1", InStrRev finds the quote-space pair at 1-based
    ''' position 14, and Substring(1, 12) yields C:\App\x.exe. A missing key or a command without a
    ''' quote-space pair throws and returns an empty string.
    ''' </summary>
    Public Function GetAnyDeskPath() As String
        Dim sReturn As String = ""
        Try
            Dim sCommand As String = ""
            Dim sRegKey As String = My.Computer.Registry.LocalMachine.OpenSubKey("SOFTWARE\Classes\AnyDesk\shell\open\command", False).GetValue("").ToString

            sCommand = sRegKey.Substring(1, InStrRev(sRegKey, """ ") - 2)


            If FileExists(sCommand) Then
                sReturn = sCommand
            End If

        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try
        Return sReturn
    End Function
    ''' <summary>
    ''' Uses the same quoted-command parsing as GetAnyDeskPath, applied to the FileZilla open
    ''' command.
    ''' </summary>
    Public Function GetFileZillaPath() As String
        Dim sReturn As String = ""
        Try
            Dim sCommand As String = ""
            Dim sRegKey As String = My.Computer.Registry.LocalMachine.OpenSubKey("SOFTWARE\Classes\FileZilla\shell\open\command", False).GetValue("").ToString

            sCommand = sRegKey.Substring(1, InStrRev(sRegKey, """ ") - 2)


            If FileExists(sCommand) Then
                sReturn = sCommand
            End If

        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try
        Return sReturn
    End Function

    ''' <summary>
    ''' Uses the same quoted-command parsing as GetAnyDeskPath, applied to the
    ''' TeamViewerConfiguration open command.
    ''' </summary>
    Public Function GetTeamViewerPath() As String
        Dim sReturn As String = ""
        Try
            Dim sCommand As String = ""
            Dim sRegKey As String = My.Computer.Registry.LocalMachine.OpenSubKey("SOFTWARE\Classes\TeamViewerConfiguration\shell\open\command", False).GetValue("").ToString

            sCommand = sRegKey.Substring(1, InStrRev(sRegKey, """ ") - 2)


            If FileExists(sCommand) Then
                sReturn = sCommand
            End If

        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try
        Return sReturn
    End Function

    ''' <summary>
    ''' Writes the setting globals back through WriteIni, encrypting the phone and MySQL passwords
    ''' with sEncryptionKey so LoadProgramSettings can decrypt them. Returns False on the first
    ''' exception, and the keys written before it stay written.
    ''' </summary>
    Public Function SaveProgramSettings() As Boolean
        Dim bReturn As Boolean = False

        Try

            ' Creates the SugarRemote folder under the user's application data if it is missing,
            ' before any key is written.
            Dim dirInfo As New System.IO.DirectoryInfo(
    Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\SugarRemote")
            If dirInfo.Exists = True Then
            Else
                dirInfo.Create()
            End If
            dirInfo = Nothing

            WriteIni("Settings", "gbIniFileInExeFolder", gbIniFileInExeFolder)

            WriteIni("Settings", "gbUsingMySQL", gbUsingMySQL)
            WriteIni("Settings", "gbEditModally", gbEditModally)
            WriteIni("Settings", "gbUseFortiNet", gbUseFortiNet)
            WriteIni("Settings", "gbUseFortinetPhone", gbUseFortinetPhone)

            WriteIni("Settings", "gsSoftPhonePath", gsSoftPhonePath)
            WriteIni("Settings", "gsSoftPhoneProcessName", gsSoftPhoneProcessName)
            WriteIni("Settings", "gsPhoneIP", gsPhoneIP)
            WriteIni("Settings", "gsPhonePrefix", gsPhonePrefix)
            WriteIni("Settings", "gsPhoneUserName", gsPhoneUserName)

            ' Stored encrypted; LoadProgramSettings reverses this with the same key when the
            ' stored text is not empty.
            Dim oCrypt As New Crypt_class(sEncryptionKey)
            Dim sEncryptedPhonePassword As String = oCrypt.EncryptData(gsPhonePassword)
            WriteIni("Settings", "gsPhonePassword", sEncryptedPhonePassword)


            WriteIni("Settings", "Database", gsDatabasePath)
            WriteIni("Settings", "gsMySQLDatabasePath", gsMySQLDatabasePath)
            WriteIni("Settings", "gsMySQLDatabaseUser", gsMySQLDatabaseUser)
            Dim oCrypt3 As New Crypt_class(sEncryptionKey)
            Dim sEncryptedMySQLDatabasePassword As String = oCrypt3.EncryptData(gsMySQLDatabasePassword)
            WriteIni("Settings", "gsMySQLDatabasePassword", sEncryptedMySQLDatabasePassword)

            WriteIni("Settings", "gbTransparentWhileMoving", gbTransparentWhileMoving)
            WriteIni("Settings", "gdTransparentLevel", gdTransparentLevel)

            WriteIni("Settings", "gbGoogleChrome", gbGoogleChrome)
            WriteIni("Settings", "gbInternetExplorer", gbInternetExplorer)
            WriteIni("Settings", "gbMozillaFirefox", gbMozillaFirefox)
            WriteIni("Settings", "gbOtherBrowser", gbOtherBrowser)

            WriteIni("Settings", "gsPathOfGoogleChrome", gsPathOfGoogleChrome)
            WriteIni("Settings", "gsPathOfInternetExplorer", gsPathOfInternetExplorer)
            WriteIni("Settings", "gsPathOfMozillaFirefox", gsPathOfMozillaFirefox)
            WriteIni("Settings", "gsPathOfOtherBrowser", gsPathOfOtherBrowser)

            WriteIni("Settings", "gsPathOfSelectedBrowser", gsPathOfSelectedBrowser)
            WriteIni("Settings", "gsSelectedBrowser", gsSelectedBrowser)
            WriteIni("Settings", "gbOpenMyTasksAtStartup", gbOpenMyTasksAtStartup)

            WriteIni("Settings", "gbGoogleChrome", gbGoogleChrome)
            WriteIni("Settings", "gbInternetExplorer", gbInternetExplorer)
            WriteIni("Settings", "gbMozillaFirefox", gbMozillaFirefox)
            WriteIni("Settings", "gbOtherBrowser", gbOtherBrowser)

            WriteIni("Settings", "gsvSpherePath", gsvSpherePath)

            WriteIni("Settings", "TeamViewer", gsTeamViewerPath)
            WriteIni("Settings", "Ammyy", gsAmmyyPath)
            WriteIni("Settings", "UltraVNC", gsUltraVNCPath)
            WriteIni("Settings", "gsUserName", gsUserName)
            WriteIni("Settings", "gsAnyDeskPath", gsAnyDeskPath)
            WriteIni("Settings", "RdpClipboard", gbRdpClipboardAccess)
            WriteIni("Settings", "gbMapDrives", gbMapDrives)
            WriteIni("Settings", "gsWebServicePath", gsWebServicePath)
            WriteIni("Settings", "goSecurityProtocolType", goSecurityProtocolType)
            WriteIni("Settings", "gsSugarURL", gsSugarURL)
            WriteIni("Settings", "gbIniFileInExeFolder", gbIniFileInExeFolder)
            WriteIni("Settings", "gsWebService", gsWebService)
            WriteIni("Settings", "gbWebServiceOverWriteSecurity", gbWebServiceOverWriteSecurity)
            WriteIni("Settings", "gbWebServiceSecure", gbWebServiceSecure)
            WriteIni("Settings", "gbCertificateAcceptAny", gbCertificateAcceptAny)
            WriteIni("Settings", "goSecurityProtocolType", goSecurityProtocolType)

            bReturn = True
        Catch ex As Exception
            Debug.Print(ex.Message)
            bReturn = False
        End Try

        Return bReturn
    End Function

    ''' <summary>
    ''' Opens the Jet file at gsDatabasePath and collects the PollerID of every profile that shares
    ''' a corporation with profile ID, keeping the value of the last row read. Returns an empty
    ''' string when no such profile has a PollerID or when any step throws. ID is a Long, so it is
    ''' concatenated as digits rather than passed as a parameter.
    ''' </summary>
    Public Function GetPollerID(ID As Long) As String
        Dim sReturn As String = ""
        Try
            Dim oDB As New OleDbConnection
            oDB.ConnectionString = "PROVIDER=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDatabasePath
            Dim sSQL As String = ""
            sSQL &= "SELECT DISTINCT tblProfiles_1.PollerID "
            ' StartingProfile is the profile being looked up, and tblProfiles_1 supplies the
            ' profiles with the same CorporationName. The WHERE on StartingProfile.ID limits the
            ' result to that one corporation.
            sSQL &= "FROM (tblProfilesCorporations LEFT JOIN tblProfiles AS StartingProfile ON tblProfilesCorporations.CorporationName = StartingProfile.CorporationName) RIGHT JOIN tblProfiles AS tblProfiles_1 ON tblProfilesCorporations.CorporationName = tblProfiles_1.CorporationName "
            sSQL &= "WHERE (((tblProfiles_1.PollerID) Is Not Null)  "
            sSQL &= "AND   ((StartingProfile.ID)=" & ID & ")); "

            Dim oCMD As New OleDbCommand(sSQL, oDB)
            oDB.Open()
            Dim oReader As OleDbDataReader = oCMD.ExecuteReader()
            If oReader.HasRows Then

                While (oReader.Read())
                    sReturn = oReader.Item("PollerID").ToString
                End While
            Else

            End If
            If oDB.State = ConnectionState.Open Then oDB.Close()
            oDB = Nothing
        Catch ex As Exception
            Debug.Print(ex.Message)
            Return ""
        End Try
        Return sReturn


    End Function
    ''' <summary>
    ''' Reads the LogMeIn login saved in tblProfilesMiscInfo for any profile in the same corporation
    ''' as profile ID. The outputs are cleared first, so with no matching row they come back empty
    ''' and the result is False; with several rows the last one read wins. MiscID receives the row's
    ''' own ID, which UpdateLogMeInAccountInfo uses to choose between update and insert.
    ''' </summary>
    Public Function GetLogMeInAccountInfo(ID As Object, ByRef sUserName As String, ByRef sPassword As String, Optional ByRef MiscID As Long = 0) As Boolean
        Dim bReturn As Boolean = False

        Try
            sUserName = ""
            sPassword = ""
            Dim oDB As New OleDbConnection
            oDB.ConnectionString = "PROVIDER=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDatabasePath
            Dim sSQL As String = ""

            sSQL &= "SELECT [tblProfiles.ID], [tblProfiles_1.ReferredToAs], [tblProfilesMiscInfo.Descriptor], [tblProfilesMiscInfo.Value1], [tblProfilesMiscInfo.Value2], [tblProfilesMiscInfo.ID] as MiscID "
            sSQL &= "FROM   tblProfilesMiscInfo INNER JOIN ((tblProfiles RIGHT JOIN tblProfilesCorporations ON tblProfiles.CorporationName = tblProfilesCorporations.CorporationName) RIGHT JOIN tblProfiles AS tblProfiles_1 ON tblProfilesCorporations.CorporationName = tblProfiles_1.CorporationName) ON tblProfilesMiscInfo.MainID = tblProfiles_1.ID "
            sSQL &= "WHERE  ((([tblProfiles.ID]) = ?) "
            sSQL &= "AND    (([tblProfilesMiscInfo.Descriptor])='LOGMEIN LOGIN INFO'));"

            Dim oCMD As New OleDbCommand(sSQL, oDB)
            ' OleDb binds by position, not by name: this value fills the single ? placeholder, and
            ' the "@ID" name is ignored.
            oCMD.Parameters.AddWithValue("@ID", CLng(ID))
            oDB.Open()
            Dim oReader As OleDbDataReader = oCMD.ExecuteReader()
            If oReader.HasRows Then

                While (oReader.Read())
                    sUserName = oReader.Item("tblProfilesMiscInfo.Value1").ToString
                    sPassword = oReader.Item("tblProfilesMiscInfo.Value2").ToString
                    ' The text is converted back to Long on assignment because MiscID is declared
                    ' Long.
                    MiscID = oReader.Item("MiscID").ToString
                    bReturn = True
                End While

            End If

        Catch ex As Exception
            Debug.Print(ex.Message)
            Return False
        End Try
        Return bReturn
    End Function

    ''' <summary>
    ''' REST counterpart of GetLogMeInAccountInfo. The query walks from the account through its
    ''' corporation to every account in that corporation and to their miscellaneous rows named
    ''' LOGMEIN LOGIN INFO. It returns True even when no row matches and leaves the outputs and
    ''' MiscID untouched; only an exception gives False.
    ''' </summary>
    Public Function GetLogMeInAccountInfoFromMySQL(ID As String, ByRef sUserName As String, ByRef sPassword As String, Optional ByRef MiscID As Object = 0) As Boolean
        Dim oDT As New DataTable
        Dim bReturn As Boolean = True
        Try
            Dim sSQL As String = ""

            sSQL &= "SELECT  `gr_miscellaneous`.`id` as MiscID, `accounts`.`id`, `gr_corporations`.`name` AS `Corp`, `accounts_1`.`name` AS `Other`, `gr_miscellaneous`.`name` AS `Misc`, `gr_miscellaneous`.`value_1`, `gr_miscellaneous`.`value_2` "
            sSQL &= "FROM    `sugarcrm`.`gr_corporations_accounts_c`  "
            sSQL &= "INNER JOIN `sugarcrm`.`accounts` ON (`gr_corporations_accounts_c`.`gr_corporations_accountsaccounts_idb` = `accounts`.`id`) "
            sSQL &= "INNER JOIN `sugarcrm`.`gr_corporations`  ON (`gr_corporations_accounts_c`.`gr_corporations_accountsgr_corporations_ida` = `gr_corporations`.`id`) "
            sSQL &= "INNER JOIN `sugarcrm`.`gr_corporations_accounts_c` AS `gr_corporations_accounts_c_1` ON (`gr_corporations_accounts_c_1`.`gr_corporations_accountsgr_corporations_ida` = `gr_corporations`.`id`) "
            sSQL &= "INNER JOIN `sugarcrm`.`accounts` AS `accounts_1` ON (`gr_corporations_accounts_c_1`.`gr_corporations_accountsaccounts_idb` = `accounts_1`.`id`) "
            sSQL &= "INNER JOIN `sugarcrm`.`gr_miscellaneous_accounts_c` ON (`gr_miscellaneous_accounts_c`.`gr_miscellaneous_accountsaccounts_ida` = `accounts_1`.`id`) "
            sSQL &= "INNER JOIN `sugarcrm`.`gr_miscellaneous` ON (`gr_miscellaneous_accounts_c`.`gr_miscellaneous_accountsgr_miscellaneous_idb` = `gr_miscellaneous`.`id`) "
            ' SqlText escapes the id so it can sit inside the quoted literal.
            sSQL &= "WHERE (`accounts`.`id` ='" & SqlText(ID) & "' "
            sSQL &= "AND `gr_miscellaneous`.`name` ='LOGMEIN LOGIN INFO'); "
            oDT = RESTBigGet(sSQL)

            If oDT.Rows.Count > 0 Then
                For iLoop As Integer = 0 To oDT.Rows.Count - 1
                    ' DataTable column lookup falls back to a case-insensitive match, so "Value_1"
                    ' finds the value_1 column.
                    sUserName = oDT.Rows(iLoop)("Value_1").ToString
                    sPassword = oDT.Rows(iLoop)("Value_2").ToString
                    MiscID = oDT.Rows(iLoop)("MiscID").ToString
                Next iLoop

                bReturn = True
            End If

        Catch ex As Exception
            Debug.Print(ex.Message)
            bReturn = False
        Finally
            oDT.Dispose()
            oDT = Nothing
        End Try
        Return bReturn
    End Function

    ''' <summary>
    ''' Saves a LogMeIn login by first looking up the existing row. On the MySQL path a lookup that
    ''' finds nothing still returns True with oMiscID left at 0, so UpdateLMIMySQL then inserts,
    ''' while a found row passes its text id and is updated. On the Jet path a found row with a
    ''' non-zero ID is updated, a found row with ID 0 leaves the result False, and no row leads to
    ''' InsertLogMeInAccountInfo.
    ''' </summary>
    Public Function UpdateLogMeInAccountInfo(ID As Object, ByRef sUserName As String, ByRef sPassword As String) As Boolean
        Dim bReturn As Boolean = False
        Try

            ' Declared as Object so it can carry either the Long ID of a Jet row or the text id of
            ' a MySQL row.
            Dim oMiscID As Object = 0
            If gbUsingMySQL Then
                Dim sID As String = ID
                Dim sMySQLUserName As String = ""
                Dim sMySQLPassword As String = ""
                If GetLogMeInAccountInfoFromMySQL(sID, sMySQLUserName, sMySQLPassword, oMiscID) Then
                    bReturn = UpdateLMIMySQL(sUserName, sPassword, oMiscID, ID)
                Else
                    Return bReturn
                End If
            Else
                Dim sOldUserName As String = ""
                Dim sOldPassword As String = ""
                ' The old values are read into separate locals, so the new sUserName and sPassword
                ' are not touched by the lookup.
                If GetLogMeInAccountInfo(ID, sOldUserName, sOldPassword, oMiscID) Then
                    If oMiscID <> 0 Then
                        bReturn = UpdateLMI(ID, sUserName, sPassword, oMiscID)
                    End If
                Else
                    bReturn = InsertLogMeInAccountInfo(ID, sUserName, sPassword)
                    Return bReturn
                End If
            End If

        Catch ex As Exception
            Debug.Print(ex.Message)
            Return False
        End Try
        Return bReturn
    End Function

    ''' <summary>
    ''' Parameters are added in the order of the ? placeholders (Value1, Value2, MainID, ID) because
    ''' OleDb binds by position. Besides the login, MainID is set to ID, so the row becomes attached
    ''' to this profile. Nothing strings are stored as empty text, and the affected-row count is not
    ''' read, so True means the statement ran.
    ''' </summary>
    Private Function UpdateLMI(ID As Object, ByRef sUserName As String, ByRef sPassword As String, MiscID As Object) As Boolean
        Dim bReturn As Boolean = False
        Try
            Dim oDB As New OleDb.OleDbConnection()

            oDB.ConnectionString = "PROVIDER=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDatabasePath
            Dim sSQL As String = ""

            sSQL &= " UPDATE tblProfilesMiscInfo SET "
            sSQL &= " Value1 = ?, "
            sSQL &= " Value2 = ?, "
            sSQL &= " MainID = ? "
            sSQL &= " WHERE  ID = ? "
            sSQL &= " AND    Descriptor ='LOGMEIN LOGIN INFO';"


            Dim oCMD As New OleDb.OleDbCommand
            oCMD = New OleDb.OleDbCommand(sSQL, oDB)
            oCMD.Parameters.AddWithValue("@Value1", If(sUserName, ""))
            oCMD.Parameters.AddWithValue("@Value2", If(sPassword, ""))
            oCMD.Parameters.AddWithValue("@MainID", CLng(ID))
            oCMD.Parameters.AddWithValue("@ID", CLng(MiscID))
            oDB.Open()

            oCMD.ExecuteNonQuery()
            oDB.Close()
            Return True
        Catch ex As Exception
            Debug.Print(ex.Message)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Chooses between insert and update from MiscID. Nothing inserts, text longer than 30
    ''' characters is taken as an existing id and updated, and anything else inserts only when it
    ''' equals 0. The default Object 0 from UpdateLogMeInAccountInfo therefore inserts, while a
    ''' short non-numeric text makes the comparison throw and the function return False.
    ''' </summary>
    Private Function UpdateLMIMySQL(ByRef sUserName As String, ByRef sPassword As String, MiscID As Object, AccountID As String) As Boolean
        Dim bReturn As Boolean = False
        Try
            Dim bInsertStatement As Boolean
            If MiscID Is Nothing Then
                bInsertStatement = True
            Else
                If MiscID.ToString.Length > 30 Then
                    bInsertStatement = False
                Else
                    bInsertStatement = (MiscID = 0)
                End If
            End If
            ' A fresh id is generated on both paths but is used only by the insert and by the
            ' relation row.
            Dim sID As String = GenerateSugarID()
            Dim sSQL As String = ""
            If bInsertStatement Then
                sSQL &= " Insert into gr_miscellaneous "
                sSQL &= " (id, Name, value_1, value_2) "
                sSQL &= " Values('" & SqlText(sID) & "', 'LOGMEIN LOGIN INFO', '" & SqlText(sUserName) & "', '" & SqlText(sPassword) & "') "

            Else
                sSQL &= " UPDATE gr_miscellaneous SET "
                sSQL &= " value_1 = '" & SqlText(sUserName) & "', "
                sSQL &= " value_2 = '" & SqlText(sPassword) & "' "
                sSQL &= " WHERE ID = '" & SqlText(MiscID) & "'"
            End If
            Dim sReturn As String = RESTUpdateFromStatement(sSQL)
            ' RESTUpdateFromStatement returns the affected count as text. Only exactly 1 counts as
            ' success, and a non-numeric reply throws in CDbl and gives False.
            Dim dReturn As Double = CDbl(sReturn)
            If dReturn = 1 Then
                bReturn = True
            End If
            Dim sRelationshipID As String = ""
            ' Only a new row needs its relation to the account; an updated row keeps its own.
            If bInsertStatement And bReturn Then
                bReturn = InsertOrUpdateSugarRelation("gr_miscellaneous_accounts_c", "gr_miscellaneous_accountsgr_miscellaneous_idb", sID, "gr_miscellaneous_accountsaccounts_ida", AccountID, sRelationshipID, True)
            End If
        Catch ex As Exception
            Debug.Print(ex.Message)
            bReturn = False
        Finally

        End Try
        Return bReturn

    End Function
    ''' <summary>
    ''' Adds a new LogMeIn row tied to profile ID. The three parameters follow the order of the ?
    ''' placeholders, and the descriptor is fixed in the SQL text.
    ''' </summary>
    Public Function InsertLogMeInAccountInfo(ID As Long, ByRef sUserName As String, ByRef sPassword As String) As Boolean
        Dim bReturn As Boolean = False
        Try
            Dim oDB As New OleDb.OleDbConnection()

            oDB.ConnectionString = "PROVIDER=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDatabasePath
            Dim sSQL As String = ""

            sSQL &= " INSERT INTO tblProfilesMiscInfo "
            sSQL &= " ([MainID], [Descriptor], [Value1], [Value2])  "
            sSQL &= " VALUES (?, 'LOGMEIN LOGIN INFO', ?, ?); "

            Dim oCMD As New OleDb.OleDbCommand
            oCMD = New OleDb.OleDbCommand(sSQL, oDB)
            oCMD.Parameters.AddWithValue("@MainID", ID)
            oCMD.Parameters.AddWithValue("@Value1", If(sUserName, ""))
            oCMD.Parameters.AddWithValue("@Value2", If(sPassword, ""))

            oDB.Open()
            Dim iResult As Integer = oCMD.ExecuteNonQuery()

            If iResult = 1 Then
                bReturn = True
            Else
                bReturn = False
            End If
            oDB.Close()
            bReturn = True
            Return True
        Catch ex As Exception
            Debug.Print(ex.Message)
            bReturn = False
            Return bReturn
        End Try

    End Function

    ''' <summary>
    ''' Appends one ComboBoxItem per account that shares a corporation with AccountID, ordered by
    ''' account name; the tabs and padding spaces in the SQL are only whitespace. Returns True also
    ''' when no rows come back; only an exception gives False.
    ''' </summary>
    Public Function PopulateAccountComboInCorporationFromMySQL(AccountID As Object, MyComboBox As ComboBox, Optional ClearComboBefore As Boolean = True) As Boolean
        Dim bReturn As Boolean = False
        Dim sSQL As String = ""
        Dim oDT As New DataTable
        Try
            sSQL &= "SELECT " & vbTab & vbTab & "`accounts`.`id`, `accounts_1`.`name`          "
            sSQL &= "FROM " & vbTab & vbTab & "`sugarcrm`.`gr_corporations_accounts_c`          "
            sSQL &= "INNER JOIN " & vbTab & "`sugarcrm`.`accounts` ON (`gr_corporations_accounts_c`.`gr_corporations_accountsaccounts_idb` = `accounts`.`id`)          "
            sSQL &= "INNER JOIN " & vbTab & "`sugarcrm`.`gr_corporations` ON (`gr_corporations_accounts_c`.`gr_corporations_accountsgr_corporations_ida` = `gr_corporations`.`id`)          "
            sSQL &= "RIGHT JOIN " & vbTab & "`sugarcrm`.`gr_corporations_accounts_c` AS `gr_corporations_accounts_c_1` ON (`gr_corporations_accounts_c_1`.`gr_corporations_accountsgr_corporations_ida` = `gr_corporations`.`id`)          "
            sSQL &= "LEFT JOIN " & vbTab & "`sugarcrm`.`accounts` AS `accounts_1`ON (`gr_corporations_accounts_c_1`.`gr_corporations_accountsaccounts_idb` = `accounts_1`.`id`)          "
            sSQL &= "WHERE " & vbTab & vbTab & "(`accounts`.`id` = '" & SqlText(AccountID) & "')          "
            sSQL &= "ORDER BY " & vbTab & "`accounts_1`.`name` ASC;          "

            oDT = RESTBigGet(sSQL)
            If oDT.Rows.Count > 0 Then

                For iLoop As Integer = 0 To oDT.Rows.Count - 1
                    MyComboBox.Items.Add(New ComboBoxItem(oDT.Rows(iLoop)("id").ToString, oDT.Rows(iLoop)("name").ToString))
                Next iLoop
            End If
            bReturn = True
        Catch ex As Exception
            Debug.Print(ex.Message)
            bReturn = False
        Finally
            oDT.Dispose()
            oDT = Nothing
        End Try
        Return bReturn
    End Function


    ''' <summary>
    ''' Reads the first gr_addon_versions row for sApplicationName and reports whether its version
    ''' is newer than the running assembly. LatestVersion starts at the running version, so with no
    ''' row every part is equal and the result is False. It also sets gsVersionAvailable and
    ''' gsNewVersionToDownload from that row.
    ''' </summary>
    Public Function CheckNewVersion(sApplicationName As String) As Boolean
        Dim bReturn As Boolean = False
        Dim oTable As New DataTable
        Dim LatestVersion As Version_Struc = New Version_Struc
        LatestVersion.a_Major = My.Application.Info.Version.Major
        LatestVersion.b_Minor = My.Application.Info.Version.Minor
        LatestVersion.c_Build = My.Application.Info.Version.Build
        LatestVersion.d_Revision = My.Application.Info.Version.Revision

        Debug.Print("Check New Version: " & Now.ToString)
        Try
            oTable = RESTBigGet("SELECT * FROM `sugarcrm`.`gr_addon_versions` WHERE (`name` = '" & SqlText(sApplicationName) & "');")
            If oTable.Rows.Count > 0 Then

                For iLoop As Integer = 0 To oTable.Rows.Count - 1
                    LatestVersion.a_Major = MakeZeroIfNull(oTable.Rows(iLoop).Item("Major"), "")
                    LatestVersion.b_Minor = MakeZeroIfNull(oTable.Rows(iLoop).Item("Minor"), "")
                    LatestVersion.c_Build = MakeZeroIfNull(oTable.Rows(iLoop).Item("Build"), "")
                    LatestVersion.d_Revision = MakeZeroIfNull(oTable.Rows(iLoop).Item("Revision"), "")
                    gsVersionAvailable = LatestVersion.a_Major & "." & LatestVersion.b_Minor & "." & LatestVersion.c_Build & "." & LatestVersion.d_Revision & "."
                    gsNewVersionToDownload = oTable.Rows(iLoop).Item("file_to_download").ToString

                    'Only do the first record
                    Exit For
                Next iLoop

                If LatestVersion.a_Major > My.Application.Info.Version.Major Then
                    bReturn = True
                Else
                    If LatestVersion.a_Major >= My.Application.Info.Version.Major Then
                        If LatestVersion.b_Minor > My.Application.Info.Version.Minor Then
                            bReturn = True
                        Else
                            If LatestVersion.b_Minor >= My.Application.Info.Version.Minor Then
                                If LatestVersion.c_Build > My.Application.Info.Version.Build Then
                                    bReturn = True
                                Else
                                    If LatestVersion.c_Build >= My.Application.Info.Version.Build Then
                                        If LatestVersion.d_Revision > My.Application.Info.Version.Revision Then
                                            bReturn = True
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            ' This routine logs through WriteToLog, while the other checks use WriteToErrorLog.
            WriteToLog(msModuleName, "CheckNewVersion", ex.Message, Erl)
        Finally

        End Try
        Return bReturn
    End Function
    ''' <summary>
    ''' Runs the same newer-than-running test as CheckNewVersion, but always for the SugarRemote
    ''' row, and hands the version text back through LatestVersion without a trailing dot. With no
    ''' row, LatestVersion is left unchanged and the parts stay 0, so the result is False.
    ''' </summary>
    Public Function ThereIsNewVersion(ByRef LatestVersion As String) As Boolean

        Dim bReturn As Boolean = False
        Dim oTable As New DataTable
        Dim iMajor As Integer, iMinor As Integer, iBuild As Integer, iRevision As Integer
        Try
            oTable = RESTBigGet("SELECT `name`, `major`, `minor`, `revision`, `build`, `file_to_download` FROM `sugarcrm`.`gr_addon_versions` WHERE (`name` = 'SugarRemote');")
            If oTable.Rows.Count > 0 Then

                For iLoop As Integer = 0 To oTable.Rows.Count - 1
                    iMajor = MakeZeroIfNull(oTable.Rows(iLoop).Item("major"), "")
                    iMinor = MakeZeroIfNull(oTable.Rows(iLoop).Item("minor"), "")
                    iBuild = MakeZeroIfNull(oTable.Rows(iLoop).Item("build"), "")
                    iRevision = MakeZeroIfNull(oTable.Rows(iLoop).Item("revision"), "")
                    gsNewVersionToDownload = oTable.Rows(iLoop).Item("file_to_download").ToString
                    LatestVersion = iMajor & "." & iMinor & "." & iBuild & "." & iRevision
                    'Only do the first record
                    Exit For
                Next iLoop
                If iMajor > My.Application.Info.Version.Major Then
                    bReturn = True
                Else
                    If iMajor >= My.Application.Info.Version.Major Then
                        If iMinor > My.Application.Info.Version.Minor Then
                            bReturn = True
                        Else
                            If iMinor >= My.Application.Info.Version.Minor Then
                                If iBuild > My.Application.Info.Version.Build Then
                                    bReturn = True
                                Else
                                    If iBuild >= My.Application.Info.Version.Build Then
                                        If iRevision > My.Application.Info.Version.Revision Then
                                            bReturn = True
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "ThereIsNewVersion", ex.Message, Erl)
        Finally
            oTable.Dispose()
            oTable = Nothing
        End Try
        Return bReturn
    End Function
    ''' <summary>
    ''' Downloads gsNewVersionToDownload into a fixed temp folder on the calling thread, starts it,
    ''' and then ends this program with End, which stops at once without the usual form-closing
    ''' events. Any old copy of the file is deleted first, so the existence check passes only for a
    ''' freshly downloaded file.
    ''' </summary>
    Public Sub DownloadAndRunUpdate()

        Try
10:         Dim oWebClient As New Net.WebClient
            Dim sFileName As String
20:         System.IO.Directory.CreateDirectory("C:\Zaldatia\Temp")
30:         sFileName = "C:\Zaldatia\Temp\SugarRemoteUpdate.exe"
40:         If IO.File.Exists(sFileName) Then
50:             IO.File.Delete(sFileName)
60:         End If
70:         oWebClient.DownloadFile(gsNewVersionToDownload, sFileName)
80:         Wait(1)
90:         Dim oFileInfo As New IO.FileInfo(sFileName)
100:        If oFileInfo.Exists Then
110:            Process.Start(oFileInfo.FullName)
120:            End
            End If
        Catch ex As Exception
            ' Erl reports the last numeric label passed before the error, for example 70 when
            ' DownloadFile throws.
            WriteToErrorLog(msModuleName, "DownloadAndRunUpdate", ex.Message, Erl)
        Finally


        End Try


    End Sub
    ''' <summary>
    ''' These fields hand the URL and the target to DownloadNow, which runs on its own thread and
    ''' takes no arguments. Two downloads at once would overwrite each other's values.
    ''' </summary>
    Private msSourceURL As String
    Private msTargetFile As String
    ''' <summary>
    ''' Created and disposed by DownloadMyFile around each download.
    ''' </summary>
    Private wc As System.Net.WebClient
    Private moDownloadThread As Threading.Thread = Nothing
    ''' <summary>
    ''' Runs the download on a worker thread while the UI thread keeps pumping messages, then
    ''' optionally starts the file. A failed download is logged inside DownloadNow and not raised
    ''' here, so the result can be True without a file. Only the existence check decides whether
    ''' RunMyProcess is called.
    ''' </summary>
    Public Function DownloadMyFile(sSourceURL As String, sTargetFile As String, Optional ExecuteAfter As Boolean = False, Optional WaitToExit As Boolean = False) As Boolean
        Dim bReturn As Boolean = False

        Try
            msSourceURL = sSourceURL
            msTargetFile = sTargetFile

            wc = New System.Net.WebClient

            frmMain.Cursor = Cursors.WaitCursor
            frmMain.lblStatus.Text = "Downloading Program..."
            frmMain.lblStatus.Invalidate()
            frmMain.Refresh()
            ' Removing any older file first means the existence check below reflects this download
            ' only.
            DeleteMyFile(sTargetFile)
            moDownloadThread = New System.Threading.Thread(AddressOf DownloadNow)
            moDownloadThread.Start()


            ' DoEvents keeps frmMain repainting and responding until the worker thread finishes.
            While moDownloadThread.IsAlive
                My.Application.DoEvents()
            End While

            wc.Dispose()
            wc = Nothing

            Wait(1)

            Dim oFileInfo As New IO.FileInfo(sTargetFile)
            If oFileInfo.Exists Then
                frmMain.lblStatus.Text = "Download complete, executing ..."
                frmMain.lblStatus.Invalidate()

                ' WaitToExit becomes bWait, which blocks this thread until the started program
                ' exits.
                If ExecuteAfter Then RunMyProcess(oFileInfo.FullName, "", WaitToExit)
            End If

            bReturn = True

        Catch ex As Exception
            WriteToErrorLog(msModuleName, "DownloadMyFile", ex.Message, Erl)
        Finally
            frmMain.Cursor = Cursors.Default

        End Try
        Return bReturn

    End Function
    ''' <summary>
    ''' Starts sProgramPath through the shell and optionally waits for it to exit. A missing file
    ''' only shows a message; the start is still tried, throws, is logged, and the result is False.
    ''' An empty sWorkingFolder leaves the process in the current directory.
    ''' </summary>
    Public Function RunMyProcess(sProgramPath As String, sArguments As String, Optional bWait As Boolean = False, Optional sWorkingFolder As String = "") As Boolean
        Dim bReturn As Boolean = False

        Try
            If File.Exists(sProgramPath) = True Then
            Else
                MsgBox(sProgramPath & " does not exist or is not accessible.")
            End If
            frmMain.Cursor = Cursors.WaitCursor
            Dim oPSI As New ProcessStartInfo

            oPSI.UseShellExecute = True
            oPSI.FileName = sProgramPath
            ' Arguments are assigned only when they are not blank.
            If sArguments.Trim <> "" Then
                oPSI.Arguments = sArguments
            End If
            oPSI.WindowStyle = ProcessWindowStyle.Normal
            oPSI.WorkingDirectory = sWorkingFolder
            Dim oProcess As Process = Process.Start(oPSI)
            If bWait Then oProcess.WaitForExit()
            bReturn = True
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "RunMyProcess", ex.Message, Erl)
        Finally
            frmMain.Cursor = Cursors.Default

        End Try
        Return bReturn
    End Function
    ''' <summary>
    ''' Runs on the worker thread and reads msSourceURL, msTargetFile and wc. Catching here lets the
    ''' thread end normally, so the IsAlive loop in DownloadMyFile stops.
    ''' </summary>
    Private Sub DownloadNow()
        Try
            wc.DownloadFile(msSourceURL, msTargetFile)
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "DownloadNow", ex.Message, Erl)
        End Try

    End Sub
    ''' <summary>
    ''' Any error, such as the file being in use, is ignored; File.Delete does not throw for a file
    ''' that does not exist.
    ''' </summary>
    Private Sub DeleteMyFile(sFile As String)
        Try
            File.Delete(sFile)
        Catch ex As Exception

        End Try

    End Sub
    Public Function MakeMikrotikPassword(ID As String) As String
        Dim sReturn As String = ""
        Dim oDT As New DataTable
        Try
            Dim sAddress As String = "000"
            Dim sCity As String = "SSS"
            Dim sState As String = "CCC"
            Dim sAddressNumber As String = ""
            Dim sSQL As String = ""
            sSQL &= " SELECT `billing_address_street` , `billing_address_city` , `billing_address_state` "
            sSQL &= " FROM `sugarcrm`.`accounts` "
            sSQL &= " where `id` = '" & SqlText(ID) & "' "
            sSQL &= "  "
            oDT = RESTBigGet(sSQL)
            If oDT.Rows.Count > 0 Then
                For iLoop As Integer = 0 To oDT.Rows.Count - 1
                    sAddress &= DatabaseToForm(oDT.Rows(iLoop)("billing_address_street"), True)
                Next iLoop

            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "MakeMikrotikPassword", ex.Message, Erl)

        End Try
        Return sReturn
    End Function
    ''' <summary>
    ''' Returns the number at the start of an address. Spaces, commas, periods and apostrophes are
    ''' removed, then digits are taken up to the first other character, so "1,234 Main St." becomes
    ''' "1234MainSt" and yields 1234.
    ''' </summary>
    Public Function ReturnAddressNumber(sFullAddress As String) As Double
        Dim dReturn As Double = 0.0

        Try
            Dim sNumbers As String = ""
            sFullAddress = sFullAddress.Replace(" ", "").Replace(",", "").Replace(".", "").Replace("'", "")
            For iLoop As Integer = 0 To sFullAddress.Length - 1
                If IsNumeric(sFullAddress.Substring(iLoop, 1)) Then
                    sNumbers &= sFullAddress.Substring(iLoop, 1)
                Else
                    Exit For
                End If

            Next iLoop
            dReturn = MakeZeroIfNull(sNumbers, "")

        Catch ex As Exception
            WriteToErrorLog(msModuleName, "ReturnAddressNumber", ex.Message, Erl)
        End Try
        Return dReturn
    End Function
    ''' <summary>
    ''' Failures are logged and give an empty string.
    ''' </summary>
    Public Function EncryptString(sStringToEncrypt As String) As String
        Dim sReturn As String = ""
        Try
            Dim oCrypt As New Crypt_class(sEncryptionKey)
            sReturn = oCrypt.EncryptData(sStringToEncrypt)

        Catch ex As Exception
            WriteToErrorLog(msModuleName, "EncryptString", ex.Message, Erl)
        End Try
        Return sReturn
    End Function
    ''' <summary>
    ''' An empty input is returned unchanged without building a Crypt_class. Other input is
    ''' decrypted, and a failure is logged and gives an empty string.
    ''' </summary>
    Public Function DecryptString(sStringToDecrypt As String) As String
        Dim sReturn As String = ""
        Try
            Select Case sStringToDecrypt
                Case ""
                    sReturn = sStringToDecrypt
                Case Else
                    Dim oCrypt As New Crypt_class(sEncryptionKey)
                    sReturn = oCrypt.DecryptData(sStringToDecrypt)
            End Select

        Catch ex As Exception
            WriteToErrorLog(msModuleName, "DecryptString", ex.Message, Erl)
        End Try
        Return sReturn
    End Function
    ''' <summary>
    ''' Paired with MouseGo to set and restore the wait cursor on a form.
    ''' </summary>
    Public Sub MouseWait(ByRef MyForm As Form)
        Try
            MyForm.Cursor = Cursors.WaitCursor
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "MouseWait", ex.Message, Erl)
        End Try
    End Sub
    Public Sub MouseGo(ByRef MyForm As Form)
        Try
            MyForm.Cursor = Cursors.Default
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "MouseGo", ex.Message, Erl)
        End Try
    End Sub
    Public Function ReturnProperIP() As String
        Dim sReturn As String = ""
        Try
            Dim sServer As String = System.Net.Dns.GetHostName


            Dim iTotalAddresses As Integer = System.Net.Dns.GetHostByName(sServer).AddressList.Count
            For iLoop As Integer = 0 To iTotalAddresses - 1
                Dim sIP As String = System.Net.Dns.GetHostByName(sServer).AddressList(iLoop).ToString

                If gsPhoneIP.Contains(",") Then
                    Dim sarrayOfIPS As String() = gsPhoneIP.Split(",")
                    For Each sOneOfMany As String In sarrayOfIPS
                        Dim iMyPLoc As Integer = InStrRev(sOneOfMany, ".")
                        Dim sPrefix As String = sOneOfMany.Substring(0, iMyPLoc)
                        Dim iMyPLoc2 As Integer = InStrRev(sIP, ".")
                        Dim sPrefix2 As String = sIP.Substring(0, iMyPLoc2)
                        If sPrefix.Trim = sPrefix2.Trim Then
                            sReturn = sOneOfMany.Trim
                            ' Exit Try leaves both loops at once, so the first match is kept.
                            Exit Try
                        End If

                    Next
                Else
                    sReturn = gsPhoneIP.Trim
                    Exit For
                End If
            Next iLoop
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "ReturnProperIP", ex.Message, Erl)
        End Try

        Return sReturn
    End Function

    ''' <summary>
    ''' Launches the tool from its fixed install path with gsUserID as the argument. If it is
    ''' missing and the user agrees, the installer is downloaded to TEMP and started without
    ''' waiting. bIsInstalled stays False, so the tool itself is not launched on this call.
    ''' </summary>
    Public Sub OpenMikrotikMe()
        Try

            Try
                Dim bIsInstalled As Boolean = False
                Dim sMikrotikMePath As String = "C:\Zaldatia\MikrotikMe\MikrotikMe.exe"
                If IO.File.Exists(sMikrotikMePath) Then
                    bIsInstalled = True
                Else
                    If MsgBox("Could not find MikrotikMe." & vbCrLf & "Would you like to download and install it?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        ' The scheme is https when gbWebServiceSecure is True and http otherwise.
                        modProgram.DownloadMyFile("http" & IIf(gbWebServiceSecure, "s", "") & "://" & gsWebService & "/zips/MikrotikMe/MikrotikMe.Install.exe",
                                                  Environment.GetEnvironmentVariable("TEMP") & "\MikrotikMe_install.exe",
                                                  True, False)
                        bIsInstalled = False
                    End If
                End If
                If bIsInstalled Then
                    Shell(sMikrotikMePath & " " & gsUserID, AppWinStyle.NormalFocus)
                End If
            Catch ex As Exception
                WriteToErrorLog(msModuleName, "OpenMikrotikMe", ex.Message, Erl)
            End Try
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "OpenMikrotikMe", ex.Message, Erl)
        End Try
    End Sub

    ''' <summary>
    ''' Escapes a value for a single-quoted MySQL literal by doubling backslashes and single quotes,
    ''' so it's\x becomes it''s\\x. Convert.ToString turns Nothing into an empty string.
    ''' </summary>
    Friend Function SqlText(oValue As Object) As String
        Return Convert.ToString(oValue).Replace("\", "\\").Replace("'", "''")
    End Function

End Module
