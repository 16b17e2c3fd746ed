Imports System.IO
Imports System.Net
Imports Microsoft.VisualBasic.FileIO
Imports WRDB.DataWeb.HISCentral

Namespace Global.WRDB.DataWeb

    ''' <summary>
    ''' A web data source of the download dialog. The dialog calls SetAreaOfInterest, GetStations,
    ''' GetParameters and GetResults on a worker thread and polls GetProgress and Cancelled; an
    ''' exception on the worker is kept in LastException for the dialog to rethrow. Each call starts
    ''' with Cancelled and LastException cleared. Initialize passes the dialog's choices before each
    ''' call.
    ''' </summary>
    Public MustInherit Class clsWebProvider

        ''' <summary>
        ''' Identifies which source a provider serves. GetWebProvider builds entries 0, 1 and 6 all
        ''' as clsWQXProvider, and they differ only by this value, their description and their
        ''' service addresses.
        ''' </summary>
        Public Enum enumProviderType
            STORET
            NWIS
            NCDCWebService
            HISCentral
            DataWeb
        End Enum

        ''' <summary>
        ''' A station found by FetchStations and stored in dictStations. The fields with "" defaults
        ''' read as empty rather than Nothing when a source gives no value for them.
        ''' </summary>
        Public Class clsStation
            Public StationID As String
            Public StationName As String
            Public StationType As String = ""
            Public AgencyCode As String
            Public AgencyName As String
            Public Latitude As Double
            Public Longitude As Double
            Public FIPSCode As String = ""
            Public Elevation As String = ""
            Public Remarks As String = ""
        End Class

        ''' <summary>
        ''' An agency that owns stations. AddAgency keeps one per code. The constructor does not set
        ''' Color or Letter.
        ''' </summary>
        Public Class clsAgency
            Public AgencyCode As String
            Public AgencyName As String
            Public Color As String
            Public Letter As String
            Public Sub New(ByVal AgencyCode As String, ByVal AgencyName As String)
                Me.AgencyCode = AgencyCode
                Me.AgencyName = AgencyName
            End Sub
        End Class

        ''' <summary>
        ''' A parameter offered for a station, stored in dictParameters. The constructor takes every
        ''' field, so a source with no value for one must still pass it explicitly.
        ''' </summary>
        Public Class clsParameter
            Public StationID As String
            Public ParmID As String
            Public ParmCode As String
            Public ParmName As String
            Public Units As String
            Public Count As Integer
            Public BeginDate As Date
            Public EndDate As Date
            Public WQX_CharacteristicName As String
            Public WQX_ResultSampFraction As String
            Public WQX_ResultMeasureUnit As String
            Public Sub New(ByVal StationID As String, ByVal ParmID As String, ByVal ParmCode As String, ByVal ParmName As String, ByVal Units As String, ByVal Count As Integer, ByVal BeginDate As Date, ByVal EndDate As Date, ByVal WQX_CharacteristicName As String, ByVal WQX_ResultSampFraction As String, ByVal WQX_ResultMeasureUnit As String)
                Me.StationID = StationID
                Me.ParmID = ParmID
                Me.ParmCode = ParmCode
                Me.ParmName = ParmName
                Me.Units = Units
                Me.Count = Count
                Me.BeginDate = BeginDate
                Me.EndDate = EndDate
                Me.WQX_CharacteristicName = WQX_CharacteristicName
                Me.WQX_ResultSampFraction = WQX_ResultSampFraction
                Me.WQX_ResultMeasureUnit = WQX_ResultMeasureUnit
            End Sub
        End Class

        ''' <summary>
        ''' A field name and value pair kept in dictValidates. GetResults empties that dictionary
        ''' before each fetch.
        ''' </summary>
        Public Class clsValidate
            Public FieldName As String
            Public ValidValue As String
            Public Sub New(ByVal FieldName As String, ByVal ValidValue As String)
                Me.FieldName = FieldName
                Me.ValidValue = ValidValue
            End Sub
        End Class

        ''' <summary>One downloaded value; DepthM and Result are DBNull when not known.</summary>
        Public Class clsData
            Public StationID As String
            Public DateTime As Date
            Public PCode As String
            ''' <summary>
            ''' DepthM and Result are typed Object so that DBNull can mark an unknown value. Code
            ''' reading them should test with IsDBNull or TestNull before converting.
            ''' </summary>
            Public DepthM As Object = DBNull.Value
            Public CCode As String = ""
            Public SCode As String = ""
            Public LCode As String = ""
            Public RCode As String = ""
            Public Result As Object = DBNull.Value
        End Class

        ''' <summary>
        ''' These collections hold the results of the public calls. SetAreaOfInterest clears
        ''' dictNetworks, GetStations clears dictStations and dictAgencies, GetParameters clears
        ''' dictParameters, and GetResults clears lstData and dictValidates. Each is cleared before
        ''' its Fetch method refills it. None of these calls clears dictSeries.
        ''' </summary>
        Public dictNetworks As New Dictionary(Of String, ServiceInfo)
        Public dictStations As New Dictionary(Of String, clsStation)
        Public dictAgencies As New Dictionary(Of String, clsAgency)
        Public dictParameters As New Dictionary(Of String, clsParameter)
        Public dictSeries As New Dictionary(Of String, SeriesRecord)
        Public dictValidates As New Dictionary(Of String, clsValidate)
        Public lstData As New List(Of clsData)

        ''' <summary>"COUNTY ~ ST" to FIPS code, from the project; handed on by the dialog.</summary>
        Public dictFIPS As New Dictionary(Of String, String)
        ''' <summary>"characteristic;fraction;unit" to the project's PCode; handed on by the dialog.</summary>
        Public dictPCodeLookup As New Dictionary(Of String, String)

        ''' <summary>
        ''' The map window in degrees, with X as longitude and Y as latitude. As InArea and BBox
        ''' read it, Top is the southern edge and Bottom is the northern one.
        ''' </summary>
        Public AreaOfInterest As RectangleF
        Public ReadOnly ProviderType As enumProviderType
        Public ReadOnly Description As String
        Public ReadOnly URL As String
        ''' <summary>
        ''' Run sets this only when work fails without being cancelled, and clears it at the start
        ''' of each call.
        ''' </summary>
        Public LastException As Exception
        ''' <summary>Number of values the current choices give, or -1 when the source does not tell.</summary>
        Public DataCount As Integer = -1

        ''' <summary>
        ''' The dialog's choices. Initialize sets them and the Fetch methods of subclasses read
        ''' them.
        ''' </summary>
        Protected StartDate, EndDate As Date
        Protected NCDCDataset As Integer
        Protected Country, State As String
        ''' <summary>
        ''' Initialize replaces these lists with the dialog's own list objects rather than copying
        ''' them, so the dialog's later edits to those lists are visible here.
        ''' </summary>
        Protected NetworkIDs As New List(Of Integer)
        Protected Stations As New List(Of String)
        Protected Parameters As New List(Of String)
        Protected Series As New List(Of SeriesRecord)

        Private _Cancelled As Boolean
        ''' <summary>
        ''' The request Download has in flight, kept so that Cancel on another thread can abort it.
        ''' Run sets it back to Nothing when the call ends.
        ''' </summary>
        Private _Request As WebRequest
        Private _Progress As Integer
        Private _ProgressMessage As String
        ''' <summary>
        ''' SetProgress sets this and GetProgress clears it, so the dialog only updates when
        ''' something has changed.
        ''' </summary>
        Private _ProgressNews As Boolean

        Protected Sub New(ByVal ProviderType As enumProviderType, ByVal Description As String, ByVal URL As String)
            Me.ProviderType = ProviderType
            Me.Description = Description
            Me.URL = URL
        End Sub

        ''' <summary>A new provider for the entry of the dialog's data source list.</summary>
        Public Shared Function GetWebProvider(ByVal Index As Integer) As clsWebProvider
            ' Each case matches a row of the dialog's source list, and the service addresses come
            ' from application settings. Index 6 builds both its addresses from one setting by
            ' appending "Station" and "Result". Any index outside 0 to 6 returns Nothing.
            With Global.WRDB.Download.My.Settings
                Select Case Index
                    Case 0
                        Return New clsWQXProvider(enumProviderType.STORET, "USEPA STORET/WQX: water-quality results that states, tribes and other agencies have submitted to EPA's Water Quality Exchange (click to open web site).",
                                                  "https://www.epa.gov/waterdata/water-quality-data", .WRDBDownload_gov_epa_iaspub_StationService, .WRDBDownload_gov_epa_iaspub_StoretResultService)
                    Case 1
                        Return New clsWQXProvider(enumProviderType.NWIS, "USGS NWIS Water-Quality: discrete water-quality samples collected by the USGS (click to open web site).",
                                                  "https://waterdata.usgs.gov/nwis/qw", .WRDBDownload_NWISStations_NWISQWStationService, .WRDBDownload_NWISResult_NWISQWResultService)
                    Case 2
                        Return New clsNWISProvider("dv", "USGS NWIS Daily Values: daily statistics (mean, minimum, maximum) of continuously recorded streamflow, stage and water quality (click to open web site).",
                                                   "https://waterdata.usgs.gov/nwis/dv", .WRDBDownload_NWISSite_SiteService, .WRDBDownload_NWISDV_GetWSService)
                    Case 3
                        Return New clsNWISProvider("iv", "USGS NWIS Real-time Instantaneous: recent readings, every 15 to 60 minutes, at continuously recording USGS gages (click to open web site).",
                                                   "https://waterdata.usgs.gov/nwis/rt", .WRDBDownload_NWISSite_SiteService, .WRDBDownload_NWISIV_IVService)
                    Case 4
                        Return New clsNCDCProvider(.WRDBDownload_NCDC_Service)
                    Case 5
                        Return New clsHISCentralProvider(.WRDBDownload_edu_sdsc_water_hiscentral)
                    Case 6
                        Return New clsWQXProvider(enumProviderType.DataWeb, "Georgia EPD ICIS/NPDES DMR: discharge monitoring reports of permitted facilities in Georgia (click to open web site).",
                                                  "https://epd.georgia.gov/", .WRDBDownload_DataWeb_Service & "Station", .WRDBDownload_DataWeb_Service & "Result")
                    Case Else
                        Return Nothing
                End Select
            End With
        End Function

        ''' <summary>NCDC country codes keyed by upper-case country name.</summary>
        Public Shared Function GetCountryCodes() As Dictionary(Of String, String)
            Return ReadCodes("Countries.txt")
        End Function

        ''' <summary>US state postal codes keyed by state name.</summary>
        Public Shared Function GetStateCodes() As Dictionary(Of String, String)
            Return ReadCodes("States.txt")
        End Function

        Private Shared Function ReadCodes(ByVal ResourceName As String) As Dictionary(Of String, String)
            ' Lookups ignore case, so "georgia" finds the entry read as "Georgia".
            Dim dict As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            ' The resource name is "WRDB.Download." plus the file name. If no such resource
            ' exists, GetManifestResourceStream returns Nothing and the StreamReader constructor
            ' throws.
            Using sr As New StreamReader(GetType(clsWebProvider).Assembly.GetManifestResourceStream("WRDB.Download." & ResourceName))
                While Not sr.EndOfStream
                    Dim f As String() = sr.ReadLine.Split(vbTab)
                    ' Each line is a code, a tab, then a name. Lines without exactly two fields
                    ' are skipped, and a repeated name keeps the last code read. A line "GA", tab,
                    ' "Georgia" gives the entry Georgia → GA.
                    If f.Length = 2 Then dict(f(1)) = f(0)
                End While
            End Using
            Return dict
        End Function

        ''' <summary>
        ''' Must be called before each public call so that the Fetch methods see the current dates,
        ''' place and selections.
        ''' </summary>
        Public Sub Initialize(ByVal StartDate As Date, ByVal EndDate As Date, ByVal NCDCDataset As Integer, ByVal Country As String, ByVal State As String, ByVal NetworkIDs As List(Of Integer), ByVal Stations As List(Of String), ByVal Parameters As List(Of String), ByVal Series As List(Of SeriesRecord))
            Me.StartDate = StartDate
            Me.EndDate = EndDate
            Me.NCDCDataset = NCDCDataset
            Me.Country = Country
            Me.State = State
            Me.NetworkIDs = NetworkIDs
            Me.Stations = Stations
            Me.Parameters = Parameters
            Me.Series = Series
        End Sub

        Public ReadOnly Property Cancelled As Boolean
            Get
                Return _Cancelled
            End Get
        End Property

        ''' <summary>Stops the running work: the request under way is aborted.</summary>
        Public Sub Cancel()
            ' The flag is set before aborting, so that Run treats the exception the abort causes
            ' as a cancellation and does not store it in LastException.
            _Cancelled = True
            ' _Request is copied to a local because Run may set it to Nothing on the worker
            ' between the test and the Abort call.
            Dim r As WebRequest = _Request
            If r IsNot Nothing Then r.Abort()
        End Sub

        ''' <summary>True when there is news since the last call.</summary>
        Public Function GetProgress(ByRef Percent As Integer, ByRef Message As String) As Boolean
            ' Locks the same object as SetProgress, so Percent and Message always come from the
            ' same update.
            SyncLock Me
                ' With no news, the ByRef arguments are left as the caller passed them.
                If Not _ProgressNews Then Return False
                Percent = _Progress
                Message = _ProgressMessage
                _ProgressNews = False
                Return True
            End SyncLock
        End Function

        Protected Sub SetProgress(ByVal Percent As Integer, ByVal Message As String)
            SyncLock Me
                ' Percent is clamped to 0..100, so 120 becomes 100 and -3 becomes 0.
                _Progress = Math.Max(0, Math.Min(100, Percent))
                _ProgressMessage = Message
                _ProgressNews = True
            End SyncLock
        End Sub

        ''' <summary>Runs one call of the dialog: False when it was cancelled or failed (the failure in LastException).</summary>
        Private Function Run(ByVal Work As Action) As Boolean
            ' Both are cleared first so that a flag or error from an earlier call cannot carry
            ' into this one.
            LastException = Nothing
            _Cancelled = False
            Try
                Work()
                ' Work that finishes after Cancel was pressed still counts as cancelled and
                ' returns False.
                Return Not _Cancelled
            Catch ex As Exception
                ' An exception raised while cancelled, such as the one Abort causes inside
                ' Download, is dropped. The dialog then sees a plain False with LastException set
                ' to Nothing.
                If Not _Cancelled Then LastException = ex
                Return False
            Finally
                ' Cleared in Finally so that a later Cancel never aborts a request that has
                ' already ended.
                _Request = Nothing
            End Try
        End Function

        Public Function SetAreaOfInterest(ByVal Area As RectangleF) As Boolean
            Return Run(Sub()
                           ' AreaOfInterest is set inside the work so that FetchNetworks sees the
                           ' new area. It stays set even if fetching then fails.
                           AreaOfInterest = Area
                           dictNetworks.Clear()
                           FetchNetworks()
                       End Sub)
        End Function

        Public Function GetStations(ByVal Filter As String) As Boolean
            Return Run(Sub()
                           dictStations.Clear()
                           dictAgencies.Clear()
                           ' Filter is upper-cased here, so each FetchStations compares against
                           ' upper-case text. A Nothing filter throws inside Run and comes back as
                           ' False, with the error in LastException.
                           FetchStations(Filter.ToUpper)
                       End Sub)
        End Function

        Public Function GetParameters(ByVal Filter As String) As Boolean
            Return Run(Sub()
                           dictParameters.Clear()
                           ' The same upper-casing applies as in GetStations, so FetchParameters
                           ' also receives upper-case text.
                           FetchParameters(Filter.ToUpper)
                       End Sub)
        End Function

        Public Function GetResults(ByVal Filter As String) As Boolean
            Return Run(Sub()
                           lstData.Clear()
                           dictValidates.Clear()
                           FetchResults()
                       End Sub)
        End Function

        Public Sub GetResultCount(ByVal QuickCount As Boolean)
            ' DataCount changes only when CountResults returns. If it throws or is cancelled, the
            ' previous count stays.
            Run(Sub() DataCount = CountResults(QuickCount))
        End Sub

        ''' <summary>Fills dictNetworks for AreaOfInterest; most sources have none.</summary>
        Protected Overridable Sub FetchNetworks()
        End Sub

        ''' <summary>Fills dictStations and dictAgencies; Filter is upper-case text the station names must hold.</summary>
        Protected MustOverride Sub FetchStations(ByVal Filter As String)

        ''' <summary>Fills dictParameters for the checked stations; Filter is upper-case text the names must hold.</summary>
        Protected MustOverride Sub FetchParameters(ByVal Filter As String)

        ''' <summary>Fills lstData for the checked stations and parameters and the dates.</summary>
        Protected MustOverride Sub FetchResults()

        ''' <summary>
        ''' -1 is the "source does not tell" value of DataCount. Subclasses that can count override
        ''' this.
        ''' </summary>
        Protected Overridable Function CountResults(ByVal QuickCount As Boolean) As Integer
            Return -1
        End Function

        ''' <summary>The text of a GET request; Cancel aborts it.</summary>
        Protected Function Download(ByVal RequestURL As String) As String
            ' Checking the flag first lets a loop of downloads stop at its next request after
            ' Cancel, through Run's handling of the exception.
            If _Cancelled Then Throw New OperationCanceledException
            Dim req As WebRequest = WebRequest.Create(RequestURL)
            ' Stored before GetResponse so that Cancel can abort both the wait for the response
            ' and the read of its body.
            _Request = req
            Using resp As WebResponse = req.GetResponse, sr As New StreamReader(resp.GetResponseStream)
                Return sr.ReadToEnd
            End Using
        End Function

        ''' <summary>The rows of a CSV text with a header row, each keyed by column name.</summary>
        Protected Shared Function ReadCSV(ByVal Text As String) As List(Of Dictionary(Of String, String))
            Dim rows As New List(Of Dictionary(Of String, String))
            ' Quoted fields are honoured, so a value such as "Smith, GA" inside quotes stays one
            ' field.
            Using p As New TextFieldParser(New StringReader(Text))
                p.SetDelimiters(",")
                p.HasFieldsEnclosedInQuotes = True
                ' Empty text gives an empty list.
                If p.EndOfData Then Return rows
                Dim header As String() = p.ReadFields
                While Not p.EndOfData
                    Dim f As String() = p.ReadFields
                    ' Column names are matched regardless of case.
                    Dim row As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
                    ' Only columns present in both the header and the row are kept. A header
                    ' "Site,Value" with a row "A" gives {Site=A}, and fields beyond the header are
                    ' dropped. A repeated header name keeps the later column's value.
                    For i As Integer = 0 To Math.Min(header.Length, f.Length) - 1
                        ' A Nothing field is stored as "".
                        row(header(i)) = If(f(i), "")
                    Next
                    rows.Add(row)
                End While
            End Using
            Return rows
        End Function

        ''' <summary>Adds the agency when it is new.</summary>
        Protected Sub AddAgency(ByVal AgencyCode As String, ByVal AgencyName As String)
            ' When a code repeats, the first name seen is kept.
            If Not dictAgencies.ContainsKey(AgencyCode) Then dictAgencies.Add(AgencyCode, New clsAgency(AgencyCode, AgencyName))
        End Sub

        Protected Function InArea(ByVal Latitude As Double, ByVal Longitude As Double) As Boolean
            With AreaOfInterest
                ' All four edges are inclusive. With Left -85, Right -84, Top 33 and Bottom 34,
                ' the point at latitude 33.5, longitude -84.5 is in, but latitude 34.1 is out.
                Return Longitude >= .Left AndAlso Longitude <= .Right AndAlso Latitude >= .Top AndAlso Latitude <= .Bottom
            End With
        End Function

        Protected Shared Function Num(ByVal Value As String) As Double
            ' Parses with the invariant culture, so "33.75" reads the same on machines that use a
            ' comma decimal. Empty or non-numeric text throws FormatException.
            Return Double.Parse(Value, Globalization.CultureInfo.InvariantCulture)
        End Function

        ''' <summary>The area as west,south,east,north for bBox requests.</summary>
        Protected Function BBox() As String
            With AreaOfInterest
                ' The invariant culture keeps a point decimal that cannot clash with the comma
                ' separators. For Left -85, Top 33, Width 1 and Height 1 the result is
                ' "-85,33,-84,34".
                Return String.Format(Globalization.CultureInfo.InvariantCulture, "{0},{1},{2},{3}", .Left, .Top, .Right, .Bottom)
            End With
        End Function

    End Class

End Namespace
