Option Strict On
Option Explicit On


Namespace ClientInformationServiceSSL
    
    ''' <summary>
    ''' Request body for the export-notification call. The wrapper name and namespace form the outer
    ''' element the service expects, so they must stay in step with the service side.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="SaveiDocExportNotification", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class SaveiDocExportNotificationRequest
        
        ''' <summary>
        ''' Order 0 puts the notification first inside the wrapper. It is the request's only body
        ''' member.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=0)>  _
        Public notification As DocuPro.Common.Entities.IDocSyncNotificationEntity
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal notification As DocuPro.Common.Entities.IDocSyncNotificationEntity)
            MyBase.New
            Me.notification = notification
        End Sub
    End Class
    
    ''' <summary>
    ''' The reply carries both the integer result and the notification, so the service can send back
    ''' a changed notification alongside its result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="SaveiDocExportNotificationResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class SaveiDocExportNotificationResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=0)>  _
        Public SaveiDocExportNotificationResult As Integer
        
        ''' <summary>
        ''' Order 1 places the notification after the result. Changing either order changes the
        ''' element sequence the reply is read in.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=1)>  _
        Public notification As DocuPro.Common.Entities.IDocSyncNotificationEntity
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal SaveiDocExportNotificationResult As Integer, ByVal notification As DocuPro.Common.Entities.IDocSyncNotificationEntity)
            MyBase.New
            Me.SaveiDocExportNotificationResult = SaveiDocExportNotificationResult
            Me.notification = notification
        End Sub
    End Class
    
    ''' <summary>
    ''' Client for customer lookup and history saving. Every call goes through the channel held by
    ''' ClientBase. Once that channel faults, further calls on the same instance fail, so a new
    ''' client is needed.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class ClientInformationServiceClient
        Inherits System.ServiceModel.ClientBase(Of iDocSync.ClientInformationServiceSSL.IClientInformationService)
        Implements iDocSync.ClientInformationServiceSSL.IClientInformationService
        
        ''' <summary>
        ''' Takes its endpoint from configuration. This form fails when more than one endpoint is
        ''' configured for the contract.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' remoteAddress replaces the address of the named endpoint configuration while keeping its
        ''' binding and other settings.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Binding and address come from code, so no endpoint configuration entry is read.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        Public Function GetCustomerIdFromCustomerKey(ByVal customerKey As String) As Integer Implements iDocSync.ClientInformationServiceSSL.IClientInformationService.GetCustomerIdFromCustomerKey
            Return MyBase.Channel.GetCustomerIdFromCustomerKey(customerKey)
        End Function
        
        ''' <summary>
        ''' The async forms share the Action of the synchronous ones, so both reach the same service
        ''' operation.
        ''' </summary>
        Public Function GetCustomerIdFromCustomerKeyAsync(ByVal customerKey As String) As System.Threading.Tasks.Task(Of Integer) Implements iDocSync.ClientInformationServiceSSL.IClientInformationService.GetCustomerIdFromCustomerKeyAsync
            Return MyBase.Channel.GetCustomerIdFromCustomerKeyAsync(customerKey)
        End Function
        
        Public Function SaveiDocSyncHistory(ByVal historyItem As DocuPro.Common.Entities.ApexProducts.iDocSyncHistoryEntity) As Integer Implements iDocSync.ClientInformationServiceSSL.IClientInformationService.SaveiDocSyncHistory
            Return MyBase.Channel.SaveiDocSyncHistory(historyItem)
        End Function
        
        Public Function SaveiDocSyncHistoryAsync(ByVal historyItem As DocuPro.Common.Entities.ApexProducts.iDocSyncHistoryEntity) As System.Threading.Tasks.Task(Of Integer) Implements iDocSync.ClientInformationServiceSSL.IClientInformationService.SaveiDocSyncHistoryAsync
            Return MyBase.Channel.SaveiDocSyncHistoryAsync(historyItem)
        End Function
        
        Public Function SaveHistoricalIndexSyncHistory(ByVal historyItem As DocuPro.Common.Entities.ApexProducts.HistoricalIndexSyncHistoryEntity) As Integer Implements iDocSync.ClientInformationServiceSSL.IClientInformationService.SaveHistoricalIndexSyncHistory
            Return MyBase.Channel.SaveHistoricalIndexSyncHistory(historyItem)
        End Function
        
        Public Function SaveHistoricalIndexSyncHistoryAsync(ByVal historyItem As DocuPro.Common.Entities.ApexProducts.HistoricalIndexSyncHistoryEntity) As System.Threading.Tasks.Task(Of Integer) Implements iDocSync.ClientInformationServiceSSL.IClientInformationService.SaveHistoricalIndexSyncHistoryAsync
            Return MyBase.Channel.SaveHistoricalIndexSyncHistoryAsync(historyItem)
        End Function
        
        Public Function SaveDocumentAlertEmailHistory(ByVal historyItem As DocuPro.Common.Entities.ApexProducts.DocumentAlertNotificationEntity) As Integer Implements iDocSync.ClientInformationServiceSSL.IClientInformationService.SaveDocumentAlertEmailHistory
            Return MyBase.Channel.SaveDocumentAlertEmailHistory(historyItem)
        End Function
        
        Public Function SaveDocumentAlertEmailHistoryAsync(ByVal historyItem As DocuPro.Common.Entities.ApexProducts.DocumentAlertNotificationEntity) As System.Threading.Tasks.Task(Of Integer) Implements iDocSync.ClientInformationServiceSSL.IClientInformationService.SaveDocumentAlertEmailHistoryAsync
            Return MyBase.Channel.SaveDocumentAlertEmailHistoryAsync(historyItem)
        End Function
        
        ''' <summary>
        ''' Hidden from normal IntelliSense. Callers use the ByRef SaveiDocExportNotification below,
        ''' which builds the request and unwraps the reply.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function ClientInformationServiceSSL_IClientInformationService_SaveiDocExportNotification(ByVal request As iDocSync.ClientInformationServiceSSL.SaveiDocExportNotificationRequest) As iDocSync.ClientInformationServiceSSL.SaveiDocExportNotificationResponse Implements iDocSync.ClientInformationServiceSSL.IClientInformationService.SaveiDocExportNotification
            Return MyBase.Channel.SaveiDocExportNotification(request)
        End Function
        
        ''' <summary>
        ''' ByRef: after the call, the caller's variable holds the notification returned in the
        ''' reply, not the one passed in.
        ''' </summary>
        Public Function SaveiDocExportNotification(ByRef notification As DocuPro.Common.Entities.IDocSyncNotificationEntity) As Integer
            Dim inValue As iDocSync.ClientInformationServiceSSL.SaveiDocExportNotificationRequest = New iDocSync.ClientInformationServiceSSL.SaveiDocExportNotificationRequest()
            inValue.notification = notification
            ' The cast is needed because the interface member is implemented under a different
            ' name. Without it, this name resolves only to this ByRef overload, which takes no
            ' request object.
            Dim retVal As iDocSync.ClientInformationServiceSSL.SaveiDocExportNotificationResponse = CType(Me,iDocSync.ClientInformationServiceSSL.IClientInformationService).SaveiDocExportNotification(inValue)
            ' Overwrites the caller's reference with whatever the reply holds, including Nothing.
            notification = retVal.notification
            Return retVal.SaveiDocExportNotificationResult
        End Function
        
        ''' <summary>
        ''' No unwrapping here. The caller builds the request and reads both the result and the
        ''' notification from the response.
        ''' </summary>
        Public Function SaveiDocExportNotificationAsync(ByVal request As iDocSync.ClientInformationServiceSSL.SaveiDocExportNotificationRequest) As System.Threading.Tasks.Task(Of iDocSync.ClientInformationServiceSSL.SaveiDocExportNotificationResponse) Implements iDocSync.ClientInformationServiceSSL.IClientInformationService.SaveiDocExportNotificationAsync
            Return MyBase.Channel.SaveiDocExportNotificationAsync(request)
        End Function
    End Class
    
    ''' <summary>
    ''' Sends server details keyed by customer key. Every value travels as a string, so formatting
    ''' such as units for memory and free disk space is left to the caller.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class ServerInformationServiceClient
        Inherits System.ServiceModel.ClientBase(Of iDocSync.ClientInformationServiceSSL.IServerInformationService)
        Implements iDocSync.ClientInformationServiceSSL.IServerInformationService
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Parameter names and their order make up the message body. They must stay aligned with
        ''' the service operation, and adding, removing or renaming one breaks the call.
        ''' </summary>
        Public Function AddOrUpdateServerInformation(ByVal customerKey As String, ByVal docuProServerVersion As String, ByVal operatingSystem As String, ByVal sqlServerName As String, ByVal sqlServerVersion As String, ByVal cpu As String, ByVal memory As String, ByVal freeDiskSpace As String, ByVal serverName As String, ByVal serverIPAddress As String) As String Implements iDocSync.ClientInformationServiceSSL.IServerInformationService.AddOrUpdateServerInformation
            Return MyBase.Channel.AddOrUpdateServerInformation(customerKey, docuProServerVersion, operatingSystem, sqlServerName, sqlServerVersion, cpu, memory, freeDiskSpace, serverName, serverIPAddress)
        End Function
        
        Public Function AddOrUpdateServerInformationAsync(ByVal customerKey As String, ByVal docuProServerVersion As String, ByVal operatingSystem As String, ByVal sqlServerName As String, ByVal sqlServerVersion As String, ByVal cpu As String, ByVal memory As String, ByVal freeDiskSpace As String, ByVal serverName As String, ByVal serverIPAddress As String) As System.Threading.Tasks.Task(Of String) Implements iDocSync.ClientInformationServiceSSL.IServerInformationService.AddOrUpdateServerInformationAsync
            Return MyBase.Channel.AddOrUpdateServerInformationAsync(customerKey, docuProServerVersion, operatingSystem, sqlServerName, sqlServerVersion, cpu, memory, freeDiskSpace, serverName, serverIPAddress)
        End Function
    End Class
    
    ''' <summary>
    ''' Sends workstation details keyed by customer key. isInternetConnected is the only value that
    ''' is not a string.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class WorkstationDetailsServiceClient
        Inherits System.ServiceModel.ClientBase(Of iDocSync.ClientInformationServiceSSL.IWorkstationDetailsService)
        Implements iDocSync.ClientInformationServiceSSL.IWorkstationDetailsService
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Same alignment rule as AddOrUpdateServerInformation: the fourteen parameters must match
        ''' the service operation in name and order.
        ''' </summary>
        Public Function AddOrUpdateWorkstationDetails(ByVal customerKey As String, ByVal cpu As String, ByVal clientSoftwareVersion As String, ByVal isInternetConnected As Boolean, ByVal memory As String, ByVal operatingSystem As String, ByVal windowsUser As String, ByVal workstationName As String, ByVal cpuArchitecture As String, ByVal domain As String, ByVal computerDescription As String, ByVal screenResolution As String, ByVal maxDotNetVersion As String, ByVal shellVersion As String) As String Implements iDocSync.ClientInformationServiceSSL.IWorkstationDetailsService.AddOrUpdateWorkstationDetails
            Return MyBase.Channel.AddOrUpdateWorkstationDetails(customerKey, cpu, clientSoftwareVersion, isInternetConnected, memory, operatingSystem, windowsUser, workstationName, cpuArchitecture, domain, computerDescription, screenResolution, maxDotNetVersion, shellVersion)
        End Function
        
        Public Function AddOrUpdateWorkstationDetailsAsync(ByVal customerKey As String, ByVal cpu As String, ByVal clientSoftwareVersion As String, ByVal isInternetConnected As Boolean, ByVal memory As String, ByVal operatingSystem As String, ByVal windowsUser As String, ByVal workstationName As String, ByVal cpuArchitecture As String, ByVal domain As String, ByVal computerDescription As String, ByVal screenResolution As String, ByVal maxDotNetVersion As String, ByVal shellVersion As String) As System.Threading.Tasks.Task(Of String) Implements iDocSync.ClientInformationServiceSSL.IWorkstationDetailsService.AddOrUpdateWorkstationDetailsAsync
            Return MyBase.Channel.AddOrUpdateWorkstationDetailsAsync(customerKey, cpu, clientSoftwareVersion, isInternetConnected, memory, operatingSystem, windowsUser, workstationName, cpuArchitecture, domain, computerDescription, screenResolution, maxDotNetVersion, shellVersion)
        End Function
    End Class
    
    ''' <summary>
    ''' ConfigurationName is the contract name that endpoint entries in configuration refer to.
    ''' Renaming it here leaves those entries unmatched.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="ClientInformationServiceSSL.IClientInformationService")>  _
    Public Interface IClientInformationService
        
        ''' <summary>
        ''' Action and ReplyAction route the message to the service operation. They must equal the
        ''' server's values, or the service cannot dispatch the call.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IClientInformationService/GetCustomerIdFromCustomerKey", ReplyAction:="http://tempuri.org/IClientInformationService/GetCustomerIdFromCustomerKeyResponse")>  _
        Function GetCustomerIdFromCustomerKey(ByVal customerKey As String) As Integer
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IClientInformationService/GetCustomerIdFromCustomerKey", ReplyAction:="http://tempuri.org/IClientInformationService/GetCustomerIdFromCustomerKeyResponse")>  _
        Function GetCustomerIdFromCustomerKeyAsync(ByVal customerKey As String) As System.Threading.Tasks.Task(Of Integer)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IClientInformationService/SaveiDocSyncHistory", ReplyAction:="http://tempuri.org/IClientInformationService/SaveiDocSyncHistoryResponse")>  _
        Function SaveiDocSyncHistory(ByVal historyItem As DocuPro.Common.Entities.ApexProducts.iDocSyncHistoryEntity) As Integer
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IClientInformationService/SaveiDocSyncHistory", ReplyAction:="http://tempuri.org/IClientInformationService/SaveiDocSyncHistoryResponse")>  _
        Function SaveiDocSyncHistoryAsync(ByVal historyItem As DocuPro.Common.Entities.ApexProducts.iDocSyncHistoryEntity) As System.Threading.Tasks.Task(Of Integer)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IClientInformationService/SaveHistoricalIndexSyncHistory", ReplyAction:="http://tempuri.org/IClientInformationService/SaveHistoricalIndexSyncHistoryResponse")>  _
        Function SaveHistoricalIndexSyncHistory(ByVal historyItem As DocuPro.Common.Entities.ApexProducts.HistoricalIndexSyncHistoryEntity) As Integer
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IClientInformationService/SaveHistoricalIndexSyncHistory", ReplyAction:="http://tempuri.org/IClientInformationService/SaveHistoricalIndexSyncHistoryResponse")>  _
        Function SaveHistoricalIndexSyncHistoryAsync(ByVal historyItem As DocuPro.Common.Entities.ApexProducts.HistoricalIndexSyncHistoryEntity) As System.Threading.Tasks.Task(Of Integer)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IClientInformationService/SaveDocumentAlertEmailHistory", ReplyAction:="http://tempuri.org/IClientInformationService/SaveDocumentAlertEmailHistoryResponse")>  _
        Function SaveDocumentAlertEmailHistory(ByVal historyItem As DocuPro.Common.Entities.ApexProducts.DocumentAlertNotificationEntity) As Integer
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IClientInformationService/SaveDocumentAlertEmailHistory", ReplyAction:="http://tempuri.org/IClientInformationService/SaveDocumentAlertEmailHistoryResponse")>  _
        Function SaveDocumentAlertEmailHistoryAsync(ByVal historyItem As DocuPro.Common.Entities.ApexProducts.DocumentAlertNotificationEntity) As System.Threading.Tasks.Task(Of Integer)
        
        ''' <summary>
        ''' Takes and returns whole message-contract objects instead of plain parameters, because
        ''' the notification travels in both directions.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IClientInformationService/SaveiDocExportNotification", ReplyAction:="http://tempuri.org/IClientInformationService/SaveiDocExportNotificationResponse")>  _
        Function SaveiDocExportNotification(ByVal request As iDocSync.ClientInformationServiceSSL.SaveiDocExportNotificationRequest) As iDocSync.ClientInformationServiceSSL.SaveiDocExportNotificationResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IClientInformationService/SaveiDocExportNotification", ReplyAction:="http://tempuri.org/IClientInformationService/SaveiDocExportNotificationResponse")>  _
        Function SaveiDocExportNotificationAsync(ByVal request As iDocSync.ClientInformationServiceSSL.SaveiDocExportNotificationRequest) As System.Threading.Tasks.Task(Of iDocSync.ClientInformationServiceSSL.SaveiDocExportNotificationResponse)
    End Interface
    
    ''' <summary>
    ''' Contract for server details. Its configuration name must match the endpoint entry that
    ''' ServerInformationServiceClient uses.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="ClientInformationServiceSSL.IServerInformationService")>  _
    Public Interface IServerInformationService
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IServerInformationService/AddOrUpdateServerInformation", ReplyAction:="http://tempuri.org/IServerInformationService/AddOrUpdateServerInformationResponse")>  _
        Function AddOrUpdateServerInformation(ByVal customerKey As String, ByVal docuProServerVersion As String, ByVal operatingSystem As String, ByVal sqlServerName As String, ByVal sqlServerVersion As String, ByVal cpu As String, ByVal memory As String, ByVal freeDiskSpace As String, ByVal serverName As String, ByVal serverIPAddress As String) As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IServerInformationService/AddOrUpdateServerInformation", ReplyAction:="http://tempuri.org/IServerInformationService/AddOrUpdateServerInformationResponse")>  _
        Function AddOrUpdateServerInformationAsync(ByVal customerKey As String, ByVal docuProServerVersion As String, ByVal operatingSystem As String, ByVal sqlServerName As String, ByVal sqlServerVersion As String, ByVal cpu As String, ByVal memory As String, ByVal freeDiskSpace As String, ByVal serverName As String, ByVal serverIPAddress As String) As System.Threading.Tasks.Task(Of String)
    End Interface
    
    ''' <summary>
    ''' Contract for workstation details. Its configuration name must match the endpoint entry that
    ''' WorkstationDetailsServiceClient uses.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="ClientInformationServiceSSL.IWorkstationDetailsService")>  _
    Public Interface IWorkstationDetailsService
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IWorkstationDetailsService/AddOrUpdateWorkstationDetails", ReplyAction:="http://tempuri.org/IWorkstationDetailsService/AddOrUpdateWorkstationDetailsResponse")>  _
        Function AddOrUpdateWorkstationDetails(ByVal customerKey As String, ByVal cpu As String, ByVal clientSoftwareVersion As String, ByVal isInternetConnected As Boolean, ByVal memory As String, ByVal operatingSystem As String, ByVal windowsUser As String, ByVal workstationName As String, ByVal cpuArchitecture As String, ByVal domain As String, ByVal computerDescription As String, ByVal screenResolution As String, ByVal maxDotNetVersion As String, ByVal shellVersion As String) As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IWorkstationDetailsService/AddOrUpdateWorkstationDetails", ReplyAction:="http://tempuri.org/IWorkstationDetailsService/AddOrUpdateWorkstationDetailsResponse")>  _
        Function AddOrUpdateWorkstationDetailsAsync(ByVal customerKey As String, ByVal cpu As String, ByVal clientSoftwareVersion As String, ByVal isInternetConnected As Boolean, ByVal memory As String, ByVal operatingSystem As String, ByVal windowsUser As String, ByVal workstationName As String, ByVal cpuArchitecture As String, ByVal domain As String, ByVal computerDescription As String, ByVal screenResolution As String, ByVal maxDotNetVersion As String, ByVal shellVersion As String) As System.Threading.Tasks.Task(Of String)
    End Interface
End Namespace
