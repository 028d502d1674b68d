' Stand-in for the HIRA DUR client library (the national drug-utilisation review service): the types
' the order screens declare their DUR fields with. The service itself is not reached from here.
Namespace HiraDur

    ''' <summary>A connection to the DUR service.</summary>
    Public Interface IHIRAClient
    End Interface

    ''' <summary>A prescription sent for review.</summary>
    Public Interface IHIRAPrescription
    End Interface

    ''' <summary>The review's answer.</summary>
    Public Interface IHIRAResultSet
    End Interface

End Namespace
