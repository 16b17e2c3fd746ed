Imports System.Xml.Linq
Imports WRDB.DataWeb.HISCentral

Namespace Global.WRDB.DataWeb

    ''' <summary>
    ''' CUAHSI HIS Central: the networks in the area (GetServicesInBox2), the series of the checked
    ''' networks (GetSeriesCatalogForBox2), whose sites are the stations, and each checked series'
    ''' values from its own service (GetValuesObject, WaterML). HTTP GET forms, XML answers.
    ''' </summary>
    Public Class clsHISCentralProvider
        Inherits clsWebProvider

        ''' <summary>
        ''' The URL is kept without a trailing slash because each request appends "/" and a method
        ''' name.
        ''' </summary>
        Private ReadOnly ServiceURL As String

        Public Sub New(ByVal ServiceURL As String)
            MyBase.New(enumProviderType.HISCentral, "CUAHSI HIS Central: catalog of many hydrologic data networks; check networks, stations, parameters and series to download (click to open web site).",
                       "https://www.cuahsi.org/")
            Me.ServiceURL = ServiceURL.TrimEnd("/"c)
        End Sub

        ''' <summary>Records of type T from the elements named like T, each field from the child element of its name.</summary>
        Private Shared Function ReadRecords(Of T As New)(ByVal Xml As String) As List(Of T)
            Dim lst As New List(Of T)
            ' Elements are matched by local name only, so namespaces are ignored. With T as
            ' SeriesRecord, every element named SeriesRecord at any depth becomes one record.
            For Each el As XElement In XDocument.Parse(Xml).Descendants.Where(Function(e) e.Name.LocalName = GetType(T).Name)
                Dim rec As New T
                For Each child As XElement In el.Elements
                    ' Fields are found ignoring case, and a child with no matching field is
                    ' skipped. An empty value leaves the field at its default. Otherwise
                    ' Convert.ChangeType converts the text with the invariant culture, so "3.5"
                    ' becomes 3.5 in a Double field.
                    Dim fld = GetType(T).GetField(child.Name.LocalName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                    If fld IsNot Nothing AndAlso child.Value <> "" Then fld.SetValue(rec, Convert.ChangeType(child.Value, fld.FieldType, Globalization.CultureInfo.InvariantCulture))
                Next
                lst.Add(rec)
            Next
            Return lst
        End Function

        Private Function Box() As String
            With AreaOfInterest
                ' Left and Right give xmin and xmax, and Top and Bottom give ymin and ymax.
                ' Formatting uses the invariant culture, so a Left of -84.5 is written as
                ' xmin=-84.5 whatever the machine culture.
                Return String.Format(Globalization.CultureInfo.InvariantCulture, "xmin={0}&xmax={1}&ymin={2}&ymax={3}", .Left, .Right, .Top, .Bottom)
            End With
        End Function

        Protected Overrides Sub FetchNetworks()
            ' Networks are keyed by NetworkName, so a later record with the same name replaces an
            ' earlier one.
            For Each n As ServiceInfo In ReadRecords(Of ServiceInfo)(Download(ServiceURL & "/GetServicesInBox2?" & Box()))
                dictNetworks(n.NetworkName) = n
            Next
        End Sub

        Protected Overrides Sub FetchStations(ByVal Filter As String)
            ' dictSeries is cleared on every search, so FetchParameters and the download see only
            ' the latest catalogue. dictStations is not cleared here.
            dictSeries.Clear()
            ' With no network checked, no request is made and no series are kept.
            If NetworkIDs.Count = 0 Then Exit Sub
            SetProgress(0, "Getting series catalog...")
            ' Network ids are joined with commas, and the dates are written as MM/dd/yyyy.
            For Each s As SeriesRecord In ReadRecords(Of SeriesRecord)(Download(String.Format("{0}/GetSeriesCatalogForBox2?{1}&conceptKeyword=&networkIDs={2}&beginDate={3:MM/dd/yyyy}&endDate={4:MM/dd/yyyy}",
                                                                                             ServiceURL, Box(), String.Join(",", NetworkIDs), StartDate, EndDate)))
                ' Filter is matched against the upper-cased site name, and an empty Filter keeps
                ' every series.
                If Not s.Sitename.ToUpper.Contains(Filter) Then Continue For
                ' A series is keyed as "ServCode|location|VarCode", for example "A|S1|V1", so a
                ' repeated series replaces the earlier one.
                dictSeries(String.Join("|", s.ServCode, s.location, s.VarCode)) = s
                ' The first series seen at a location creates its station. The agency name is the
                ' network's Title when ServCode is a key of dictNetworks, and otherwise ServCode
                ' itself.
                If Not dictStations.ContainsKey(s.location) Then dictStations.Add(s.location, New clsStation With {.StationID = s.location, .StationName = s.Sitename,
                    .AgencyCode = s.ServCode, .AgencyName = If(dictNetworks.ContainsKey(s.ServCode), dictNetworks(s.ServCode).Title, s.ServCode), .Latitude = s.latitude, .Longitude = s.longitude})
                AddAgency(s.ServCode, dictStations(s.location).AgencyName)
            Next
        End Sub

        Protected Overrides Sub FetchParameters(ByVal Filter As String)
            For Each s As SeriesRecord In dictSeries.Values
                ' Series at unchecked stations are skipped. The first series of a VarCode creates
                ' the parameter, so its count and dates describe that series alone.
                If Not Stations.Contains(s.location) OrElse dictParameters.ContainsKey(s.VarCode) OrElse Not s.VarName.ToUpper.Contains(Filter) Then Continue For
                dictParameters.Add(s.VarCode, New clsParameter(s.location, s.VarCode, s.VarCode, s.VarName, "", s.ValueCount, s.beginDate, s.endDate, "", "", ""))
            Next
        End Sub

        Protected Overrides Function CountResults(ByVal QuickCount As Boolean) As Integer
            ' The count is the sum of the catalogue ValueCount of the chosen series, and
            ' QuickCount is not used.
            Return Series.Sum(Function(s) s.ValueCount)
        End Function

        Protected Overrides Sub FetchResults()
            For i As Integer = 0 To Series.Count - 1
                Dim s As SeriesRecord = Series(i)
                ' Progress is the share of series already done, so the third of eight series (i =
                ' 2) reports 25.
                SetProgress(100 * i / Series.Count, "Retrieving " & s.Sitename & ": " & s.VarName)
                ' Each series is asked for from its own service URL, with the location and
                ' variable escaped, the dates written as yyyy-MM-dd and an empty authToken.
                Dim doc As XDocument = XDocument.Parse(Download(String.Format("{0}/GetValuesObject?location={1}&variable={2}&startDate={3:yyyy-MM-dd}&endDate={4:yyyy-MM-dd}&authToken=",
                                                                             s.ServURL.TrimEnd("/"c), Uri.EscapeDataString(s.location), Uri.EscapeDataString(s.VarCode), StartDate, EndDate)))
                ' Only the first noDataValue in the answer is used, and it is compared with each
                ' value as text.
                Dim noData As String = (From e In doc.Descendants Where e.Name.LocalName = "noDataValue" Select e.Value).FirstOrDefault
                Dim unit As String = (From e In doc.Descendants Where e.Name.LocalName = "unitCode" Select e.Value).FirstOrDefault
                ' The first unitCode of the answer replaces the units of the parameter.
                If unit IsNot Nothing AndAlso dictParameters.ContainsKey(s.VarCode) Then dictParameters(s.VarCode).Units = unit
                For Each v As XElement In doc.Descendants.Where(Function(e) e.Name.LocalName = "value")
                    ' The "T" of an ISO dateTime becomes a space before CDate. The qualifiers
                    ' attribute becomes RCode, or "" when it is absent.
                    Dim rec As New clsData With {.StationID = s.location, .PCode = s.VarCode, .DateTime = CDate(v.Attribute("dateTime").Value.Replace("T", " ")),
                                                 .RCode = If(v.Attribute("qualifiers") Is Nothing, "", v.Attribute("qualifiers").Value)}
                    ' A non-numeric value, or one equal to the no-data text, is still added as a
                    ' record, just without a Result.
                    If IsNumeric(v.Value) AndAlso v.Value <> noData Then rec.Result = Num(v.Value)
                    lstData.Add(rec)
                Next
            Next
        End Sub

    End Class

End Namespace
