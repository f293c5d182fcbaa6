''' <summary>
''' Small UI and conversion helpers. They turn database values into numbers or strings without
''' throwing, look for an id in a ListView column, confirm deletions with a Yes/No box, and set up
''' file or folder dialogs so they open at an existing path. Most helpers catch their own exceptions
''' and fall back to a default result, so callers get a value and never an exception.
''' </summary>
Module modValidation
    Private msModuleName As String = "modValidation"

    ''' <summary>
    ''' Numeric values, including numeric strings, come back as Double. Otherwise a non-empty
    ''' ValueIfNull is used, and otherwise 0. For example, "12" gives 12, DBNull gives 0, and
    ''' ("abc", "5") gives 5. Any conversion error also gives 0.
    ''' </summary>
    Public Function MakeZeroIfNull(ByVal oValue As Object, Optional ByVal ValueIfNull As Object = "") As Double
        Try
            If IsNumeric(oValue) Then
                MakeZeroIfNull = oValue
            ElseIf ValueIfNull <> "" Then
                MakeZeroIfNull = ValueIfNull
            Else
                MakeZeroIfNull = 0
            End If
        Catch
            MakeZeroIfNull = 0
        End Try
    End Function

    ''' <summary>
    ''' Nothing and DBNull both give "". Other values are converted to String implicitly; if that
    ''' fails, the error is logged and "" is returned.
    ''' </summary>
    Public Function MakeBlankIfNull(ByVal oValue As Object, Optional ByVal ValueIfNull As Object = "") As String
        MakeBlankIfNull = ""
        Try
            If oValue Is Nothing Then
            ElseIf IsDBNull(oValue) Then
            Else
                MakeBlankIfNull = oValue
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "MakeBlankIfNull", ex.Message, Erl())
        End Try
    End Function

    ''' <summary>
    ''' A linear scan that compares the text of subitem IdColumn exactly. If the scan throws, for
    ''' example because an item has too few subitems, the error is logged and the result stays True.
    ''' </summary>
    Public Function IDIsNotInList(ByRef MyList As ListView, ByVal IDToLookFor As String, Optional ByVal IdColumn As Integer = 0) As Boolean
        IDIsNotInList = True
        Try
            For Each li As System.Windows.Forms.ListViewItem In MyList.Items
                If li.SubItems(IdColumn).Text = IDToLookFor Then
                    IDIsNotInList = False
                    Exit For
                End If
            Next
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "IDIsNotInList", ex.Message, Erl())
        End Try
    End Function

    Public Function ConfirmDeletion(Optional ByVal sMessage As String = "") As Boolean
        If sMessage = "" Then sMessage = "Are you sure you want to Delete?"
        If MsgBox(sMessage, MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' The dialog opens at the text box's file if it exists. Otherwise it opens at
    ''' sDefaultFilename's folder if that file exists, or else at c:\ with no name. It returns True
    ''' even when the user cancels and False only on an error; a choice is written into the text
    ''' box.
    ''' </summary>
    Public Function BrowseMeAFile(ByRef MyOpenFileDialog As OpenFileDialog, MyTextBox As TextBox, Optional sDefault As String = "*.exe", Optional ByVal sDefaultFilename As String = "") As Boolean
        Try
            If MyTextBox.Text = "" Then
                Dim fiFile As IO.FileInfo
                If sDefaultFilename = "" Then
                    fiFile = New IO.FileInfo(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments))
                Else
                    fiFile = New IO.FileInfo(sDefaultFilename)
                End If
                If fiFile.Exists Then
                    MyOpenFileDialog.InitialDirectory = fiFile.DirectoryName
                    MyOpenFileDialog.FileName = fiFile.Name
                Else
                    MyOpenFileDialog.InitialDirectory = "c:\"
                    MyOpenFileDialog.FileName = ""
                End If
                fiFile = Nothing
            Else
                Dim fiFile As New IO.FileInfo(MyTextBox.Text)
                If fiFile.Exists Then
                    MyOpenFileDialog.InitialDirectory = fiFile.DirectoryName
                    MyOpenFileDialog.FileName = fiFile.Name
                End If
                fiFile = Nothing
            End If

            ' For example, "*.exe" gives "My File (*.exe)|*.exe|All files (*.*)|*.*", and
            ' FilterIndex 1 selects the first pair.
            MyOpenFileDialog.Filter = "My File (" & sDefault & ")|" & sDefault & "|All files (*.*)|*.*"
            MyOpenFileDialog.FilterIndex = 1
            MyOpenFileDialog.RestoreDirectory = True
            If MyOpenFileDialog.ShowDialog() = DialogResult.OK Then
                MyTextBox.Text = MyOpenFileDialog.FileName
            End If
            Return True
        Catch ex As Exception
            Debug.Print(ex.Message)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' A path with an extension is chosen as a file (sFilter, or all files when ""); any other
    ''' path, or none, as a folder. Returns True when one was chosen into sPath.
    ''' </summary>
    Public Function BrowseMyFile(ByRef sPath As String, sFilter As String) As Boolean
        Dim bRetVal As Boolean = False
        Try
            If IO.Path.HasExtension(sPath) Then
                Using MyOpenFileDialog As New OpenFileDialog
                    Dim fiFile As New IO.FileInfo(sPath)
                    ' The folder is set only when it exists, but the file name is always set, even
                    ' when the file itself is missing.
                    If fiFile.Directory.Exists Then MyOpenFileDialog.InitialDirectory = fiFile.DirectoryName
                    MyOpenFileDialog.FileName = fiFile.Name
                    If sFilter = "" Then MyOpenFileDialog.Filter = "All files (*.*)|*.*" Else MyOpenFileDialog.Filter = "My File (" & sFilter & ")|" & sFilter & "|All files (*.*)|*.*"
                    MyOpenFileDialog.RestoreDirectory = True
                    If MyOpenFileDialog.ShowDialog() = DialogResult.OK Then
                        sPath = MyOpenFileDialog.FileName
                        bRetVal = True
                    End If
                End Using
            Else
                Using MyFolderDialog As New FolderBrowserDialog
                    MyFolderDialog.SelectedPath = sPath
                    If MyFolderDialog.ShowDialog() = DialogResult.OK Then
                        sPath = MyFolderDialog.SelectedPath
                        bRetVal = True
                    End If
                End Using
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "BrowseMyFile", ex.Message, Erl)
        End Try
        Return bRetVal
    End Function

End Module
