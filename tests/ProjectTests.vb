Imports WRDB.Project
Imports WRDB.Project.clsWRDBIniFile.enumSection

''' <summary>The project database's pick lists, the ini file, and the mapping saved through frmMapping.</summary>
Public Class ProjectTests

    ''' <summary>
    ''' Runs on the test thread without RunUI because it shows no form and only reads the sample
    ''' database.
    ''' </summary>
    <Fact>
    Public Sub PickListItemsGiveBackTheirKeys()
        Dim ini As clsWRDBIniFile = Nothing
        Dim project = NewProject(ini)
        ' The list starts with a stray item so that the first assertion shows FillPickList
        ' replaces the list's contents rather than appending to them.
        Dim lst As New List(Of String)({"left over"})
        project.DB.FillPickList(lst, "", "PCodes", "PCode", "Anal_Name", "(Create New)", "", "")
        ' Each item is the key, " - " and the name, ordered by key, after the "(Create New)" entry
        ' given as an argument.
        Assert.Equal({"(Create New)", "DO - Dissolved oxygen", "FLOW - Flow", "PH - pH", "TEMP - Water temperature", "TP - Total phosphorus"}, lst)
        ' GetPickList gives back the part before " - ", so "DO - Dissolved oxygen" yields "DO",
        ' while an item without the separator comes back whole.
        Assert.Equal({"(Create New)", "DO", "FLOW", "PH", "TEMP", "TP"}, lst.Select(Function(s) project.DB.GetPickList(s)))
        ' Comparing with every PCode in the table, sorted, shows the pick list has no code missing
        ' and none extra.
        Assert.Equal(project.DB.GetRecordList("PCodes", "PCode", "").OrderBy(Function(s) s), lst.Skip(1).Select(Function(s) project.DB.GetPickList(s)))
    End Sub

    <Fact>
    Public Sub IniKeysAreKeptPerProject()
        Dim ini As clsWRDBIniFile = Nothing
        NewProject(ini)
        ini.SetProjectName("First")
        ini.SetKey(iniDataMapping, "DownloadMapping\Stations\X\Convert", "A=B")
        ' Keys are scoped by project name: under "Second" the key set for "First" is not found, so
        ' the default "none" comes back.
        ini.SetProjectName("Second")
        Assert.Equal("none", ini.GetKey(iniDataMapping, "DownloadMapping\Stations\X\Convert", "none"))
        ini.SetKey(iniDataMapping, "DownloadMapping\Stations\X\Convert", "C")
        ' A second instance opened on the same file, found through the private _FileName field,
        ' passes only if both projects' values reached the file.
        Dim again As New clsWRDBIniFile(CStr(GetType(clsWRDBIniFile).GetField("_FileName", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(ini)))
        again.SetProjectName("First")
        Assert.Equal("A=B", again.GetKey(iniDataMapping, "DownloadMapping\Stations\X\Convert", "none"))
        again.SetProjectName("Second")
        Assert.Equal("C", again.GetKey(iniDataMapping, "DownloadMapping\Stations\X\Convert", "none"))
    End Sub

    <Fact>
    Public Sub MappingIsSavedForTheProjectAndShownAgain()
        ' frmMapping is a form, so the body runs on the UI thread where modal windows are
        ' answered.
        RunUI(Sub()
                  Dim ini As clsWRDBIniFile = Nothing
                  Dim project = NewProject(ini)
                  ' Lines are tab separated: code and name, plus units for parameters.
                  Dim stations As New List(Of String)({"S1" & vbTab & "Station one", "S2" & vbTab & "Station two"})
                  Dim parms As New List(Of String)({"P1" & vbTab & "Oxygen" & vbTab & "mg/l"})
                  Dim m As New frmMapping(ini, stations, parms, project)
                  m.Show()
                  Dim st = CType(m.dgStations.DataSource, DataTable), pt = CType(m.dgParameters.DataSource, DataTable)
                  ' Column 0 is the selection flag; with no mapping saved for this project, no row
                  ' starts selected.
                  Assert.All(st.Rows.Cast(Of DataRow), Sub(r) Assert.False(CBool(r(0))))
                  ' Column 4 holds the Convert To choice as "code - name"; column 5 holds the
                  ' multiplier.
                  st.Rows(0)(4) = "CHATT-ATL - Chattahoochee River at Atlanta" : st.Rows(0)(0) = True
                  pt.Rows(0)(4) = "DO - Dissolved oxygen" : pt.Rows(0)(0) = True : pt.Rows(0)(5) = 0.5
                  m.OK_Button.PerformClick()
                  Assert.Equal(DialogResult.OK, m.DialogResult)

                  ' A new form on the same ini file and project must load the saved choices back.
                  m = New frmMapping(ini, stations, parms, project)
                  st = m.dgStations.DataSource : pt = m.dgParameters.DataSource
                  Assert.Equal({True, False}, st.Rows.Cast(Of DataRow).Select(Function(r) CBool(r(0))))
                  Assert.Equal("CHATT-ATL - Chattahoochee River at Atlanta", st.Rows(0)(4))
                  Assert.Equal("DO - Dissolved oxygen", pt.Rows(0)(4))
                  Assert.Equal(0.5F, pt.Rows(0)(5))
                  ' SelectedStations pairs the downloaded code with the part of the choice before
                  ' " - ", here S1 with CHATT-ATL; the unselected S2 is left out.
                  Assert.Equal(New Dictionary(Of String, String) From {{"S1", "CHATT-ATL"}}, m.SelectedStations)
                  m.Dispose()

                  ' Another project sharing the ini file gets none of the first project's mapping,
                  ' so its conversion cell is DBNull.
                  Dim other = NewProject(ini, "Other")
                  m = New frmMapping(ini, stations, parms, other)
                  Assert.True(IsDBNull(CType(m.dgStations.DataSource, DataTable).Rows(0)(4)))
              End Sub)
    End Sub

End Class
