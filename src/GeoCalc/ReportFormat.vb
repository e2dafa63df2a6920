''' <summary>
''' Structure defining the output format of the coordinate
''' </summary>
Public Structure ReportFormat

    ''' <summary>
    ''' The Has flags pick which coordinate blocks are output; the First flags set field order.
    ''' </summary>
    Dim HasSourceMetric As Boolean
    Dim HasSourceGeographic As Boolean
    Dim HasTargetMetric As Boolean
    Dim HasTargetGeographic As Boolean

    Dim IsSourceEastFirst As Boolean
    Dim IsSourceLongitudeFirst As Boolean
    Dim IsTargetEastFirst As Boolean
    Dim IsTargetLongitudeFirst As Boolean

End Structure
