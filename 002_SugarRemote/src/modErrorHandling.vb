''' <summary>
''' Appends diagnostic text to two text files in the application's folder. WriteToErrorLog and
''' WriteToLog write multi-line blocks to ErrorLog.txt, and WriteToProgramLog writes one-line
''' entries to ProgramLog.txt. Each call opens, writes and closes its file, and any exception is
''' caught and reported only as a False return.
''' </summary>
Module modErrorHandling

    ''' <summary>
    ''' Callers such as modMySQL pass Erl as the line number. The result is whatever WriteToLog
    ''' returns, or False if that call itself throws.
    ''' </summary>
    Public Function WriteToErrorLog(ByVal sModulemName As String, ByVal sRoutine As String, ByVal sText As String, Optional ByVal ERL As Long = 0) As Boolean

        ' Returns True if the message is written to the text file.

        Dim bReturn As Boolean = False
        Try
            bReturn = WriteToLog(sModulemName, sRoutine, sText, ERL)
        Catch ex As Exception

        End Try

        Return bReturn

    End Function

    Public Function WriteToLog(ByVal sModulemName As String, ByVal sRoutine As String, ByVal sText As String, Optional ByVal ERL As Long = 0) As Boolean

        ' Returns True if the message is written to the text file.

        Dim bReturn As Boolean = False
        Try
            Dim sError As String = ""
            ' Each entry is a six-line block stamped with local time in year-month-day and 24-hour
            ' form, and ERL prints as 0 when the caller omits it.
            sError = sError & "Date/Time: " & Format(Now, "yyyy-MM-dd HH:mm:ss") & vbNewLine
            sError = sError & "Module Name: " & sModulemName & vbNewLine
            sError = sError & "Routine: " & sRoutine & vbNewLine
            sError = sError & "Line Number: " & ERL & vbNewLine
            sError = sError & "Message: " & sText & vbNewLine
            sError = sError & "----------------------------------------------" & vbCrLf & vbCrLf
            Debug.Print(sError)

            Dim sw As System.IO.StreamWriter
            Dim sErrorPath As String = "" : sErrorPath = My.Application.Info.DirectoryPath & "\ErrorLog.txt"

            Dim fiLogFile As New System.IO.FileInfo(sErrorPath)

            ' An existing file is appended to, so earlier entries are kept, and a missing file is
            ' created on the first write.
            If fiLogFile.Exists = True Then
                sw = System.IO.File.AppendText(sErrorPath)
            Else
                sw = System.IO.File.CreateText(sErrorPath)
            End If

            ' This vbCrLf comes after the two that end the separator line, so consecutive blocks
            ' are divided by blank lines.
            sw.Write(sError & vbCrLf)
            sw.Flush()
            sw.Close()
            sw = Nothing
            bReturn = True

        Catch ex As Exception
            bReturn = False
        End Try
        Return bReturn

    End Function
    Public Function WriteToProgramLog(ByVal sText As String) As Boolean

        ' Returns True if the message is written to the text file.

        Dim bReturn As Boolean = False
        Try
            Dim sError As String = ""
            ' Unlike WriteToLog, the stamp and the text share one line, as in "Date/Time: <stamp>
            ' : Connected".
            sError = sError & "Date/Time: " & Format(Now, "yyyy-MM-dd HH:mm:ss")
            sError = sError & " : " & sText
            Debug.Print(sError)

            Dim sw As System.IO.StreamWriter
            Dim sErrorPath As String = "" : sErrorPath = My.Application.Info.DirectoryPath & "\ProgramLog.txt"

            Dim fiLogFile As New System.IO.FileInfo(sErrorPath)

            If fiLogFile.Exists = True Then
                sw = System.IO.File.AppendText(sErrorPath)
            Else
                sw = System.IO.File.CreateText(sErrorPath)
            End If

            sw.Write(sError & vbCrLf)
            sw.Flush()
            sw.Close()
            sw = Nothing
            bReturn = True

        Catch ex As Exception
            bReturn = False
        End Try
        Return bReturn

    End Function
End Module
