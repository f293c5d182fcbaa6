' Stand-in for Windows' kernel32 profile-string API (GetPrivateProfileStringW and
' WritePrivateProfileStringW), which Mono can't call. Managed functions of the same names and
' meaning that modINI calls: each call reads or writes the INI file itself, nothing is cached.
Imports System.IO

Module Kernel32
    Private msModuleName As String = "Kernel32"

    ''' <summary>
    ''' Copies the key's value (or lpDefault when the file, section or key is missing) into
    ''' lpReturnedString, at most nSize - 1 characters followed by a null character, and returns
    ''' the number of characters copied. Sections and keys match without regard to case.
    ''' </summary>
    Public Function GetPrivateProfileString(ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByRef lpReturnedString As String, ByVal nSize As Integer, ByVal lpFileName As String) As Integer
        Dim sValue As String = If(lpDefault, "").TrimEnd(" "c)
        Try
            If File.Exists(lpFileName) Then
                Dim bInSection As Boolean = False
                For Each sLine As String In File.ReadAllLines(lpFileName)
                    sLine = sLine.Trim
                    If sLine.StartsWith("[") AndAlso sLine.Contains("]") Then
                        bInSection = String.Equals(sLine.Substring(1, sLine.IndexOf("]") - 1).Trim, lpApplicationName.Trim, StringComparison.OrdinalIgnoreCase)
                    ElseIf bInSection AndAlso sLine.Contains("=") AndAlso String.Equals(sLine.Substring(0, sLine.IndexOf("=")).Trim, lpKeyName.Trim, StringComparison.OrdinalIgnoreCase) Then
                        sValue = sLine.Substring(sLine.IndexOf("=") + 1).Trim
                        ' Quotes around the whole value are dropped, as Windows does.
                        If sValue.Length > 1 AndAlso (sValue(0) = """"c OrElse sValue(0) = "'"c) AndAlso sValue(sValue.Length - 1) = sValue(0) Then
                            sValue = sValue.Substring(1, sValue.Length - 2)
                        End If
                        Exit For
                    End If
                Next
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "GetPrivateProfileString", ex.Message)
        End Try
        Dim iCount As Integer = Math.Min(sValue.Length, nSize - 1)
        lpReturnedString = sValue.Substring(0, iCount) & vbNullChar & Mid(lpReturnedString, iCount + 2)
        Return iCount
    End Function

    ''' <summary>
    ''' Sets the key in the section, adding the section at the end and the key at the end of its
    ''' section when missing; lpString Nothing removes the key. The file is made when missing, its
    ''' folder is not. Returns 0 when the file can't be written.
    ''' </summary>
    Public Function WritePrivateProfileString(ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Integer
        Try
            Dim oLines As New List(Of String)
            If File.Exists(lpFileName) Then oLines.AddRange(File.ReadAllLines(lpFileName))
            Dim iSection As Integer = -1
            Dim iLast As Integer = -1
            Dim iKey As Integer = -1
            For i As Integer = 0 To oLines.Count - 1
                Dim sLine As String = oLines(i).Trim
                If sLine.StartsWith("[") AndAlso sLine.Contains("]") Then
                    If iSection >= 0 Then Exit For
                    If String.Equals(sLine.Substring(1, sLine.IndexOf("]") - 1).Trim, lpApplicationName.Trim, StringComparison.OrdinalIgnoreCase) Then
                        iSection = i
                        iLast = i
                    End If
                ElseIf iSection >= 0 AndAlso sLine <> "" Then
                    iLast = i
                    If sLine.Contains("=") AndAlso String.Equals(sLine.Substring(0, sLine.IndexOf("=")).Trim, lpKeyName.Trim, StringComparison.OrdinalIgnoreCase) Then
                        iKey = i
                        Exit For
                    End If
                End If
            Next
            If iKey >= 0 Then
                If lpString Is Nothing Then
                    oLines.RemoveAt(iKey)
                Else
                    oLines(iKey) = lpKeyName & "=" & lpString
                End If
            ElseIf lpString IsNot Nothing Then
                If iSection < 0 Then
                    oLines.Add("[" & lpApplicationName & "]")
                    iLast = oLines.Count - 1
                End If
                oLines.Insert(iLast + 1, lpKeyName & "=" & lpString)
            End If
            File.WriteAllLines(lpFileName, oLines)
            Return 1
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "WritePrivateProfileString", ex.Message)
        End Try
        Return 0
    End Function
End Module
