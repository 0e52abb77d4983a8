' Keeps the device's setpoint ranges in step with its rating settings and limit percentages, all
' stored in the shared AppObjects.AppUtils.Settings tables. Each Update method reads a rating and
' a pair of limits, converts them to Min/Max bounds on a setpoint and its two preposition entries,
' and pulls any out-of-range Current back to the nearest bound. The Read methods fetch values over
' Comm, then run UpdateAllSetpointRanges so the bounds reflect what was just read. The TextBox
' handlers re-run that path after a user edit and raise RefreshScreen so open screens redraw. The
' rated current and watts shown elsewhere are recomputed from the same ratings.
Imports DECSLibrary
Imports vb = Microsoft.VisualBasic
Imports CalnoVex.AppConvert

Public Class Setpoints

#Region " DEClarations "

	''' <summary>
	''' Table names used as the first key into Settings; each table is indexed by a numeric string
	''' key.
	''' </summary>
	Private Const _SETPOINT As String = "SPT"
	Private Const _LIMITER As String = "LMT"
	Private Const _SYSCONFIG As String = "CFG"
	Private Const _SPECIAL As String = "SPECIAL"

	''' <summary>
	''' Scales the traverse rate in the step-size formulas, so a rate of 20 divides the span by 2.
	''' </summary>
	Private Const _TRAVERSE_RATE_FACTOR As Single = 0.1

#End Region

#Region " Properties "

	''' <summary>
	''' Index constants that match the string keys used as literals in the Update and Read methods;
	''' only UpdateAllLimitMinMaxValues uses these constants directly.
	''' </summary>
	Public Structure DataParams
		Public Count As Integer

		Public Const GEN_RATED_VOL_NDX As Integer = 62
		Public Const GEN_RATED_VA_NDX As Integer = 63
		Public Const GEN_RATED_PF_NDX As Integer = 80
		Public Const GEN_RATED_CUR_NDX As Integer = 1

		Public Const FIELD_RATED_CUR_NDX As Integer = 65
		Public Const FIELD_RATED_VOL_NDX As Integer = 64

		Public Const AVR_NDX As Integer = 52
		Public Const AVR_PREPOS1_NDX As Integer = 69
		Public Const AVR_PREPOS2_NDX As Integer = 97
		Public Const AVR_MIN_NDX As Integer = 77
		Public Const AVR_MAX_NDX As Integer = 81

		Public Const FCR_NDX As Integer = 51
		Public Const FCR_PREPOS1_NDX As Integer = 68
		Public Const FCR_PREPOS2_NDX As Integer = 96
		Public Const FCR_MIN_NDX As Integer = 76
		Public Const FCR_MAX_NDX As Integer = 80

		Public Const FVR_NDX As Integer = 101
		Public Const FVR_PREPOS1_NDX As Integer = 105
		Public Const FVR_PREPOS2_NDX As Integer = 112
		Public Const FVR_MIN_NDX As Integer = 102
		Public Const FVR_MAX_NDX As Integer = 103

		Public Const VAR_NDX As Integer = 53
		Public Const VAR_PREPOS1_NDX As Integer = 70
		Public Const VAR_PREPOS2_NDX As Integer = 98
		Public Const VAR_MIN_NDX As Integer = 78
		Public Const VAR_MAX_NDX As Integer = 82

		Public Const VAR_LIMITER_PRI As Integer = 184
		Public Const VAR_LIMITER_SEC As Integer = 297

		Public Const PF_NDX As Integer = 54
		Public Const PF_PREPOS1_NDX As Integer = 71
		Public Const PF_PREPOS2_NDX As Integer = 99
		Public Const PF_MIN_NDX As Integer = 79
		Public Const PF_MAX_NDX As Integer = 83

		Public Const AVR_MIN1_NDX As Integer = 50
		Public Const AVR_MAX1_NDX As Integer = 49
	End Structure

	''' <summary>
	''' Carries a Screens.Index value so the listener knows which screen to redraw.
	''' </summary>
	Public Event RefreshScreen(ByVal Index As Integer)
	Private Params As DataParams

#End Region

