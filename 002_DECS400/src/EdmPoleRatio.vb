Option Explicit On

Imports DECSLibrary.ApplicationUtilities

''' <summary>
''' Holds the pole counts and the pole ratio derived from them. Values are kept unscaled here and
''' are multiplied by a setting scale only when written to the settings collection or sent to the
''' device.
''' </summary>
Public Class EdmPoleRatio

    'This class is different from the other classes since it uses
    'elements from different tables from the Settings collection
    'It has its own table named EDM for settings it uses for
    'calculating pole ratio data

    Public Const TABLE As String = "EDM"
    'Pole Ratio calculation error strings
    Private _poleRatioStrings As PoleRatioStrings
    'Fields for displaying and sending pole ratio data
    'whenever the user changes any of the pole values
    Private _scaledPoleRatio As Integer
    Private _genPoles As Single
    Private _excPoles As Single

    'Fields for the Pole Ratio calculation
    Private _calculatedPoleRatio As Single
    Public ReadOnly Property CalculatedPoleRatio() As Single
        Get
            Return _calculatedPoleRatio
        End Get
    End Property
    Public ReadOnly Property ScaledPoleRatio() As Integer
        Get
            Return _scaledPoleRatio
        End Get
    End Property
    Public ReadOnly Property GenPoles() As Single
        Get
            Return _genPoles
        End Get
    End Property
    Public ReadOnly Property ExcPoles() As Single
        Get
            Return _excPoles
        End Get
    End Property

    'Setting indexes used for pole ratio data
    Public Enum Index As Integer
        ''' <summary>
        ''' These are setting indexes within the EDM table, so POLE_RATIO is index 31, not the third
        ''' item.
        ''' </summary>
        GEN_POLES = 1
        EXC_POLES = 2
        POLE_RATIO = 31
    End Enum
    Public Sub New()
        Me._poleRatioStrings.GEN_GREATER_THAN_EXC = ml_string(1958, "Number of GENERATOR Poles is greater than number of EXCITER Poles")
        Me._poleRatioStrings.GEN_EQUALS_ZERO = ml_string(1959, "Number of GENERATOR Poles = 0  (cannot divide by zero).")
        Me._poleRatioStrings.POLE_RATIO_CALC = ml_string(477, "Pole Ratio Calculator")
        Me._poleRatioStrings.RATIO_BTW_0_AND_1 = "A value ranging between 0 and 1 is restricted."
    End Sub

    'Retrieves scaled pole data from the Settings collection of Excitation settings
    'for calculating the Pole Ratio
    Public Sub UpdatePolesFromDatabase()


        ' Each pole value below is unscaled with its own table scale. With a scale of 10, a
        ' stored "40" gives 4 poles.
        Dim excPolesScale As Integer = AppUtils.AppSettingsUtils.GetScale(EdmPoleRatio.TABLE, EdmPoleRatio.Index.EXC_POLES)
        Dim genPolesScale As Integer = AppUtils.AppSettingsUtils.GetScale(EdmPoleRatio.TABLE, EdmPoleRatio.Index.GEN_POLES)
        Dim genPolesAsString As String = AppUtils.Settings(EdmPoleRatio.TABLE)(EdmPoleRatio.Index.GEN_POLES).Current
        Dim excPolesAsString As String = AppUtils.Settings(EdmPoleRatio.TABLE)(EdmPoleRatio.Index.EXC_POLES).Current

        'Unscale module pole value and update pole ratio
        '_excPoles = Excitation Pole value / Scale factor
        _genPoles = CSng(genPolesAsString) / genPolesScale
        _excPoles = CSng(excPolesAsString) / excPolesScale

    End Sub

    'Pole Ratio is generally understood to be number of exc poles/number of gen poles
    'If the user enters a non-zero, non-negative, value of less than one for the number
    'of exc OR the number of gen poles, display an error.
    Public Sub CalculatePoleRatio(ByVal genPoles As Single, ByVal excPoles As Single)

        'Verify that Gen pole value is greater than the Exc pole vale           
        Dim settingsUtils As AppSettingsUtilities = AppUtils.AppSettingsUtils

        '       The program initializes the "Gen_poles" value
        Me._genPoles = genPoles

        '       The program initializes the "Exc_poles " value
        Me._excPoles = excPoles

        ' The call is ignored without a message only when both counts are negative. A single
        ' negative count still goes through the checks below.
        If Me._genPoles < 0 And Me._excPoles < 0 Then Return

        ' The checks run in this order, and the first match shows its message and stops. A
        ' fractional generator count is therefore reported before a generator count larger than
        ' the exciter count.
        If (Me._genPoles > 0 And Me._genPoles < 1) Then
            MessageBox.Show(Me._poleRatioStrings.RATIO_BTW_0_AND_1, _
                            Me._poleRatioStrings.POLE_RATIO_CALC)
            Exit Sub

        ElseIf (Me._excPoles > 0 And Me._excPoles < 1) Then
            MessageBox.Show(Me._poleRatioStrings.RATIO_BTW_0_AND_1, _
                            Me._poleRatioStrings.POLE_RATIO_CALC)
            Exit Sub

        ElseIf (Me._genPoles > Me._excPoles) Then
            MessageBox.Show(Me._poleRatioStrings.GEN_GREATER_THAN_EXC, _
                            Me._poleRatioStrings.POLE_RATIO_CALC)
            Exit Sub

        ElseIf (Me._excPoles > 0 And Me._genPoles <= 0) Then
            'trap Divide by zero errror
            MessageBox.Show(Me._poleRatioStrings.GEN_EQUALS_ZERO, _
                            Me._poleRatioStrings.POLE_RATIO_CALC)
            Exit Sub
        Else
            ' Reached when gen <= exc and not (exc > 0 with gen <= 0). Both counts zero gives a
            ' ratio of 0. A negative generator count gets past the checks above but is not
            ' calculated here, so the previous ratio stays.
            If Me._genPoles = 0 Or Me._genPoles >= 1 Then
                'calculate pole ratio
                Me.CalculateValidPoleRatio()
            End If
            settingsUtils = Nothing
        End If

    End Sub

    ''' <summary>
    ''' Example: 2 generator and 6 exciter poles with a POLE_RATIO scale of 10 give a ratio of 3 and
    ''' a scaled ratio of 30.
    ''' </summary>
    Public Sub CalculateValidPoleRatio()

        Dim settingsUtils As AppSettingsUtilities = AppUtils.AppSettingsUtils
        Dim result As Single
        ' CInt rounds half to even when the ratio is scaled below. 0.25 with a scale of 10 gives
        ' 2.5, which becomes 2.
        Dim excPolesScale As String = settingsUtils.GetScale(EdmPoleRatio.TABLE, EdmPoleRatio.Index.POLE_RATIO)

        'Check for Divide by zero before calculations
        'i.e. do not divide by zero
        'Pole Ratio is generally understood to be number of exc poles/number of gen poles
        If Me._genPoles > 0 Then
            result = Me._excPoles / Me._genPoles
        Else
            ' A zero or negative generator count yields a ratio of 0 instead of a division.
            result = 0
        End If

        'assign ratio to public exposed field
        Me._calculatedPoleRatio = result
        'Scale calculated pole ratio for sending to the device
        Me._scaledPoleRatio = CInt(result * CInt(excPolesScale))

    End Sub

    Public Sub SendPoleRatio(ByVal Value As Object, ByVal currentValue As Single)
        If Not AppUtils.Comm.IsConnected Then Return

        Dim scaledPoleRatio As String
        Dim Scale As String 'pole ratio scaling factor

        'Get scaling factor
        Scale = AppUtils.AppSettingsUtils.GetScale(EdmPoleRatio.TABLE, EdmPoleRatio.Index.POLE_RATIO)

        'Apply scaling factor to pole ratio value for sending it to the device
        scaledPoleRatio = CStr(currentValue * CInt(Scale))

        'Send
        AppUtils.Comm.EditSetting(EdmPoleRatio.TABLE, EdmPoleRatio.Index.POLE_RATIO, scaledPoleRatio, "", True)

    End Sub

    'Occurs when the user enters a value in the
    'Pole Ratio Calculator control boxes and send Pole command to relay to write that value to the ITC / Module   
    Public Sub SendPoles(ByVal currentExcPolesValue As Single, ByVal currentGenPolesValue As Single)

        ' Returns before the settings collection is updated, so edits made while disconnected are
        ' not kept there either.
        If Not AppUtils.Comm.IsConnected Then Return

        Dim scaledExcPoles As String
        Dim excScale As String
        Dim scaledGenPoles As String
        Dim genScale As String


        excScale = AppUtils.AppSettingsUtils.GetScale(EdmPoleRatio.TABLE, EdmPoleRatio.Index.EXC_POLES)
        ' Each count uses its own table scale. 4 poles with a scale of 10 become "40".
        scaledExcPoles = CStr(currentExcPolesValue * CInt(excScale))

        genScale = AppUtils.AppSettingsUtils.GetScale(EdmPoleRatio.TABLE, EdmPoleRatio.Index.GEN_POLES)
        scaledGenPoles = CStr(currentGenPolesValue * CInt(genScale))

        'Also Write the scaled pole values to the settings collection so that other consumers 
        'can have access to those values 
        AppUtils.Settings(EdmPoleRatio.TABLE)(EdmPoleRatio.Index.EXC_POLES).Current = CStr(Me._excPoles * CInt(excScale))
        AppUtils.Settings(EdmPoleRatio.TABLE)(EdmPoleRatio.Index.GEN_POLES).Current = CStr(Me._genPoles * CInt(genScale))

        AppUtils.Comm.EditSetting(EdmPoleRatio.TABLE, EdmPoleRatio.Index.EXC_POLES, scaledExcPoles, "", False, True)
        AppUtils.Comm.EditSetting(EdmPoleRatio.TABLE, EdmPoleRatio.Index.GEN_POLES, scaledGenPoles, "", True)

    End Sub

    Public Structure PoleRatioStrings
        Dim Count As Integer
        Dim GEN_GREATER_THAN_EXC As String
        Dim GEN_EQUALS_ZERO As String
        Dim POLE_RATIO_CALC As String
        Dim RATIO_BTW_0_AND_1 As String
    End Structure


End Class
