' Stand-ins for the outside DocuPro.Common entity classes that the client information service clients
' (src/ClientInformationServiceSSL/Reference.vb) send; nothing calls their members. See README.md.
Namespace DocuPro.Common.Entities

    <DataContract>
    Public Class IDocSyncNotificationEntity
    End Class

    Namespace ApexProducts

        <DataContract>
        Public Class iDocSyncHistoryEntity
        End Class

        <DataContract>
        Public Class HistoricalIndexSyncHistoryEntity
        End Class

        <DataContract>
        Public Class DocumentAlertNotificationEntity
        End Class

    End Namespace

End Namespace
