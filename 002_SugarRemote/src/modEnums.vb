''' <summary>
''' Two enums whose members count up from 0 in declaration order, so Modified is 5 in
''' EntryListColumns and 7 in LabourListColumns.
''' </summary>
Module modEnums
    Enum EntryListColumns
        ID
        Date_e
        Name_e
        UserID_e
        Text_e
        Modified
    End Enum
    Enum LabourListColumns
        ID
        AssignedTo
        AssignedID
        StartDate
        EndDate
        Reference
        NoCharge
        Modified
    End Enum
End Module
