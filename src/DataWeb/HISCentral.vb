Namespace Global.WRDB.DataWeb.HISCentral

    ''' <summary>A network of HIS Central, as GetServicesInBox2 answers it.</summary>
    Public Class ServiceInfo
        ''' <summary>
        ''' ReadRecords fills these fields from XML child elements whose local name matches a field
        ''' name, ignoring case. The names must therefore match the service's element names exactly
        ''' as they stand, aabstract included.
        ''' </summary>
        Public servURL As String
        Public Title As String
        Public ServiceDescriptionURL As String
        Public Email As String
        Public phone As String
        Public organization As String
        Public orgwebsite As String
        Public citation As String
        Public aabstract As String
        Public valuecount As Integer
        Public variablecount As Integer
        Public sitecount As Integer
        Public ServiceID As Integer
        Public NetworkName As String
        Public serviceStatus As String
    End Class

    ''' <summary>A series of HIS Central, as GetSeriesCatalogForBox2 answers it.</summary>
    Public Class SeriesRecord
        ''' <summary>
        ''' These fields are filled by the same name matching. Dates and numbers are converted with
        ''' the invariant culture, and ServCode, location and VarCode together make the series key.
        ''' </summary>
        Public ServCode As String
        Public ServURL As String
        Public location As String
        Public VarCode As String
        Public VarName As String
        Public beginDate As Date
        Public endDate As Date
        Public ValueCount As Integer
        Public Sitename As String
        Public latitude As Double
        Public longitude As Double
        Public datatype As String
        Public valuetype As String
        Public samplemedium As String
        Public timeunits As String
        Public conceptKeyword As String
    End Class

End Namespace
