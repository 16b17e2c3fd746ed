' Loads the download form's station, parameter and series lists from a shared web data provider,
' then fetches the results. Each routine first calls WebProvider.Initialize with the current
' dates, dataset, country, state and checked selections. It then runs the provider call either on
' a worker thread, polling progress every 200 ms and pumping UI messages, or directly on the UI
' thread. Because errors on the worker thread cannot reach the form, each routine checks
' LastException afterwards and rethrows it. For the NCDC web service, FillStationList goes on to
' call FillParameterList and FillSeriesList, and each fill ends by refreshing the counts with
' UpdateResultCount.
Imports System.Threading
Imports WRDB.DataWeb

Partial Public Class frmDownload
    Inherits System.Windows.Forms.Form

#Region " Station information "

    Private Sub FillStationList()
        Try
            ' With no area of interest the sub returns before any list or label is cleared.
            If AreaOfInterest.IsEmpty Then Exit Sub
            ' Disabled so the network selection cannot change during the fetch; the Finally block
            ' re-enables it, even on the early Exit Sub paths.
            lvNetworks.Enabled = False

            ' Built from the text boxes by implicit numeric conversion, with the top edge at
            ' LatMax and a height of LatMin minus LatMax. For example, lon -85..-80 and lat 30..35
            ' give X -85, Y 35, width 5 and height -5. Non-numeric text throws and lands in the
            ' Catch below.
            Dim rMap As New RectangleF(txtLonMin.Text, _
                                       txtLatMax.Text, _
                                       txtLonMax.Text - txtLonMin.Text, _
                                       txtLatMin.Text - txtLatMax.Text)

            WebProvider.dictStations.Clear()
            lblNumStations.Text = ""
            txtFilterParmName.Text = ""

            ' Stays hidden if the fetch is cancelled or no stations are found, because those paths
            ' exit before it is shown again.
            lvStations.Visible = False

            ShowProgress(True, -1, "Getting available stations...")
            lvStations.AddColumns("Station ID", "Station Name")

            lvParameters.Clear()
            lvSeries.Clear()

            With WebProvider
                .Initialize(dtStart.Value, dtEnd.Value, lstNCDCDataset.SelectedIndex, lstNCDCCountry.Text, lstNCDCState.Text, GetSelectedNetworkIDs, GetSelectedStations, GetSelectedParameters, GetSelectedSeries)
                If UseAsyncCalls Then
                    Dim Progress As Integer = 0
                    Dim ProgressMessage As String = ""
                    Dim t As New Thread(AddressOf .GetStations)
                    ' The worker thread gets the upper-cased name filter, while the synchronous
                    ' call below passes the text as typed.
                    t.Start(txtFilterStaName.Text.ToUpper)
                    While t.IsAlive
                        Thread.Sleep(200)
                        If .GetProgress(Progress, ProgressMessage) Then ShowProgress(Progress, 100, ProgressMessage)
                        ' On cancel the sub returns at once; the Finally block still hides the
                        ' progress display.
                        If .Cancelled Then Exit Sub
                        Application.DoEvents()
                    End While
                Else
                    If Not .GetStations(txtFilterStaName.Text) Then Exit Sub
                End If
                ' Errors raised inside the provider are stored rather than thrown, so they are
                ' rethrown here to reach the shared error message.
                If Not .LastException Is Nothing Then Throw .LastException
                ' The "no stations" warning appears only for the NCDC web service with at least
                ' one network checked; other empty results just show an empty list.
                If .dictStations.Count = 0 AndAlso .ProviderType = clsWebProvider.enumProviderType.NCDCWebService AndAlso lvNetworks.CheckedItems.Count > 0 Then
                    WarningMsgFmt("No stations having data were found for the selected networks in " & _
                                  "the specified area of interest for the requested date range " & _
                                  "({0:MM/dd/yyyy} - {1:MM/dd/yyyy}). " & _
                                  "Enlarge your area, broaden your date range, or select a different network.", _
                                  dtStart.Value, dtEnd.Value)
                    Exit Sub
                End If
            End With

            For Each si As clsWebProvider.clsStation In WebProvider.dictStations.Values
                With si
                    lvStations.AddRow(.StationID, .StationID, .StationName)
                End With
                ' Display is capped at 1000 rows. With 2500 stations found, the label reads
                ' "Available Stations: 2500 (only 1000 shown)".
                If lvStations.Items.Count >= 1000 Then Exit For
            Next
            lblNumStations.Text = String.Format("Available Stations: {0}", WebProvider.dictStations.Count)
            If WebProvider.dictStations.Count > 1000 Then
                lblNumStations.Text &= String.Format(" (only {0} shown)", lvStations.Items.Count)
            End If
            With lvStations
                .CheckAll(True)
                .AutoResizeColumns(True)
                .Visible = True
                .Enabled = True
            End With

            DrawStations()

            ' Only the NCDC web service goes straight on to parameters and series, using the
            ' stations just checked.
            If WebProvider.ProviderType = clsWebProvider.enumProviderType.NCDCWebService Then
                FillParameterList()
                FillSeriesList()
            End If

            UpdateResultCount(True)

        Catch ex As Exception
            ' Any failure in this sequence, including bad coordinate text, shows this connection
            ' message.
            ErrorMsg("Unable to connect to database server; you may not have permission to view these data.", ex)
        Finally
            lvNetworks.Enabled = True
            ShowProgress(False, -1, "")
        End Try

    End Sub

