' Holds two string arrays of records behind plain properties, with constructors that forward an
' optional storage option to the base class.
Partial Class UserSettings
    Public Class PidRecords
        Inherits vbUserSettings.UserSettingsBase

        Public Sub New()
            MyBase.New()
        End Sub

        Public Sub New(ByVal storageOption As vbUserSettings.UserStorageOption)
            MyBase.New(storageOption)
        End Sub

        ''' <summary>
        ''' Both arrays stay Nothing until set. Each getter returns the stored array itself, so a
        ''' caller that changes its elements changes the contents held here.
        ''' </summary>
        Private _records1() As String
        Public Property Records1() As String()
            Get
                Return _records1
            End Get
            Set(ByVal value As String())
                _records1 = value
            End Set
        End Property
        Private _records2() As String
        Public Property Records2() As String()
            Get
                Return _records2
            End Get
            Set(ByVal value As String())
                _records2 = value
            End Set
        End Property
    End Class
End Class
