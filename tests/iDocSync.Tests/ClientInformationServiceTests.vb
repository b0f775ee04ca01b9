Public Class ClientInformationServiceTests

    ''' <summary>
    ''' Mono's WCF leaves a transaction scope on each thread that opens or closes a host or client, where
    ''' Npgsql in later tests would meet it: the calls run on a thread of their own.
    ''' </summary>
    <Fact>
    Public Sub TheClientsCallsAreAnsweredFromWhatWasSentBefore()
        Dim failure As Exception = Nothing
        Dim worker As New Threading.Thread(Sub()
                                               Try
                                                   CallEachOperation()
                                               Catch ex As Exception
                                                   failure = ex
                                               End Try
                                           End Sub)
        worker.Start()
        worker.Join()
        ' Join has returned, so failure holds whatever the worker stored. Capture(...).Throw keeps
        ' the worker's original stack trace, which a plain Throw failure would replace with this
        ' line.
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    Private Sub CallEachOperation()
        ' A listener bound to port 0 gets a free port from the system. The port is read and the
        ' listener stopped at once, so the service host can then bind that same port.
        Dim finder As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        finder.Start()
        Dim port As Integer = CType(finder.LocalEndpoint, Net.IPEndPoint).Port
        finder.Stop()
        Dim host As ServiceHost = New ClientInformationServiceStandIn().Open(port)
        ' Net.IPAddress.Loopback prints as the same loopback address the host listens on. Each
        ' client therefore reaches the endpoint named by its relative address, such as
        ' ServerInformationService.
        Dim address As Func(Of String, EndpointAddress) = Function(name) New EndpointAddress(String.Format("http://{0}:{1}/{2}", Net.IPAddress.Loopback, port, name))
        Try
            Dim servers As New ServerInformationServiceClient(New BasicHttpBinding(), address("ServerInformationService"))
            Dim workstations As New WorkstationDetailsServiceClient(New BasicHttpBinding(), address("WorkstationDetailsService"))
            Dim clients As New ClientInformationServiceClient(New BasicHttpBinding(), address("ClientInformationService"))

            Assert.Equal("Added", servers.AddOrUpdateServerInformation("key-1", "5.0", "Linux", "db", "15", "x64", "8 GB", "50 GB", "server", "::1"))
            Assert.Equal("Updated", servers.AddOrUpdateServerInformation("key-1", "5.1", "Linux", "db", "15", "x64", "8 GB", "40 GB", "server", "::1"))
            Assert.Equal("Added", workstations.AddOrUpdateWorkstationDetails("key-2", "x64", "5.1", True, "4 GB", "Linux", "user", "ws", "x64", "domain", "desk", "1024x768", "4.8", "5.1"))
            Assert.Equal("Updated", workstations.AddOrUpdateWorkstationDetails("key-2", "x64", "5.2", False, "4 GB", "Linux", "user", "ws", "x64", "domain", "desk", "1024x768", "4.8", "5.1"))
            ' Customer ids are shared between the server and workstation stores. key-1 got id 1 on
            ' its first server call, and the update kept it; key-2 got 2 from the workstation
            ' call; an unknown key falls back to TryGetValue's default of 0.
            Assert.Equal({1, 1, 2, 0}, {"key-1", "key-1", "key-2", "unknown"}.Select(Function(key) clients.GetCustomerIdFromCustomerKey(key)))

            ' All four save operations append to one list, so the ids run 1 to 4 across the
            ' different item types, in call order.
            Assert.Equal(1, clients.SaveiDocSyncHistory(New ApexProducts.iDocSyncHistoryEntity))
            Assert.Equal(2, clients.SaveHistoricalIndexSyncHistory(New ApexProducts.HistoricalIndexSyncHistoryEntity))
            Assert.Equal(3, clients.SaveDocumentAlertEmailHistory(New ApexProducts.DocumentAlertNotificationEntity))
            ' The test expects the call to replace notification with the one carried back in the
            ' response. That copy arrives as a newly deserialized object, so NotSame against sent
            ' holds, and NotNull shows something did come back.
            Dim sent As New IDocSyncNotificationEntity
            Dim notification As IDocSyncNotificationEntity = sent
            Assert.Equal(4, clients.SaveiDocExportNotification(notification))
            Assert.NotNull(notification)
            Assert.NotSame(sent, notification)
        Finally
            ' Closing in Finally frees the host and its port even when an assertion fails part
            ' way.
            host.Close()
        End Try
    End Sub

End Class
