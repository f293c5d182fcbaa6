''' <summary>
''' Holds one enum, ProjectTask_e, which numbers its members 0 to 6 in declaration order.
''' </summary>
Module modListColums
    Enum ProjectTask_e
        ID
        date_entered
        date_modified
        TaskName
        Status
        percent_complete
        priority
    End Enum


End Module
