''' <summary>
''' Holds one shared AppUtilities and one shared Screens instance for access from anywhere in the
''' program.
''' </summary>
Public Class AppObjects
    Public Shared AppUtils As New AppUtilities
    Public Shared AppScreens As New Screens
End Class
