''' <summary>
''' Keys of generic program settings kept in the settings tables.
''' </summary>
Public Class SettingsGeneric

    ''' <summary>
    ''' Indexes in the TST table: FuncKey7 holds the real-time monitor's time per division, the
    ''' setting RTMForm's uiTimePerDiv is tagged with.
    ''' </summary>
    Public Enum FieldEnum
        FuncKey7 = 112
    End Enum

End Class
