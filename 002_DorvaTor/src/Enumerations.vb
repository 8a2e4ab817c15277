''' <summary>
''' The program's shared enumerations. Where the number reaches the database it is fixed here:
''' CUSTOMER.SharingStatus stores ClientSharingStatus (0 = not shared), the schedule's Category
''' field stores AppointmentCategories (0 = None), a new client is DialogMode 0; MailSendMethod is
''' stored by name.
''' </summary>
Namespace Enumerations

    Public Enum DialogMode
        NewRecord = 0
        EditRecord = 1
        EditExistingRecord = EditRecord
    End Enum

    Public Enum DirtyState
        NotDirty
        IsDirty
    End Enum

    Public Enum AppointmentCategories
        None = 0
        AppointmentsMeetings
        EmailsToSend
        PaperworkMailings
        PhoneCallsToMake
        Administrative
        Other
        Personal
    End Enum

    Public Enum ClientHistoryActions
        NotApplicable
        Administrative
        AppointmentWith
        LeftVoiceMail
        MetForOpenHouse
        MetForPropertyViewing
        MetWithClient
        Personal
        PhoneCallFromClient
        PhoneCallToClient
        ReceievedMail
        ReceivedEmail
        ReceivedFax
        ReceivedMailing
        ReceivedPaperwork
        ReceivedVoiceMail
        SentEmail
        SentFax
        SentMail
        SentMailing
        SentPaperwork
        VisitedClient
    End Enum

    Public Enum HistoryItemType
        ClientHistoryItem
        OtherContactHistoryItem
    End Enum

    Public Enum CommissionOnWhat
        AllOrNotApplicable
        Listing
        Sale
        Purchase
    End Enum

    Public Enum CommissionType
        Tiered
        FixedRate
        FlatFee
    End Enum

    Public Enum ClientCommissionBasedOnType
        CommissionOnSale
        CommissionOnPurchase
    End Enum

    Public Enum ClientSharingStatus
        NotShared = 0
        SharedByMe = 1
        SharedToMe = 2
    End Enum

    Public Enum SharedStatus
        IsShared
        IsPending
    End Enum

    Public Enum ContactMapperType
        Client
        OtherContact
    End Enum

    Public Enum ImportContactFieldTypes
        None = 0
        FirstName
        LastName
        Address1
        Address2
        BizAddress
        City
        ProvinceState
        Country
        PostCode
        Telephone
        Cellular
        Fax
        Email
        Website
        EmployerCompany
        ClientNum
        Notes
        SecondaryContact
        ContactName
        BusinessName
    End Enum

    Public Enum MailSendMethod
        Outlook
        SMTP
        Other
    End Enum

    Public Enum TaskTypeGroups
        All
        AppointmentsAndMeetings
        PhoneCallsToMake
        EmailsToSend
        PaperworkAndMailings
    End Enum

    Public Enum CommissionTabRangeType
        All
        CurrentMonth
        YTD
    End Enum

    Public Enum CommandContextType
        SaveContext
        CopyContext
        PasteContext
        NewContext
        EditContext
        HelpContext
    End Enum

    Public Enum OutlookNewCommandAction
        NewMailMessage
        NewAppointment
        NewContact
        NewDistributionList
        NewMeetingRequest
        NewNote
        NewTask
        NewJournal
    End Enum

    Public Enum PDFFormTypes
        ListingContract
        PurchaseContract2006
        PurchaseContract2007
    End Enum

    Public Enum AccountingPeriodReferentialIntegrities
        AccountingEntryIncome
        AccountingEntryExpense
        AccountingLevel2
    End Enum

    Public Enum CountryReferentialIntegrities
        Province
        Customer
    End Enum

    Public Enum ProvinceReferentialIntegrities
        Customer
    End Enum

    Public Enum SubAccountReferentialIntegrities
        AccountingEntryIncome
        AccountingEntryExpense
    End Enum

    ' The fee schedule a fee belongs to: the standard one, a client's purchase fees or a listing's
    ' sale fees.
    Public Enum FeeType
        Standard
        Client_Purchase
        Listing_Sale
    End Enum

End Namespace