#End Region

#Region " Parameters "

    Private Sub FillParameterList()
        Try
            tvParameter.Visible = False
            With lvParameters
                .Clear()
                .AddColumns("PCode", "Parameter Name")
                ' Hidden while rows are added; a cancelled fetch returns before this is undone, so
                ' the list stays hidden.
                .Visible = False
                .Sorting = SortOrder.Ascending
            End With

            ShowProgress(True, -1, "Getting parameter list...")
            With WebProvider
                .Initialize(dtStart.Value, dtEnd.Value, lstNCDCDataset.SelectedIndex, lstNCDCCountry.Text, lstNCDCState.Text, GetSelectedNetworkIDs, GetSelectedStations, GetSelectedParameters, GetSelectedSeries)
                If UseAsyncCalls Then
                    Dim Progress As Integer = 0
                    Dim ProgressMessage As String = ""
                    Dim t As New Thread(AddressOf .GetParameters)
                    t.Start(txtFilterParmName.Text.ToUpper)
                    While t.IsAlive
                        Thread.Sleep(200)
                        If .GetProgress(Progress, ProgressMessage) Then ShowProgress(Progress, 100, ProgressMessage)
                        If .Cancelled Then Exit Sub
                        Application.DoEvents()
                    End While
                Else
                    ' The return value is ignored here; failures are detected only through
                    ' LastException.
                    .GetParameters(txtFilterParmName.Text)
                End If
                If Not .LastException Is Nothing Then Throw .LastException

                For Each p As clsWebProvider.clsParameter In .dictParameters.Values
                    ' The parameter ID is used both as the row key and as the first column.
                    lvParameters.AddRow(p.ParmID, p.ParmID, p.ParmName)
                Next
            End With

            With lvParameters
                .CheckAll(True)
                .AutoResizeColumns(True)
                If .Items.Count > 0 Then .TopItem = .Items(0)
                .Visible = True
                lblNumParms.Text = String.Format("Available Parameters: {0}", .Items.Count)
                ' Set from the checked parameters, but UpdateResultCount below sets btnOK.Enabled
                ' again from the data count.
                btnOK.Enabled = (.CheckedItems.Count > 0)

                .ResumeLayout(True)
            End With

            UpdateResultCount(True)

        Catch ex As Exception
            ErrorMsg("", ex)
        Finally
            ShowProgress(False, -1, "")
        End Try
    End Sub

#End Region

#Region " Series "

    Private Sub FillSeriesList()
        Try
            With lvSeries
                .Visible = False
                .Sorting = SortOrder.None
                .MultiSelect = False
                .FullRowSelect = True
                .HideSelectedRow = False
                .Clear()
                .AddColumns("Network", "Parameter", "Site Name")
            End With

            Dim Stations As List(Of String) = GetSelectedStations()
            Dim Parms As List(Of String) = GetSelectedParameters()

            ' A series is kept only if its location is a checked station and either its VarCode or
            ' its conceptKeyword is a checked parameter. For example, station "A1" with VarCode
            ' "00060" shows only when "A1" and "00060" (or its keyword) are both checked.
            For Each tSeries As HISCentral.SeriesRecord In WebProvider.dictSeries.Values
                Dim stationID As String = tSeries.location
                Dim varname As String = tSeries.VarCode

                If Stations.Contains(stationID) AndAlso (Parms.Contains(varname) OrElse Parms.Contains(tSeries.conceptKeyword)) Then
                    ' The whole series record is stored as the row key, presumably for later
                    ' lookup of series details.
                    lvSeries.AddRow(tSeries, tSeries.ServCode, tSeries.VarName, tSeries.Sitename)
                End If
            Next
            lvSeriesInfo.Clear()
            With lvSeries
                .AutoResizeColumns(True)
                .CheckAll(True)
                .Visible = True
                lblNumSeries.Text = "Number of Series: " & .Items.Count
                .SelectedItems.Clear()
                If .Items.Count > 0 Then
                    ' The first row is selected so the details panel shows data right after the
                    ' fill.
                    .Items(0).Selected = True
                    UpdateSeriesDetails()
                End If
            End With
            UpdateResultCount(True)
            ShowProgress(False, -1, "")

        Catch ex As Exception
            ErrorMsg("", ex)
        End Try
    End Sub

