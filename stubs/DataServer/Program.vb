' Stand-in for the public data services the download dialog reads (Water Quality Portal station
' and result searches for STORET, NWIS water quality and Georgia EPD; USGS water services site,
' dv and iv; NCDC station history and data service; CUAHSI HIS Central and WaterOneFlow), which
' cannot be reached here. It answers a subset of their request forms on localhost from the small
' data set in data/ beside it: every answer is computed from the request (area, sites,
' parameters, dates, dataset); nothing is canned.
' Start: DataServer.exe PORT
Imports System.Globalization
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Threading
Imports Microsoft.VisualBasic.FileIO

Public Module Program

    Private ReadOnly Inv As CultureInfo = CultureInfo.InvariantCulture
    Private DataDir As String

    Public Sub Main(ByVal args As String())
        Start(CInt(args(0)))
        Console.WriteLine("Stand-in data server listening on http://localhost:{0}/", args(0))
        Thread.Sleep(Timeout.Infinite)
    End Sub

    ''' <summary>Starts answering on the port, on background threads.</summary>
    Public Function Start(ByVal Port As Integer) As HttpListener
        DataDir = Path.Combine(Path.GetDirectoryName(GetType(Program).Assembly.Location), "data")
        Dim listener As New HttpListener
        listener.Prefixes.Add(String.Format("http://localhost:{0}/", Port))
        listener.Start()
        Dim t As New Thread(Sub()
                                While listener.IsListening
                                    Dim ctx As HttpListenerContext
                                    Try
                                        ctx = listener.GetContext()
                                    Catch ex As Exception
                                        Exit While
                                    End Try
                                    ThreadPool.QueueUserWorkItem(Sub() Answer(ctx))
                                End While
                            End Sub) With {.IsBackground = True}
        t.Start()
        Return listener
    End Function

    Private Sub Answer(ByVal ctx As HttpListenerContext)
        Dim status As Integer = 200, body As String
        Try
            body = Route(ctx.Request.Url.AbsolutePath.Trim("/"c).Split("/"c), ctx.Request.QueryString, ctx.Request.Url)
            If body Is Nothing Then status = 404 : body = "Not found"
        Catch ex As Exception
            status = 400 : body = ex.Message
        End Try
        Dim bytes As Byte() = Encoding.UTF8.GetBytes(body)
        ctx.Response.StatusCode = status
        ctx.Response.ContentLength64 = bytes.Length
        ctx.Response.OutputStream.Write(bytes, 0, bytes.Length)
        ctx.Response.Close()
    End Sub

    Private Function Route(ByVal parts As String(), ByVal q As Specialized.NameValueCollection, ByVal url As Uri) As String
        Dim p As String = String.Join("/", parts).ToLower
        Select Case True
            Case parts.Length = 3 AndAlso {"storet", "nwisqw", "gaepd"}.Contains(parts(0).ToLower) AndAlso parts(2).ToLower = "search"
                Return If(parts(1).ToLower = "station", WqxStations(parts(0).ToLower, q), WqxResults(parts(0).ToLower, q))
            Case p = "nwis/site"
                Return NwisSites(q)
            Case p = "nwis/dv" OrElse p = "nwis/iv"
                Return NwisValues(parts(1).ToLower, q)
            Case p = "ncdc/pub/data/noaa/isd-history.csv"
                Return File.ReadAllText(Path.Combine(DataDir, "ncdc", "isd-history.csv"))
            Case p = "ncdc/access/services/data/v1"
                Return NcdcValues(q)
            Case p = "his/hiscentral.asmx/getservicesinbox2"
                Return HisServices(q, url)
            Case p = "his/hiscentral.asmx/getseriescatalogforbox2"
                Return HisSeries(q, url)
            Case parts.Length = 4 AndAlso parts(0).ToLower = "his" AndAlso parts(3).ToLower = "getvaluesobject"
                Return HisValues(parts(1), q)
        End Select
        Return Nothing
    End Function

#Region " Data files "

    Private Function ReadTable(ByVal RelativePath As String, Optional ByVal Delimiter As String = ",") As List(Of Dictionary(Of String, String))
        Dim rows As New List(Of Dictionary(Of String, String))
        Using parser As New TextFieldParser(Path.Combine(DataDir, RelativePath))
            parser.SetDelimiters(Delimiter)
            parser.HasFieldsEnclosedInQuotes = Delimiter = ","
            Dim header As String() = parser.ReadFields
            While Not parser.EndOfData
                Dim f As String() = parser.ReadFields
                Dim row As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
                For i As Integer = 0 To header.Length - 1
                    row(header(i)) = If(i < f.Length, If(f(i), ""), "")
                Next
                rows.Add(row)
            End While
        End Using
        Return rows
    End Function

    Private Function Csv(ByVal Columns As IEnumerable(Of String), ByVal Rows As IEnumerable(Of Dictionary(Of String, String))) As String
        Dim quote = Function(s As String) If(s.Contains(",") OrElse s.Contains(""""), """" & s.Replace("""", """""") & """", s)
        Dim sb As New StringBuilder
        sb.AppendLine(String.Join(",", Columns.Select(quote)))
        For Each r In Rows
            sb.AppendLine(String.Join(",", Columns.Select(Function(c) quote(If(r.ContainsKey(c), r(c), "")))))
        Next
        Return sb.ToString
    End Function

    Private Function Num(ByVal s As String) As Double
        Return Double.Parse(s, Inv)
    End Function

    ''' <summary>A list parameter (separated by Separator), or Nothing when the request leaves it out.</summary>
    Private Function ListParam(ByVal q As Specialized.NameValueCollection, ByVal Name As String, ByVal Separator As Char) As HashSet(Of String)
        If String.IsNullOrEmpty(q(Name)) Then Return Nothing
        Return New HashSet(Of String)(q(Name).Split(Separator).Select(Function(s) s.Trim), StringComparer.OrdinalIgnoreCase)
    End Function

    Private Function DateParam(ByVal q As Specialized.NameValueCollection, ByVal Name As String, ByVal Format As String, ByVal [Default] As Date) As Date
        If String.IsNullOrEmpty(q(Name)) Then Return [Default]
        Return Date.ParseExact(q(Name), Format, Inv)
    End Function

    ''' <summary>west, south, east, north of bBox=w,s,e,n or of xmin/ymin/xmax/ymax.</summary>
    Private Function Box(ByVal q As Specialized.NameValueCollection) As Double()
        If q("bBox") IsNot Nothing Then Return q("bBox").Split(","c).Select(AddressOf Num).ToArray
        Return {Num(q("xmin")), Num(q("ymin")), Num(q("xmax")), Num(q("ymax"))}
    End Function

    Private Function InBox(ByVal b As Double(), ByVal Lat As Double, ByVal Lon As Double) As Boolean
        Return Lon >= b(0) AndAlso Lat >= b(1) AndAlso Lon <= b(2) AndAlso Lat <= b(3)
    End Function

#End Region

#Region " Water Quality Portal forms (STORET, NWIS QW, Georgia EPD) "

    Private Function WqxResultRows(ByVal Source As String, ByVal q As Specialized.NameValueCollection) As IEnumerable(Of Dictionary(Of String, String))
        Dim lo As Date = DateParam(q, "startDateLo", "MM-dd-yyyy", Date.MinValue), hi As Date = DateParam(q, "startDateHi", "MM-dd-yyyy", Date.MaxValue)
        Dim sites = ListParam(q, "siteid", ";"c), chars = ListParam(q, "characteristicName", ";"c)
        Return From r In ReadTable(Path.Combine(Source, "results.csv"))
               Let d = Date.ParseExact(r("ActivityStartDate"), "yyyy-MM-dd", Inv)
               Where d >= lo AndAlso d <= hi AndAlso (sites Is Nothing OrElse sites.Contains(r("MonitoringLocationIdentifier"))) AndAlso
                     (chars Is Nothing OrElse chars.Contains(r("CharacteristicName")))
               Select r
    End Function

    ''' <summary>Stations in bBox having results within the dates.</summary>
    Private Function WqxStations(ByVal Source As String, ByVal q As Specialized.NameValueCollection) As String
        Dim b As Double() = Box(q)
        Dim sampled As New HashSet(Of String)(WqxResultRows(Source, q).Select(Function(r) r("MonitoringLocationIdentifier")))
        Dim rows = ReadTable(Path.Combine(Source, "stations.csv"))
        Return Csv(rows(0).Keys, From r In rows Where InBox(b, Num(r("LatitudeMeasure")), Num(r("LongitudeMeasure"))) AndAlso sampled.Contains(r("MonitoringLocationIdentifier")))
    End Function

    Private Function WqxResults(ByVal Source As String, ByVal q As Specialized.NameValueCollection) As String
        Return Csv(ReadTable(Path.Combine(Source, "results.csv"))(0).Keys, WqxResultRows(Source, q))
    End Function

