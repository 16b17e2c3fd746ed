Imports GMap.NET

Public Class AreaOfInterestTests

    <Fact>
    Public Sub DragOnMapSetsAreaBoxesAndListsStations()
        RunUI(Sub()
                  Dim frm = OpenDialog(0, #1/1/2019#, #12/31/2021#)
                  DragArea(frm, 33.95, -84.6, 33.6, -84.1)
                  ' The first corner passed to DragArea is the north-west one and the second the
                  ' south-east one, so LatMin gets the second latitude and LonMin the first
                  ' longitude; each box is compared to one decimal place.
                  Assert.Equal(33.6, CDbl(frm.txtLatMin.Text), 1)
                  Assert.Equal(33.95, CDbl(frm.txtLatMax.Text), 1)
                  Assert.Equal(-84.6, CDbl(frm.txtLonMin.Text), 1)
                  Assert.Equal(-84.1, CDbl(frm.txtLonMax.Text), 1)
                  ' The rows are sorted first, so the order the list shows them in does not
                  ' matter; this area and the 2019–2021 range give four stations.
                  Assert.Equal({"21GAEPD-12030101", "21GAEPD-12030102", "21GAEPD-12030103", "ARCWQ-NANCY01"}, Texts(frm.lvStations).OrderBy(Function(s) s))
                  ' A name with a leading space still gives its agency a marker letter.
                  Provider(frm).dictAgencies("ARCWQ").AgencyName = " Atlanta Regional Commission"
                  ClickMap(frm, New PointLatLng(33.842, -84.424))
                  ' 'A' is the first character after the leading space, not the space itself.
                  Assert.Equal("A", Provider(frm).dictAgencies("ARCWQ").Letter)
              End Sub)
    End Sub

    <Fact>
    Public Sub StationNameFilterAppliesOnEnter()
        RunUI(Sub()
                  Dim frm = OpenDialog(0, #1/1/2019#, #12/31/2021#)
                  DragArea(frm, 33.95, -84.6, 33.6, -84.1)
                  frm.tabSelect.SelectedTab = frm.TabPageStations
                  Application.DoEvents()
                  ' Enter in Mono's multiline box puts a line feed alone.
                  frm.txtFilterStaName.Text = "creek" & vbLf
                  ' Once the filter is applied the line feed is gone from the box and only the
                  ' name text remains.
                  Assert.Equal("creek", frm.txtFilterStaName.Text)
                  ' Of the four stations listed for this area and range in the test above, only
                  ' two pass the "creek" filter.
                  Assert.Equal({"21GAEPD-12030102", "ARCWQ-NANCY01"}, Texts(frm.lvStations).OrderBy(Function(s) s))
              End Sub)
    End Sub

    <Fact>
    Public Sub ClickOnMarkerTogglesItsStation()
        RunUI(Sub()
                  Dim frm = OpenDialog(1, #1/1/2020#, #12/31/2020#)
                  DragArea(frm, 33.95, -84.6, 33.6, -84.1)
                  ' The stations arrive out of list order, so marker and row must be paired after sorting.
                  ClickMap(frm, New PointLatLng(33.6712, -84.1833))
                  ' After one click on the marker exactly these two stations are checked.
                  Assert.Equal({"USGS-02336000", "USGS-02336300"}, frm.lvStations.CheckedItems.Cast(Of ListViewItem).Select(Function(i) i.Text).OrderBy(Function(s) s))
                  ClickMap(frm, New PointLatLng(33.6712, -84.1833))
                  ' A second click on the same point brings the count to three, so each click
                  ' flips the check of that marker's station.
                  Assert.Equal(3, frm.lvStations.CheckedItems.Count)
              End Sub)
    End Sub

End Class
