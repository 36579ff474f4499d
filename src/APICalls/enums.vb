' Enumerations for subscriber brands, supervision and adult-content levels, request channels,
' message redelivery sources and product identifier kinds; they hold values only.
Namespace APICalls

    Public Enum AdditionalSubscriberDetailsBrand
        ''' <summary>
        ''' Unknown is pinned at -1, so the next member takes 0 and each later brand counts up by
        ''' one, giving 0 to 3.
        ''' </summary>
        Unknown = -1
        Orange
        EE
        TMobile
        MVNO
    End Enum

    Public Enum AdditionalSubscriberDetailsSupervision
        NONE
        ALL
        MIXED
    End Enum


    Public Enum AdultContentAccess
        NONE
        FULL
        INTERMEDIATE
    End Enum

    Public Enum Channels
        ''' <summary>
        ''' Values are explicit and have gaps, so casting a number outside this list still succeeds
        ''' but matches no named member.
        ''' </summary>
        WEB = 1
        SMS = 2
        USSD = 3
        IVR = 4
        CC = 5
        PDA = 6
        XHTML = 7
        ODP = 21
        Other = 99
        SPWebsite = 100
        UE = 101
        PCClient = 105
        WAPAOC = 116
        USSDVIP = 117
        Deregistered = 120
        Blacklisted = 124
        SPWebsiteMTN = 125
    End Enum

    Public Enum EIMessageRedelivered
        CLIENT = 0
        SOABP = 1
        MANUAL = 2
    End Enum

    Public Enum ProductIdentifierType
        OfferID
        ProductID
    End Enum

    Public Enum ProductsIdentifierType
        ProductID
        VendorID
    End Enum

End Namespace
