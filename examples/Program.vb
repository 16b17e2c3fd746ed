' The host's part: a sample project database (made the first time from the schema that ships
' with the library, plus a few sample rows), an ini file, and the download dialog. After OK it
' prints the counts and the folder of the import files.
Imports System.IO
Imports Mono.Data.Sqlite
Imports WRDB.Download
Imports WRDB.Project

Public Module Program

    <STAThread>
    Sub Main()
        ' The data folder sits under the user's local application data; Directory.CreateDirectory
        ' does nothing when the folder already exists, so every run after the first reuses it.
        Dim folder As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "WRDB Example")
        Directory.CreateDirectory(folder)
        Dim dbFile As String = Path.Combine(folder, "Sample.db")
        ' The sample database is built only when Sample.db is absent, so a file left from an
        ' earlier run is kept as it is and a changed schema resource reaches it only after the
        ' file is deleted.
        If Not File.Exists(dbFile) Then CreateSampleDatabase(dbFile)

        Dim project As New clsProject("Sample", dbFile)
        Dim ini As New clsWRDBIniFile(Path.Combine(folder, "WRDB.ini"))
        Application.EnableVisualStyles()
        ' The dialog is modal, and its counts are read only after it closes with OK.
        Using frm As New frmDownload(ini, project)
            If frm.ShowDialog() = DialogResult.OK Then
                Console.WriteLine("Data values: {0}", frm.DataCount)
                Console.WriteLine("Stations:    {0}", frm.StationCount)
                Console.WriteLine("PCodes:      {0}", frm.PCodeCount)
                ' TempPath is a shared property of clsProject, so it is read from the type and not
                ' from the project instance.
                Console.WriteLine("Import files in {0}", clsProject.TempPath)
            Else
                Console.WriteLine("Cancelled")
            End If
        End Using
    End Sub

    Public Sub CreateSampleDatabase(ByVal dbFile As String)
        Using cn As New SqliteConnection("Data Source=" & dbFile)
            cn.Open()
            ' The schema script is the manifest resource of the assembly that holds clsProject,
            ' and it runs as one command before any rows are inserted, so the tables exist first.
            Using sr As New StreamReader(GetType(clsProject).Assembly.GetManifestResourceStream("WRDB.Download.Schema.sql")), cmd As New SqliteCommand(sr.ReadToEnd, cn)
                cmd.ExecuteNonQuery()
            End Using
            ' Each array is one row whose values bind by position to @p0, @p1 and so on, so its
            ' length must match the placeholders in the statement.
            Insert(cn, "INSERT INTO FIPSCodes VALUES (@p0,@p1,@p2)", {"Fulton", "GA", "13121"}, {"DeKalb", "GA", "13089"}, {"Cobb", "GA", "13067"}, {"Bartow", "GA", "13015"})
            Insert(cn, "INSERT INTO PCodes VALUES (@p0,@p1,@p2,@p3,@p4)",
                   {"DO", "Dissolved oxygen", "Dissolved oxygen (DO)", "", "mg/l"}, {"TEMP", "Water temperature", "Temperature, water", "", "deg C"},
                   {"PH", "pH", "pH", "", "None"}, {"TP", "Total phosphorus", "Phosphorus", "Total", "mg/l"}, {"FLOW", "Flow", "", "", ""})
            Insert(cn, "INSERT INTO Stations VALUES (@p0,@p1)", {"CHATT-ATL", "Chattahoochee River at Atlanta"}, {"PEACH-ATL", "Peachtree Creek at Atlanta"})
        End Using
    End Sub

    ''' <summary>
    ''' Each row gets its own command. An empty Rows inserts nothing.
    ''' </summary>
    Private Sub Insert(ByVal cn As SqliteConnection, ByVal SQL As String, ByVal ParamArray Rows As String()())
        For Each row As String() In Rows
            Using cmd As New SqliteCommand(SQL, cn)
                For i As Integer = 0 To row.Length - 1
                    ' Parameter names come from the position, so a three-value row binds @p0, @p1
                    ' and @p2.
                    cmd.Parameters.AddWithValue("@p" & i, row(i))
                Next
                cmd.ExecuteNonQuery()
            End Using
        Next
    End Sub

End Module
