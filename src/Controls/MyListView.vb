Namespace Global.WRDB.Controls

    ''' <summary>
    ''' A details list view with helpers to build it column by column and row by row.
    ''' </summary>
    Public Class MyListView
        Inherits ListView

        ''' <summary>When True, a row that gets selected is deselected at once, so no row shows as selected.</summary>
        Public Property HideSelectedRow As Boolean

        ''' <summary>When True, a click anywhere on a row toggles its check box.</summary>
        Public Property CheckOnClick As Boolean

        ''' <summary>Starts the list afresh (no rows, no columns) with these columns.</summary>
        Public Sub AddColumns(ByVal ParamArray Names() As String)
            Clear()
            View = View.Details
            For Each s As String In Names
                Columns.Add(s)
            Next
        End Sub

        ''' <summary>Adds a row: the first value is the item text, the rest its sub-items; Tag is kept in the item's Tag.</summary>
        Public Function AddRow(ByVal Tag As Object, ByVal ParamArray Values() As Object) As ListViewItem
            Dim item As New ListViewItem(CStr(TestNull(Values(0), "")))
            For i As Integer = 1 To Values.Length - 1
                item.SubItems.Add(CStr(TestNull(Values(i), "")))
            Next
            item.Tag = Tag
            ' A list sorts its rows only once it has a window, and callers pair row i with the i-th
            ' row shown: the row goes to its sorted place now.
            Dim place As Integer = Items.Count
            If Sorting <> SortOrder.None Then
                place = 0
                While place < Items.Count AndAlso String.Compare(Items(place).Text, item.Text) * IIf(Sorting = SortOrder.Ascending, 1, -1) <= 0
                    place += 1
                End While
            End If
            Return Items.Insert(place, item)
        End Function

        Public Sub CheckAll(ByVal Checked As Boolean)
            For Each item As ListViewItem In Items
                item.Checked = Checked
            Next
        End Sub

        ''' <summary>Sizes each column to its contents and, when IncludeHeaders, to its header too.</summary>
        Public Overloads Sub AutoResizeColumns(ByVal IncludeHeaders As Boolean)
            For Each col As ColumnHeader In Columns
                col.AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
                If IncludeHeaders Then col.Width = Math.Max(col.Width, TextRenderer.MeasureText(col.Text, Font).Width + 12)
            Next
        End Sub

        ''' <summary>Mono loses the column headers of a list hidden and shown again; setting the header style anew brings them back.</summary>
        Protected Overrides Sub OnVisibleChanged(ByVal e As EventArgs)
            MyBase.OnVisibleChanged(e)
            If Visible AndAlso HeaderStyle <> ColumnHeaderStyle.None Then
                Dim style As ColumnHeaderStyle = HeaderStyle
                HeaderStyle = ColumnHeaderStyle.None
                HeaderStyle = style
            End If
        End Sub

        Protected Overrides Sub OnItemSelectionChanged(ByVal e As ListViewItemSelectionChangedEventArgs)
            If HideSelectedRow AndAlso e.IsSelected Then
                e.Item.Selected = False
            Else
                MyBase.OnItemSelectionChanged(e)
            End If
        End Sub

        Protected Overrides Sub OnMouseClick(ByVal e As MouseEventArgs)
            If CheckOnClick AndAlso CheckBoxes Then
                Dim hit As ListViewHitTestInfo = HitTest(e.Location)
                ' A click on the check box itself already toggles it.
                If hit.Item IsNot Nothing AndAlso hit.Location <> ListViewHitTestLocations.StateImage Then hit.Item.Checked = Not hit.Item.Checked
            End If
            MyBase.OnMouseClick(e)
        End Sub

    End Class

End Namespace
