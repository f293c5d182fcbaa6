Imports System.Deployment
Imports System.Deployment.Application
Imports System.Net.Mail
Imports AxMSTSCLib
Imports vb = Microsoft.VisualBasic
Imports CandyWrapper
Imports System.Threading
Imports System.Web

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ' This function is called when user clicks on header to sort by that column.
    Private Sub SortMyListView(ByVal MyListView As ListView, ByVal e As System.Windows.Forms.ColumnClickEventArgs, ByRef SortColumn As Integer)

        ' A click on a column other than the one in SortColumn always starts at ascending order.
        ' SortColumn is passed ByRef so the caller's own variable records the new column, and the
        ' next click on it is then seen as a repeat.
        If e.Column <> SortColumn Then

            SortColumn = e.Column
            MyListView.Sorting = SortOrder.Ascending

        Else

            ' A repeat click on the same column flips the direction. Any state other than
            ' Ascending, including None, becomes Ascending.
            If MyListView.Sorting = SortOrder.Ascending Then
                MyListView.Sorting = SortOrder.Descending
            Else
                MyListView.Sorting = SortOrder.Ascending
            End If
        End If

        MyListView.Sort()
        ' The comparer gets the clicked column and the direction chosen above. In Windows Forms,
        ' assigning ListViewItemSorter re-sorts the items, so the list ends up ordered by this
        ' comparer. Each click builds a fresh comparer, and no old one is kept.
        MyListView.ListViewItemSorter = New ListViewItemComparer(e.Column, MyListView.Sorting)

    End Sub

End Class
