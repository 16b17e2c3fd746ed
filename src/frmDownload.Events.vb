' Event handlers for a dialog that picks a web data source, narrows it to networks, stations,
' parameters and series, and shows the stations on a GMap control. Load fills the source, map-type
' and NCDC lists, restores saved settings, then positions the map and adds the lyrRect and
' lyrStations overlays. Choosing a source replaces the shared WebProvider, passes it
' AreaOfInterest and the lookup dictionaries, and shows or hides tab pages. Checking items then
' cascades: networks refill stations, stations refill parameters and series (HIS Central only),
' and parameters refill series. LastItemClicked links the list mouse clicks to the context menu's
' Select One.
Imports WRDB.Providers
Imports WRDB.Tables
Imports System.Net.Mail
Imports WRDB.DataWeb

Partial Public Class frmDownload
    Inherits System.Windows.Forms.Form


    Private Sub frmDownload_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try                                                             'Load form preferences; fill main listbox
            ' The map stays hidden until position, zoom and both overlays are set at the end of
            ' the Try; if any step throws, it stays hidden and ErrorMsg reports the exception.
            Map.Visible = False
            With lstDataSource.Items
                ' Each entry's position is the index passed to clsWebProvider.GetWebProvider, so
                ' inserting or reordering entries changes which provider a name selects.
                .Add("USEPA STORET/WQX Water Quality")
                .Add("USGS NWIS Water-Quality")
                .Add("USGS NWIS Daily Values")
                .Add("USGS NWIS Real-time Instantaneous")
                .Add("NOAA NCDC Meteorologic Data")
                .Add("CUASHI HIS Central (Multiple Networks)")
                .Add("Georgia EPD ICIS/NPDES DMR Data")
            End With
            ' Selecting index 0 raises SelectedIndexChanged at once, so WebProvider and the tab
            ' pages are set up here, before lyrRect and lyrStations are created below.
            lstDataSource.SelectedIndex = 0

            GetWindowPos(REGAPP, Me)
            dtStart.CustomFormat = MyDateFormat() : dtEnd.CustomFormat = MyDateFormat()

            With cboMapType
                .DropDownStyle = ComboBoxStyle.DropDownList
                .MaxDropDownItems = 50
                .Sorted = True
                .Items.Clear()
                Dim MapTypes As String() = System.Enum.GetNames(GetType(GMap.NET.MapType))
                For Each m As String In MapTypes
                    ' Names are excluded by substring, by an "Ru" suffix or by the exact name
                    ' "None"; underscores become spaces for display and are turned back at
                    ' cboMapType_SelectedIndexChanged.
                    If Not (m.Contains("China") Or m.Contains("Korea") Or m.Contains("Turkey") Or m.Contains("Spain") Or m.EndsWith("Ru") Or m.Contains("Bender") Or m.Contains("MapsLT") Or m.Contains("SurferTerrain") Or m.Contains("KarteLV") Or m.Contains("MapyCZ") Or m.Equals("None") Or m.Contains("Yandex")) Then .Items.Add(m.Replace("_", " "))
                Next
            End With
            ' Runs after cboMapType is filled, and any exception from restoring saved values is
            ' swallowed so loading continues.
            Try : GetControlValues(REGAPP, Me) : Catch ex As Exception : End Try

            For Each cntry As String In DataWeb.clsWebProvider.GetCountryCodes.Keys
                ' Countries are shown in proper case; lstNCDCCountry_SelectedIndexChanged
                ' upper-cases the text before comparing, so this case change doesn't affect that
                ' test.
                lstNCDCCountry.Items.Add(StrConv(cntry, vbProperCase))
            Next
            lstNCDCCountry.Text = GetSetting(REGAPP, Me.Name, lstNCDCCountry.Name, "United States")
            For Each statecode As String In DataWeb.clsWebProvider.GetStateCodes.Keys
                lstNCDCState.Items.Add(statecode)
            Next
            lstNCDCState.Sorted = True
            lstNCDCState.Text = GetSetting(REGAPP, Me.Name, lstNCDCState.Name, "Georgia")
            With lstNCDCDataset.Items
                .Clear()
                .Add("Daily")
                .Add("Integrated Surface Hourly")
                .Add("Integrated Surface Daily")
            End With
            lstNCDCDataset.SelectedIndex = 0

            With Map
                ' GetSetting returns strings that are converted to Double for the coordinates; the
                ' defaults are latitude 51 and longitude -132.
                .Position = New GMap.NET.PointLatLng(GetSetting(REGAPP, Me.Name, "MapLat", 51), GetSetting(REGAPP, Me.Name, "MapLon", -132))
                .MinZoom = 2
                .MaxZoom = 15
                ' The track bar counts zoom steps above MinZoom: 15 - 2 gives a maximum of 13.
                trkZoom.Maximum = .MaxZoom - .MinZoom
                .Zoom = GetSetting(REGAPP, Me.Name, "Zoom", 4)
                .MouseWheelZoomType = GMap.NET.MouseWheelZoomType.ViewCenter
                .IgnoreMarkerOnMouseWheel = True
                .DragButton = MouseButtons.Middle
            End With
            lyrRect = New GMap.NET.WindowsForms.GMapOverlay(Map, "Rect")
            Map.Overlays.Add(lyrRect)
            If IsNumeric(txtLatMax.Text) AndAlso IsNumeric(txtLatMin.Text) AndAlso IsNumeric(txtLonMax.Text) AndAlso IsNumeric(txtLonMin.Text) Then
                ' The corners are top-left (LatMax, LonMin) and bottom-right (LatMin, LonMax);
                ' e.g. bounds 34/30 and -85/-80 give corners (34, -85) and (30, -80).
                DrawRect(New GMap.NET.PointLatLng(txtLatMax.Text, txtLonMin.Text), New GMap.NET.PointLatLng(txtLatMin.Text, txtLonMax.Text))
            End If

            lyrStations = New GMap.NET.WindowsForms.GMapOverlay(Map, "Stations")
            Map.Overlays.Add(lyrStations)

            Map.Visible = True
        Catch ex As Exception
            ErrorMsg("", ex)
        End Try
    End Sub


    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub


    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' DialogResult is set only when GetResults returns True, so a False result leaves the
        ' dialog open.
        If GetResults() Then Me.DialogResult = DialogResult.OK
    End Sub


    Private Sub btnHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        ShowHelp(Me, HelpTopicID)
    End Sub


    Private Sub btnSetAOI_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSetAOI.Click
        AOIButtonClicked = True
        btnSetAOI.Visible = False
        lblSetAOI.Visible = True
        lyrRect.Polygons.Clear()
        ' A zero Width marks the area of interest as cleared; mnuMapZoom_Click checks
        ' AreaOfInterest.IsEmpty before zooming.
        AreaOfInterest.Width = 0
    End Sub


    Private Sub lblSetAOI_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblSetAOI.Click
        ' Reverses btnSetAOI_Click and also clears RectActive and the station markers.
        AOIButtonClicked = False
        btnSetAOI.Visible = True
        lblSetAOI.Visible = False
        RectActive = False
        lyrRect.Polygons.Clear()
        AreaOfInterest.Width = 0
        lyrStations.Markers.Clear()
    End Sub


    Private Sub cboMapType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboMapType.SelectedIndexChanged
        ' Parse needs the text, with spaces turned back into underscores, to be an exact MapType
        ' name.
        Map.MapType = System.Enum.Parse(GetType(GMap.NET.MapType), cboMapType.Text.Replace(" ", "_"))
        Map.Focus()
    End Sub


    Private Sub chkTooltips_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkTooltips.CheckedChanged
        If lyrStations IsNot Nothing Then
            For Each m As GMap.NET.WindowsForms.GMapMarker In lyrStations.Markers
                ' Changes only markers already on the layer.
                m.ToolTipMode = IIf(chkTooltips.Checked, GMap.NET.WindowsForms.MarkerTooltipMode.OnMouseOver, GMap.NET.WindowsForms.MarkerTooltipMode.Never)
            Next
        End If
    End Sub


    Private Sub dt_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtStart.Validated, dtEnd.Validated
        ' For HIS Central a date change discards the area of interest and stations; for every
        ' provider the parameter list is emptied.
        If WebProvider IsNot Nothing AndAlso WebProvider.ProviderType = DataWeb.clsWebProvider.enumProviderType.HISCentral Then
            ClearAOI()
            ClearStations()
        End If
        lvParameters.Items.Clear()
    End Sub


    Private Sub lblDataSource_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDataSource.Click
        If WebProvider IsNot Nothing Then
            ' On Unix, xdg-open is started with the URL, because passing a bare URL to
            ' Process.Start works only where the shell opens it.
            If Environment.OSVersion.Platform = PlatformID.Unix Then
                System.Diagnostics.Process.Start("xdg-open", WebProvider.URL)
            Else
                System.Diagnostics.Process.Start(WebProvider.URL)
            End If
        End If
    End Sub


    Private Sub lnkCancel_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkCancel.LinkClicked
        WebProvider.Cancel()
    End Sub


    Private Sub lstDataSource_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstDataSource.SelectedIndexChanged
        Try
            ' Runs before the -1 check, so clearing the selection still clears the stations.
            ClearStations()
            If lstDataSource.SelectedIndex = -1 Then Exit Sub
            WebProvider = DataWeb.clsWebProvider.GetWebProvider(lstDataSource.SelectedIndex)
            If WebProvider Is Nothing Then
                If System.Diagnostics.Debugger.IsAttached = False Then
                    ' Resetting to index 0 raises this handler again with the first source.
                    WarningMsg("This data source is not yet implemented.")
                    lstDataSource.SelectedIndex = 0
                    Exit Sub
                End If
            End If
            WebProvider.AreaOfInterest = AreaOfInterest
            WebProvider.dictFIPS = _dictFIPS : WebProvider.dictPCodeLookup = _dictPCodeLookup
            ' HIS Central puts Networks at position 1 and Series last and removes NCDC; the NCDC
            ' web service removes both and puts NCDC at position 1; any other provider shows none
            ' of the three.
            Select Case WebProvider.ProviderType
                Case clsWebProvider.enumProviderType.HISCentral
                    If Not tabSelect.TabPages.Contains(TabPageNetworks) Then tabSelect.TabPages.Insert(1, TabPageNetworks)
                    If Not tabSelect.TabPages.Contains(TabPageSeries) Then tabSelect.TabPages.Insert(tabSelect.TabPages.Count, TabPageSeries)
                    If tabSelect.TabPages.Contains(TabPageNCDC) Then tabSelect.TabPages.Remove(TabPageNCDC)
                Case clsWebProvider.enumProviderType.NCDCWebService
                    If tabSelect.TabPages.Contains(TabPageNetworks) Then tabSelect.TabPages.Remove(TabPageNetworks)
                    If tabSelect.TabPages.Contains(TabPageSeries) Then tabSelect.TabPages.Remove(TabPageSeries)
                    If Not tabSelect.TabPages.Contains(TabPageNCDC) Then tabSelect.TabPages.Insert(1, TabPageNCDC)
                Case Else
                    If tabSelect.TabPages.Contains(TabPageNetworks) Then tabSelect.TabPages.Remove(TabPageNetworks)
                    If tabSelect.TabPages.Contains(TabPageSeries) Then tabSelect.TabPages.Remove(TabPageSeries)
                    If tabSelect.TabPages.Contains(TabPageNCDC) Then tabSelect.TabPages.Remove(TabPageNCDC)
            End Select
            lblDataSource.Text = WebProvider.Description

            FillNetworkList()

        Catch ex As Exception : ErrorMsg("", ex) : End Try
    End Sub


    Private Sub lstNCDCCountry_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstNCDCCountry.SelectedIndexChanged
        ' The state list is enabled only for the United States; ToUpper makes the test
        ' case-insensitive.
        lstNCDCState.Enabled = lstNCDCCountry.Text.ToUpper = "UNITED STATES"
    End Sub


    ''' <summary>
    ''' lstNCDCCountry has two handlers, so a country change also runs this one.
    ''' </summary>
    Private Sub lstNCDC_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstNCDCCountry.SelectedIndexChanged, lstNCDCState.SelectedIndexChanged, lstNCDCDataset.SelectedIndexChanged
        If lstNCDCDataset.SelectedIndex >= 0 AndAlso lstNCDCCountry.SelectedIndex >= 0 AndAlso lstNCDCState.SelectedIndex >= 0 Then
            FillStationList()
            DrawStations()
        End If
    End Sub


    Private Sub lv_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lvNetworks.MouseClick, lvStations.MouseClick, lvParameters.MouseClick, lvSeries.MouseClick
        ' GetItemAt returns Nothing when the click misses every item, and Select One then changes
        ' nothing.
        LastItemClicked = CType(sender, Controls.MyListView).GetItemAt(e.X, e.Y)
    End Sub


    Private Sub lvNetworks_ItemChecked(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs) Handles lvNetworks.ItemChecked
        ' mnuSelect_Click hides the list during bulk checking, so this guard stops each item from
        ' triggering its own refill; the refill is then done once by the menu handler.
        If lvNetworks.Visible Then
            lvNetworks.SelectedItems.Clear()
            ' Selecting the checked item raises ItemSelectionChanged, which shows its details;
            ' DoEvents lets the list repaint before the slower station fill.
            e.Item.Selected = True
            Application.DoEvents()
            FillStationList()
            DrawStations()
        End If
    End Sub


    Private Sub lvNetworks_ItemSelectionChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.ListViewItemSelectionChangedEventArgs) Handles lvNetworks.ItemSelectionChanged
        UpdateNetworkDetails()
    End Sub


    Private Sub lvParameters_ItemChecked(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs) Handles lvParameters.ItemChecked
        ' Same Visible guard as lvNetworks_ItemChecked, so a bulk check refills series only once.
        If lvParameters.Visible Then FillSeriesList()
    End Sub


    Private Sub lvSeries_ItemChecked(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs) Handles lvSeries.ItemChecked
        If lvSeries.Visible Then
            e.Item.Selected = True
            UpdateResultCount(True)
            ShowProgress(False, -1)
        End If
    End Sub


    Private Sub lvSeries_ItemSelectionChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.ListViewItemSelectionChangedEventArgs) Handles lvSeries.ItemSelectionChanged
        UpdateSeriesDetails()
    End Sub


    Private Sub UpdateNetworkDetails()
        Try
            If lvNetworks.SelectedItems.Count = 0 Then Exit Sub
            ' The selected row is matched to a network by its Title; the first match wins and the
            ' details list is rebuilt from scratch.
            For Each n As DataWeb.HISCentral.ServiceInfo In WebProvider.dictNetworks.Values
                If n.Title = lvNetworks.SelectedItems(0).Text Then
                    With lvNetworkInfo
                        .Clear()
                        .Sorting = SortOrder.None
                        .CheckBoxes = False
                        .AddColumns("Item", "Value")
                        .HeaderStyle = ColumnHeaderStyle.None
                        .FullRowSelect = False

                        .AddRow("", "Name:", n.NetworkName)
                        .AddRow("", "Title:", n.Title)
                        .AddRow("", "Citation:", n.citation)
                        .AddRow("", "Abstract:", n.aabstract)
                        .AddRow("", "Organization:", n.organization)
                        .AddRow("", "Website:", n.orgwebsite)
                        .AddRow("", "Email:", n.Email)
                        .AddRow("", "Phone:", n.phone)
                        .AddRow("", "Description URL:", n.ServiceDescriptionURL)
                        .AddRow("", "Service URL:", n.servURL)
                        .AddRow("", "Status:", n.serviceStatus)
                        .AddRow("", "No. Sites:", n.sitecount)
                        .AddRow("", "No. Parms:", n.variablecount)
                        .AddRow("", "No. Values:", n.valuecount)

                        .AutoResizeColumns(True)

                    End With
                    Exit For
                End If
            Next

        Catch ex As Exception
            ErrorMsg("", ex)
        End Try
    End Sub


    Private Sub UpdateSeriesDetails()
        Try
            If lvSeries.SelectedItems.Count = 0 Then Exit Sub
            ' The item's Tag is cast to a SeriesRecord; if the cast fails, the Catch reports it
            ' through ErrorMsg.
            Dim s As DataWeb.HISCentral.SeriesRecord = lvSeries.SelectedItems(0).Tag
            With lvSeriesInfo
                .Clear()
                .Sorting = SortOrder.None
                .CheckBoxes = False
                .AddColumns("Item", "Value")
                .HeaderStyle = ColumnHeaderStyle.None
                .FullRowSelect = False

                .AddRow("", "Network:", s.ServCode)
                .AddRow("", "Station ID:", s.location)
                .AddRow("", "Station Name:", s.Sitename)
                .AddRow("", "Parm Code:", s.VarCode)
                .AddRow("", "Parm Name:", s.VarName)
                .AddRow("", "Medium:", s.samplemedium)
                .AddRow("", "Value Type:", s.valuetype)
                .AddRow("", "Time Units:", s.timeunits)
                .AddRow("", "Data Type:", s.datatype)
                .AddRow("", "Begin Date:", s.beginDate)
                .AddRow("", "End Date:", s.endDate)
                .AddRow("", "No. Values:", s.ValueCount)

                .AutoResizeColumns(True)

            End With
        Catch ex As Exception : ErrorMsg("", ex) : End Try
    End Sub


    Private Sub lvStations_ItemChecked(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs) Handles lvStations.ItemChecked
        ' Visible guard for bulk checks; parameters and series are refilled only for HIS Central.
        If lvStations.Visible Then
            lvParameters.Items.Clear()
            DrawStations()
            If WebProvider.ProviderType = DataWeb.clsWebProvider.enumProviderType.HISCentral Then
                FillParameterList()
                FillSeriesList()
            End If
        End If
    End Sub


    Private Sub mnuSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles mnuSelectAll.Click, mnuSelectNone.Click, mnuSelectOne.Click
        Try
            ' The three menu items share this handler and act on whichever control the context
            ' menu was opened over.
            Dim ThisCtrl As Control = CType(CType(sender, ToolStripItem).Owner, ContextMenuStrip).SourceControl
            If TypeOf ThisCtrl Is Controls.MyListView Then
                With CType(ThisCtrl, Controls.MyListView)
                    .Visible = False

                    ' Select One needs an item from a prior mouse click; without one the checks
                    ' stay as they were, but the refill below still runs.
                    If sender Is mnuSelectOne Then
                        If LastItemClicked IsNot Nothing Then
                            .CheckAll(False)
                            LastItemClicked.Checked = True
                        End If
                    Else
                        ' True checks every item for Select All; False clears all for Select None.
                        .CheckAll(sender Is mnuSelectAll)
                    End If
                    .Visible = True
                    .Refresh()
                    Application.DoEvents()

                    ' The cascade matching the list's own ItemChecked handler runs once here,
                    ' after the bulk change.
                    If ThisCtrl Is lvNetworks Then
                        FillStationList()
                    ElseIf ThisCtrl Is lvStations Then
                        lvParameters.Items.Clear()
                        DrawStations()
                        If WebProvider.ProviderType = DataWeb.clsWebProvider.enumProviderType.HISCentral Then
                            FillParameterList()
                            FillSeriesList()
                        End If
                    ElseIf ThisCtrl Is lvParameters Then
                        FillSeriesList()
                    End If
                    ' Cleared so a later Select One without a fresh click does nothing.
                    LastItemClicked = Nothing
                End With
            ElseIf TypeOf ThisCtrl Is CheckedListBox Then
                With CType(ThisCtrl, CheckedListBox)
                    .Visible = False
                    For i As Integer = 0 To .Items.Count - 1
                        ' In a CheckedListBox only Select All checks items; both Select None and
                        ' Select One uncheck every item.
                        .SetItemChecked(i, sender Is mnuSelectAll)
                    Next
                    .Visible = True
                    FillStationList()
                End With
            End If
        Catch ex As Exception : ErrorMsg("", ex) : End Try
    End Sub


    Private Sub mnuMap_ItemClicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMapSelectAll.Click, mnuMapSelectNone.Click
        With lvStations
            .Visible = False
            ' Hiding lvStations stops lvStations_ItemChecked from running for each item; stations
            ' are redrawn once below, and for HIS Central only the parameter list is refilled.
            .CheckAll(sender Is mnuMapSelectAll)
            .Visible = True
        End With
        DrawStations()
        If WebProvider.ProviderType = DataWeb.clsWebProvider.enumProviderType.HISCentral Then FillParameterList()
    End Sub


    Private Sub mnuMapFind_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuMapFind.Click
        Dim place As String = InputBox("Enter the place name you wish to find:", "Find Location")
        If place = "" Then Exit Sub
        If WebProvider.dictStations.ContainsKey(place) Then
        Else
            ' Geocodes the text and recentres the map on success; on failure, the status name
            ' loses its "G_GEO_" prefix and underscores and is shown in the warning.
            Dim status As GMap.NET.GeoCoderStatusCode = Map.SetCurrentPositionByKeywords(place)
            Dim msg As String = StrConv(System.Enum.GetName(GetType(GMap.NET.GeoCoderStatusCode), status).Replace("G_GEO_", ""), VbStrConv.ProperCase).Replace("_", " ")
            If status <> GMap.NET.GeoCoderStatusCode.G_GEO_SUCCESS Then WarningMsg("Unable to find location; error message was: " & msg)
        End If
    End Sub


    Private Sub mnuMapZoom_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuMapZoom.Click
        If AreaOfInterest.IsEmpty Then Exit Sub
        ' The height is negated, so an AreaOfInterest whose Height is stored as a negative
        ' latitude span, such as -4 below a Top of 34, gives RectLatLng a height of 4.
        Map.SetZoomToFitRect(New GMap.NET.RectLatLng( _
                            AreaOfInterest.Top, _
                            AreaOfInterest.Left, _
                            AreaOfInterest.Width, _
                            -AreaOfInterest.Height))
    End Sub



End Class
