' Stores a trending time span as separate days, hours, minutes and seconds fields behind plain
' properties. Constructors forward an optional storage option to the base class.
Partial Class UserSettings
    ''' <summary>
    ''' Trending
    ''' </summary>
    ''' <remarks></remarks>
    Public Class TrendingParams
        Inherits vbUserSettings.UserSettingsBase

        Public Sub New()
            MyBase.New()
        End Sub

        Public Sub New(ByVal storageOption As vbUserSettings.UserStorageOption)
            MyBase.New(storageOption)
        End Sub

        ''' <summary>
        ''' All four fields start at 0. The setters accept any value, negative or out of range, such
        ''' as 90 minutes, and store it unchanged, so any normalizing is up to the caller.
        ''' </summary>
        Private _days As Integer
        Public Property Days() As Integer
            Get
                Return _days
            End Get
            Set(ByVal value As Integer)
                _days = value
            End Set
        End Property


        Private _hours As Integer
        Public Property Hours() As Integer
            Get
                Return _hours
            End Get
            Set(ByVal value As Integer)
                _hours = value
            End Set
        End Property


        Private _minutes As Integer
        Public Property Minutes() As Integer
            Get
                Return _minutes
            End Get
            Set(ByVal value As Integer)
                _minutes = value
            End Set
        End Property


        ''' <summary>
        ''' Seconds is a Single, unlike the Integer fields above, so it can hold fractions such as
        ''' 1.5 seconds.
        ''' </summary>
        Private _seconds As Single
        Public Property Seconds() As Single
            Get
                Return _seconds
            End Get
            Set(ByVal value As Single)
                _seconds = value
            End Set
        End Property

    End Class
End Class
