' Stand-in for the GMap.NET map control, which cannot be had here. It is not a renderer: no map
' tiles are fetched or drawn, whatever MapType says; the map is a plain background with a
' latitude/longitude grid. What the dialog's own code relies on is real: the Web Mercator
' arithmetic between Position, Zoom and the control's pixels, zooming and panning, overlays of
' polygons and markers, marker hit-testing and tooltips. Geocoding is a server that can't be had:
' SetCurrentPositionByKeywords looks places up in places.txt beside this assembly.
Imports System.Collections.ObjectModel
Imports System.IO

Namespace GMap.NET

    Public Structure PointLatLng
        Public Lat As Double
        Public Lng As Double
        Public Sub New(ByVal Lat As Double, ByVal Lng As Double)
            Me.Lat = Lat
            Me.Lng = Lng
        End Sub
    End Structure

    ''' <summary>Lat and Lng are the top-left corner; the rectangle reaches HeightLat south of it.</summary>
    Public Structure RectLatLng
        Public Lat As Double
        Public Lng As Double
        Public WidthLng As Double
        Public HeightLat As Double
        Public Sub New(ByVal Lat As Double, ByVal Lng As Double, ByVal WidthLng As Double, ByVal HeightLat As Double)
            Me.Lat = Lat
            Me.Lng = Lng
            Me.WidthLng = WidthLng
            Me.HeightLat = HeightLat
        End Sub
    End Structure

    Public Enum MapType
        None
        OpenStreetMap
        GoogleMap
        GoogleSatellite
        GoogleTerrain
        BingMap
        BingSatellite
        BingHybrid
        ArcGIS_StreetMap
        ArcGIS_Topo_US_2D
    End Enum

    Public Enum MouseWheelZoomType
        MousePositionAndCenter
        MousePositionWithoutCenter
        ViewCenter
    End Enum

    Public Enum GeoCoderStatusCode
        Unknow
        G_GEO_SUCCESS
        G_GEO_BAD_REQUEST
        G_GEO_SERVER_ERROR
        G_GEO_MISSING_QUERY
        G_GEO_UNKNOWN_ADDRESS
    End Enum

End Namespace

Namespace GMap.NET.WindowsForms

    Public Enum MarkerTooltipMode
        OnMouseOver
        Never
        Always
    End Enum

    Public Class GMapPolygon
        Public Points As List(Of PointLatLng)
        Public Name As String
        Public Fill As Brush = Brushes.Transparent
        Public Stroke As Pen = Pens.Black

        Public Sub New(ByVal Points As List(Of PointLatLng), ByVal Name As String)
            Me.Points = Points
            Me.Name = Name
        End Sub
    End Class

    Public Class GMapMarker
        Public Position As PointLatLng
        Public Size As Size
        Public Offset As Point
        Public ToolTipText As String
        Public ToolTipMode As MarkerTooltipMode = MarkerTooltipMode.OnMouseOver
        ''' <summary>Where the marker's top-left corner is drawn, set by the control before OnRender.</summary>
        Public LocalPosition As Point
        ''' <summary>Set by the control from the last mouse position.</summary>
        Public IsMouseOver As Boolean

        Public Sub New(ByVal Position As PointLatLng)
            Me.Position = Position
        End Sub

        Public Overridable Sub OnRender(ByVal g As Graphics)
        End Sub

        Friend ReadOnly Property LocalArea As Rectangle
            Get
                Return New Rectangle(LocalPosition, Size)
            End Get
        End Property
    End Class

    Public Class GMapOverlay
        Public ReadOnly Id As String
        Public ReadOnly Markers As New ObservableCollection(Of GMapMarker)
        Public ReadOnly Polygons As New ObservableCollection(Of GMapPolygon)

        Public Sub New(ByVal Control As GMapControl, ByVal Id As String)
            Me.Id = Id
            AddHandler Markers.CollectionChanged, Sub() Control.Invalidate()
            AddHandler Polygons.CollectionChanged, Sub() Control.Invalidate()
        End Sub
    End Class

    Public Class GMapControl
        Inherits UserControl

        Private Const TileSize As Double = 256

        Public Event OnMapZoomChanged()

        Public ReadOnly Overlays As New ObservableCollection(Of GMapOverlay)
        ''' <summary>
        ''' Bearing, GrayScaleMode, NegativeMode, LevelsKeepInMemmory, RetryLoadTile,
        ''' ShowTileGridLines and RoutesEnabled are only stored in this stub and nothing here reads
        ''' them. In GMap.NET they rotate the map, recolour tiles, size the tile cache, retry tile
        ''' loads, draw tile borders and show routes.
        ''' </summary>
        Public Property Bearing As Single
        Public Property CanDragMap As Boolean = True
        Public Property GrayScaleMode As Boolean
        Public Property NegativeMode As Boolean
        Public Property LevelsKeepInMemmory As Integer
        Public Property RetryLoadTile As Integer
        Public Property MapType As MapType
        Public Property MarkersEnabled As Boolean = True
        Public Property PolygonsEnabled As Boolean = True
        Public Property RoutesEnabled As Boolean = True
        Public Property ShowTileGridLines As Boolean
        Public Property MinZoom As Integer = 2
        Public Property MaxZoom As Integer = 17
        Public Property MouseWheelZoomType As MouseWheelZoomType = MouseWheelZoomType.MousePositionWithoutCenter
        Public Property IgnoreMarkerOnMouseWheel As Boolean
        Public Property DragButton As MouseButtons = MouseButtons.Right

        Private _Position As PointLatLng
        Private _Zoom As Double = 2
        Private DragStart As Point
        Private Dragging As Boolean

        Public Sub New()
            DoubleBuffered = True
            BackColor = Color.FromArgb(222, 235, 247)
            AddHandler Overlays.CollectionChanged, Sub() Invalidate()
        End Sub

        Public Property Position As PointLatLng
            Get
                Return _Position
            End Get
            Set(ByVal value As PointLatLng)
                _Position = New PointLatLng(Math.Max(-85, Math.Min(85, value.Lat)), value.Lng)
                Invalidate()
            End Set
        End Property

        ''' <summary>Whole zoom levels within MinZoom..MaxZoom; OnMapZoomChanged is raised on a change.</summary>
        Public Property Zoom As Double
            Get
                Return _Zoom
            End Get
            Set(ByVal value As Double)
                Dim z As Double = Math.Max(MinZoom, Math.Min(MaxZoom, Math.Round(value)))
                If z = _Zoom Then Exit Property
                _Zoom = z
                Invalidate()
                RaiseEvent OnMapZoomChanged()
            End Set
        End Property

        Private ReadOnly Property WorldSize As Double
            Get
                Return TileSize * Math.Pow(2, _Zoom)
            End Get
        End Property

        ''' <summary>World pixels at the current zoom, or at the zoom given.</summary>
        Private Function ToWorld(ByVal p As PointLatLng, Optional ByVal AtZoom As Double = -1) As PointF
            Dim size As Double = If(AtZoom < 0, WorldSize, TileSize * Math.Pow(2, AtZoom))
            Dim s As Double = Math.Sin(p.Lat * Math.PI / 180)
            Return New PointF((p.Lng + 180) / 360 * size, (0.5 - Math.Log((1 + s) / (1 - s)) / (4 * Math.PI)) * size)
        End Function

        Private Function FromWorld(ByVal x As Double, ByVal y As Double) As PointLatLng
            Dim n As Double = Math.PI - 2 * Math.PI * y / WorldSize
            Return New PointLatLng(180 / Math.PI * Math.Atan(Math.Sinh(n)), x / WorldSize * 360 - 180)
        End Function

        Public Function FromLatLngToLocal(ByVal p As PointLatLng) As Point
            Dim w As PointF = ToWorld(p), c As PointF = ToWorld(_Position)
            Return New Point(CInt(w.X - c.X + Width / 2), CInt(w.Y - c.Y + Height / 2))
        End Function

        Public Function FromLocalToLatLng(ByVal x As Integer, ByVal y As Integer) As PointLatLng
            Dim c As PointF = ToWorld(_Position)
            Return FromWorld(c.X + x - Width / 2, c.Y + y - Height / 2)
        End Function

        Public ReadOnly Property CurrentViewArea As RectLatLng
            Get
                Dim tl As PointLatLng = FromLocalToLatLng(0, 0), br As PointLatLng = FromLocalToLatLng(Width, Height)
                Return New RectLatLng(tl.Lat, tl.Lng, br.Lng - tl.Lng, tl.Lat - br.Lat)
            End Get
        End Property

        ''' <summary>Centres the rectangle and takes the largest zoom that shows it whole. A negative
        ''' height means the rectangle reaches north of Lat.</summary>
        Public Function SetZoomToFitRect(ByVal rect As RectLatLng) As Boolean
            Dim north As Double = Math.Max(rect.Lat, rect.Lat - rect.HeightLat), south As Double = Math.Min(rect.Lat, rect.Lat - rect.HeightLat)
            Dim west As Double = Math.Min(rect.Lng, rect.Lng + rect.WidthLng), east As Double = Math.Max(rect.Lng, rect.Lng + rect.WidthLng)
            Dim nw As PointF = ToWorld(New PointLatLng(north, west), 0), se As PointF = ToWorld(New PointLatLng(south, east), 0)
            Dim z As Integer = MaxZoom
            While z > MinZoom AndAlso ((se.X - nw.X) * Math.Pow(2, z) > Width OrElse (se.Y - nw.Y) * Math.Pow(2, z) > Height)
                z -= 1
            End While
            Zoom = z
            Position = FromWorld((nw.X + se.X) / 2 * Math.Pow(2, _Zoom), (nw.Y + se.Y) / 2 * Math.Pow(2, _Zoom))
            Return True
        End Function

        Public Function SetCurrentPositionByKeywords(ByVal keys As String) As GeoCoderStatusCode
            If String.IsNullOrWhiteSpace(keys) Then Return GeoCoderStatusCode.G_GEO_MISSING_QUERY
            Dim file As String = Path.Combine(Path.GetDirectoryName(GetType(GMapControl).Assembly.Location), "places.txt")
            For Each line As String In IO.File.ReadAllLines(file)
                Dim f As String() = line.Split(vbTab)
                If f.Length = 3 AndAlso f(0).Equals(keys.Trim, StringComparison.OrdinalIgnoreCase) Then
                    Position = New PointLatLng(Double.Parse(f(1), Globalization.CultureInfo.InvariantCulture), Double.Parse(f(2), Globalization.CultureInfo.InvariantCulture))
                    Return GeoCoderStatusCode.G_GEO_SUCCESS
                End If
            Next
            Return GeoCoderStatusCode.G_GEO_UNKNOWN_ADDRESS
        End Function

        Private Iterator Function AllMarkers() As IEnumerable(Of GMapMarker)
            For Each o As GMapOverlay In Overlays
                For Each m As GMapMarker In o.Markers
                    Yield m
                Next
            Next
        End Function

        Public ReadOnly Property IsMouseOverMarker As Boolean
            Get
                Return MarkersEnabled AndAlso AllMarkers.Any(Function(m) m.IsMouseOver)
            End Get
        End Property

        Private Sub UpdateMouseOver(ByVal p As Point)
            Dim changed As Boolean = False
            For Each m As GMapMarker In AllMarkers()
                m.LocalPosition = FromLatLngToLocal(m.Position) + New Size(m.Offset)
                Dim over As Boolean = m.LocalArea.Contains(p)
                If over <> m.IsMouseOver Then changed = True
                m.IsMouseOver = over
            Next
            If changed Then Invalidate()
        End Sub

        ''' <summary>The map takes the focus when the mouse enters it, so the wheel reaches it.</summary>
        Protected Overrides Sub OnMouseEnter(ByVal e As EventArgs)
            Focus()
            MyBase.OnMouseEnter(e)
        End Sub

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            UpdateMouseOver(e.Location)
            If CanDragMap AndAlso e.Button = DragButton Then
                Dragging = True
                DragStart = e.Location
            End If
            MyBase.OnMouseDown(e)
        End Sub

        Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
            UpdateMouseOver(e.Location)
            If Dragging Then
                Dim c As PointF = ToWorld(_Position)
                Position = FromWorld(c.X - (e.X - DragStart.X), c.Y - (e.Y - DragStart.Y))
                DragStart = e.Location
            End If
            MyBase.OnMouseMove(e)
        End Sub

        Protected Overrides Sub OnMouseLeave(ByVal e As EventArgs)
            UpdateMouseOver(New Point(-1, -1))
            MyBase.OnMouseLeave(e)
        End Sub

        Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
            If e.Button = DragButton Then Dragging = False
            ' Windows Forms lets the mouse go before it raises MouseUp; Mono still holds it there, so
            ' a click elsewhere while a MouseUp handler runs (the area's stations loading) was lost.
            Capture = False
            MyBase.OnMouseUp(e)
        End Sub

        Protected Overrides Sub OnMouseWheel(ByVal e As MouseEventArgs)
            If Not (IsMouseOverMarker AndAlso Not IgnoreMarkerOnMouseWheel) Then
                Dim before As PointLatLng = FromLocalToLatLng(e.X, e.Y)
                Zoom = _Zoom + Math.Sign(e.Delta)
                ' MousePositionAndCenter is handled here just like MousePositionWithoutCenter: the
                ' point under the mouse stays under the mouse. GMap.NET instead moves that point
                ' to the centre of the view.
                If MouseWheelZoomType <> MouseWheelZoomType.ViewCenter Then
                    ' The point under the mouse stays under the mouse.
                    Dim w As PointF = ToWorld(before), c As PointF = ToWorld(_Position)
                    Position = FromWorld(c.X + w.X - (c.X + e.X - Width / 2), c.Y + w.Y - (c.Y + e.Y - Height / 2))
                End If
            End If
            MyBase.OnMouseWheel(e)
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g As Graphics = e.Graphics
            g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
            Dim view As RectLatLng = CurrentViewArea
            Dim stepDeg As Double = Math.Max(0.001, Math.Pow(10, Math.Ceiling(Math.Log10(Math.Max(view.WidthLng, 0.001) / 10))))
            Using gridPen As New Pen(Color.FromArgb(180, 196, 214))
                For lng As Double = Math.Ceiling(view.Lng / stepDeg) * stepDeg To view.Lng + view.WidthLng Step stepDeg
                    Dim x As Integer = FromLatLngToLocal(New PointLatLng(_Position.Lat, lng)).X
                    g.DrawLine(gridPen, x, 0, x, Height)
                    g.DrawString(Math.Round(lng, 2).ToString, Font, Brushes.SlateGray, x + 2, Height - 16)
                Next
                For lat As Double = Math.Ceiling((view.Lat - view.HeightLat) / stepDeg) * stepDeg To view.Lat Step stepDeg
                    Dim y As Integer = FromLatLngToLocal(New PointLatLng(lat, _Position.Lng)).Y
                    g.DrawLine(gridPen, 0, y, Width, y)
                    g.DrawString(Math.Round(lat, 2).ToString, Font, Brushes.SlateGray, Width - 48, y + 2)
                Next
            End Using
            For Each o As GMapOverlay In Overlays
                If PolygonsEnabled Then
                    For Each poly As GMapPolygon In o.Polygons
                        Dim pts As Point() = poly.Points.Select(Function(p) FromLatLngToLocal(p)).ToArray
                        If pts.Length < 2 Then Continue For
                        g.FillPolygon(poly.Fill, pts)
                        g.DrawPolygon(poly.Stroke, pts)
                    Next
                End If
                If MarkersEnabled Then
                    For Each m As GMapMarker In o.Markers
                        m.LocalPosition = FromLatLngToLocal(m.Position) + New Size(m.Offset)
                        m.OnRender(g)
                    Next
                End If
            Next
            For Each m As GMapMarker In AllMarkers()
                ' A tooltip is drawn only in OnMouseOver mode and only while the mouse is over the
                ' marker. So a marker set to Always shows no tooltip in this stub, whereas
                ' GMap.NET keeps its tooltip shown.
                If m.IsMouseOver AndAlso m.ToolTipMode = MarkerTooltipMode.OnMouseOver AndAlso Not String.IsNullOrEmpty(m.ToolTipText) Then
                    Dim sz As SizeF = g.MeasureString(m.ToolTipText, Font)
                    Dim box As New RectangleF(m.LocalPosition.X + m.Size.Width, m.LocalPosition.Y, sz.Width + 6, sz.Height + 4)
                    g.FillRectangle(SystemBrushes.Info, box)
                    g.DrawRectangle(Pens.DimGray, box.X, box.Y, box.Width, box.Height)
                    g.DrawString(m.ToolTipText, Font, SystemBrushes.InfoText, box.X + 3, box.Y + 2)
                End If
            Next
        End Sub

        Protected Overrides Sub OnResize(ByVal e As EventArgs)
            MyBase.OnResize(e)
            Invalidate()
        End Sub

    End Class

End Namespace
