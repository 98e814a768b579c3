Namespace Cylaza.Mediware.CAS.Domain

    ''' <summary>One line of a package billing save: a room stay (ROM) or a bill line.</summary>
    Public Class PatientPackageBillDto
        Public Property Billslno As String
        Public Property Occupby As String
        Public Property Pkcode As String
        Public Property Ipno As String
        Public Property OccupDate As Date
        Public Property ReleaseDate As Date
        Public Property ReleaseType As String
        ''' <summary>ROM, SVC, VST, BIL, PHB or SUR.</summary>
        Public Property Transtype As String
        Public Property MultiHospitalCode As String
        ''' <summary>"E" the covered part of a split stay, "N" its follow-on, "" a plain stay.</summary>
        Public Property Addrow As String
        Public Property Itemcode As String
        Public Property Billcnt As String
        Public Property Doctype As String
        Public Property Itcslno As String
        Public Property Itcdocno As String
    End Class

    ''' <summary>One rent category of a room stay.</summary>
    Public Class RoomRentdetlDto
        Public Property rpcscheme As String
        Public Property rdnamount As Double
        Public Property discountperc As Double
        Public Property coperc As Double
        Public Property Taxper As Double
        Public Property Taxsplitper As Double
        Public Property Taxonnet As String
    End Class
End Namespace
