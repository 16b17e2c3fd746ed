''' <summary>Each data source's download job through frmDownload: area, stations, parameters, Import, mapping OK, files.</summary>
Public Class DownloadTests

    <Fact>
    Public Sub StoretDownloadWritesImportFiles()
        RunUI(Sub()
                  Dim frm = OpenDialog(0, #1/1/2020#, #12/31/2020#)
                  DragArea(frm, 33.95, -84.6, 33.6, -84.1)
                  Assert.Equal({"21GAEPD-12030101", "21GAEPD-12030102", "ARCWQ-NANCY01"}, Texts(frm.lvStations).OrderBy(Function(s) s))
                  frm.lvStations.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "ARCWQ-NANCY01").Checked = False
                  frm.tabSelect.SelectedTab = frm.TabPageParameters
                  Assert.Equal({"DO", "PH", "TEMP", "TP"}, Texts(frm.lvParameters).OrderBy(Function(s) s))
                  frm.lvParameters.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "PH").Checked = False
                  Import(frm, New Dictionary(Of String, String) From {{"21GAEPD-12030101", "CHATT-ATL"}, {"DO", "DO"}, {"TEMP", "TEMP"}, {"TP", "TP"}},
                         New Dictionary(Of String, Single) From {{"TP", 1000}})
                  Assert.Equal(DialogResult.OK, frm.DialogResult)
                  Assert.Equal(8, ImportRows("Data.txt").Count)
                  Assert.Equal({"8.4", "6.9"}, DataRows("CHATT-ATL", "DO").Select(Function(f) f(8)))
                  Assert.Equal({"0.3", "0.3"}, DataRows("CHATT-ATL", "DO").Select(Function(f) f(3)))
                  Dim tp = DataRows("CHATT-ATL", "TP")
                  Assert.Equal({"Not Detected", ""}, tp.Select(Function(f) f(7)))
                  Assert.Equal("", tp(0)(8))
                  Assert.Equal(120.0, CDbl(tp(1)(8)), 3)
                  Assert.Equal(2, DataRows("PEACHTREE_CREEK_AT_NORTHS", "DO").Count)
                  Assert.Equal({"CHATT-ATL", "PEACHTREE_CREEK_AT_NORTHS"}, ImportRows("Stations.txt").Select(Function(r) r.Split(vbTab)(0)).OrderBy(Function(s) s))
                  Assert.Contains(ImportRows("Stations.txt"), Function(r) r.StartsWith("CHATT-ATL" & vbTab & "Chattahoochee River at Atlanta, GA" & vbTab & "River/Stream" & vbTab & "21GAEPD" & vbTab & "33.859" & vbTab & "-84.4545" & vbTab & "13121"))
                  Assert.Equal({"21GAEPD" & vbTab & "Georgia Environmental Protection Division"}, ImportRows("Agencies.txt"))
                  Assert.Contains("TP" & vbTab & "Phosphorus, Total" & vbTab & "mg/l" & vbTab & "Phosphorus" & vbTab & "Total" & vbTab & "mg/l", ImportRows("PCodes.txt"))
                  Assert.Equal({"RCode" & vbTab & "Not Detected"}, ImportRows("Validation.txt"))
                  Assert.Equal(8, frm.DataCount)
                  Assert.Equal(2, frm.StationCount)
                  Assert.Equal(3, frm.PCodeCount)
              End Sub)
    End Sub

End Class