#End Region

#Region " Results "

    Private Sub UpdateResultCount(ByVal QuickCount As Boolean)
        Try
            ' Handles pending UI messages before the checked-item counts are read.
            Application.DoEvents()
            _StationCount = lvStations.CheckedItems.Count
            ' The label shows "Unknown" unless the provider reports a non-negative count below.
            lblDataCount.Text = "Unknown"
            Dim ProgressMessage As String = ""
            Dim Progress As Integer = 0
            ' A progress indicator is shown only for a full (non-quick) count.
            If Not QuickCount Then ShowProgress(True, -1, "")

            With WebProvider
                .Initialize(dtStart.Value, dtEnd.Value, lstNCDCDataset.SelectedIndex, lstNCDCCountry.Text, lstNCDCState.Text, GetSelectedNetworkIDs, GetSelectedStations, GetSelectedParameters, GetSelectedSeries)
                .GetResultCount(QuickCount)
                If Not .LastException Is Nothing Then Throw .LastException
                lblStationCount.Text = _StationCount
                lblParmCount.Text = lvParameters.CheckedItems.Count
                If .DataCount >= 0 Then lblDataCount.Text = .DataCount
                ' A zero count disables OK unless the "NCDC Hourly Data" network is selected. A
                ' negative, unknown count leaves OK enabled.
                btnOK.Enabled = (.DataCount <> 0) Or (GetSelectedNetworkNames.Contains("NCDC Hourly Data"))
            End With

        Catch ex As Exception
            ErrorMsg("", ex)
        Finally
            If Not QuickCount Then ShowProgress(False, -1, "")
        End Try
    End Sub

    Private Function GetResults() As Boolean
        Try
            ShowProgress(True, -1, "Retrieving data...")
            With WebProvider
                .Initialize(dtStart.Value, dtEnd.Value, lstNCDCDataset.SelectedIndex, lstNCDCCountry.Text, lstNCDCState.Text, GetSelectedNetworkIDs, GetSelectedStations, GetSelectedParameters, GetSelectedSeries)
                If UseAsyncCalls Then
                    Dim Progress As Integer = 0
                    Dim ProgressMessage As String = ""
                    Dim t As New Thread(AddressOf .GetResults)
                    t.Start(txtFilterStaName.Text.ToUpper)
                    While t.IsAlive
                        Thread.Sleep(200)
                        If .GetProgress(Progress, ProgressMessage) Then ShowProgress(Progress, 100, ProgressMessage)
                        ' Unlike the fill routines, this loop checks for errors on every poll, so
                        ' a failure stops the wait before the thread finishes.
                        If Not .LastException Is Nothing Then Throw .LastException
                        If .Cancelled Then Return False
                        Application.DoEvents()
                    End While
                    ' Checked again because cancellation can be flagged just as the thread ends.
                    If .Cancelled Then Return False
                Else
                    If Not .GetResults(txtFilterStaName.Text) Then Return False
                End If
                If Not .LastException Is Nothing Then Throw .LastException
                lblDataCount.Text = .lstData.Count
            End With
            ShowProgress(False, -1, "")
            ' The final success value comes from GetMappedResults.
            Return GetMappedResults()

        Catch ex As Exception
            ErrorMsg("", ex)
            Return False
        Finally
            ' For the DataWeb provider, this reset runs whether retrieval succeeded, failed or was
            ' cancelled. It clears the parameters, switches to the second tab and disables OK.
            If WebProvider.ProviderType = clsWebProvider.enumProviderType.DataWeb Then
                lvParameters.Items.Clear()
                tabSelect.SelectedIndex = 1
                btnOK.Enabled = False
            End If
            ShowProgress(False, -1, "")
        End Try
    End Function

#End Region

End Class
