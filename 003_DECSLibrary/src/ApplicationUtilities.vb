Imports CalnoVex
Imports System.Math

Public Class ApplicationUtilities

    Public Const WINFORMS_NAME_SPACE As String = "System.Windows.Forms"

    ''' <summary>
    ''' Masks and bit counts for a big-endian IEEE single: the sign is the top bit of byte 0, the
    ''' exponent is the low 7 bits of byte 0 plus the top bit of byte 1, and the fraction is the
    ''' remaining 23 bits.
    ''' </summary>
    Private Const _SN_SIGN As Integer = &H80
    Private Const _SN_EXPONENT_0 As Integer = &H7F
    Private Const _SN_EXPONENT_1 As Integer = &H80
    Private Const _SN_FRACTION_1 As Integer = &H7F
    ''' <summary>
    ''' Cumulative fraction lengths. Subtracting them from a bit's position gives its weight, so the
    ''' top fraction bit of byte 1 (position 6) is worth 2^(6-7) = 0.5.
    ''' </summary>
    Private Const _SN_FRACTION_LEN_1 As Integer = 7
    Private Const _SN_FRACTION_LEN_2 As Integer = 15
    Private Const _SN_FRACTION_LEN_3 As Integer = 23

    Public Const BIT_0 As Integer = 0
    Public Const BIT_1 As Integer = 1
    Public Const BIT_2 As Integer = 2
    Public Const BIT_3 As Integer = 3
    Public Const BIT_4 As Integer = 4
    Public Const BIT_5 As Integer = 5
    Public Const BIT_6 As Integer = 6
    Public Const BIT_7 As Integer = 7

    ''' <summary>
    ''' Groups the full type-name strings of standard and custom controls.
    ''' </summary>
    Structure ObjectType
        Dim Count As Int32

        'Standard Objects
        Const TEXTBOX As String = "System.Windows.Forms.TextBox"

        Const LABEL As String = "System.Windows.Forms.Label"

        Const COMBOBOX As String = "System.Windows.Forms.ComboBox"

        Const CHECKBOX As String = "System.Windows.Forms.CheckBox"

        Const RADIOBUTTON As String = "System.Windows.Forms.RadioButton"

        Const BUTTON As String = "System.Windows.Forms.Button"

        Const LINKLABEL As String = "System.Windows.Forms.LinkLabel"

        Const LISTBOX As String = "System.Windows.Forms.ListBox"

        Const CHECKEDLISTBOX As String = "System.Windows.Forms.CheckedListBox"

        Const GROUPBOX As String = "System.Windows.Forms.GroupBox"

        Const PANEL As String = "System.Windows.Forms.Panel"

        Const TABCONTROL As String = "System.Windows.Forms.TabControl"

        Const FLAT_BUTTON As String = "LumiSoft.UI.Controls.WButton"

        'LED Control
        Const LED As String = "CalnoVex.LED"

        'Combobox Control
        Const CUSTOM_COMBOBOX As String = "CalnoVex.CustomComboBox"

        'Checkbox Control
        Const CUSTOM_CHECKBOX As String = "CalnoVex.CustomCheckBox"

        'Toggle Checkbox
        Const CUSTOM_TOGGLE_CHECKBOX As String = "CalnoVex.ToggleCheckBox"
    End Structure


    ''' <summary>
    ''' Each byte becomes two uppercase hex digits, padded with a leading zero when needed. For
    ''' example, {10, 255} gives "0AFF", and an empty array gives "".
    ''' </summary>
    Public Function ByteArrayToHex( _
           ByVal bytes() As Byte _
           ) As String

        Dim idx As Integer
        Dim strByte As String = ""
        Dim strHex As String = ""

        For idx = 0 To bytes.Length - 1
            strByte = Hex(bytes(idx))
            If strByte.Length = 1 Then
                strByte = "0" & strByte
            End If
            strHex &= strByte
        Next

        Return strHex

    End Function

    ''' <summary>
    ''' Reads exactly the first eight hex characters as four bytes, most significant first, and
    ''' decodes them as an IEEE single. Any characters after the eighth are ignored, and non-hex
    ''' characters make Byte.Parse throw.
    ''' </summary>
    Public Function HexToDec( _
            ByVal value As String _
            ) As Single

        Dim bytes(4) As Byte

        ' Strings shorter than eight characters cannot hold four bytes, so they yield 0 rather
        ' than an exception.
        If value.Length < 8 Then
            Return 0
        End If

        bytes(0) = Byte.Parse(value.Substring(0, 2), System.Globalization.NumberStyles.HexNumber)
        bytes(1) = Byte.Parse(value.Substring(2, 2), System.Globalization.NumberStyles.HexNumber)
        bytes(2) = Byte.Parse(value.Substring(4, 2), System.Globalization.NumberStyles.HexNumber)
        bytes(3) = Byte.Parse(value.Substring(6, 2), System.Globalization.NumberStyles.HexNumber)

        Return IEEEToSingle(bytes)

    End Function


    ''' <summary>
    ''' Expands each pair of hex characters into eight binary digits, so "0A" gives "00001010" and
    ''' "FF01" gives "1111111100000001".
    ''' </summary>
    Public Shared Function HexToBinary( _
            ByVal value As String _
           ) As String

        Dim strBinary As String

        Dim byt As Byte
        Dim idx As Integer
        Dim byteCount As Integer
        Dim byteRemainder As Integer
        Dim strCurrentByte As String
        Dim idx1 As Integer

        Try

            '-- bytes are represented by two ASCII values.
            byteRemainder = value.Length Mod 2

            ' An odd-length string cannot split into whole bytes, so it produces an empty string
            ' instead of a partial result.
            If byteRemainder > 0 Then
                strBinary = ""
                GoTo END_OF_FUNCTION
            End If

            ' The division gives a floating-point result, but the even-length check above makes it
            ' exact before it is stored as an Integer.
            byteCount = value.Length / 2
            strBinary = ""

            For idx = 0 To byteCount - 1

                byt = Byte.Parse(value.Substring(idx * 2, 2), System.Globalization.NumberStyles.HexNumber)

                strCurrentByte = Convert.ToString(byt, 2)

                ' Convert.ToString(byte, 2) drops leading zeros, so the digits are left-padded to
                ' keep every byte exactly eight characters wide.
                If strCurrentByte.Length < 8 Then

                    For idx1 = 1 To 8 - strCurrentByte.Length
                        strCurrentByte = "0" & strCurrentByte
                    Next

                End If
                strBinary = strBinary & strCurrentByte

            Next

            strBinary = strBinary

        Catch ex As Exception
            Throw ex
        End Try

END_OF_FUNCTION:

        Return strBinary

    End Function

    ''' <summary>
    ''' Decodes four big-endian bytes by hand. Example "3F800000": sign 0, exponent (0x3F*2) + 1 =
    ''' 127, fraction 0, so the result is 2^(127-127) * (1 + 0) = 1.0.
    ''' </summary>
    Public Function IEEEToSingle(ByVal bytArr() As Byte) As Single

        Dim Signbit As Integer
        Dim ExponentBits As Integer
        Dim FractionBits0 As Integer
        Dim FractionBits1 As Integer
        Dim FractionBits2 As Integer
        Dim FractionValue As Single
        Dim Idx As Integer
        Dim Divisor As Integer

        '-----------------------------------------------------------------------

        '-- Extract Sign Bit
        Divisor = _SN_SIGN
        ' Dividing by the mask shifts the masked top bit down to 0 or 1.
        Signbit = CInt(bytArr(0) And _SN_SIGN) \ Divisor

        '-- Extract Exponent (next 8 bits)
        ExponentBits = (bytArr(0) And _SN_EXPONENT_0) * 2

        ' The exponent's lowest bit is the top bit of byte 1, shifted down with the same divisor
        ' that was used for the sign.
        ExponentBits = ExponentBits + (bytArr(1) And _SN_EXPONENT_1) \ Divisor

        FractionBits0 = bytArr(1) And _SN_FRACTION_1

        '-- compute value of first 7 bits of mantissa / fraction
        For Idx = 6 To 0 Step -1
            ' An Integer used as the If condition is treated as True when nonzero, so each set bit
            ' adds its power-of-two weight to the fraction.
            If (FractionBits0 And CInt(2 ^ Idx)) Then FractionValue = FractionValue + CSng(2 ^ (Idx - _SN_FRACTION_LEN_1))
        Next Idx

        '-- next 8 bits
        FractionBits1 = bytArr(2)
        For Idx = 7 To 0 Step -1
            If (FractionBits1 And CInt(2 ^ Idx)) Then FractionValue = FractionValue + CSng(2 ^ (Idx - _SN_FRACTION_LEN_2))
        Next Idx

        '-- MSB 8 bits
        FractionBits2 = bytArr(3)
        For Idx = 7 To 0 Step -1
            If (FractionBits2 And CInt(2 ^ Idx)) Then FractionValue = FractionValue + CSng(2 ^ (Idx - _SN_FRACTION_LEN_3))
        Next Idx

        '-- Special Cases
        'Single    : S = undefined        E = &HFF          F <> 0       Value = NaN
        If (ExponentBits = &HFF) And (FractionValue <> 0) Then
            IEEEToSingle = 0.0F
            Exit Function
        End If

        'Single    : S = &H0       E = &HFF      F = 0      Value = + infinity
        If (ExponentBits = &HFF) And (Signbit = &H0) And (FractionValue = 0) Then
            ' Infinities are clamped to the largest finite magnitudes instead of returning
            ' Single.PositiveInfinity or Single.NegativeInfinity.
            IEEEToSingle = Single.MaxValue
            Exit Function
        End If

        'Single    : S = &H1   E = &HFF      F = 0      Value = - infinity
        If (ExponentBits = &HFF) And (Signbit = &H1) And (FractionValue = 0) Then
            IEEEToSingle = Single.MinValue
            Exit Function
        End If

        'Single    : S = * E = &H0     F = 0      Value = + or - 0
        If (Signbit = &H0) And _
                (ExponentBits = &H0) And (FractionValue = 0) Then
            IEEEToSingle = 0
            Exit Function
        End If

        If (Signbit = &H1) And _
               (ExponentBits = &H0) And (FractionValue = 0) Then
            IEEEToSingle = 0
            Exit Function
        End If

        'Single    : S = * E = &H0     F <> 0     Value = (-1)^S * (2^-126)(0.F)
        If (ExponentBits = &H0) And (FractionValue <> 0) Then
            ' Subnormal values have no implicit leading 1 and use the fixed exponent -126.
            IEEEToSingle = CSng((-1) ^ Signbit * 2 ^ -126 * FractionValue)
            Exit Function
        End If

        ' Normal values: the stored exponent has its bias of 127 removed, and the implicit leading
        ' 1 is added back to the fraction.
        IEEEToSingle = CSng((-1) ^ Signbit * 2 ^ (ExponentBits - 127) * (1 + FractionValue))

    End Function

    Public Shared Function BinaryToDec( _
        ByVal value As String _
       ) As Int64

        ' Convert.ToInt64 treats a 64-digit string starting with 1 as two's complement, so
        ' sixty-four 1s give -1. Any digit other than 0 or 1 throws.
        Return Convert.ToInt64(value, 2)

    End Function

    Public Function HexToInt32( _
       ByVal value As String _
       ) As Int32

        ' Eight hex digits with the top bit set come back negative, for example "FFFFFFFF" gives
        ' -1.
        Return (Convert.ToInt32(value, 16))

    End Function

    ''' <summary>
    ''' Only the low 32 bits of the decimal's unscaled integer are used. The sign and scale live in
    ''' other words, so "-5" gives the same bits as "5", and "5.5" gives the bits of 55.
    ''' </summary>
    Public Shared Function UInt32ToBinary( _
         ByVal value As String _
        ) As String

        Dim strBinary As String

        '-- Use framework to convert decimal to 32-bit floating
        '-- point. Dump result into array of ints.
        Dim decVal As Decimal
        Dim bits() As Int32

        decVal = Convert.ToDecimal(value)
        bits = Decimal.GetBits(decVal)

        ' X8 formats a negative Int32 as its two's complement, so 4294967295, whose low word is
        ' -1, becomes "FFFFFFFF" and then 32 ones.
        strBinary = HexToBinary(String.Format("{0,8:X8}", bits(0)))

        Return strBinary

    End Function

    ''' <summary>
    ''' Scales by absolute value, so negative numbers get prefixes too. For example, -2000000 gives
    ''' "-2M", and 12345 with "#0.0" gives "12.3k". Values below 1000 are formatted with no prefix.
    ''' </summary>
    Public Shared Function GetFormatedValue(ByVal value As Double, _
   Optional ByVal formatStr As String = "#0") As String
        Dim strFinalResult As String = ""
        Dim valueCpy As Double = value
        Dim prefix As String = ""

        ' The ranges do not overlap, so at most one of these three branches changes the value and
        ' the prefix.
        If (Math.Abs(value) >= 1000 And Math.Abs(value) < 1000000) Then
            prefix = "k"
            valueCpy = value / 1000
        End If

        If (Math.Abs(value) >= 1000000 And Math.Abs(value) < 1000000000) Then
            prefix = "M"
            valueCpy = value / 1000000
        End If

        If (Math.Abs(value) >= 1000000000) Then
            prefix = "G"
            valueCpy = value / 1000000000
        End If

        strFinalResult = Format(valueCpy, formatStr) + prefix

        Return strFinalResult
    End Function

    Function Substitute( _
      ByVal FormatString As String, _
      ByVal ParamArray Params() As Object _
    ) As String
        ' Replace tokens of the form %n where n is a parameter to
        ' MLString and the first parameter is %0
        Dim I As Integer
        ' Tokens are replaced in index order, starting with %0. With no parameters, LBound is 0
        ' and UBound is -1, so the string comes back unchanged.
        For I = LBound(Params) To UBound(Params)
            FormatString = Replace(FormatString, "%" & I, Params(I))
        Next
        Return FormatString
    End Function


End Class