#Region " Instance "

	''' <summary>
	''' Order matters: the per-mode updates set each setpoint's Min/Max first, and
	''' UpdateAllLimitMinMaxValues then links each min/max limit pair from their updated Current
	''' values.
	''' </summary>
	Public Sub UpdateAllSetpointRanges()
		UpdateAVR()
		UpdateFCR()
		UpdateFVR()

		UpdateVar()						' update VAR setpoint range
		UpdatePrimaryVarLimiter()		' update Var limiter range
		UpdateSecondaryVarLimiter()
		UpdatePF()						' update PF setpoint range

		' The PF limit pair is not linked here; only the AVR, FCR, FVR and VAR pairs are.
		UpdateAllLimitMinMaxValues()

	End Sub		' UpdateAllSetpointRanges

	''' <summary>
	''' The AVR range uses rating key "62" and, by default, limit keys "77"/"81"; any exception,
	''' including a short firmware string, is logged and leaves the range unchanged.
	''' </summary>
	Public Sub UpdateAVR()
		Try
			Dim ratingV As String
			Dim SetpointNdx As String
			Dim PrePos1Ndx As String
			Dim PrePos2Ndx As String
			Dim MinVal As String
			Dim MaxVal As String
			Dim revArr() As String
			Dim revision As Integer

			ratingV = AppObjects.AppUtils.Settings(_SYSCONFIG)("62").Current
			SetpointNdx = "52"
			PrePos1Ndx = "69"
			PrePos2Ndx = "97"
			MinVal = AppObjects.AppUtils.Settings(_SETPOINT)("77").Current
			MaxVal = AppObjects.AppUtils.Settings(_SETPOINT)("81").Current

			' The firmware check runs only while connected; offline, the "77"/"81" limits are
			' always used.
			If (AppObjects.AppUtils.Comm.IsConnected) Then
				revArr = AppObjects.AppUtils.Settings("FIRMWARE")("2").Current.Split(".")
				' Takes the fifth dot-separated field of firmware entry "2"; below 4, limits come
				' from keys "50"/"49" instead. A string with fewer than five fields throws here
				' and is caught below.
				revision = CInt(revArr(4))
				If (revision < 4) Then
					MinVal = AppObjects.AppUtils.Settings(_SETPOINT)("50").Current
					MaxVal = AppObjects.AppUtils.Settings(_SETPOINT)("49").Current
				End If
			End If

			' Bounds the AVR setpoint "52" and its prepositions "69" and "97" together, all
			' against the same rating and limits.
			UpdateSetpoints(_SETPOINT, ratingV, MinVal, MaxVal, SetpointNdx, PrePos1Ndx, PrePos2Ndx)
		Catch ex As System.Exception
			AppObjects.AppUtils.FileIO.UpdateLog("   ==> " + ex.Message + vbCrLf + ex.StackTrace, "")
		End Try
	End Sub		' UpdateAVR

	''' <summary>
	''' Uses rating key "65" with limit keys "76"/"80" for setpoint "51", then passes the new
	''' maximum on to the OEL takeover logic.
	''' </summary>
	Public Sub UpdateFCR()
		Try
			Dim PrimaryRatingV As String
			Dim RatingA As String
			Dim MaxLimit As String
			Dim SetpointIndex As String
			Dim PrePos1Ndx As String
			Dim PrePos2Ndx As String

			PrimaryRatingV = AppObjects.AppUtils.Settings(_SYSCONFIG)("65").Current
			RatingA = AppObjects.AppUtils.Settings(_SETPOINT)("76").Current
			MaxLimit = AppObjects.AppUtils.Settings(_SETPOINT)("80").Current

			SetpointIndex = "51"
			PrePos1Ndx = "68"
			PrePos2Ndx = "96"
			UpdateSetpoints(_SETPOINT, PrimaryRatingV, RatingA, MaxLimit, SetpointIndex, PrePos1Ndx, PrePos2Ndx)
			' Must follow UpdateSetpoints, because AdjustOelLowLevelMaxValues reads the Max that
			' call just wrote.
			AdjustOelLowLevelMaxValues()
		Catch ex As System.Exception
			AppObjects.AppUtils.FileIO.UpdateLog("   ==> " + ex.Message + vbCrLf + ex.StackTrace, "")
		End Try
	End Sub		' UpdateFCR

	''' <summary>
	''' Same pattern as UpdateFCR, using rating key "64", limits "102"/"103" and setpoint "101".
	''' </summary>
	Public Sub UpdateFVR()
		Try
			Dim RatingV As String
			Dim MinLimit As String
			Dim MaxLimit As String
			Dim SetpointNdx As String
			Dim PrePos1Ndx As String
			Dim PrePos2Ndx As String

			RatingV = AppObjects.AppUtils.Settings(_SYSCONFIG)("64").Current
			MinLimit = AppObjects.AppUtils.Settings(_SETPOINT)("102").Current
			MaxLimit = AppObjects.AppUtils.Settings(_SETPOINT)("103").Current

			SetpointNdx = "101"
			PrePos1Ndx = "105"
			PrePos2Ndx = "112"
			UpdateSetpoints(_SETPOINT, RatingV, MinLimit, MaxLimit, SetpointNdx, PrePos1Ndx, PrePos2Ndx)
			' The value handed on is still the FCR setpoint "51" Max, not the FVR one.
			AdjustOelLowLevelMaxValues()
		Catch ex As System.Exception
			AppObjects.AppUtils.FileIO.UpdateLog("   ==> " + ex.Message + vbCrLf + ex.StackTrace, "")
		End Try
	End Sub		' UpdateFVR

	''' <summary>
	''' Passes the FCR setpoint's current maximum, converted to Integer, to a fresh AppTakeoverOEL
	''' instance, which is discarded afterwards.
	''' </summary>
	Private Sub AdjustOelLowLevelMaxValues()
		Dim IscR As Integer = CInt(AppObjects.AppUtils.Settings(_SETPOINT)("51").Max)
		Dim takeOverOEL As New AppLimiter.AppTakeoverOEL

		takeOverOEL.HandleFcrSetpointChange(IscR)
		takeOverOEL = Nothing
	End Sub		' AdjustOelLowLevelMaxValues

