' Wraps functions of the native pac_i8093W.dll as shared members of i8093W. Each call targets one
' module by slot and, for most calls, one channel, to preset, reset and read encoder counts, line
' status, index and frequency. The counter functions are public native declarations that callers
' use directly, while version, date, mode and XOR calls go through the private nested class and
' the wrappers below. Mode and XOR each come in two forms, one using the Mode and ActiveState
' enums and one passing raw integers. The native status integer is returned unchanged.
Imports System.Text

Namespace XPAC_IO

    Public Class i8093W

        ''' <summary>
        ''' Keeps these native entry points private so callers receive strings or enum values
        ''' instead of raw shorts and byte buffers.
        ''' </summary>
        Private Class LANNOTRA_i8093W


            Public Declare Function _GetFirmwareVersion Lib "pac_i8093W.dll" Alias "pac_i8093W_GetFirmwareVersion" (ByVal slot As Integer) As Short

            Public Declare Function _GetLibVersion Lib "pac_i8093W.dll" Alias "pac_i8093W_GetLibVersion" () As Short

            Public Declare Sub _GetLibDate Lib "pac_i8093W.dll" Alias "pac_i8093W_GetLibDate" (ByVal libdate() As Byte)

            Public Declare Function _SetMode Lib "pac_i8093W.dll" Alias "pac_i8093W_SetMode" (ByVal slot As Integer, ByVal channel As Integer, ByVal mode As Integer) As Integer

            Public Declare Function _GetMode Lib "pac_i8093W.dll" Alias "pac_i8093W_GetMode" (ByVal slot As Integer, ByVal channel As Integer, ByRef mode As Integer) As Integer

            Public Declare Function _SetXOR Lib "pac_i8093W.dll" Alias "pac_i8093W_SetXOR" (ByVal slot As Integer, ByVal channel As Integer, ByVal [XOR] As Integer) As Integer

            Public Declare Function _GetXOR Lib "pac_i8093W.dll" Alias "pac_i8093W_GetXOR" (ByVal slot As Integer, ByVal channel As Integer, ByRef [XOR] As Integer) As Integer


        End Class

        ''' <summary>
        ''' Results come back through the ByRef parameters, and the Integer return is the native
        ''' call's status code.
        ''' </summary>
        Public Declare Function Initial Lib "pac_i8093W.dll" Alias "pac_i8093W_Init" (ByVal slot As Integer) As Integer
        Public Declare Function SetPresetValue Lib "pac_i8093W.dll" Alias "pac_i8093W_SetPresetValue" (ByVal slot As Integer, ByVal channel As Integer, ByVal presetValue As Integer) As Integer
        Public Declare Function GetPresetValue Lib "pac_i8093W.dll" Alias "pac_i8093W_GetPresetValue" (ByVal slot As Integer, ByVal channel As Integer, ByRef presetValue As Integer) As Integer
        Public Declare Function ResetEncoder Lib "pac_i8093W.dll" Alias "pac_i8093W_ResetEncoder" (ByVal slot As Integer, ByVal channel As Integer) As Integer
        Public Declare Function GetLineStatus Lib "pac_i8093W.dll" Alias "pac_i8093W_GetLineStatus" (ByVal slot As Integer, ByVal channel As Integer, ByRef A_Status As Integer, ByRef B_Status As Integer, ByRef C_Status As Integer) As Integer
        Public Declare Function GetIndex Lib "pac_i8093W.dll" Alias "pac_i8093W_GetIndex" (ByVal slot As Integer, ByVal channel As Integer, ByRef index As Integer) As Integer
        Public Declare Function Read32BitEncoder Lib "pac_i8093W.dll" Alias "pac_i8093W_Read32BitEncoder" (ByVal slot As Integer, ByVal channel As Integer, ByRef EncoderValue As Integer) As Integer
        Public Declare Function ReadFrequency Lib "pac_i8093W.dll" Alias "pac_i8093W_ReadFreq" (ByVal slot As Integer, ByVal channel As Integer, ByRef frequency As Single) As Integer

        Public Shared Function GetFirmwareVersion(ByVal slot As Integer) As String

            ' The version short is shown in decimal, so a native value of &H0102 becomes "258".
            Return LANNOTRA_i8093W._GetFirmwareVersion(slot).ToString()

        End Function

        Public Shared Function GetLibraryVersion() As String

            ' Unlike the firmware version, this one is formatted as hexadecimal, so &H0102 becomes
            ' "102".
            Return LANNOTRA_i8093W._GetLibVersion().ToString("X")

        End Function

        Public Shared Function GetLibraryDate() As String
            Dim byData As Byte()
            ' An upper bound of 63 makes a 64-byte caller-owned buffer that the DLL fills in
            ' place.
            byData = New Byte(63) {}

            LANNOTRA_i8093W._GetLibDate(byData)
            Dim enc As Encoding = Encoding.ASCII
            ' ASCII decoding gives one char per byte, and the zero bytes after the date are trimmed
            ' off; bytes above 127 become '?'.
            Dim charData(enc.GetCharCount(byData, 0, byData.Length) - 1) As Char
            enc.GetChars(byData, 0, byData.Length, charData, 0)
            ' Only trailing zero bytes are removed, so any non-zero bytes after an embedded zero
            ' stay in the result.
            Return New String(charData).TrimEnd(ChrW(0))
        End Function


        ''' <summary>
        ''' The enum converts to Integer as it is passed, so Quadrant is sent as 3.
        ''' </summary>
        Public Shared Function SetMode(ByVal slot As Integer, ByVal channel As Integer, ByVal mode As _i8093W.Mode) As Integer

            Return LANNOTRA_i8093W._SetMode(slot, channel, mode)

        End Function

        Public Shared Function GetMode(ByVal slot As Integer, ByVal channel As Integer, ByRef mode As _i8093W.Mode) As Integer

            Dim status As Integer
            Dim tmp As Integer

            ' Zero is preset so the cast below still has a defined input if the native call leaves
            ' the value unwritten.
            tmp = 0

            status = LANNOTRA_i8093W._GetMode(slot, channel, tmp)
            ' CType does not check range, so a native value outside 1 to 3, such as 0, becomes a
            ' Mode that matches no named member.
            mode = CType(tmp, _i8093W.Mode)

            Return status

        End Function

        Public Shared Function SetActiveState(ByVal slot As Integer, ByVal channel As Integer, ByVal activeState As _i8093W.ActiveState) As Integer

            ' The active state is sent as the native XOR flag, with ActiveHigh as 0 and ActiveLow
            ' as 1.
            Return LANNOTRA_i8093W._SetXOR(slot, channel, activeState)

        End Function

        Public Shared Function GetActiveState(ByVal slot As Integer, ByVal channel As Integer, ByRef activeState As _i8093W.ActiveState) As Integer

            Dim status As Integer
            Dim [XOR] As Integer

            [XOR] = 0

            status = LANNOTRA_i8093W._GetXOR(slot, channel, [XOR])
            ' As with GetMode, a value other than 0 or 1 is cast without any check.
            activeState = CType([XOR], _i8093W.ActiveState)

            Return status

        End Function

        ''' <summary>
        ''' This integer overload passes any value to the DLL without mapping it to a Mode member.
        ''' </summary>
        Public Shared Function SetMode(ByVal slot As Integer, ByVal channel As Integer, ByVal mode As Integer) As Integer

            Return LANNOTRA_i8093W._SetMode(slot, channel, mode)

        End Function

        Public Shared Function GetMode(ByVal slot As Integer, ByVal channel As Integer, ByRef mode As Integer) As Integer

            Return LANNOTRA_i8093W._GetMode(slot, channel, mode)

        End Function

        ''' <summary>
        ''' Takes the same raw flag that SetActiveState sends, without the enum.
        ''' </summary>
        Public Shared Function SetXOR(ByVal slot As Integer, ByVal channel As Integer, ByVal [XOR] As Integer) As Integer

            Return LANNOTRA_i8093W._SetXOR(slot, channel, [XOR])

        End Function

        Public Shared Function GetXOR(ByVal slot As Integer, ByVal channel As Integer, ByRef [XOR] As Integer) As Integer

            Return LANNOTRA_i8093W._GetXOR(slot, channel, [XOR])

        End Function


    End Class

End Namespace

Namespace XPAC_IO._i8093W

    ''' <summary>
    ''' These numbers are the raw mode codes passed to the native SetMode call.
    ''' </summary>
    Public Enum Mode
        CW_CCW = 1
        Pulse_Dir = 2
        Quadrant = 3
    End Enum

    ''' <summary>
    ''' These numbers are the raw XOR flag values passed to the native SetXOR call.
    ''' </summary>
    Public Enum ActiveState
        ActiveHigh = 0
        ActiveLow = 1
    End Enum

End Namespace
