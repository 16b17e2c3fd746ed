Imports System.Data.Common
Imports Mono.Data.Sqlite

Namespace Global.WRDB.DBProviders

    ''' <summary>
    ''' The project database: a SQLite file opened through Mono.Data.Sqlite.
    ''' </summary>
    Public Class clsDB

        Private ReadOnly _Connection As SqliteConnection

        Public Sub New(ByVal DatabaseFile As String)
            _Connection = New SqliteConnection("Data Source=" & DatabaseFile)
            _Connection.Open()
        End Sub

        Public Function ExecuteReader(ByVal SQL As String, ByVal Behavior As CommandBehavior) As DbDataReader
            Using cmd As New SqliteCommand(SQL, _Connection)
                Return cmd.ExecuteReader(Behavior)
            End Using
        End Function

        ''' <summary>The values of one field of a table, in table order; WhereClause is SQL without WHERE, or "".</summary>
        Public Function GetRecordList(ByVal TableName As String, ByVal FieldName As String, ByVal WhereClause As String) As List(Of String)
            Dim lst As New List(Of String)
            Using dr As DbDataReader = ExecuteReader(String.Format("SELECT {0} FROM {1}{2}", FieldName, TableName, IIf(WhereClause = "", "", " WHERE " & WhereClause)), CommandBehavior.Default)
                While dr.Read
                    lst.Add(CStr(TestNull(dr.GetValue(0), "")))
                End While
            End Using
            Return lst
        End Function

        ''' <summary>
        ''' Fills List with FirstItem (when given), then "KEY - Name" for each record ordered by key,
        ''' then LastItem (when given). WhereClause is SQL without WHERE, or "".
        ''' </summary>
        Public Sub FillPickList(ByVal List As List(Of String), ByVal WhereClause As String, ByVal TableName As String, ByVal KeyField As String, ByVal NameField As String, ByVal FirstItem As String, ByVal LastItem As String, ByVal Separator As String)
            If Separator = "" Then Separator = " - "
            List.Clear()
            If FirstItem <> "" Then List.Add(FirstItem)
            Using dr As DbDataReader = ExecuteReader(String.Format("SELECT {0},{1} FROM {2}{3} ORDER BY {0}", KeyField, NameField, TableName, IIf(WhereClause = "", "", " WHERE " & WhereClause)), CommandBehavior.Default)
                While dr.Read
                    List.Add(TestNull(dr.GetValue(0), "") & Separator & TestNull(dr.GetValue(1), ""))
                End While
            End Using
            If LastItem <> "" Then List.Add(LastItem)
        End Sub

        ''' <summary>The key of a pick list item ("KEY - Name" gives KEY); an item without " - " is its own key.</summary>
        Public Function GetPickList(ByVal Item As String) As String
            Dim i As Integer = Item.IndexOf(" - ")
            Return If(i < 0, Item, Item.Substring(0, i)).Trim
        End Function

    End Class

End Namespace