#End Region

#Region " USGS water services (site catalogue, dv, iv) "

    ''' <summary>Value rows of dv or iv for the sites, parameters and dates (all when left out).</summary>
    Private Function NwisValueRows(ByVal DataType As String, ByVal Sites As HashSet(Of String), ByVal Parms As HashSet(Of String), ByVal StartDT As Date, ByVal EndDT As Date) As List(Of Dictionary(Of String, String))
        Return (From r In ReadTable(Path.Combine("nwis", DataType & ".txt"), vbTab)
                Let d = Date.Parse(r(IIf(DataType = "dv", "date", "datetime")), Inv).Date
                Where d >= StartDT AndAlso d <= EndDT AndAlso (Sites Is Nothing OrElse Sites.Contains(r("site_no"))) AndAlso (Parms Is Nothing OrElse Parms.Contains(r("parm_cd")))
                Select r).ToList
    End Function

    Private Function Rdb(ByVal Columns As String(), ByVal Rows As IEnumerable(Of String())) As String
        Dim sb As New StringBuilder("# Stand-in data server" & vbLf)
        sb.Append(String.Join(vbTab, Columns) & vbLf)
        sb.Append(String.Join(vbTab, Columns.Select(Function(c) "15s")) & vbLf)
        For Each r In Rows
            sb.Append(String.Join(vbTab, r) & vbLf)
        Next
        Return sb.ToString
    End Function

    ''' <summary>Sites in bBox with their series catalogue, computed from the values.</summary>
    Private Function NwisSites(ByVal q As Specialized.NameValueCollection) As String
        Dim b As Double() = Box(q)
        Dim types As String() = If(q("outputDataTypeCd"), "dv,iv").Split(","c)
        Dim rows As New List(Of String())
        For Each s In ReadTable(Path.Combine("nwis", "sites.txt"), vbTab)
            If Not InBox(b, Num(s("dec_lat_va")), Num(s("dec_long_va"))) Then Continue For
            For Each dt As String In types
                For Each g In From r In NwisValueRows(dt, New HashSet(Of String)({s("site_no")}), Nothing, Date.MinValue, Date.MaxValue) Group By parm = r("parm_cd") Into Group
                    Dim dates = g.Group.Select(Function(r) Date.Parse(r(IIf(dt = "dv", "date", "datetime")), Inv)).ToList
                    rows.Add({s("agency_cd"), s("site_no"), s("station_nm"), s("site_tp_cd"), s("dec_lat_va"), s("dec_long_va"), s("alt_va"), dt, g.parm,
                              IIf(dt = "dv", "00003", ""), dates.Min.ToString("yyyy-MM-dd"), dates.Max.ToString("yyyy-MM-dd"), g.Group.Count.ToString})
                Next
            Next
        Next
        Return Rdb({"agency_cd", "site_no", "station_nm", "site_tp_cd", "dec_lat_va", "dec_long_va", "alt_va", "data_type_cd", "parm_cd", "stat_cd", "begin_date", "end_date", "count_nu"}, rows)
    End Function

    ''' <summary>One RDB block per site: a value and a qualifier column per parameter.</summary>
    Private Function NwisValues(ByVal DataType As String, ByVal q As Specialized.NameValueCollection) As String
        ' For daily values, any statistic code other than 00003 gets an empty body here, whereas
        ' the USGS dv service also answers other statistics such as daily maximum and minimum.
        If DataType = "dv" AndAlso q("statCd") IsNot Nothing AndAlso q("statCd") <> "00003" Then Return ""
        Dim values = NwisValueRows(DataType, ListParam(q, "sites", ","c), ListParam(q, "parameterCd", ","c),
                                   DateParam(q, "startDT", "yyyy-MM-dd", Date.MinValue), DateParam(q, "endDT", "yyyy-MM-dd", Date.MaxValue))
        Dim timeCol As String = IIf(DataType = "dv", "date", "datetime")
        Dim sb As New StringBuilder
        For Each site In From r In values Group By s = r("site_no") Into Group
            Dim parms As String() = site.Group.Select(Function(r) r("parm_cd")).Distinct.OrderBy(Function(x) x).ToArray
            ' Column names as the service gives them: <ts_id>_<parm_cd>[_<stat_cd>], each followed by its _cd column.
            Dim cols As New List(Of String)({"agency_cd", "site_no", "datetime"})
            If DataType = "iv" Then cols.Add("tz_cd")
            For i As Integer = 0 To parms.Length - 1
                ' The time-series id before each parameter code is numbered from 10000 by the
                ' parameter's sorted place within the site. For example, a site with 00060 and
                ' 00065 gets 10000_00060_00003 and 10001_00065_00003. The USGS service gives each
                ' series its own lasting id, so here the same series can get another prefix when
                ' the set of parameters in the answer changes.
                Dim name As String = String.Format("{0}_{1}{2}", 10000 + i, parms(i), IIf(DataType = "dv", "_00003", ""))
                cols.Add(name) : cols.Add(name & "_cd")
            Next
            Dim lines As New List(Of String())
            For Each t In From r In site.Group Group By time = r(timeCol) Into Group Order By time
                Dim f As New List(Of String)({"USGS", site.s, t.time})
                ' Every instantaneous row carries the zone EST here, whereas the USGS iv service
                ' reports the zone that applies to each reading, such as EDT in summer.
                If DataType = "iv" Then f.Add("EST")
                For Each parm As String In parms
                    Dim v = t.Group.FirstOrDefault(Function(r) r("parm_cd") = parm)
                    f.Add(If(v Is Nothing, "", v("value"))) : f.Add(If(v Is Nothing, "", v("qualifier")))
                Next
                lines.Add(f.ToArray)
            Next
            sb.Append(Rdb(cols.ToArray, lines))
        Next
        Return sb.ToString
    End Function

#End Region

#Region " NCDC data service "

    Private Function NcdcValues(ByVal q As Specialized.NameValueCollection) As String
        ' Only these three dataset names are accepted. Any other name throws, and Answer turns
        ' that into a 400 reply. The NCEI data service offers further datasets, such as monthly
        ' summaries.
        If Not {"daily-summaries", "global-hourly", "global-summary-of-the-day"}.Contains(q("dataset")) Then Throw New ArgumentException("Unknown dataset")
        Dim rows = ReadTable(Path.Combine("ncdc", q("dataset") & ".csv"))
        Dim stations = ListParam(q, "stations", ","c), types = ListParam(q, "dataTypes", ","c)
        Dim lo As Date = DateParam(q, "startDate", "yyyy-MM-dd", Date.MinValue), hi As Date = DateParam(q, "endDate", "yyyy-MM-dd", Date.MaxValue)
        Dim cols = rows(0).Keys.Where(Function(c) c = "STATION" OrElse c = "DATE" OrElse types Is Nothing OrElse types.Contains(c))
        Return Csv(cols, From r In rows
                         Let d = Date.Parse(r("DATE"), Inv).Date
                         Where d >= lo AndAlso d <= hi AndAlso (stations Is Nothing OrElse stations.Contains(r("STATION"))) Select r)
    End Function

#End Region

#Region " CUAHSI HIS Central and WaterOneFlow "

    Private Function X(ByVal Name As String, ByVal Value As Object) As String
        Return String.Format("<{0}>{1}</{0}>", Name, Global.System.Security.SecurityElement.Escape(Convert.ToString(Value, Inv)))
    End Function

    ''' <summary>One record per network, site and variable that has values, with its dates and count.</summary>
    Private Function HisSeriesRows(ByVal Begin As Date, ByVal [End] As Date) As List(Of Dictionary(Of String, String))
        Dim sites = ReadTable(Path.Combine("his", "sites.csv")), vars = ReadTable(Path.Combine("his", "variables.csv"))
        Dim lst As New List(Of Dictionary(Of String, String))
        For Each g In From r In ReadTable(Path.Combine("his", "values.csv")) Where Date.Parse(r("DateTime"), Inv).Date >= Begin AndAlso Date.Parse(r("DateTime"), Inv).Date <= [End]
                      Group By n = r("NetworkName"), s = r("SiteCode"), v = r("VarCode") Into Group
            Dim row As New Dictionary(Of String, String)(sites.First(Function(r) r("NetworkName") = g.n AndAlso r("SiteCode") = g.s), StringComparer.OrdinalIgnoreCase)
            For Each kv In vars.First(Function(r) r("NetworkName") = g.n AndAlso r("VarCode") = g.v)
                row(kv.Key) = kv.Value
            Next
            row("beginDate") = g.Group.Min(Function(r) r("DateTime"))
            row("endDate") = g.Group.Max(Function(r) r("DateTime"))
            row("ValueCount") = g.Group.Count.ToString
            lst.Add(row)
        Next
        Return lst
    End Function

    Private Function ServiceURL(ByVal Url As Uri, ByVal Network As String) As String
        Return String.Format("http://{0}/his/{1}/cuahsi_1_1.asmx", Url.Authority, Network)
    End Function

    Private Function HisServices(ByVal q As Specialized.NameValueCollection, ByVal Url As Uri) As String
        Dim b As Double() = Box(q)
        Dim series = HisSeriesRows(Date.MinValue, Date.MaxValue)
        Dim sb As New StringBuilder("<?xml version=""1.0"" encoding=""utf-8""?><ArrayOfServiceInfo xmlns=""http://hiscentral.cuahsi.org/20100205/"">")
        For Each n In ReadTable(Path.Combine("his", "services.csv"))
            Dim mine = series.Where(Function(r) r("NetworkName") = n("NetworkName")).ToList
            If Not mine.Any(Function(r) InBox(b, Num(r("latitude")), Num(r("longitude")))) Then Continue For
            sb.Append("<ServiceInfo>" & X("servURL", ServiceURL(Url, n("NetworkName"))))
            For Each kv In n
                sb.Append(X(kv.Key, kv.Value))
            Next
            sb.Append(X("sitecount", mine.Select(Function(r) r("SiteCode")).Distinct.Count) & X("variablecount", mine.Select(Function(r) r("VarCode")).Distinct.Count) &
                      X("valuecount", mine.Sum(Function(r) CInt(r("ValueCount")))) & "</ServiceInfo>")
        Next
        Return sb.Append("</ArrayOfServiceInfo>").ToString
    End Function

    Private Function HisSeries(ByVal q As Specialized.NameValueCollection, ByVal Url As Uri) As String
        Dim b As Double() = Box(q)
        Dim ids = ListParam(q, "networkIDs", ","c)
        Dim names As New HashSet(Of String)(From n In ReadTable(Path.Combine("his", "services.csv")) Where ids Is Nothing OrElse ids.Contains(n("ServiceID")) Select n("NetworkName"))
        Dim sb As New StringBuilder("<?xml version=""1.0"" encoding=""utf-8""?><ArrayOfSeriesRecord xmlns=""http://hiscentral.cuahsi.org/20100205/"">")
        For Each r In HisSeriesRows(DateParam(q, "beginDate", "MM/dd/yyyy", Date.MinValue), DateParam(q, "endDate", "MM/dd/yyyy", Date.MaxValue))
            If Not names.Contains(r("NetworkName")) OrElse Not InBox(b, Num(r("latitude")), Num(r("longitude"))) Then Continue For
            If Not String.IsNullOrEmpty(q("conceptKeyword")) AndAlso Not r("conceptKeyword").Equals(q("conceptKeyword"), StringComparison.OrdinalIgnoreCase) Then Continue For
            sb.Append("<SeriesRecord>" & X("ServCode", r("NetworkName")) & X("ServURL", ServiceURL(Url, r("NetworkName"))) &
                      X("location", r("NetworkName") & ":" & r("SiteCode")) & X("VarCode", r("NetworkName") & ":" & r("VarCode")))
            For Each c In {"VarName", "beginDate", "endDate", "ValueCount", "Sitename", "latitude", "longitude", "datatype", "valuetype", "samplemedium", "timeunits", "conceptKeyword"}
                sb.Append(X(c, r(c)))
            Next
            sb.Append("</SeriesRecord>")
        Next
        Return sb.Append("</ArrayOfSeriesRecord>").ToString
    End Function

    ''' <summary>WaterML values of one site and variable (given as NETWORK:CODE) within the dates.</summary>
    Private Function HisValues(ByVal Network As String, ByVal q As Specialized.NameValueCollection) As String
        Dim site As String = q("location").Substring(q("location").IndexOf(":") + 1), var As String = q("variable").Substring(q("variable").IndexOf(":") + 1)
        Dim lo As Date = DateParam(q, "startDate", "yyyy-MM-dd", Date.MinValue), hi As Date = DateParam(q, "endDate", "yyyy-MM-dd", Date.MaxValue)
        Dim v = ReadTable(Path.Combine("his", "variables.csv")).First(Function(r) r("NetworkName") = Network AndAlso r("VarCode") = var)
        Dim sb As New StringBuilder("<?xml version=""1.0"" encoding=""utf-8""?><timeSeriesResponse xmlns=""http://www.cuahsi.org/waterML/1.1/""><timeSeries>")
        sb.Append("<sourceInfo>" & X("siteCode", site) & "</sourceInfo><variable>" & X("variableCode", var) & X("variableName", v("VarName")) &
                  "<unit>" & X("unitCode", v("unitCode")) & "</unit>" & X("noDataValue", "-9999") & "</variable><values>")
        For Each r In ReadTable(Path.Combine("his", "values.csv"))
            Dim d As Date = Date.Parse(r("DateTime"), Inv)
            If r("NetworkName") <> Network OrElse r("SiteCode") <> site OrElse r("VarCode") <> var OrElse d.Date < lo OrElse d.Date > hi Then Continue For
            sb.AppendFormat("<value dateTime=""{0}""{1}>{2}</value>", r("DateTime"), If(r("Qualifier") = "", "", String.Format(" qualifiers=""{0}""", r("Qualifier"))), r("Value"))
        Next
        Return sb.Append("</values></timeSeries></timeSeriesResponse>").ToString
    End Function

#End Region

End Module
