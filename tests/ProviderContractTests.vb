Imports System.Net
Imports System.Net.Sockets
Imports System.Reflection
Imports WRDB.DataWeb
Imports WRDB.Project

''' <summary>The worker-thread contract between frmDownload and its web provider.</summary>
Public Class ProviderContractTests

    ''' <summary>The dialog on the data source, its provider replaced by Provider.</summary>
    Private Function DialogOn(ByVal Source As Integer, ByVal Provider As clsWebProvider) As frmDownload
        Dim frm = OpenDialog(Source, #1/1/2020#, #12/31/2020#)
        ' The private WebProvider field is replaced after the dialog is built, so its requests go
        ' to the given provider; Provider(frm) reads the same field back.
        GetType(frmDownload).GetField("WebProvider", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(frm, Provider)
        Return frm
    End Function

    <Fact>
    Public Sub WorkerExceptionReachesTheDialog()
        RunUI(Sub()
                  ' Nothing listens on the port: the request fails on the worker thread.
                  Dim l As New TcpListener(IPAddress.Loopback, 0)
                  ' Binding to port 0 lets the system pick a free port; stopping the listener at
                  ' once leaves a port that refuses connections.
                  l.Start()
                  Dim port As Integer = CType(l.LocalEndpoint, IPEndPoint).Port
                  l.Stop()
                  Dim address As String = String.Format("http://localhost:{0}/", port)
                  Dim frm = DialogOn(0, New clsWQXProvider(clsWebProvider.enumProviderType.STORET, "", "", address, address))
                  ' Choosing the area starts the station request; its failure must surface as
                  ' exactly one message box, recorded and closed by the modal answerer.
                  DragArea(frm, 33.95, -84.6, 33.6, -84.1)
                  Dim shown = TakeMessages()
                  Assert.Single(shown)
                  Assert.Contains("Unable to connect to database server", shown(0))
                  ' The provider keeps the failure in LastException, and no station is listed.
                  Assert.NotNull(Provider(frm).LastException)
                  Assert.Empty(frm.lvStations.Items)
              End Sub)
    End Sub

    <Fact>
    Public Sub CancelStopsTheRunningRequest()
        RunUI(Sub()
                  ' The listener takes the connection and never answers.
                  Dim silent As New TcpListener(IPAddress.Loopback, 0)
                  silent.Start()
                  Try
                      ' The Finally block stops the listener even when an assertion fails.
                      Dim address As String = String.Format("http://localhost:{0}/", CType(silent.LocalEndpoint, IPEndPoint).Port)
                      Dim frm = DialogOn(0, New clsWQXProvider(clsWebProvider.enumProviderType.STORET, "", "", address, address))
                      ' The Forms timer ticks on the UI thread, so the click can only happen while
                      ' the dialog pumps messages during its wait.
                      Dim cancelSoon = Sub()
                                           Dim clickCancel As New Windows.Forms.Timer With {.Interval = 1500}
                                           AddHandler clickCancel.Tick, Sub()
                                                                            ' Stopping first makes the tick fire once, even
                                                                            ' though the handler blocks.
                                                                            clickCancel.Stop()
                                                                            ' OnLinkClicked is protected, so it is invoked by
                                                                            ' reflection to raise LinkClicked as a user click
                                                                            ' would.
                                                                            GetType(LinkLabel).GetMethod("OnLinkClicked", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm.lnkCancel, {New LinkLabelLinkClickedEventArgs(Nothing)})
                                                                            ' The aborted worker ends before the dialog's loop looks at it again.
                                                                            Threading.Thread.Sleep(500)
                                                                        End Sub
                                           clickCancel.Start()
                                       End Sub
                      cancelSoon()
                      Dim watch = Stopwatch.StartNew
                      DragArea(frm, 33.95, -84.6, 33.6, -84.1)
                      ' Uncancelled, the request would wait for the 100 s time-out.
                      Assert.InRange(watch.Elapsed.TotalSeconds, 1, 15)
                      ' A cancel is not a failure: no exception is kept and no station is listed.
                      Assert.Null(Provider(frm).LastException)
                      Assert.Empty(frm.lvStations.Items)

                      ' Import cancelled: NWIS daily values whose values service never answers.
                      frm.Dispose()
                      ' The site service keeps its configured address, so the area still yields
                      ' stations and parameters; only the values service points at the silent
                      ' listener.
                      frm = DialogOn(2, New clsNWISProvider("dv", "", "", WRDB.Download.My.Settings.WRDBDownload_NWISSite_SiteService, address))
                      DragArea(frm, 33.95, -84.6, 33.6, -84.1)
                      frm.tabSelect.SelectedTab = frm.TabPageParameters
                      Assert.NotEmpty(frm.lvParameters.CheckedItems)
                      ' Removing the import file first lets its absence afterwards show that the
                      ' cancelled import wrote nothing.
                      File.Delete(Path.Combine(clsProject.TempPath, "Data.txt"))
                      cancelSoon()
                      watch.Restart()
                      frm.btnOK.PerformClick()
                      Assert.InRange(watch.Elapsed.TotalSeconds, 1, 15)
                      ' A cancelled import shows no message and does not close the dialog with OK.
                      Assert.Empty(TakeMessages)
                      Assert.NotEqual(DialogResult.OK, frm.DialogResult)
                      Assert.False(File.Exists(Path.Combine(clsProject.TempPath, "Data.txt")))
                  Finally
                      silent.Stop()
                  End Try
              End Sub)
    End Sub

End Class