#Region " Limiter "

	''' <summary>
	''' The limiter's Max is set directly to rated VA rather than a percentage of it, while Min
	''' stays as stored. An out-of-range Current then snaps to the nearer side: for example, a
	''' Current of 1200 against a Max of 1000 becomes 1000.
	''' </summary>
	Public Sub UpdatePrimaryVarLimiter()
		Try
			Dim MaxLimitStr As String
			Dim MinLimitStr As String
			Dim RatedVA As String
			Dim SetpointNdx As String

			RatedVA = AppObjects.AppUtils.Settings(_SYSCONFIG)("63").Current
			SetpointNdx = "184"
			MinLimitStr = AppObjects.AppUtils.Settings(_LIMITER)(SetpointNdx).Min
			' Errors here are shown in a message box, whereas the AVR/FCR/FVR updates write them
			' to the log.
			MaxLimitStr = RatedVA

			' modify max setpoint limit based on rated VA
			With AppObjects.AppUtils.Settings(_LIMITER)(SetpointNdx)
				.Max = MaxLimitStr
				' The check is made against the new Max, so lowering rated VA can push Current
				' down in the same call.
				If (Not AppObjects.AppUtils.Control.CheckForValueWithinRange(.Current, MinLimitStr, MaxLimitStr, "", "", "")) Then
					If (CDbl(.Current) > CDbl(MaxLimitStr)) Then
						.Current = MaxLimitStr
					Else
						.Current = MinLimitStr
					End If
				End If
			End With

		Catch ex As Exception
			MessageBox.Show(ex.StackTrace, ex.Message)
		End Try
	End Sub

	''' <summary>
	''' Same as UpdatePrimaryVarLimiter but for limiter key "297"; both share rated VA key "63" as
	''' their maximum.
	''' </summary>
	Public Sub UpdateSecondaryVarLimiter()
		Try
			Dim MaxLimitStr As String
			Dim MinLimitStr As String
			Dim RatedVA As String
			Dim SetpointNdx As String

			RatedVA = AppObjects.AppUtils.Settings(_SYSCONFIG)("63").Current
			SetpointNdx = "297"
			MinLimitStr = AppObjects.AppUtils.Settings(_LIMITER)(SetpointNdx).Min
			MaxLimitStr = RatedVA

			' modify max setpoint limit based on rated VA
			With AppObjects.AppUtils.Settings(_LIMITER)(SetpointNdx)
				.Max = MaxLimitStr
				If (Not AppObjects.AppUtils.Control.CheckForValueWithinRange(.Current, MinLimitStr, MaxLimitStr, "", "", "")) Then
					If (CDbl(.Current) > CDbl(MaxLimitStr)) Then
						.Current = MaxLimitStr
					Else
						.Current = MinLimitStr
					End If
				End If
			End With

		Catch ex As Exception
			MessageBox.Show(ex.StackTrace, ex.Message)
		End Try
	End Sub

#End Region

	''' <summary>
	''' Bounds Var setpoint "53" and its prepositions "70"/"98" as percentages of rated VA key "63",
	''' using limits "78"/"82".
	''' </summary>
	Public Sub UpdateVar()
		Try
			Dim RatedVA As String
			Dim PrePos1Ndx As String
			Dim PrePos2Ndx As String
			Dim MinLimit As String
			Dim MaxLimit As String

			RatedVA = AppObjects.AppUtils.Settings(_SYSCONFIG)("63").Current
			MinLimit = AppObjects.AppUtils.Settings(_SETPOINT)("78").Current
			MaxLimit = AppObjects.AppUtils.Settings(_SETPOINT)("82").Current

			Dim SetpointNdx As String = "53"
			PrePos1Ndx = "70"
			PrePos2Ndx = "98"
			UpdateSetpoints(_SETPOINT, RatedVA, MinLimit, MaxLimit, SetpointNdx, PrePos1Ndx, PrePos2Ndx)
		Catch ex As System.Exception
			MessageBox.Show(ex.StackTrace, ex.Message)
		End Try
	End Sub		' UpdateVar

	''' <summary>
	''' PF bounds are copied straight from keys "79" and "83" rather than scaled from a rating, and
	''' out-of-range values reset to 1.0 times the entry's Scale instead of being clamped.
	''' </summary>
	Public Sub UpdatePF()
		Try
			Dim MaxLimit As String
			Dim RatedPF As String
			Dim SetpointNdx As String
			Dim PrePos1Ndx As String
			Dim PrePos2Ndx As String

			RatedPF = AppObjects.AppUtils.Settings(_SETPOINT)("79").Current
			MaxLimit = AppObjects.AppUtils.Settings(_SETPOINT)("83").Current

			SetpointNdx = "54"
			PrePos1Ndx = "71"
			PrePos2Ndx = "99"
			' Min is written for the main setpoint here, and for the prepositions inside their
			' With blocks below.
			AppObjects.AppUtils.Settings(_SETPOINT)(SetpointNdx).Min = RatedPF			 ' MinLimit
			AppObjects.AppUtils.Settings(_SETPOINT)(SetpointNdx).Max = MaxLimit

			Dim minStr As String = RatedPF					'MinLimit
			Dim maxStr As String = MaxLimit
			With AppObjects.AppUtils.Settings(_SETPOINT)(SetpointNdx)
				' CheckForPFWithinRange tests only one bound, chosen by the value's sign, so an
				' invalid value cannot be clamped to a single nearest limit; the reset value is
				' used instead.
				If (Not CheckForPFWithinRange(.Current, minStr, maxStr, "", "")) Then
					.Current = CStr(1.0 * CType(.Scale, Double))
				End If
			End With
			With AppObjects.AppUtils.Settings(_SETPOINT)(PrePos1Ndx)
				.Min = minStr
				.Max = maxStr
				If (Not CheckForPFWithinRange(.Current, minStr, maxStr, "", "")) Then
					.Current = CStr(1.0 * CType(.Scale, Double))
				End If
			End With
			With AppObjects.AppUtils.Settings(_SETPOINT)(PrePos2Ndx)
				.Min = minStr
				.Max = maxStr
				If (Not CheckForPFWithinRange(.Current, minStr, maxStr, "", "")) Then
					.Current = CStr(1.0 * CType(.Scale, Double))
				End If
			End With
		Catch ex As System.Exception
			MessageBox.Show(ex.StackTrace, ex.Message)
		End Try
	End Sub		' UpdatePF

	''' <summary>
	''' Each of the three entries gets its own scaled Min/Max. Every Current, however, is compared
	''' and clamped against the main setpoint's bounds, captured in tempMinVal/tempMaxVal before the
	''' prepositions are processed. Clamping picks Max when Current is above it and Min otherwise.
	''' </summary>
	Private Sub UpdateSetpoints(ByVal p_Table As String, ByVal p_RatedValue As String, ByVal p_MinLimit As String, ByVal p_MaxLimit As String, ByVal p_SetpointNdx As String, ByVal p_PrePos1Ndx As String, ByVal p_PrePos2Ndx As String)
		Dim tempMinVal As String
		Dim tempMaxVal As String

		UpdateSetpointMin(p_RatedValue, p_MinLimit, p_SetpointNdx)
		UpdateSetpointMax(p_RatedValue, p_MaxLimit, p_SetpointNdx)
		' Read back after rounding, so clamping uses exactly the stored bound strings.
		tempMinVal = AppObjects.AppUtils.Settings(p_Table)(p_SetpointNdx).Min
		tempMaxVal = AppObjects.AppUtils.Settings(p_Table)(p_SetpointNdx).Max
		With AppObjects.AppUtils.Settings(p_Table)(p_SetpointNdx)
			If (Not AppObjects.AppUtils.Control.CheckForValueWithinRange(.Current, tempMinVal, tempMaxVal, "", "", "")) Then
				If (CDbl(.Current) > CDbl(tempMaxVal)) Then
					.Current = tempMaxVal
				Else
					.Current = tempMinVal
				End If
			End If
		End With

		UpdateSetpointMin(p_RatedValue, p_MinLimit, p_PrePos1Ndx)
		UpdateSetpointMax(p_RatedValue, p_MaxLimit, p_PrePos1Ndx)
		' The check uses the setpoint's bounds, not this preposition's freshly written Min/Max.
		With AppObjects.AppUtils.Settings(p_Table)(p_PrePos1Ndx)
			If (Not AppObjects.AppUtils.Control.CheckForValueWithinRange(.Current, tempMinVal, tempMaxVal, "", "", "")) Then
				If (CDbl(.Current) > CDbl(tempMaxVal)) Then
					.Current = tempMaxVal
				Else
					.Current = tempMinVal
				End If
			End If
		End With
		UpdateSetpointMin(p_RatedValue, p_MinLimit, p_PrePos2Ndx)
		UpdateSetpointMax(p_RatedValue, p_MaxLimit, p_PrePos2Ndx)
		With AppObjects.AppUtils.Settings(p_Table)(p_PrePos2Ndx)
			If (Not AppObjects.AppUtils.Control.CheckForValueWithinRange(.Current, tempMinVal, tempMaxVal, "", "", "")) Then
				If (CDbl(.Current) > CDbl(tempMaxVal)) Then
					.Current = tempMaxVal
				Else
					.Current = tempMinVal
				End If
			End If
		End With

	End Sub		' UpdateSetpoints

	''' <summary>
	''' A value is valid when it is nonzero with an absolute value up to 1000. Negative (leading)
	''' values must be at most p_Max and positive values at least p_Min. For example, with Min 800
	''' and Max -800, -850 and 900 pass while -700 and 750 fail.
	''' </summary>
	Public Function CheckForPFWithinRange(ByVal p_Current As Object, ByVal p_Min As Object, ByVal p_Max As Object, Optional ByVal p_Step As String = "", Optional ByVal p_Scale As String = "") As Boolean
		Dim success As Boolean
		Dim modulus As Integer

		success = True
		' Zero and magnitudes over 1000 are always rejected, whatever the bounds.
		If (Math.Abs(CDbl(p_Current)) > 1000) Or (CDbl(p_Current) = 0) Then
			success = False
		ElseIf (CDbl(p_Current) < 0) Then						' current value is leading
			If (CDbl(p_Current) > CDbl(p_Max)) Then
				success = False
			End If
		Else
			If (CDbl(p_Current) < CDbl(p_Min)) Then
				success = False
			End If
		End If		' p_CurVal < 0

		' The step test runs only when both step and scale are given; UpdatePF passes empty
		' strings, so it is skipped there.
		If ((p_Step <> "") And (p_Scale <> "")) Then
			modulus = CInt(p_Current) Mod CInt(p_Step)
			' if the modulus is not equal to zero then the value is not part of the settings data
			If (modulus <> 0) Then
				success = False
			End If
		End If		' p_Step <> ""

		Return success
	End Function		' CheckForPFWithinRange

	''' <summary>
	''' Min is RatedValue × (MinLimit / scale) / 100, then rounded to the entry's Format. Example:
	''' rating 4800, limit 700, scale 10 gives 4800 × 70 / 100 = 3360; 3360 / 10 = 336 is formatted,
	''' then multiplied back to 3360.
	''' </summary>
	Public Sub UpdateSetpointMin(ByVal RatedValue As String, ByVal MinLimit As Object, ByVal SetpointIndex As String)
		Dim scale As Integer
		Dim tempMinValStr As String
		Dim formatStr As String

		scale = CInt(AppObjects.AppUtils.Settings(_SETPOINT)(SetpointIndex).Scale)
		' Relies on late-bound VB arithmetic on the string and Object arguments, so non-numeric
		' input throws to the caller's Try.
		tempMinValStr = RatedValue * (MinLimit / scale) / 100
		formatStr = AppObjects.AppUtils.Settings(_SETPOINT)(SetpointIndex).Format
		' Dividing by scale before Format and multiplying after rounds in display units, so the
		' stored Min matches what the format can show.
		AppObjects.AppUtils.Settings(_SETPOINT)(SetpointIndex).Min = CStr(CDbl(Format(CDbl(tempMinValStr) / scale, formatStr)) * scale)
	End Sub		' UpdateSetpointMin

	''' <summary>
	''' Mirror of UpdateSetpointMin for the upper bound, with the same percentage-of-rating formula
	''' and rounding.
	''' </summary>
	Public Sub UpdateSetpointMax(ByVal RatedValue As String, ByVal MaxLimit As Object, ByVal SetpointIndex As String)
		Dim scale As Integer
		Dim tempMaxValStr As String
		Dim formatStr As String

		scale = CInt(AppObjects.AppUtils.Settings(_SETPOINT)(SetpointIndex).Scale)
		tempMaxValStr = RatedValue * (MaxLimit / scale) / 100
		formatStr = AppObjects.AppUtils.Settings(_SETPOINT)(SetpointIndex).Format
		AppObjects.AppUtils.Settings(_SETPOINT)(SetpointIndex).Max = CStr(CDbl(Format(CDbl(tempMaxValStr) / scale, formatStr)) * scale)
	End Sub		' UpdateSetpointMax

	''' <summary>
	''' Step is the span divided by a tenth of the traverse rate. Example: min 0, max 100, rate 20
	''' gives 100 / 2 = 50.
	''' </summary>
	Public Sub UpdateStepSize(ByVal MinLimit As Object, ByVal MaxLimit As Object, ByVal TraverseRate As Object, ByVal SetpointIndex As String)
		Dim stepSizeStr As String
		stepSizeStr = (MaxLimit - MinLimit) / (TraverseRate * _TRAVERSE_RATE_FACTOR)
		AppObjects.AppUtils.Settings(_SETPOINT)(SetpointIndex).StepVal = stepSizeStr
	End Sub		' UpdateStepSize

	''' <summary>
	''' The PF span counts the distance from each bound to unity. Example: min 0.8, max -0.8, rate
	''' 20 gives (0.2 + 0.2) / 2 = 0.2.
	''' </summary>
	Public Sub UpdatePFStepSize(ByVal MinLimit As Object, ByVal MaxLimit As Object, ByVal TraverseRate As Object, ByVal SetpointIndex As String)
		Dim stepSizeStr As String
		stepSizeStr = ((1 - MinLimit) + (1 + MaxLimit)) / (TraverseRate * _TRAVERSE_RATE_FACTOR)
		AppObjects.AppUtils.Settings(_SETPOINT)(SetpointIndex).StepVal = stepSizeStr
	End Sub		' UpdatePFStepSize

	''' <summary>
	''' Both settings are unscaled by their Scale first. Example: 100 kVA at 480 V gives 100000 /
	''' (1.732 × 480) ≈ 120.3 A.
	''' </summary>
	Public Function GetGeneratorRatedCurrent() As Double
		Dim RatedV As Double
		Dim RatedVA As Double
		Dim RatedI_VA As Double

		RatedV = AppObjects.AppUtils.Settings(_SYSCONFIG)("62").Current / AppObjects.AppUtils.Settings(_SYSCONFIG)("62").Scale
		RatedVA = AppObjects.AppUtils.Settings(_SYSCONFIG)("63").Current / AppObjects.AppUtils.Settings(_SYSCONFIG)("63").Scale

		' RatedVA * 1000 to convert from kVA to VA ==> I = (RatedVA * 1000) / (sqrt(3) * RatedV)
		RatedI_VA = ((RatedVA * 1000) / (Math.Sqrt(3) * RatedV))

		Return RatedI_VA
	End Function		' GetGeneratorRatedCurrent

	''' <summary>
	''' PF is taken as an absolute value, so leading and lagging ratings give the same watts.
	''' Example: 100 kVA at PF -0.8 gives 80000 W.
	''' </summary>
	Public Function GetGeneratorRatedW() As Double
		Dim RatedW As Double
		Dim RatedVA As Double
		Dim RatedPF As Double

		RatedVA = AppObjects.AppUtils.Settings(_SYSCONFIG)("63").Current / AppObjects.AppUtils.Settings(_SYSCONFIG)("63").Scale
		RatedPF = AppObjects.AppUtils.Settings(_SYSCONFIG)("80").Current / AppObjects.AppUtils.Settings(_SYSCONFIG)("80").Scale

		' ratedva * 1000 to convert from kVA to VA ==> Watts = VA * PF
		RatedW = (RatedVA * 1000) * Math.Abs(RatedPF)

		Return RatedW
	End Function		' GetGeneratorRatedW

	''' <summary>
	''' Rounds the computed current to SPECIAL entry "1"'s format, stores it rescaled by that
	''' entry's Scale, and returns the formatted string.
	''' </summary>
	Public Function UpdateGenRatedCurrent(ByVal p_Connected As Boolean) As String
		Dim I_VA As String

		With AppObjects.AppUtils.AppSettingsUtils
			I_VA = Format(GetGeneratorRatedCurrent(), .GetFormat(_SPECIAL, "1"))
			' Uses the formatted value, so the stored Current carries the same rounding that the
			' returned string shows.
			.SetCurrent(_SPECIAL, "1", CDbl(I_VA) * CDbl(.GetScale(_SPECIAL, "1")))
		End With

		Return I_VA
	End Function		' UpdateGenRatedCurrent

	''' <summary>
	''' Same as UpdateGenRatedCurrent, for watts in SPECIAL entry "3".
	''' </summary>
	Public Function UpdateGenRatedW(ByVal p_Connected As Boolean) As String
		Dim W As String

		With AppObjects.AppUtils.AppSettingsUtils
			W = Format(GetGeneratorRatedW(), .GetFormat(_SPECIAL, "3"))
			.SetCurrent(_SPECIAL, "3", CDbl(W) * CDbl(.GetScale(_SPECIAL, "3")))
		End With

		Return W
	End Function		' UpdateGenRatedW

	''' <summary>
	''' Reads the five mode setpoints after a 200 ms delay, passing Not ReadingOnly as ReadSetting's
	''' last argument.
	''' </summary>
	Public Sub ReadAllSetpoints(Optional ByVal ReadingOnly As Boolean = False)
		AppObjects.AppUtils.DoDelay(AppObjects.AppScreens.MainMDI, 200)
		AppObjects.AppUtils.Comm.ReadSetting(AppObjects.AppScreens.MainMDI, _SETPOINT, "52", False, Not ReadingOnly)	' read AVR setpoint
		AppObjects.AppUtils.Comm.ReadSetting(AppObjects.AppScreens.MainMDI, _SETPOINT, "51", False, Not ReadingOnly)	' read FCR setpoint
		AppObjects.AppUtils.Comm.ReadSetting(AppObjects.AppScreens.MainMDI, _SETPOINT, "101", False, Not ReadingOnly)	' read FVR setpoint
		AppObjects.AppUtils.Comm.ReadSetting(AppObjects.AppScreens.MainMDI, _SETPOINT, "53", False, Not ReadingOnly)	' read Var setpoint
		AppObjects.AppUtils.Comm.ReadSetting(AppObjects.AppScreens.MainMDI, _SETPOINT, "54", False, Not ReadingOnly)	' read PF setpoint

		' Only a full read recomputes ranges and refreshes the adjust screen; ReadingOnly just
		' fetches.
		If (Not ReadingOnly) Then
			AppObjects.AppScreens.MainMDI.ClearStatusBar()
			UpdateAllSetpointRanges()
			RaiseEvent RefreshScreen(Screens.Index.SETADJUST)
		End If

	End Sub		' ReadAllSetpoints

	''' <summary>
	''' Reads the four ratings and the ten limit entries that the Update methods consume, before the
	''' recompute below relies on them.
	''' </summary>
	Public Sub ReadAllSetpointRanges()
		AppObjects.AppUtils.Comm.ReadSetting(AppObjects.AppScreens.MainMDI, _SYSCONFIG, "62", True, True)	' read AVR rated voltage setting
		AppObjects.AppUtils.Comm.ReadSetting(AppObjects.AppScreens.MainMDI, _SYSCONFIG, "65", True, True)	' read field rated current setting
		AppObjects.AppUtils.Comm.ReadSetting(AppObjects.AppScreens.MainMDI, _SYSCONFIG, "64", True, True)	' read field rated voltage setting
		AppObjects.AppUtils.Comm.ReadSetting(AppObjects.AppScreens.MainMDI, _SYSCONFIG, "63", True, True)	' read Var rated VA setting

		AppObjects.AppUtils.Comm.ReadSetting(AppObjects.AppScreens.MainMDI, _SETPOINT, "77", True, True)	' read AVR setpoint
		AppObjects.AppUtils.Comm.ReadSetting(AppObjects.AppScreens.MainMDI, _SETPOINT, "81", True, True)	' read AVR setpoint

		AppObjects.AppUtils.Comm.ReadSetting(AppObjects.AppScreens.MainMDI, _SETPOINT, "76", True, True)	' read FCR setpoint
		AppObjects.AppUtils.Comm.ReadSetting(AppObjects.AppScreens.MainMDI, _SETPOINT, "80", True, True)	' read FCR setpoint

		AppObjects.AppUtils.Comm.ReadSetting(AppObjects.AppScreens.MainMDI, _SETPOINT, "102", True, True)	' read FVR setpoint
		AppObjects.AppUtils.Comm.ReadSetting(AppObjects.AppScreens.MainMDI, _SETPOINT, "103", True, True)	' read FVR setpoint

		AppObjects.AppUtils.Comm.ReadSetting(AppObjects.AppScreens.MainMDI, _SETPOINT, "78", True, True)	' read Var setpoint
		AppObjects.AppUtils.Comm.ReadSetting(AppObjects.AppScreens.MainMDI, _SETPOINT, "82", True, True)	' read Var setpoint

		AppObjects.AppUtils.Comm.ReadSetting(AppObjects.AppScreens.MainMDI, _SETPOINT, "79", True, True)	' read PF setpoint
		AppObjects.AppUtils.Comm.ReadSetting(AppObjects.AppScreens.MainMDI, _SETPOINT, "83", True, True)	' read PF setpoint

		AppObjects.AppScreens.MainMDI.ClearStatusBar()
		' Reads the ranges but not the setpoints themselves, and raises no RefreshScreen.
		UpdateAllSetpointRanges()
	End Sub		' ReadAllSetpointRanges

#End Region

#Region " Event handlers "

	''' <summary>
	''' The pre-edit value is captured before ValidateControl runs, so PostValidateUpdateSetpoints
	''' can tell whether validation changed it.
	''' </summary>
	Public Sub TextBox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
		Dim PreValue As String
		Dim tb As TextBox

		tb = CType(sender, TextBox)

		' if textbox does not participate in validation then exit
		If (tb.Tag = "") Then
			Exit Sub
		End If
		PreValue = AppObjects.AppUtils.Control.PreValue
		AppObjects.AppUtils.Control.ValidateControl(sender, True)
		With AppObjects.AppUtils.Control
			' On a validation error, the focus change is cancelled so the user stays in the box.
			If (.FocusedControl.ValidationError) Then
				e.Cancel = True		' disallow this focus change
			ElseIf (Not (.FocusedControl.ValidationError And (.FocusedControl.Tag = tb.Tag))) Then
				PostValidateUpdateSetpoints(sender, PreValue)
				AppObjects.AppUtils.Control.ClearFocusedControlInfo()
			End If
		End With
	End Sub		' TextBox_Validating

	''' <summary>
	''' Enter applies an edit without leaving the box, following the same validate-then-update path
	''' as Validating but with no focus cancel.
	''' </summary>
	Public Sub TextBox_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
		Dim PreValue As String

		Try
			' if textbox does not participate in validation then exit
			If (sender.Tag = "") Then
				Exit Sub
			End If
			If (e.KeyCode = Windows.Forms.Keys.Enter) Then
				PreValue = AppObjects.AppUtils.Control.PreValue
				AppObjects.AppUtils.Control.ValidateControl(sender, True)
				PostValidateUpdateSetpoints(sender, PreValue)
			End If
		Catch ex As Exception
			MessageBox.Show(ex.StackTrace, ex.Message)
		End Try

	End Sub		' TextBox_KeyUp

	''' <summary>
	''' Acts only when validation changed Control.PreValue and the focused control is this textbox.
	''' This keeps stale focus info from another control from triggering a device read.
	''' </summary>
	Private Sub PostValidateUpdateSetpoints(ByVal sender As Object, ByVal PreValue As String)
		Dim tb As TextBox

		tb = CType(sender, TextBox)

		If ((AppObjects.AppUtils.Control.PreValue <> PreValue) And (AppObjects.AppUtils.Control.FocusedControl.Name = tb.Name)) Then
			' if the device is connected update the setpoint in the device
			If (AppObjects.AppUtils.Comm.IsConnected) Then		' if a connection exists
				ReadAllSetpoints(False)
			Else	' if the device is not connected, we still want to update the range
				' Offline, ranges are recomputed from local settings, and both the adjust and
				' limiter screens are refreshed.
				UpdateAllSetpointRanges()
				UpdatePrimaryVarLimiter()		' update VAR limiter setpoint range
				UpdateSecondaryVarLimiter()		' update VAR limiter setpoint range
				RaiseEvent RefreshScreen(Screens.Index.SETADJUST)
				RaiseEvent RefreshScreen(Screens.Index.LIMITERS)
			End If

			' need to update the metering screen that gets these values from application MetersUtils Params.RatedVA and Params.RateW
			UpdateGenRatedCurrent(AppObjects.AppUtils.Comm.IsConnected)
			UpdateGenRatedW(AppObjects.AppUtils.Comm.IsConnected)
			RaiseEvent RefreshScreen(Screens.Index.CFG)
			' update the status bar
			AppObjects.AppUtils.UpdateStatusBar(sender, "", "")
		End If

	End Sub		' PostValidateUpdateSetpoints

	''' <summary>
	''' Copies the min entry's Current, rounded by CLng (70.5 becomes 70), into the max entry's Min,
	''' so the max limit cannot be set below the min limit.
	''' </summary>
	Public Sub MinimumValueValidated(ByVal minIndex As Integer, ByVal maxIndex As Integer)
		Dim min As Long

		min = CLng(AppObjects.AppUtils.Settings(_SETPOINT)(CStr(minIndex)).Current)
		AppObjects.AppUtils.Settings(_SETPOINT)(CStr(maxIndex)).Min = CStr(min)
	End Sub		' MinimumValueValidated

	''' <summary>
	''' Copies the max entry's Current into the min entry's Max, the counterpart of
	''' MinimumValueValidated.
	''' </summary>
	Public Sub MaximumValueValidated(ByVal minIndex As Integer, ByVal maxIndex As Integer)
		Dim max As Long

		max = CLng(AppObjects.AppUtils.Settings(_SETPOINT)(CStr(maxIndex)).Current)
		AppObjects.AppUtils.Settings(_SETPOINT)(CStr(minIndex)).Max = CStr(max)
	End Sub		' MaximumValueValidated

	''' <summary>
	''' Links each pair in both directions, using the current values left by the preceding updates.
	''' </summary>
	Public Sub UpdateAllLimitMinMaxValues()
		MinimumValueValidated(DataParams.AVR_MIN_NDX, DataParams.AVR_MAX_NDX)
		MaximumValueValidated(DataParams.AVR_MIN_NDX, DataParams.AVR_MAX_NDX)

		MinimumValueValidated(DataParams.FCR_MIN_NDX, DataParams.FCR_MAX_NDX)
		MaximumValueValidated(DataParams.FCR_MIN_NDX, DataParams.FCR_MAX_NDX)

		MinimumValueValidated(DataParams.FVR_MIN_NDX, DataParams.FVR_MAX_NDX)
		MaximumValueValidated(DataParams.FVR_MIN_NDX, DataParams.FVR_MAX_NDX)

		MinimumValueValidated(DataParams.VAR_MIN_NDX, DataParams.VAR_MAX_NDX)
		MaximumValueValidated(DataParams.VAR_MIN_NDX, DataParams.VAR_MAX_NDX)
	End Sub

#End Region

End Class
