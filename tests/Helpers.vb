Imports System.Reflection
Imports System.Threading
Imports GMap.NET
Imports WRDB.DataWeb
Imports WRDB.Project

''' <summary>
''' Drives the dialogs as the program joins them: one UI thread for every test, the stand-in data
''' server on the port the test config names, a fresh sample project, and an answerer for modal
''' windows (message boxes, input boxes, frmMapping) so that none is left open.
''' </summary>
Public Module Helpers

    Public Const ServerPort As Integer = 18761
    Private ReadOnly Work As New Concurrent.BlockingCollection(Of Action)
    Private ReadOnly Started As New Lazy(Of Boolean)(Function() StartAll())

    Private Function StartAll() As Boolean
        Global.Program.Start(ServerPort)
        ' The runner does not read this assembly's config file for the library's settings: its
        ' service addresses are copied from there.
        Dim cfg = Configuration.ConfigurationManager.OpenMappedExeConfiguration(New Configuration.ExeConfigurationFileMap With {.ExeConfigFilename = GetType(Helpers).Assembly.Location & ".config"}, Configuration.ConfigurationUserLevel.None)
        For Each s As Configuration.SettingElement In CType(cfg.GetSection("applicationSettings/WRDB.Download.My.MySettings"), Configuration.ClientSettingsSection).Settings
            WRDB.Download.My.MySettings.Default(s.Name) = s.Value.ValueXml.InnerText
        Next
        clsProject.TempPath = Path.Combine(Path.GetTempPath, "WRDBTests" & Process.GetCurrentProcess.Id)
        Dim t As New Thread(Sub()
                                For Each a As Action In Work.GetConsumingEnumerable
                                    a()
                                Next
                            End Sub) With {.IsBackground = True}
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        Return True
    End Function

    ''' <summary>Runs the test body on the UI thread and rethrows what it throws.</summary>
    Public Sub RunUI(ByVal Body As Action)
        If Not Started.Value Then Exit Sub
        Dim failure As Exception = Nothing
        Using done As New ManualResetEventSlim
            Work.Add(Sub()
                         Try
                             Messages.Clear()
                             ModalAnswer = Nothing
                             AnswerModals(Body)
                             If Messages.Count > 0 Then Throw New Exception("Message shown: " & String.Join(" | ", Messages))
                         Catch ex As Exception
                             failure = ex
                         Finally
                             For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
                                 f.Dispose()
                             Next
                             done.Set()
                         End Try
                     End Sub)
            done.Wait()
        End Using
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub

    ''' <summary>A new sample project (the example's database) and ini file in a new folder.</summary>
    Public Function NewProject(ByRef Ini As clsWRDBIniFile, Optional ByVal Name As String = "Sample") As clsProject
        Dim folder As String = Path.Combine(Path.GetTempPath, "WRDBTest" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(folder)
        Example.Program.CreateSampleDatabase(Path.Combine(folder, "Sample.db"))
        Ini = New clsWRDBIniFile(Path.Combine(folder, "WRDB.ini"))
        Return New clsProject(Name, Path.Combine(folder, "Sample.db"))
    End Function

    ''' <summary>Answers the modal forms other than message boxes while a test runs; it must close them.</summary>
    Public ModalAnswer As Action(Of Form)
    Private ReadOnly Messages As New List(Of String)

    ''' <summary>The texts of the message boxes shown (and closed) so far in this test.</summary>
    Public Function TakeMessages() As List(Of String)
        Dim lst As New List(Of String)(Messages)
        Messages.Clear()
        Return lst
    End Function

    ''' <summary>While Body runs, each message box is recorded and closed, and other modal forms go to ModalAnswer.</summary>
    Private Sub AnswerModals(ByVal Body As Action)
        Dim known As New HashSet(Of Form)
        Dim timer As New Windows.Forms.Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
                                       If known.Contains(f) OrElse Not f.Visible OrElse Not f.Modal Then Continue For
                                       known.Add(f)
                                       If f.GetType.Name = "MessageBoxForm" OrElse ModalAnswer Is Nothing Then
                                           Messages.Add(String.Join(" ", f.GetType.GetFields(BindingFlags.NonPublic Or BindingFlags.Instance).Where(Function(x) x.FieldType Is GetType(String)).Select(Function(x) x.GetValue(f))))
                                           f.Close()
                                       Else
                                           Dim answer As Action(Of Form) = ModalAnswer
                                           f.BeginInvoke(Sub() answer(f))
                                       End If
                                   Next
                               End Sub
        timer.Start()
        Try
            Body()
        Finally
            timer.Dispose()
        End Try
    End Sub

    ''' <summary>The dialog shown on a new sample project, with the source and dates chosen.</summary>
    Public Function OpenDialog(ByVal Source As Integer, ByVal StartDate As Date, ByVal EndDate As Date, Optional ByRef Project As clsProject = Nothing, Optional ByRef Ini As clsWRDBIniFile = Nothing) As frmDownload
        Project = NewProject(Ini)
        Dim frm As New frmDownload(Ini, Project)
        frm.Show()
        Application.DoEvents()
        frm.lstDataSource.SelectedIndex = Source
        frm.dtEnd.Value = EndDate
        frm.dtStart.Value = StartDate
        frm.Map.Position = New PointLatLng(33.78, -84.4)
        frm.Map.Zoom = 9
        Application.DoEvents()
        Return frm
    End Function

    Private Sub Mouse(ByVal Map As Control, ByVal Method As String, ByVal Button As MouseButtons, ByVal p As Point)
        GetType(Control).GetMethod(Method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Map, {New MouseEventArgs(Button, 1, p.X, p.Y, 0)})
    End Sub

    ''' <summary>Set Area of Interest (on the Setup tab), then a left-button drag on the map from one corner to the other.</summary>
    Public Sub DragArea(ByVal frm As frmDownload, ByVal North As Double, ByVal West As Double, ByVal South As Double, ByVal East As Double)
        frm.tabSelect.SelectedIndex = 0
        frm.btnSetAOI.PerformClick()
        Dim p1 As Point = frm.Map.FromLatLngToLocal(New PointLatLng(North, West)), p2 As Point = frm.Map.FromLatLngToLocal(New PointLatLng(South, East))
        Mouse(frm.Map, "OnMouseDown", MouseButtons.Left, p1)
        Mouse(frm.Map, "OnMouseMove", MouseButtons.Left, New Point((p1.X + p2.X) \ 2, (p1.Y + p2.Y) \ 2))
        Mouse(frm.Map, "OnMouseMove", MouseButtons.Left, p2)
        Mouse(frm.Map, "OnMouseUp", MouseButtons.Left, p2)
        Application.DoEvents()
    End Sub

    ''' <summary>A click with the left button on the map at the point (mouse moved there first).</summary>
    Public Sub ClickMap(ByVal frm As frmDownload, ByVal p As PointLatLng)
        Dim pt As Point = frm.Map.FromLatLngToLocal(p) - New Size(0, 4)
        Mouse(frm.Map, "OnMouseMove", MouseButtons.None, pt)
        Mouse(frm.Map, "OnMouseClick", MouseButtons.Left, pt)
        Application.DoEvents()
    End Sub

    Public Function Provider(ByVal frm As frmDownload) As clsWebProvider
        Return GetType(frmDownload).GetField("WebProvider", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(frm)
    End Function

    ''' <summary>
    ''' Presses Import and answers the mapping dialog as a user: the downloaded codes in Map get the
    ''' project's code (from the Convert To list) and multiplier, then Select All on both tabs and OK.
    ''' </summary>
    Public Sub Import(ByVal frm As frmDownload, Optional ByVal Map As Dictionary(Of String, String) = Nothing, Optional ByVal Multipliers As Dictionary(Of String, Single) = Nothing)
        ModalAnswer = Sub(f)
                          Dim m As frmMapping = f
                          For Each dg As DataGridView In {m.dgStations, m.dgParameters}
                              Dim items = CType(dg.Columns(4), DataGridViewComboBoxColumn).Items.Cast(Of String)
                              For Each dr As DataRow In CType(dg.DataSource, DataTable).Rows
                                  If Map IsNot Nothing AndAlso Map.ContainsKey(dr(1)) Then dr(0) = True : dr(4) = items.First(Function(i) i.StartsWith(Map(dr(1)) & " - "))
                                  If Multipliers IsNot Nothing AndAlso Multipliers.ContainsKey(dr(1)) Then dr(5) = Multipliers(dr(1))
                              Next
                          Next
                          m.btnSelectAllSta.PerformClick()
                          m.TabControl1.SelectedIndex = 1
                          m.btnSelectAllPCode.PerformClick()
                          m.OK_Button.PerformClick()
                      End Sub
        frm.btnOK.PerformClick()
        ModalAnswer = Nothing
    End Sub

    ''' <summary>The fields of the import file's rows whose first field is ID and third PCode.</summary>
    Public Function DataRows(ByVal ID As String, ByVal PCode As String) As List(Of String())
        Return ImportRows("Data.txt").Select(Function(r) r.Split(vbTab)).Where(Function(f) f(0) = ID AndAlso f(2) = PCode).ToList
    End Function

    ''' <summary>The rows of an import file, header left out.</summary>
    Public Function ImportRows(ByVal FileName As String) As List(Of String)
        Return File.ReadAllLines(Path.Combine(clsProject.TempPath, FileName)).Skip(1).ToList
    End Function

    Public Function Texts(ByVal lv As ListView) As List(Of String)
        Return lv.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToList
    End Function

End Module
