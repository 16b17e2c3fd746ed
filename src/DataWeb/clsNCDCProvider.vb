Namespace Global.WRDB.DataWeb

    ''' <summary>
    ''' NOAA NCDC meteorological data: stations from the station history CSV, filtered by country,
    ''' state (United States only), area and dates; values as CSV from the data service for the
    ''' chosen dataset.
    ''' </summary>
    Public Class clsNCDCProvider
        Inherits clsWebProvider

        ''' <summary>
        ''' NCDCDataset indexes this array (0 to 2). A negative index means no dataset is chosen,
        ''' and then GetValueRows returns no rows.
        ''' </summary>
        Private Shared ReadOnly Datasets As String() = {"daily-summaries", "global-hourly", "global-summary-of-the-day"}
        ''' <summary>
        ''' These columns of the values CSV hold no values, so FetchParameters skips them.
        ''' </summary>
        Private Shared ReadOnly NonValueColumns As String() = {"STATION", "DATE", "NAME", "LATITUDE", "LONGITUDE", "ELEVATION"}
        Private ReadOnly ServiceURL As String

        Public Sub New(ByVal ServiceURL As String)
            MyBase.New(enumProviderType.NCDCWebService, "NOAA NCDC Meteorologic Data: daily and hourly weather observations of the National Climatic Data Center; choose country, state and dataset on the Location and Dataset tab (click to open web site).",
                       "https://www.ncei.noaa.gov/")
            ' The URL is kept ending in exactly one slash so relative paths can be appended
            ' directly.
            Me.ServiceURL = ServiceURL.TrimEnd("/"c) & "/"
        End Sub

        Protected Overrides Sub FetchStations(ByVal Filter As String)
            Dim ctry As String = "", st As String = ""
            ' A country missing from GetCountryCodes gives no stations, and no download is made.
            If Not GetCountryCodes.TryGetValue(Country, ctry) Then Exit Sub
            Dim isUS As Boolean = Country.ToUpper = "UNITED STATES"
            ' A state code is required only for the United States.
            If isUS AndAlso Not GetStateCodes.TryGetValue(State, st) Then Exit Sub
            SetProgress(0, "Getting station history...")
            AddAgency("NCDC", "National Climatic Data Center")
            For Each row In ReadCSV(Download(ServiceURL & "pub/data/noaa/isd-history.csv"))
                ' Rows are kept only when the country matches, the state also matches for the
                ' United States, and both coordinates are numeric.
                If row("CTRY") <> ctry OrElse (isUS AndAlso row("STATE") <> st) OrElse Not IsNumeric(row("LAT")) OrElse Not IsNumeric(row("LON")) Then Continue For
                ' BEGIN and END are compared as yyyyMMdd strings. Because these are fixed-width
                ' digits, string order equals date order, so a BEGIN of 20050101 is dropped for an
                ' EndDate of 31 Dec 2004.
                If Not InArea(Num(row("LAT")), Num(row("LON"))) OrElse row("BEGIN") > EndDate.ToString("yyyyMMdd") OrElse row("END") < StartDate.ToString("yyyyMMdd") Then Continue For
                If Not row("STATION NAME").ToUpper.Contains(Filter) Then Continue For
                ' The station id joins USAF and WBAN, so "111111" and "22222" give "11111122222".
                Dim id As String = row("USAF") & row("WBAN")
                If Not dictStations.ContainsKey(id) Then dictStations.Add(id, New clsStation With {.StationID = id, .StationName = row("STATION NAME"), .AgencyCode = "NCDC",
                    .AgencyName = "National Climatic Data Center", .Latitude = Num(row("LAT")), .Longitude = Num(row("LON")), .Elevation = row("ELEV(M)")})
            Next
        End Sub

        Private Function GetValueRows(ByVal DataTypes As List(Of String)) As List(Of Dictionary(Of String, String))
            ' With no station checked or no dataset chosen, the result is an empty list and
            ' nothing is downloaded.
            If Stations.Count = 0 OrElse NCDCDataset < 0 Then Return New List(Of Dictionary(Of String, String))
            Dim req As String = String.Format("{0}access/services/data/v1?dataset={1}&stations={2}&startDate={3:yyyy-MM-dd}&endDate={4:yyyy-MM-dd}&format=csv",
                                              ServiceURL, Datasets(NCDCDataset), String.Join(",", Stations), StartDate, EndDate)
            ' Passing Nothing leaves out dataTypes, so every column is returned.
            If DataTypes IsNot Nothing Then req &= "&dataTypes=" & String.Join(",", DataTypes)
            Return ReadCSV(Download(req))
        End Function

        Protected Overrides Sub FetchParameters(ByVal Filter As String)
            SetProgress(0, "Getting parameter list...")
            ' The parameter list comes from downloading all values of the checked stations. Each
            ' non-empty cell of a column adds one to that column's count.
            For Each row In GetValueRows(Nothing)
                For Each col As String In row.Keys
                    If NonValueColumns.Contains(col.ToUpper) OrElse row(col) = "" OrElse Not col.ToUpper.Contains(Filter) Then Continue For
                    If dictParameters.ContainsKey(col) Then
                        dictParameters(col).Count += 1
                    Else
                        ' The parameter takes its station from the first row that has the column.
                        ' Its dates are the requested range, not the dates actually observed.
                        dictParameters.Add(col, New clsParameter(row("STATION"), col, col, col, "", 1, StartDate, EndDate, "", "", ""))
                    End If
                Next
            Next
        End Sub

        Protected Overrides Sub FetchResults()
            ' With no parameter checked, nothing is requested.
            If Parameters.Count = 0 Then Exit Sub
            SetProgress(0, "Retrieving data...")
            For Each row In GetValueRows(Parameters)
                For Each col As String In Parameters
                    ' Missing or non-numeric cells are skipped, so every record made here has a
                    ' Result.
                    If Not row.ContainsKey(col) OrElse Not IsNumeric(row(col)) Then Continue For
                    ' The "T" of an ISO date becomes a space before CDate.
                    lstData.Add(New clsData With {.StationID = row("STATION"), .PCode = col, .DateTime = CDate(row("DATE").Replace("T", " ")), .Result = Num(row(col))})
                Next
            Next
        End Sub

    End Class

End Namespace
