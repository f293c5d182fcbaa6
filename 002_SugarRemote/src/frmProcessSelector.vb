''' <summary>
''' Modal picker that lists running processes as rows of Id and name, and returns the chosen name.
''' LoadTheForm fills the list through LoadList, then blocks in ShowDialog. A double-click on a
''' selected row sets mOK and closes the form, after which LoadTheForm copies the name into its
''' ByRef argument. Cancel or the Close menu item leaves mOK False, so the caller gets False and
''' sName stays unchanged.
''' </summary>
Public Class frmProcessSelector

    Dim MakeMoveTransparent As New TransparentMoveResize_class(Me)
    Public mOK As Boolean = False

    Public Function LoadTheForm(ByRef sName As String) As Boolean
        LoadTheForm = False
        Try
            ' Reset so that an earlier confirmation cannot carry over into this showing.
            mOK = False
            LoadList()
            Me.ShowDialog()
            If mOK Then
                LoadTheForm = True
                ' Column 1 holds the process name and column 0 the Id.
                sName = ListView1.SelectedItems(0).SubItems(1).Text
            End If
        Catch ex As Exception
            WriteToLog(Me.Name, "LoadTheForm", ex.Message, Erl)
        End Try
    End Function

    Private Sub LoadList()
        Try
            ' Automatic sorting is turned off while rows are added; the list is then ordered once
            ' by the name column.
            ListView1.Sorting = System.Windows.Forms.SortOrder.None
            ListView1.Items.Clear()
            Dim myProcess As Process
            For Each myProcess In Process.GetProcesses
                Dim li As ListViewItem = ListView1.Items.Add(myProcess.Id)
                li.SubItems.Add(myProcess.ProcessName)
            Next

            SortMyListViewByColumn(ListView1, 1, False)
        Catch ex As Exception
            WriteToLog(Me.Name, "LoadList", ex.Message, Erl)
        End Try
    End Sub

    Private Sub ListView1_DoubleClick(sender As Object, e As EventArgs) Handles ListView1.DoubleClick
        Try
            ' A double-click with no selection is ignored and the dialog stays open.
            If ListView1.SelectedItems.Count > 0 Then
                mOK = True
                Me.Close()
            End If
        Catch
        End Try

    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click, CloseToolStripMenuItem.Click
        mOK = False
        Me.Close()
    End Sub

    Private Sub ActivateProcessToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ActivateProcessToolStripMenuItem.Click
        Try
            If ListView1.SelectedItems.Count > 0 Then
                ' Passes the process name, not the Id, so processes that share a name cannot be
                ' told apart here.
                Call ActivateMyProcess(ListView1.SelectedItems(0).SubItems(1).Text)
            End If
        Catch
        End Try
    End Sub

    Private Sub RefreshListToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RefreshListToolStripMenuItem.Click
        ' Clears and rebuilds every row from the current process snapshot.
        LoadList()
    End Sub

    Private Sub frmProcessSelector_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

End Class
