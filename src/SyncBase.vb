''' <summary>
''' Members take 0, 1 and 2 in declaration order, so reordering changes each name's number.
''' </summary>
Enum FilterMode
    FlaggedValidated
    Flagged
    Archive
End Enum

Enum SyncMode
    [Direct]
    [Export]
    [Import]
End Enum

''' <summary>
''' A value type: every field starts False, and a copy changes independently of the original.
''' </summary>
Structure SyncSections
    Public Document As Boolean
    Public Parties As Boolean
    Public Legals As Boolean
    Public Related As Boolean
    Public AssessorNumbers As Boolean
    Public Collateral As Boolean
    Public CustomFields As Boolean
    Public Classes As Boolean
    Public Fees As Boolean
    Public Images As Boolean
End Structure
