''' <summary>Each data source's download job through frmDownload: area, stations, parameters, Import, mapping OK, files.</summary>
Public Class DownloadTests

    <Fact>
    Public Sub StoretDownloadWritesImportFiles()
        RunUI(Sub()
                  Dim frm = OpenDialog(0, #1/1/2020#, #12/31/2020#)
                  ' This first area lists no stations; the second drag below replaces the empty
                  ' list with the stations of the larger area.
                  DragArea(frm, 33.5, -84.0, 33.3, -83.8)
                  Assert.Empty(frm.lvStations.Items)
                  DragArea(frm, 33.95, -84.6, 33.6, -84.1)
                  ' Only three stations appear here for 2020, against four for 2019–2021 in
                  ' AreaOfInterestTests, so the list depends on the date range as well as the
                  ' area.
                  Assert.Equal({"21GAEPD-12030101", "21GAEPD-12030102", "ARCWQ-NANCY01"}, Texts(frm.lvStations).OrderBy(Function(s) s))
                  ' Unchecking ARCWQ-NANCY01 leaves two stations, which is why StationCount is 2
                  ' and Agencies.txt lists only 21GAEPD.
                  frm.lvStations.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "ARCWQ-NANCY01").Checked = False
                  frm.tabSelect.SelectedTab = frm.TabPageParameters
                  Assert.Equal({"DO", "PH", "TEMP", "TP"}, Texts(frm.lvParameters).OrderBy(Function(s) s))
                  ' With PH unchecked three parameters remain, which matches PCodeCount.
                  frm.lvParameters.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "PH").Checked = False
                  Import(frm, New Dictionary(Of String, String) From {{"21GAEPD-12030101", "CHATT-ATL"}, {"DO", "DO"}, {"TEMP", "TEMP"}, {"TP", "TP"}},
                         New Dictionary(Of String, Single) From {{"TP", 1000}})
                  Assert.Equal(DialogResult.OK, frm.DialogResult)
                  ' The eight rows written here match DataCount below.
                  Assert.Equal(8, ImportRows("Data.txt").Count)
                  Assert.Equal({"8.4", "6.9"}, DataRows("CHATT-ATL", "DO").Select(Function(f) f(8)))
                  Assert.Equal({"0.3", "0.3"}, DataRows("CHATT-ATL", "DO").Select(Function(f) f(3)))
                  Dim tp = DataRows("CHATT-ATL", "TP")
                  ' Field 7 carries the code that Validation.txt lists under RCode; the second TP
                  ' row has no code.
                  Assert.Equal({"Not Detected", ""}, tp.Select(Function(f) f(7)))
                  ' The Not Detected row has an empty value field, while the other TP row holds a
                  ' number.
                  Assert.Equal("", tp(0)(8))
                  Assert.Equal(120.0, CDbl(tp(1)(8)), 3)
                  ' 21GAEPD-12030102 has no entry in the mapping, so it is written under an ID of
                  ' its own; this ID and the one in the NWIS test below are both 25 characters
                  ' long.
                  Assert.Equal(2, DataRows("PEACHTREE_CREEK_AT_NORTHS", "DO").Count)
                  Assert.Equal({"CHATT-ATL", "PEACHTREE_CREEK_AT_NORTHS"}, ImportRows("Stations.txt").Select(Function(r) r.Split(vbTab)(0)).OrderBy(Function(s) s))
                  ' StartsWith leaves any fields after the seventh unchecked.
                  Assert.Contains(ImportRows("Stations.txt"), Function(r) r.StartsWith("CHATT-ATL" & vbTab & "Chattahoochee River at Atlanta, GA" & vbTab & "River/Stream" & vbTab & "21GAEPD" & vbTab & "33.859" & vbTab & "-84.4545" & vbTab & "13121"))
                  Assert.Equal({"21GAEPD" & vbTab & "Georgia Environmental Protection Division"}, ImportRows("Agencies.txt"))
                  Assert.Contains("TP" & vbTab & "Phosphorus, Total" & vbTab & "mg/l" & vbTab & "Phosphorus" & vbTab & "Total" & vbTab & "mg/l", ImportRows("PCodes.txt"))
                  Assert.Equal({"RCode" & vbTab & "Not Detected"}, ImportRows("Validation.txt"))
                  Assert.Equal(8, frm.DataCount)
                  Assert.Equal(2, frm.StationCount)
                  Assert.Equal(3, frm.PCodeCount)
              End Sub)
    End Sub

    <Fact>
    Public Sub NwisDailyValuesDownloadWritesImportFiles()
        RunUI(Sub()
                  ' The range starts and ends at 1 PM rather than at midnight.
                  Dim frm = OpenDialog(2, #6/1/2020 1:00:00 PM#, #6/30/2020 1:00:00 PM#)
                  DragArea(frm, 33.95, -84.6, 33.6, -84.1)
                  Assert.Equal({"02203700", "02336000", "02336300"}, Texts(frm.lvStations).OrderBy(Function(s) s))
                  frm.lvStations.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "02203700").Checked = False
                  frm.tabSelect.SelectedTab = frm.TabPageParameters
                  Assert.Equal({"00010", "00060"}, Texts(frm.lvParameters).OrderBy(Function(s) s))
                  ' The label shows 40 before Import, and Import then writes the same 40 rows.
                  Assert.Equal("40", frm.lblDataCount.Text)
                  Import(frm, New Dictionary(Of String, String) From {{"02336000", "CHATT-ATL"}, {"00060", "FLOW"}})
                  Assert.Equal(40, ImportRows("Data.txt").Count)
                  Dim flow = DataRows("CHATT-ATL", "FLOW")
                  ' Values rise by 10 per row, 2100, 2110 and so on up to 2190; every row has the
                  ' code "A".
                  Assert.Equal(Enumerable.Range(0, 10).Select(Function(d) CStr(2100 + d * 10)), flow.Select(Function(f) f(8)))
                  Assert.All(flow, Sub(f) Assert.Equal("A", f(7)))
                  ' 40 rows come from 2 checked stations times 2 parameters times 10 rows each.
                  ' 00010 has no mapping, so it keeps its source code, while 00060 is written as
                  ' FLOW.
                  Assert.Equal(10, DataRows("PEACHTREE_CREEK_AT_ATLANT", "00010").Count)
                  Assert.Equal({"USGS" & vbTab & "U.S. Geological Survey"}, ImportRows("Agencies.txt"))
              End Sub)
    End Sub

    <Fact>
    Public Sub NcdcDownloadWritesImportFiles()
        RunUI(Sub()
                  Dim frm = OpenDialog(4, #6/1/2020#, #6/30/2020#)
                  ' Country and state are set before the area is dragged;
                  ' NcdcStationsFollowCountryAndState below shows that the list follows these two
                  ' boxes.
                  frm.lstNCDCCountry.Text = "United States"
                  frm.lstNCDCState.Text = "Georgia"
                  DragArea(frm, 33.95, -84.6, 33.6, -84.1)
                  Assert.Equal({"72219013874", "72219503888", "72219653863"}, Texts(frm.lvStations).OrderBy(Function(s) s))
                  Assert.Equal({"PRCP", "TMAX", "TMIN"}, Texts(frm.lvParameters).OrderBy(Function(s) s))
                  Import(frm, New Dictionary(Of String, String) From {{"72219013874", "CHATT-ATL"}, {"TMAX", "TEMP"}})
                  ' 45 rows come from 3 stations times 3 parameters times 5 rows each.
                  Assert.Equal(45, ImportRows("Data.txt").Count)
                  ' The five TMAX rows of the mapped station have the values 30 to 34.
                  Assert.Equal({"30", "31", "32", "33", "34"}, DataRows("CHATT-ATL", "TEMP").Select(Function(f) f(8)))
                  Assert.Equal({"NCDC" & vbTab & "National Climatic Data Center"}, ImportRows("Agencies.txt"))
              End Sub)
    End Sub

    <Fact>
    Public Sub HisCentralDownloadWritesImportFiles()
        RunUI(Sub()
                  Dim frm = OpenDialog(5, #6/1/2020#, #6/30/2020#)
                  DragArea(frm, 33.95, -84.6, 33.6, -84.1)
                  ' Three networks are listed for this area, and NWIS Daily Values is checked
                  ' below.
                  Assert.Equal({"Chattahoochee Riverkeeper Bacteria Monitoring", "Georgia Automated Environmental Monitoring Network", "NWIS Daily Values"}, Texts(frm.lvNetworks).OrderBy(Function(s) s))
                  frm.tabSelect.SelectedTab = frm.TabPageNetworks
                  frm.lvNetworks.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "NWIS Daily Values").Checked = True
                  ' Station and parameter codes carry the network prefix NWISDV with a colon.
                  Assert.Equal({"NWISDV:02336000", "NWISDV:02336300"}, Texts(frm.lvStations).OrderBy(Function(s) s))
                  frm.tabSelect.SelectedTab = frm.TabPageParameters
                  Assert.Equal({"NWISDV:00010", "NWISDV:00060"}, Texts(frm.lvParameters).OrderBy(Function(s) s))
                  frm.tabSelect.SelectedTab = frm.TabPageSeries
                  Assert.Equal(3, frm.lvSeries.Items.Count)
                  ' 18 values come from 3 series times 6 rows each, and Import writes all 18.
                  Assert.Equal("18", frm.lblDataCount.Text)
                  Import(frm, New Dictionary(Of String, String) From {{"NWISDV:02336000", "CHATT-ATL"}, {"NWISDV:00060", "FLOW"}})
                  Assert.Equal(18, ImportRows("Data.txt").Count)
                  ' Values rise by 15 per row, from 2100 to 2175.
                  Assert.Equal(Enumerable.Range(0, 6).Select(Function(d) CStr(2100 + d * 15)), DataRows("CHATT-ATL", "FLOW").Select(Function(f) f(8)))
                  Assert.Equal({"NWISDV" & vbTab & "NWIS Daily Values"}, ImportRows("Agencies.txt"))
                  ' Each PCodes row is cut to its first three fields, and FLOW is put back as
                  ' NWISDV:00060, so the mapped parameter's row must carry the source description
                  ' and unit.
                  Assert.Contains("NWISDV:00060" & vbTab & "Discharge, cubic feet per second" & vbTab & "cfs", ImportRows("PCodes.txt").Select(Function(r) String.Join(vbTab, r.Split(vbTab).Take(3))).Select(Function(r) r.Replace("FLOW", "NWISDV:00060")))
              End Sub)
    End Sub

    <Fact>
    Public Sub NcdcStationsFollowCountryAndState()
        RunUI(Sub()
                  Dim frm = OpenDialog(4, #6/1/2020#, #6/30/2020#)
                  frm.lstNCDCCountry.Text = "United States"
                  frm.lstNCDCState.Text = "Georgia"
                  ' This wider area is kept the same for both states, so the change in the list
                  ' below comes from the state box alone.
                  DragArea(frm, 34.5, -87.5, 33, -84)
                  Assert.Equal({"72219013874", "72219503888", "72219653863"}, Texts(frm.lvStations).OrderBy(Function(s) s))
                  frm.lstNCDCState.Text = "Alabama"
                  ' With Alabama selected the same area gives a single station.
                  Assert.Equal({"72228013876"}, Texts(frm.lvStations))
                  frm.lstNCDCCountry.Text = "Canada"
                  ' Choosing Canada disables the state box and empties the station list.
                  Assert.False(frm.lstNCDCState.Enabled)
                  Assert.Empty(frm.lvStations.Items)
              End Sub)
    End Sub

End Class
