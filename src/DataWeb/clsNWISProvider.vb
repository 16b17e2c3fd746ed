Namespace Global.WRDB.DataWeb

    ''' <summary>
    ''' USGS water services: the site service's series catalogue (RDB) lists the sites in the area
    ''' with their parameter codes and counts; the dv or iv service gives the values (RDB).
    ''' </summary>
    Public Class clsNWISProvider
        Inherits clsWebProvider

        ''' <summary>
        ''' DataType is sent as outputDataTypeCd and also filters the catalogue rows. A value of
        ''' "dv" also adds a statistic code when values are requested.
        ''' </summary>
        Private ReadOnly DataType, SiteURL, ValuesURL As String
        ''' <summary>The catalogue rows of the last station search.</summary>
        Private Catalog As New List(Of Dictionary(Of String, String))

        Public Sub New(ByVal DataType As String, ByVal Description As String, ByVal URL As String, ByVal SiteURL As String, ByVal ValuesURL As String)
            MyBase.New(enumProviderType.NWIS, Description, URL)
            Me.DataType = DataType
            ' Both URLs end in "?format=rdb", so every later parameter starts with "&".
            Me.SiteURL = SiteURL.TrimEnd("/"c) & "/?format=rdb"
            Me.ValuesURL = ValuesURL.TrimEnd("/"c) & "/?format=rdb"
        End Sub

        ''' <summary>The rows of an RDB text (tab-delimited, # comments, a format line under each header), keyed by column name.</summary>
        Private Shared Function ReadRDB(ByVal Text As String) As List(Of Dictionary(Of String, String))
            Dim rows As New List(Of Dictionary(Of String, String))
            Dim header As String() = Nothing
            Dim formatLine As Boolean = False
            ' Lines split on CRLF or LF, and blank lines are dropped.
            For Each line As String In Text.Split({vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries)
                If line.StartsWith("#") Then Continue For
                Dim f As String() = line.Split(vbTab)
                ' A line starting with agency_cd is a header. The line after it is the format line
                ' and is skipped, and a later header replaces the earlier one, so tables that
                ' follow each other are read in turn.
                If f(0) = "agency_cd" Then
                    header = f
                    formatLine = True
                ElseIf formatLine Then
                    formatLine = False
                ElseIf header IsNot Nothing Then
                    Dim row As New Dictionary(Of String, String)
                    ' A short line leaves the trailing columns out of its row, and extra fields
                    ' beyond the header are dropped.
                    For i As Integer = 0 To Math.Min(header.Length, f.Length) - 1
                        row(header(i)) = f(i)
                    Next
                    rows.Add(row)
                End If
            Next
            Return rows
        End Function

        Private Function InDates(ByVal row As Dictionary(Of String, String)) As Boolean
            ' The test keeps series that overlap the range: one running 2001 to 2003 is kept for a
            ' range from 2003 to 2006. Using .Date drops any time of day from the range ends.
            Return CDate(row("begin_date")) <= EndDate.Date AndAlso CDate(row("end_date")) >= StartDate.Date
        End Function

        Protected Overrides Sub FetchStations(ByVal Filter As String)
            SetProgress(0, "Getting available stations...")
            ' Catalog is replaced on every search, so later parameter and count queries use the
            ' rows of this search.
            Catalog = ReadRDB(Download(SiteURL & "&bBox=" & BBox() & "&seriesCatalogOutput=true&siteStatus=all&outputDataTypeCd=" & DataType))
            For Each row In Catalog
                ' Only the first catalogue row of a site creates its station, and later rows for
                ' the same site_no are skipped.
                If row("data_type_cd") <> DataType OrElse Not InDates(row) OrElse Not row("station_nm").ToUpper.Contains(Filter) OrElse dictStations.ContainsKey(row("site_no")) Then Continue For
                dictStations.Add(row("site_no"), New clsStation With {.StationID = row("site_no"), .StationName = row("station_nm"), .StationType = row("site_tp_cd"),
                                 .AgencyCode = row("agency_cd"), .AgencyName = IIf(row("agency_cd") = "USGS", "U.S. Geological Survey", row("agency_cd")),
                                 .Latitude = Num(row("dec_lat_va")), .Longitude = Num(row("dec_long_va")), .Elevation = row("alt_va")})
                AddAgency(row("agency_cd"), dictStations(row("site_no")).AgencyName)
            Next
        End Sub

        ''' <summary>Catalogue rows of the checked stations, dates and type.</summary>
        Private Function CheckedSeries() As IEnumerable(Of Dictionary(Of String, String))
            ' The query is deferred, so each enumeration re-reads Catalog and the current checked
            ' stations.
            Return From row In Catalog Where row("data_type_cd") = DataType AndAlso Stations.Contains(row("site_no")) AndAlso InDates(row)
        End Function

        Protected Overrides Sub FetchParameters(ByVal Filter As String)
            For Each row In CheckedSeries()
                Dim p As clsParameter = Nothing
                ' A known parm_cd adds its count even when it fails Filter, while a new one is
                ' added only when it matches. Begin and end dates come from its first row.
                If dictParameters.TryGetValue(row("parm_cd"), p) Then
                    p.Count += CInt(row("count_nu"))
                ElseIf row("parm_cd").ToUpper.Contains(Filter) Then
                    dictParameters.Add(row("parm_cd"), New clsParameter(row("site_no"), row("parm_cd"), row("parm_cd"), row("parm_cd"), "", CInt(row("count_nu")), CDate(row("begin_date")), CDate(row("end_date")), "", "", ""))
                End If
            Next
        End Sub

        Protected Overrides Function CountResults(ByVal QuickCount As Boolean) As Integer
            ' Counts of the matching catalogue rows are summed, so rows of 100 and 250 give 350.
            ' QuickCount is not used.
            Return Aggregate row In CheckedSeries() Where Parameters.Contains(row("parm_cd")) Into Sum(CInt(row("count_nu")))
        End Function

        Protected Overrides Sub FetchResults()
            If Stations.Count = 0 OrElse Parameters.Count = 0 Then Exit Sub
            SetProgress(0, "Retrieving data...")
            Dim req As String = String.Format("{0}&sites={1}&parameterCd={2}&startDT={3:yyyy-MM-dd}&endDT={4:yyyy-MM-dd}", ValuesURL, String.Join(",", Stations), String.Join(",", Parameters), StartDate, EndDate)
            ' For daily values, only statistic code 00003 is requested.
            If DataType = "dv" Then req &= "&statCd=00003"
            For Each row In ReadRDB(Download(req))
                For Each col As String In row.Keys
                    ' Value columns are named <ts_id>_<parm_cd> (iv) or <ts_id>_<parm_cd>_<stat_cd> (dv); <name>_cd holds the qualifier.
                    Dim m = Text.RegularExpressions.Regex.Match(col, "^\d+_(\d{5})(_\d{5})?$")
                    If Not m.Success OrElse Not Parameters.Contains(m.Groups(1).Value) Then Continue For
                    Dim rec As New clsData With {.StationID = row("site_no"), .PCode = m.Groups(1).Value, .DateTime = CDate(row("datetime"))}
                    ' A blank or non-numeric value still gives a record, only without a Result.
                    If IsNumeric(row(col)) Then rec.Result = Num(row(col))
                    If row.ContainsKey(col & "_cd") Then rec.RCode = row(col & "_cd")
                    lstData.Add(rec)
                Next
            Next
        End Sub

    End Class

End Namespace
