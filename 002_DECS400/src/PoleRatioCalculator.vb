Imports DECS400.EDMConstants
Imports DECS400.OptionTabs


Partial Public Class PoleRatioCalculator
#Region " CALCULATOR CONTROLS AND UTILITIES + INITIALIZAION"
#Region " Wndw Declarations"

    ''' <summary>
    ''' Snapshot of the exciter pole count taken each time the calculator opens. It is resent to
    ''' Logic on Apply or OK instead of the database value the calculator loaded.
    ''' </summary>
    Private _excPolesBeforeCalculation As Single
    Private _genPolesBeforeCalculation As Single
    ''' <summary>
    ''' Resolved once, when the calculator is constructed, so the Protection screen must already
    ''' be registered in AppScreens at that time.
    ''' </summary>
    Private _parentForm As Protection = AppScreens.r(AppScreens.ScnName(Screens.Index.PRT))
    Private _poleRatioUtils As New EdmPoleRatio

#End Region

#Region " Constructor and Win Message Handler"

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        'Control Events and ToolTips    
        AppUtils.Control.InitEventHandlers(, Me.Controls)
        AppUtils.Control.CreateToolTips(Me.ToolTip, , Me.Controls)

        AddHandler MLRuntime.MlRuntime.LanguageChanged, AddressOf Me.ml_UpdateControls

    End Sub
    'Windows OnClose Message
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)

        ' &H10 is WM_CLOSE. Returning without calling the base handler keeps the form alive,
        ' so the same instance can be shown again.
        If m.Msg = &H10 Then
            'Window is closing so hide the calculator instead of closing it
            CloseCalculator()
            Return
        Else
            MyBase.WndProc(m)
        End If
    End Sub

#End Region

#Region " Show and Initialization"
    ''' <summary>
    ''' Runs on every show, so poles are always reloaded from the database and earlier unapplied
    ''' edits are lost.
    ''' </summary>
    Private Sub InitCalculator()
        'When the calculator is shown disable the calculator button on the parent screen.
        Me.ShowHideCalcItems(True)

        'Update exciter frequency
        Me._poleRatioUtils.UpdatePolesFromDatabase()
        'Make a copy of the current exciter and generator pole values in the event that calculator is canceled
        _excPolesBeforeCalculation = _poleRatioUtils.ExcPoles
        ' Both snapshots must be taken before CalculateValidPoleRatio, which may change the
        ' values held by the utility.
        _genPolesBeforeCalculation = _poleRatioUtils.GenPoles
        'Calculate valid pole ratio based on exciter and generator pole settings
        _poleRatioUtils.CalculateValidPoleRatio()
        'Refresh all controls on calculator
        Me.RefreshControlValues()
        'Clear MDI status bar
        AppScreens.MainMDI.ClearStatusBar()
    End Sub

    Private Sub ShowHideCalcItems(ByVal visibleState As Boolean)
        With Me
            ' The parent's calculator button stays disabled while the calculator is visible,
            ' and is re-enabled only through CloseCalculator.
            _parentForm.uiCalculator.Enabled = Not visibleState
        End With
    End Sub

    Private Sub CloseCalculator()
        ShowHideCalcItems(False)
        Me.Visible = False
    End Sub

    Private Sub RefreshControlValues()
        With Me
            .RefreshPoleRatioControlValue()
            .RefreshExciterPolesControlValue()
            .RefreshGeneratorPolesControlValue()
        End With
    End Sub

    Private Sub RefreshPoleRatioControlValue()
        'Get formating for control
        Dim prFormat As String = AppUtils.AppSettingsUtils.GetFormat("EDM", "31")
        ' The scale must be numeric text for CInt. For example, a scaled ratio of 350 with a
        ' scale of 100 displays as 3.5.
        Dim prScale As String = AppUtils.AppSettingsUtils.GetScale("EDM", "31")
        'Format pole ratio before displaying on calculator
        Me.uiPoleRatio.Text = Format(Me._poleRatioUtils.ScaledPoleRatio / CInt(prScale), prFormat)
    End Sub

    Private Sub RefreshExciterPolesControlValue()
        'Get formating for control
        Dim exFormat As String = AppUtils.AppSettingsUtils.GetFormat("EDM", "2")
        'Format exciter pole setting before displaying on calculator
        Me.uiExciterPoles.Text = Format(Me._poleRatioUtils.ExcPoles, exFormat)
    End Sub

    Private Sub RefreshGeneratorPolesControlValue()
        'Get formating for control
        Dim gpFormat As String = AppUtils.AppSettingsUtils.GetFormat("EDM", "1")
        'Format generator pole setting before displaying on calculator
        Me.uiGeneratorPoles.Text = Format(Me._poleRatioUtils.GenPoles, gpFormat)
    End Sub

    Private Sub ApplyCalculatedPoleRatio()
        Dim prFormat As String = AppUtils.AppSettingsUtils.GetFormat("EDM", "31")
        Dim refObj As Refresh.RefreshMethods
        Dim prScale As String = AppUtils.AppSettingsUtils.GetScale("EDM", "31")

        'The last pole ratio (that was either entered or calculated) is available and stored in the CurrentSettings file as it was set by the user or Logic
        'Update the pole rating settings to logic settings file then send to Logic
        AppUtils.AppSettingsUtils.SetCurrent("EDM", "31", Me._poleRatioUtils.ScaledPoleRatio)
        ' CSng throws if the parent's pole ratio text is empty or not numeric. In that case
        ' nothing after this line runs.
        Me._poleRatioUtils.SendPoleRatio(Me._poleRatioUtils.ScaledPoleRatio, CSng(Me._parentForm.uiPoleRatioEdit.Text))
        'Resend exciter and generator pole values to Logic besause their values have been updated in the EDMDescriptor
        'collection through a database search by the on-line calculator. The CurrentSettings collection has the last value
        'from the user
        Me._poleRatioUtils.SendPoles(Me._excPolesBeforeCalculation, Me._genPolesBeforeCalculation)
        'Force update of pole ratio on EDM screen when OK button selected
        refObj = New Refresh.RefreshMethods
        ' Pushes the new value onto the parent screen's pole ratio field, which would
        ' otherwise keep showing the old value.
        refObj.HandleControl(DirectCast(Me._parentForm.uiPoleRatioEdit, Windows.Forms.Control))
        'Update pole ratio value on calculator when OK selected
        Me.RefreshPoleRatioControlValue()
        'Clear MDI status bar
        AppScreens.MainMDI.ClearStatusBar()
    End Sub

