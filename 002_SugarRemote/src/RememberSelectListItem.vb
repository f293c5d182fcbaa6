''' <summary>
''' Captures the texts of a ListView's selected items when it is constructed. After the list has
''' been refilled, ReSetSelectedRows selects again every item whose text matches one that was
''' captured.
''' </summary>
Public Class RememberSelectListItem
    Private msModuleName As String = "RememberSelectListItem"
    Private oSelected() As Object = Nothing
    Private moMyList As ListView

    Public Sub New(ByRef MyListView As ListView)
        Try
            moMyList = MyListView
            SaveSelectedRow()
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "New", ex.Message, Erl)
        End Try

    End Sub
    ''' <summary>
    ''' The array grows by one slot for each selected item, in list order; with items "A" and "B"
    ''' selected, its length becomes 1 and then 2. Errors here are swallowed and not logged.
    ''' </summary>
    Private Sub SaveSelectedRow()
        Try
            Dim oItem As ListViewItem
            If moMyList.SelectedItems.Count > 0 Then
                For Each oItem In moMyList.Items
                    If oItem.Selected Then
                        Dim SelectedArraySize As Integer
                        If oSelected Is Nothing Then
                            SelectedArraySize = 0
                        Else
                            SelectedArraySize = oSelected.Length
                        End If
                        ReDim Preserve oSelected(SelectedArraySize)
                        oSelected(SelectedArraySize) = oItem.Text

                    End If
                Next
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Matching uses Text only, so every item that shares a captured text gets selected, and items
    ''' that were already selected stay selected. The emptiness check reads the list captured in the
    ''' constructor, while the items walked come from the list passed in.
    ''' </summary>
    Public Sub ReSetSelectedRows(ByRef MyList As ListView)
        Try
            Dim oItem As ListViewItem
            If moMyList.Items.Count > 0 Then
                For Each oItem In MyList.Items
                    For Each Item In oSelected
                        If oItem.Text = Item.ToString Then
                            oItem.Selected = True
                        End If
                    Next

                Next
            End If
        Catch ex As Exception

        End Try
    End Sub
End Class
