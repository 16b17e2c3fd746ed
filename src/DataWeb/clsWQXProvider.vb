Namespace Global.WRDB.DataWeb

    ''' <summary>
    ''' Sources that answer the Water Quality Portal's request forms: a station search by bBox and
    ''' dates and a result search by site ids, dates and characteristic names, both as CSV with the
    ''' portal's column names (USEPA STORET/WQX, USGS NWIS Water-Quality, Georgia EPD).
    ''' </summary>
    Public Class clsWQXProvider
        Inherits clsWebProvider

        Private ReadOnly StationURL, ResultURL As String

        Public Sub New(ByVal ProviderType As enumProviderType, ByVal Description As String, ByVal URL As String, ByVal StationURL As String, ByVal ResultURL As String)
            MyBase.New(ProviderType, Description, URL)
            ' Both URLs end in "?mimeType=csv", so every later parameter starts with "&".
            Me.StationURL = StationURL.TrimEnd("/"c) & "/search?mimeType=csv"
            Me.ResultURL = ResultURL.TrimEnd("/"c) & "/search?mimeType=csv"
        End Sub

        Private Function DateRange() As String
            ' Dates are written as MM-dd-yyyy, so 5 Jan 2020 becomes 01-05-2020.
            Return String.Format("&startDateLo={0:MM-dd-yyyy}&startDateHi={1:MM-dd-yyyy}", StartDate, EndDate)
        End Function

        Protected Overrides Sub FetchStations(ByVal Filter As String)
            SetProgress(0, "Getting available stations...")
            For Each row In ReadCSV(Download(StationURL & "&bBox=" & BBox() & DateRange()))
                Dim sta As New clsStation With {
                    .StationID = row("MonitoringLocationIdentifier"), .StationName = row("MonitoringLocationName"),
                    .StationType = row("MonitoringLocationTypeName"), .AgencyCode = row("OrganizationIdentifier"),
                    .AgencyName = row("OrganizationFormalName"), .Latitude = Num(row("LatitudeMeasure")),
                    .Longitude = Num(row("LongitudeMeasure")), .Elevation = row("VerticalMeasure/MeasureValue")}
                ' Only the first row of a station id is kept, and the name filter uses the
                ' upper-cased name.
                If Not sta.StationName.ToUpper.Contains(Filter) OrElse dictStations.ContainsKey(sta.StationID) Then Continue For
                Dim fips As String = ""
                ' The FIPS key is the county name and state code joined by " ~ " and upper-cased,
                ' for example "FULTON COUNTY ~ GA". With no match, FIPSCode is left unset.
                If dictFIPS.TryGetValue(String.Format("{0} ~ {1}", row("CountyName"), row("StatePostalCode")).ToUpper, fips) Then sta.FIPSCode = fips
                dictStations.Add(sta.StationID, sta)
                AddAgency(sta.AgencyCode, sta.AgencyName)
            Next
        End Sub

        ''' <summary>The project's PCode for the row's characteristic, fraction and unit, else the characteristic.</summary>
        Private Function PCodeOf(ByVal row As Dictionary(Of String, String)) As String
            Dim pcode As String = ""
            ' The lookup key is "Characteristic;Fraction;Unit" with the characteristic trimmed,
            ' for example "Phosphorus;Total;mg/l". When no entry matches, the bare characteristic
            ' name becomes the PCode.
            If dictPCodeLookup.TryGetValue(String.Format("{0};{1};{2}", row("CharacteristicName").Trim, row("ResultSampleFractionText"), row("ResultMeasure/MeasureUnitCode")), pcode) Then Return pcode
            Return row("CharacteristicName")
        End Function

        Private Function GetResultRows(ByVal Characteristics As IEnumerable(Of String)) As List(Of Dictionary(Of String, String))
            If Stations.Count = 0 Then Return New List(Of Dictionary(Of String, String))
            ' Site ids are joined with ";" and escaped as one value.
            Dim req As String = ResultURL & "&siteid=" & Uri.EscapeDataString(String.Join(";", Stations)) & DateRange()
            ' Passing Nothing leaves out characteristicName, so every characteristic of the sites
            ' is returned.
            If Characteristics IsNot Nothing Then req &= "&characteristicName=" & Uri.EscapeDataString(String.Join(";", Characteristics))
            Return ReadCSV(Download(req))
        End Function

        Protected Overrides Sub FetchParameters(ByVal Filter As String)
            SetProgress(0, "Getting parameter list...")
            ' Every result of the checked stations is downloaded just to build the list. Each row
            ' counts one toward its PCode.
            For Each row In GetResultRows(Nothing)
                Dim pcode As String = PCodeOf(row)
                ' ActivityStartDate is parsed with the invariant culture, for example
                ' "2020-01-05".
                Dim d As Date = Date.Parse(row("ActivityStartDate"), Globalization.CultureInfo.InvariantCulture)
                Dim p As clsParameter = Nothing
                ' A known PCode widens its date range and counts the row even when its name fails
                ' Filter.
                If dictParameters.TryGetValue(pcode, p) Then
                    p.Count += 1
                    If d < p.BeginDate Then p.BeginDate = d
                    If d > p.EndDate Then p.EndDate = d
                    Continue For
                End If
                ' A fraction is appended to the name, for example "Phosphorus, Total", and Filter
                ' is tested against that name.
                Dim name As String = row("CharacteristicName") & IIf(row("ResultSampleFractionText") = "", "", ", " & row("ResultSampleFractionText"))
                If Not name.ToUpper.Contains(Filter) Then Continue For
                ' A new parameter starts with this row's date as both its begin and end date.
                dictParameters.Add(pcode, New clsParameter(row("MonitoringLocationIdentifier"), pcode, row("CharacteristicName"), name, row("ResultMeasure/MeasureUnitCode"), 1, d, d,
                                                           row("CharacteristicName"), row("ResultSampleFractionText"), row("ResultMeasure/MeasureUnitCode")))
            Next
        End Sub

        Protected Overrides Sub FetchResults()
            SetProgress(0, "Retrieving data...")
            ' Results are requested by characteristic name, each name once. Checked PCodes missing
            ' from dictParameters add no name.
            Dim names = (From p In Parameters Where dictParameters.ContainsKey(p) Select dictParameters(p).WQX_CharacteristicName).Distinct
            For Each row In GetResultRows(names)
                Dim pcode As String = PCodeOf(row)
                ' The service returns every fraction and unit of a requested characteristic, so
                ' rows that map to an unchecked PCode are dropped.
                If Not Parameters.Contains(pcode) Then Continue For
                Dim rec As New clsData With {.StationID = row("MonitoringLocationIdentifier"), .PCode = pcode, .RCode = row("ResultDetectionConditionText"),
                    .DateTime = Date.Parse(row("ActivityStartDate") & " " & row("ActivityStartTime/Time"), Globalization.CultureInfo.InvariantCulture)}
                ' Depth and result are set only when numeric, but the record is added either way.
                If IsNumeric(row("ActivityDepthHeightMeasure/MeasureValue")) Then rec.DepthM = Num(row("ActivityDepthHeightMeasure/MeasureValue"))
                If IsNumeric(row("ResultMeasureValue")) Then rec.Result = Num(row("ResultMeasureValue"))
                lstData.Add(rec)
            Next
        End Sub

    End Class

End Namespace
