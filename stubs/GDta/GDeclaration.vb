' Stand-in for the GDta library's declarations (not the real library): the enums of the web-sales link.
Namespace GDta.GDeclaration

    ' Access-control system of a company's DTA configuration. The 370 system has three names in the
    ' callers; they are one value.
    Public Enum EControlType
        ControlNone = 0
        Control370 = 1
        Eurotest = 1
        EG370 = 1
        ControlHS2 = 2
    End Enum

    ' Message groups. MControlType is read in the application catalogue, the others in GMGDTA.
    Public Enum EDTAMessages
        MPublishWarning = 2
        MControlType = 21
    End Enum

    ' State of a partner contract's last publication (texts of 2 and 3: GMGDTA group 1).
    Public Enum ELastPublishState
        NotPublised = 0
        PublishRequest = 1
        ESucces = 2
        EKO = 3
    End Enum

    ' What a contract publishes (texts: application catalogue group 16).
    Public Enum EPublishType
        EPTStandard = 0
        EPTGroup = 1
        EPTSubscription = 2
    End Enum

    ' Kind of an AuditLog row (texts: GMGDTA group 3).
    Public Enum ELogType
        ltrAudit = 1
        ltrErr = 2
    End Enum

    ' Service that wrote an AuditLog row; -1 is the system itself.
    Public Enum EContractorService
        ESystem = -1
        EConfiguration = 0
        ECatalogue = 1
        EContractor = 2
        EOrder = 3
        ESale = 4
    End Enum

    Public Enum EOperationType
        ESale = 0
        ECancel = 1
    End Enum

    Public Enum EOrderType
        EProductOrder = 0
        ETicketReservation = 1
        ETicketProduction = 2
    End Enum

End Namespace
