' Keeps a small XML lookup table in the file named by gsPhoneNumberDialAsFile that maps a phone
' number to the text to dial instead. Each public routine makes a new DataSet and loads it through
' ReadDialAsFile. Routines that change data then write the whole DataSet back over the file.
' ReadDialAsFile builds the file from GenerateBlankXML's template when it is missing or yields no
' tables. Failures go to debug output and are reported as "" or False.
Imports System.IO
Imports System.Xml
Imports System.Text

Module modXML
    Public Function FormatMyPhoneNumber(sNumber As String) As String
        Dim sResult As String = ""
        Try

        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try
        Return sResult
    End Function
    Public Function LookUpNumber(ByVal sNumber As String) As String
        Dim sResult As String = ""
        Dim ds As New DataSet
        Try
            ' Column 0 is Number and column 1 is DialAs in the template's layout. The first exact,
            ' case-sensitive match wins, and no match returns "".
            If ReadDialAsFile(ds) Then
                For Each dr As DataRow In ds.Tables(0).Rows
                    If dr(0).ToString = sNumber Then
                        sResult = dr(1).ToString
                        Exit For
                    End If
                Next
            End If
        Catch ex As Exception
            Debug.Print(ex.Message)
        Finally
            ds = Nothing
        End Try
        Return sResult
    End Function
    Public Function AddNumberToDialAsFile(ByVal sNumber As String, ByVal sDialAs As String) As Boolean
        Dim bResult As Boolean = False
        Dim ds As New DataSet
        Try
            If ReadDialAsFile(ds) Then
                ' Duplicates are not checked, so adding a number twice gives two rows and lookups
                ' return the first.
                Dim NewRow As DataRow = ds.Tables(0).NewRow
                NewRow("Number") = sNumber
                NewRow("DialAs") = sDialAs
                ds.Tables(0).Rows.Add(NewRow)
                ' WriteXml rewrites the whole file, including the placeholder row from the
                ' template.
                ds.WriteXml(gsPhoneNumberDialAsFile)
                bResult = True
            End If
        Catch ex As Exception
            Debug.Print(ex.Message)
        Finally
            ds = Nothing
        End Try
        Return bResult
    End Function
    Public Function ModifyNumberToDialAsFile(ByVal sNumber As String, ByVal sDialAs As String) As Boolean
        Dim bResult As Boolean = False
        Dim ds As New DataSet
        Try
            If ReadDialAsFile(ds) Then
                For Each dr As DataRow In ds.Tables(0).Rows
                    If dr(0).ToString = sNumber Then
                        dr(0) = sNumber
                        dr(1) = sDialAs
                        ' Only the first matching row is changed and saved. The file is left
                        ' untouched when no row matches.
                        ds.WriteXml(gsPhoneNumberDialAsFile)
                        Exit For
                    End If
                Next
                ' This is set once the file has been read, whether or not a row matched.
                bResult = True
            End If
        Catch ex As Exception
            Debug.Print(ex.Message)
        Finally
            ds = Nothing
        End Try
        Return bResult
    End Function
    Private Function ReadDialAsFile(ByRef ds As DataSet) As Boolean
        Dim bResult As Boolean = False
        Try
            Dim eInfo As New System.IO.FileInfo(gsPhoneNumberDialAsFile)
            If eInfo.Exists Then
            Else
                ' A missing file is created from the template before it is read.
                GenerateBlankXML(gsPhoneNumberDialAsFile)
            End If
            ds.ReadXml(gsPhoneNumberDialAsFile)
            ' A file that parses but gives no table, such as one holding only a root element, is
            ' overwritten with the template and read again.
            If ds.Tables.Count = 0 Then
                GenerateBlankXML(gsPhoneNumberDialAsFile)
                ds.ReadXml(gsPhoneNumberDialAsFile)
            End If
            ' Exceptions from ReadXml, such as malformed XML, land in the Catch and return False,
            ' and the callers then do nothing.
            bResult = ds.Tables.Count > 0
        Catch ex As Exception
            Debug.Print(ex.Message)
            bResult = False
        End Try
        Return bResult
    End Function
    Public Sub GenerateBlankXML(ByVal sFile As String)
        Try
            Dim sContents As String = ""
            ' The single Numbers row makes ReadXml infer a Numbers table with Number and DialAs
            ' columns. That placeholder row stays in the data, so looking up "PhoneNumber" returns
            ' "DialAs".
            sContents &= "<?xml version=""1.0"" standalone=""yes""?>" & vbCrLf
            sContents &= "<Table>" & vbCrLf
            sContents &= "  <Numbers>" & vbCrLf
            sContents &= "    <Number>PhoneNumber</Number>" & vbCrLf
            sContents &= "    <DialAs>DialAs</DialAs>" & vbCrLf
            sContents &= "  </Numbers>" & vbCrLf
            sContents &= "</Table>" & vbCrLf
            ' GetBytes never adds the byte-order mark, so the file is written as UTF-8 without
            ' one.
            Dim info As Byte() = New UTF8Encoding(True).GetBytes(sContents)
            Dim fInfo As New System.IO.FileInfo(sFile)
            ' FileInfo.Create overwrites an existing file, which ReadDialAsFile relies on when it
            ' replaces a file that has no tables.
            Dim fStream As System.IO.FileStream = fInfo.Create()
            fStream.Write(info, 0, info.Length)
            fStream.Close()
            fInfo = Nothing
        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try
    End Sub

End Module
