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
        End Sub

        ''' <summary>
        ''' Makes the column a combo box column on the same data with these items; a column that is
        ''' one already gets the new items.
        ''' </summary>
        Public Sub SetColumnFormat(ByVal ColumnType As enumColumnTypes, ByVal ColumnIndex As Integer, ByVal Items As List(Of String))
            Dim col As DataGridViewComboBoxColumn = TryCast(_Grid.Columns(ColumnIndex), DataGridViewComboBoxColumn)
            If col Is Nothing Then
                Dim old As DataGridViewColumn = _Grid.Columns(ColumnIndex)
                col = New DataGridViewComboBoxColumn With {
                    .Name = old.Name, .DataPropertyName = old.DataPropertyName, .HeaderText = old.HeaderText,
                    .AutoSizeMode = old.AutoSizeMode, .SortMode = old.SortMode, .ReadOnly = old.ReadOnly,
                    .DefaultCellStyle = old.DefaultCellStyle.Clone, .FlatStyle = FlatStyle.Flat}
                col.HeaderCell.Style = old.HeaderCell.Style.Clone
                _Grid.Columns.RemoveAt(ColumnIndex)
                _Grid.Columns.Insert(ColumnIndex, col)
            End If
            col.Items.Clear()
            col.Items.AddRange(Items.ToArray)
        End Sub

    End Class

End Namespace
