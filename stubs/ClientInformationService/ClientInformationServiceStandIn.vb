' Stand-in for the client information service, whose server can't be had here: it implements the three
' contracts of src/ClientInformationServiceSSL/Reference.vb, keeps what it is sent and answers from it.
' The *Async members return a completed task (Mono's WCF answers those calls with the wrong wrapper).
' See README.md.
<ServiceBehavior(InstanceContextMode:=InstanceContextMode.Single)>
Public Class ClientInformationServiceStandIn
    Implements IClientInformationService, IServerInformationService, IWorkstationDetailsService

    Private ReadOnly customerIds As New Dictionary(Of String, Integer)
    Private ReadOnly serverDetails As New Dictionary(Of String, Object())
    Private ReadOnly workstationDetails As New Dictionary(Of String, Object())
    Private ReadOnly savedItems As New List(Of Object)

    ''' <summary>
    ''' Hosts the service on 127.0.0.1 at the port given, with the endpoints ClientInformationService,
    ''' ServerInformationService and WorkstationDetailsService.
    ''' </summary>
    Public Function Open(ByVal port As Integer) As ServiceHost
        Dim host As New ServiceHost(Me, New Uri(String.Format("http://127.0.0.1:{0}/", port)))
        host.AddServiceEndpoint(GetType(IClientInformationService), New BasicHttpBinding(), "ClientInformationService")
        host.AddServiceEndpoint(GetType(IServerInformationService), New BasicHttpBinding(), "ServerInformationService")
        host.AddServiceEndpoint(GetType(IWorkstationDetailsService), New BasicHttpBinding(), "WorkstationDetailsService")
        host.Open()
        Return host
    End Function

    ''' <summary>
    ''' Keeps the details under the customer key, giving a new key the next customer id; says whether
    ''' the key's details were added or updated.
    ''' </summary>
    Private Function AddOrUpdate(ByVal details As Dictionary(Of String, Object()), ByVal customerKey As String, ByVal values As Object()) As String
        If Not customerIds.ContainsKey(customerKey) Then
            customerIds.Add(customerKey, customerIds.Count + 1)
        End If
        Dim answer As String = If(details.ContainsKey(customerKey), "Updated", "Added")
        details(customerKey) = values
        Return answer
    End Function

    ''' <summary>
    ''' Keeps the item; its id is its place among all items saved.
    ''' </summary>
    Private Function Save(ByVal item As Object) As Integer
        savedItems.Add(item)
        Return savedItems.Count
    End Function

    Public Function GetCustomerIdFromCustomerKey(ByVal customerKey As String) As Integer Implements IClientInformationService.GetCustomerIdFromCustomerKey
        Dim id As Integer
        customerIds.TryGetValue(customerKey, id)
        Return id
    End Function

    Public Function GetCustomerIdFromCustomerKeyAsync(ByVal customerKey As String) As Task(Of Integer) Implements IClientInformationService.GetCustomerIdFromCustomerKeyAsync
        Return Task.FromResult(GetCustomerIdFromCustomerKey(customerKey))
    End Function

    Public Function SaveiDocSyncHistory(ByVal historyItem As iDocSyncHistoryEntity) As Integer Implements IClientInformationService.SaveiDocSyncHistory
        Return Save(historyItem)
    End Function

    Public Function SaveiDocSyncHistoryAsync(ByVal historyItem As iDocSyncHistoryEntity) As Task(Of Integer) Implements IClientInformationService.SaveiDocSyncHistoryAsync
        Return Task.FromResult(SaveiDocSyncHistory(historyItem))
    End Function

    Public Function SaveHistoricalIndexSyncHistory(ByVal historyItem As HistoricalIndexSyncHistoryEntity) As Integer Implements IClientInformationService.SaveHistoricalIndexSyncHistory
        Return Save(historyItem)
    End Function

    Public Function SaveHistoricalIndexSyncHistoryAsync(ByVal historyItem As HistoricalIndexSyncHistoryEntity) As Task(Of Integer) Implements IClientInformationService.SaveHistoricalIndexSyncHistoryAsync
        Return Task.FromResult(SaveHistoricalIndexSyncHistory(historyItem))
    End Function

    Public Function SaveDocumentAlertEmailHistory(ByVal historyItem As DocumentAlertNotificationEntity) As Integer Implements IClientInformationService.SaveDocumentAlertEmailHistory
        Return Save(historyItem)
    End Function

    Public Function SaveDocumentAlertEmailHistoryAsync(ByVal historyItem As DocumentAlertNotificationEntity) As Task(Of Integer) Implements IClientInformationService.SaveDocumentAlertEmailHistoryAsync
        Return Task.FromResult(SaveDocumentAlertEmailHistory(historyItem))
    End Function

    ''' <summary>
    ''' Keeps the notification and sends back its id with the notification as kept.
    ''' </summary>
    Public Function SaveiDocExportNotification(ByVal request As SaveiDocExportNotificationRequest) As SaveiDocExportNotificationResponse Implements IClientInformationService.SaveiDocExportNotification
        Return New SaveiDocExportNotificationResponse(Save(request.notification), request.notification)
    End Function

    Public Function SaveiDocExportNotificationAsync(ByVal request As SaveiDocExportNotificationRequest) As Task(Of SaveiDocExportNotificationResponse) Implements IClientInformationService.SaveiDocExportNotificationAsync
        Return Task.FromResult(SaveiDocExportNotification(request))
    End Function

    Public Function AddOrUpdateServerInformation(ByVal customerKey As String, ByVal docuProServerVersion As String, ByVal operatingSystem As String, ByVal sqlServerName As String, ByVal sqlServerVersion As String, ByVal cpu As String, ByVal memory As String, ByVal freeDiskSpace As String, ByVal serverName As String, ByVal serverIPAddress As String) As String Implements IServerInformationService.AddOrUpdateServerInformation
        Return AddOrUpdate(serverDetails, customerKey, {docuProServerVersion, operatingSystem, sqlServerName, sqlServerVersion, cpu, memory, freeDiskSpace, serverName, serverIPAddress})
    End Function

    Public Function AddOrUpdateServerInformationAsync(ByVal customerKey As String, ByVal docuProServerVersion As String, ByVal operatingSystem As String, ByVal sqlServerName As String, ByVal sqlServerVersion As String, ByVal cpu As String, ByVal memory As String, ByVal freeDiskSpace As String, ByVal serverName As String, ByVal serverIPAddress As String) As Task(Of String) Implements IServerInformationService.AddOrUpdateServerInformationAsync
        Return Task.FromResult(AddOrUpdateServerInformation(customerKey, docuProServerVersion, operatingSystem, sqlServerName, sqlServerVersion, cpu, memory, freeDiskSpace, serverName, serverIPAddress))
    End Function

    Public Function AddOrUpdateWorkstationDetails(ByVal customerKey As String, ByVal cpu As String, ByVal clientSoftwareVersion As String, ByVal isInternetConnected As Boolean, ByVal memory As String, ByVal operatingSystem As String, ByVal windowsUser As String, ByVal workstationName As String, ByVal cpuArchitecture As String, ByVal domain As String, ByVal computerDescription As String, ByVal screenResolution As String, ByVal maxDotNetVersion As String, ByVal shellVersion As String) As String Implements IWorkstationDetailsService.AddOrUpdateWorkstationDetails
        Return AddOrUpdate(workstationDetails, customerKey, {cpu, clientSoftwareVersion, isInternetConnected, memory, operatingSystem, windowsUser, workstationName, cpuArchitecture, domain, computerDescription, screenResolution, maxDotNetVersion, shellVersion})
    End Function

    Public Function AddOrUpdateWorkstationDetailsAsync(ByVal customerKey As String, ByVal cpu As String, ByVal clientSoftwareVersion As String, ByVal isInternetConnected As Boolean, ByVal memory As String, ByVal operatingSystem As String, ByVal windowsUser As String, ByVal workstationName As String, ByVal cpuArchitecture As String, ByVal domain As String, ByVal computerDescription As String, ByVal screenResolution As String, ByVal maxDotNetVersion As String, ByVal shellVersion As String) As Task(Of String) Implements IWorkstationDetailsService.AddOrUpdateWorkstationDetailsAsync
        Return Task.FromResult(AddOrUpdateWorkstationDetails(customerKey, cpu, clientSoftwareVersion, isInternetConnected, memory, operatingSystem, windowsUser, workstationName, cpuArchitecture, domain, computerDescription, screenResolution, maxDotNetVersion, shellVersion))
    End Function

End Class
