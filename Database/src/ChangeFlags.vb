''' <summary>
''' Values of a record's change flag (_CF): 1 marks a new or changed record still to be sent to the
''' scales, 2 a record to delete on the scales (see GalrorenCol.INT_CF_CHANGED/INT_CF_DELETED).
''' </summary>
Public Enum ChangeFlags As Integer
    Unchanged = GalrorenCol.INT_CF_UNCHANGED
    NewChanged = GalrorenCol.INT_CF_CHANGED
    Deleted = GalrorenCol.INT_CF_DELETED
End Enum

''' <summary>
''' Change flag given to records queued for download to the scales.
''' </summary>
Public Enum DownloadStatus As Integer
    InSpooler = GalrorenCol.INT_CF_CHANGED
End Enum

''' <summary>
''' Change flag given to a record by the kind of change made to it.
''' </summary>
Public Enum ChangeType As Integer
    Modified = GalrorenCol.INT_CF_CHANGED
    Deleted = GalrorenCol.INT_CF_DELETED
End Enum

''' <summary>
''' State of a record received from a peer (its _CF value): a deletion, or a valid record to add or
''' update.
''' </summary>
Public Enum VersionNumber As Integer
    Valid = GalrorenCol.INT_CF_CHANGED
    ToDelete = GalrorenCol.INT_CF_DELETED
End Enum

''' <summary>
''' Whether a column describes its record on its own (SingleColumn) or together with other columns
''' (MultiColumn).
''' </summary>
Public Enum TableDescriptionColumns As Integer
    None = 0
    SingleColumn = 1
    MultiColumn = 2
End Enum
