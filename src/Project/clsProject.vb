Imports WRDB.DBProviders

Namespace Global.WRDB.Project

    ''' <summary>
    ''' A WRDB project: its name and database. TempPath is the folder where downloads leave their
    ''' import files.
    ''' </summary>
    Public Class clsProject

        Public Shared Property TempPath As String = IO.Path.Combine(IO.Path.GetTempPath, "WRDB")

        Public ReadOnly Property Name As String
        Public ReadOnly Property DB As clsDB

        Public Sub New(ByVal Name As String, ByVal DatabaseFile As String)
            Me.Name = Name
            DB = New clsDB(DatabaseFile)
        End Sub

    End Class

End Namespace