#End Region

#Region " User Controls"

    ''' <summary>
    ''' CSng throws on empty or non-numeric pole text. This happens before anything is sent, so
    ''' Logic is left unchanged.
    ''' </summary>
    Private Sub uiOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles uiOK.Click
        'Calculate pole ratio on OK click. This will double check that
        'the most current values are always used.
        Me._poleRatioUtils.CalculatePoleRatio(CSng(Me.uiGeneratorPoles.Text), CSng(Me.uiExciterPoles.Text))
        'Send pole ratio to Logic, update EDM screen and CurrentSettings collection so that Logic is synchronized with UI
        Me.ApplyCalculatedPoleRatio()
        'Close the calculator
        Me.CloseCalculator()
    End Sub

    Private Sub uiCalculate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiCalculate.Click
        'Calculate pole ratio based on pole values displayed on calculator
        Me.CalculateRatio()
    End Sub

    Public Sub CalculateRatio()
        'Calculate pole ratio based on pole values displayed on calculator.
        Me._poleRatioUtils.CalculatePoleRatio(CSng(Me.uiGeneratorPoles.Text), CSng(Me.uiExciterPoles.Text))
        ' Updates only the display here; Logic receives nothing until Apply or OK.
        Me.RefreshPoleRatioControlValue()
    End Sub

    ''' <summary>
    ''' Same as OK, except the calculator stays open.
    ''' </summary>
    Private Sub uiApply_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles uiApply.Click
        'Recalculate pole ratio just in case
        Me._poleRatioUtils.CalculatePoleRatio(CSng(Me.uiGeneratorPoles.Text), CSng(Me.uiExciterPoles.Text))
        'Send pole ratio to Logic, update EDM screen and CurrentSettings collection so that Logic is synchronized with UI
        Me.ApplyCalculatedPoleRatio()
    End Sub
    'Cancel pole ratio calculation button click
    Private Sub uiCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles uiCancel.Click
        ' Nothing is sent to Logic. The next show reloads the values from the database.
        Me.CloseCalculator()
    End Sub

    ''' <summary>
    ''' Also fires when the form is hidden, so only the transition to visible starts a new
    ''' session.
    ''' </summary>
    Private Sub PoleRatioCalculator_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Me.Visible Then
            Me.InitCalculator()
        End If
    End Sub

#End Region

#Region " Utilities"

    ''' <summary>
    ''' Returns False when p_Current is above p_Max, below p_Min, or above p_Min but under one
    ''' scaled unit. p_Scale must be numeric text for CDbl. For example, with scale 100 and min
    ''' 50, a value of 80 fails and 100 passes. A value equal to p_Min passes even when it is
    ''' under one scaled unit.
    ''' </summary>
    Function CheckForPoleRatioRange(ByVal p_Current As Object, ByVal p_Min As Object, ByVal p_Max As Object, Optional ByVal p_Step As String = "", Optional ByVal p_Scale As String = "") As Boolean
        Dim RangeTest As Boolean = True

        'Check for Value to be > Minimum and <Current Pole Ratio
        If (p_Current < 1 * CDbl(p_Scale)) And (p_Current > p_Min) Then
            RangeTest = False
        ElseIf p_Current > p_Max Then
            RangeTest = False
        ElseIf p_Current < p_Min Then
            RangeTest = False
        End If
        Return RangeTest
    End Function
#End Region
#End Region

#Region "Multilingual"
    'This gets called when the multi-lingual dll changes the language
    Private Sub ml_UpdateControls()
        ' Each string id falls back to the English text when no translation is found.
        Me.Text = MLString.ml_string(477, "Pole Ratio Calculator") '"Pole Ratio Calculator"
        Me.lblPRExciterPoles.Text = MLString.ml_string(482, "Number of Exciter Poles")
        Me.lblPRGeneratorPoles.Text = MLString.ml_string(481, "Number of Generator Poles")
        Me.uiApply.Text = MLString.ml_string(478, "Apply")
        Me.uiCalculate.Text = MLString.ml_string(479, "Calculate")
        Me.uiCancel.Text = MLString.ml_string(1096, "Cancel")
        Me.uiOK.Text = MLString.ml_string(1097, "OK")
    End Sub
#End Region

End Class
