Option Strict Off
Option Explicit On

''' <summary>
''' The project's own declarations. The libraries' declarations live in their own GDeclaration
''' namespaces (GBasic.GDeclaration, GDta.GDeclaration, ...); an unqualified GDeclaration in this
''' project means this module, so it holds only what the project declares for itself.
''' </summary>
Public Module GDeclaration

    ''' <summary>
    ''' Object types. Each value is a message number in the application catalogue: group 11 holds
    ''' the singular name (GGUIDTA.GetSingleObjectTypeName), group 19 the plural name
    ''' (GGUIDTA.GetPluralObjectTypeName). Renumbering a member shows another text.
    ''' </summary>
    Public Enum EObjectType
        EPartner = 1
        EContract = 2
        EPartnerContract = 3
        EPartnerB2B = 4
        EOrder = 5
        EAuditLog = 6
        E370WebCashDesk = 7
        EList = 8
    End Enum

    ''' <summary>
    ''' Global errors. Each value is a message number in group 4 of the application catalogue
    ''' (GGlobal.GetGlobalError).
    ''' </summary>
    Public Enum EGlobalError
        ENoDeleteWithSales = 1
    End Enum

    ''' <summary>
    ''' Message groups of the project's libraries. MLWebPartner is a group both in the application
    ''' catalogue (frmPartner's texts) and in the DTA catalogue (the web partner types).
    ''' </summary>
    Public Enum EMessageLib
        MLWebPartner = 5
    End Enum

    ''' <summary>
    ''' Web partner types. Each value is a message number in group MLWebPartner of the DTA
    ''' catalogue. The partner stores the position in the type combo, which lists EGSM first and
    ''' EPARTNER second (frmPartner.LoadCmbPartnerType).
    ''' </summary>
    Public Enum EWebPartnerType
        EGSM = 12
        EPARTNER = 13
    End Enum

End Module
