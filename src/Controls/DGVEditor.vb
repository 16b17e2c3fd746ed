Namespace Global.WRDB.Controls

    ''' <summary>
    ''' Changes how the columns of a data-bound grid are edited.
    ''' </summary>
    Public Class DGVEditor

        Public Enum enumColumnTypes
            ComboBox
        End Enum

        Private ReadOnly _Grid As DataGridView

        Public Sub New(ByVal Grid As DataGridView)
            _Grid = Grid
            ' Mono makes a grid's bound columns anew when its window is created, dropping their
            ' settings and any column put in their place: the window is made now and the settings
            ' are given back.
            If Grid.IsHandleCreated Then Exit Sub
            Dim before As List(Of DataGridViewColumn) = Grid.Columns.Cast(Of DataGridViewColumn).ToList
            Dim h As IntPtr = Grid.Handle
            For i As Integer = 0 To Math.Min(before.Count, Grid.Columns.Count) - 1
                If Grid.Columns(i) IsNot before(i) Then CopySettings(before(i), Grid.Columns(i))
            Next
        End Sub

        Private Shared Sub CopySettings(ByVal Source As DataGridViewColumn, ByVal Target As DataGridViewColumn)
            With Target
                .AutoSizeMode = Source.AutoSizeMode
                .SortMode = Source.SortMode
                .ReadOnly = Source.ReadOnly
                .Visible = Source.Visible
                .DefaultCellStyle = Source.DefaultCellStyle.Clone
                .HeaderCell.Style = Source.HeaderCell.Style.Clone
            End With
        End Sub

        ''' <summary>
        ''' Makes the column a combo box column on the same data with these items; a column that is
        ''' one already gets the items it lacks (its list is not cleared, so a cell being edited keeps
        ''' its value).
        ''' </summary>
        Public Sub SetColumnFormat(ByVal ColumnType As enumColumnTypes, ByVal ColumnIndex As Integer, ByVal Items As List(Of String))
            Dim col As DataGridViewComboBoxColumn = TryCast(_Grid.Columns(ColumnIndex), DataGridViewComboBoxColumn)
            If col Is Nothing Then
                Dim old As DataGridViewColumn = _Grid.Columns(ColumnIndex)
                col = New DataGridViewComboBoxColumn With {.Name = old.Name, .DataPropertyName = old.DataPropertyName, .HeaderText = old.HeaderText, .FlatStyle = FlatStyle.Flat}
                CopySettings(old, col)
                _Grid.Columns.RemoveAt(ColumnIndex)
                _Grid.Columns.Insert(ColumnIndex, col)
            End If
            For Each item As String In Items
                If Not col.Items.Contains(item) Then col.Items.Add(item)
            Next
        End Sub

    End Class

End Namespace
