' Keeps a string array of time constants, with an enum that names its positions.
Partial Class UserSettings
    Public Class PhaseTimeConstants
        Inherits vbUserSettings.UserSettingsBase

        ''' <summary>
        ''' Positions in TimeConstants, in the order SavePhaseConstants stores T1 to T8.
        ''' </summary>
        Public Enum Index
            ''' <summary>
            ''' Members take default values starting at 0, so One is 0 and Eight is 7, which match
            ''' zero-based array indexes.
            ''' </summary>
            One
            Two
            Three
            Four
            Five
            Six
            Seven
            Eight
        End Enum
        Public Sub New()
            MyBase.New()
        End Sub

        Public Sub New(ByVal storageOption As vbUserSettings.UserStorageOption)
            MyBase.New(storageOption)
        End Sub

        ''' <summary>
        ''' The array is Nothing until it is set, and no length is enforced. Indexing it with
        ''' Index.Eight needs at least eight elements.
        ''' </summary>
        Private _timeConstants() As String
        Public Property TimeConstants() As String()
            Get
                Return _timeConstants
            End Get
            Set(ByVal value As String())
                _timeConstants = value
            End Set
        End Property

    End Class
End Class
