' These declarations expose the functions of pac_i8093W.dll as shared methods. Some are public
' P/Invoke declarations that callers use directly. Others sit in a private nested class behind
' wrappers that take the Mode and ActiveState enums or build strings. Every call passes a slot,
' and usually a channel, straight to the DLL and returns its Integer result unchanged. Readings
' come back through ByRef arguments. No state is kept on the managed side.
Imports System.Runtime.InteropServices
Imports System.Text
Imports i8093W_vbDemo_FullVersion.XPAC_IO._i8093W

Namespace XPAC_IO
    Public Class i8093W

#Region "Function declaration"
#Region "General functions:"
        'Initial
        'Write preset value
        'Get preset value
        'Reset encoder
        'Read status bit
        'Read index
        <DllImport("pac_i8093W.dll", _
        EntryPoint:="pac_i8093W_Init")> _
        Public Overloads Shared Function Initial(ByVal slot As Integer) As Integer
        End Function

        ''' <summary>
        ''' Writes one channel's preset. GetPresetValue below hands the stored value back through
        ''' its ByRef argument.
        ''' </summary>
        <DllImport("pac_i8093W.dll", _
        EntryPoint:="pac_i8093W_SetPresetValue")> _
        Public Overloads Shared Function SetPresetValue(ByVal slot As Integer, ByVal channel As Integer, ByVal presetValue As Integer) As Integer
        End Function

        <DllImport("pac_i8093W.dll", _
        EntryPoint:="pac_i8093W_GetPresetValue")> _
        Public Overloads Shared Function GetPresetValue(ByVal slot As Integer, ByVal channel As Integer, ByRef presetValue As Integer) As Integer
        End Function

        <DllImport("pac_i8093W.dll", _
        EntryPoint:="pac_i8093W_ResetEncoder")> _
        Public Overloads Shared Function ResetEncoder(ByVal slot As Integer, ByVal channel As Integer) As Integer
        End Function

        ''' <summary>
        ''' One call fills all three line readings (A, B and C) through the ByRef arguments. The
        ''' Integer return is only the DLL's result, not a line level.
        ''' </summary>
        <DllImport("pac_i8093W.dll", _
        EntryPoint:="pac_i8093W_GetLineStatus")> _
        Public Overloads Shared Function GetLineStatus(ByVal slot As Integer, ByVal channel As Integer, ByRef A_Status As Integer, ByRef B_Status As Integer, ByRef C_Status As Integer) As Integer
        End Function

        <DllImport("pac_i8093W.dll", _
        EntryPoint:="pac_i8093W_GetIndex")> _
        Public Overloads Shared Function GetIndex(ByVal slot As Integer, ByVal channel As Integer, ByRef index As Integer) As Integer
        End Function

        ''' <summary>
        ''' The count lands in a signed 32-bit Integer, so a raw count of &amp;H80000000 reads as
        ''' -2147483648.
        ''' </summary>
        <DllImport("pac_i8093W.dll", _
        EntryPoint:="pac_i8093W_Read32BitEncoder")> _
        Public Overloads Shared Function Read32BitEncoder(ByVal slot As Integer, ByVal channel As Integer, ByRef EncoderValue As Integer) As Integer
        End Function

        ''' <summary>
        ''' The managed name differs from the entry point pac_i8093W_ReadFreq. The reading arrives
        ''' as a Single through the ByRef argument.
        ''' </summary>
        <DllImport("pac_i8093W.dll", _
        EntryPoint:="pac_i8093W_ReadFreq")> _
        Public Overloads Shared Function ReadFrequency(ByVal slot As Integer, ByVal channel As Integer, ByRef frequency As Single) As Integer
        End Function
#End Region

#End Region

#Region "LANNOTRA Wrapper Class"
        Public Shared Function GetFirmwareVersion(ByVal slot As Integer) As String
            ' The Short is formatted as plain decimal, so 257 gives "257". This differs from the
            ' hex formatting of the library version below.
            Return LANNOTRA_i8093W._GetFirmwareVersion(slot).ToString()
        End Function

        Public Shared Function GetLibraryVersion() As String
            ' "X" gives uppercase hex without leading zeros, so 258 gives "102". A negative Short
            ' such as -1 gives "FFFF".
            Return LANNOTRA_i8093W._GetLibVersion.ToString("X")
        End Function

        Public Shared Function GetLibraryDate() As String
            ' The upper bound 63 gives a 64-byte buffer. It is passed as an array, so the DLL
            ' writes into it in place.
            Dim Libdate_byte(63) As Byte
            LANNOTRA_i8093W._GetLibDate(Libdate_byte)

            Dim Encoding_ As Encoding = Encoding.ASCII
            ' ASCII gives one char per byte, so all 64 bytes are decoded; the zero padding after
            ' the date is trimmed off.
            Dim Libdate_char(Encoding_.GetCharCount(Libdate_byte, 0, Libdate_byte.Length) - 1) As Char
            ' Encoding.ASCII turns any byte above 127 into '?'.
            Encoding_.GetChars(Libdate_byte, 0, Libdate_byte.Length, Libdate_char, 0)

            Return New String(Libdate_char).TrimEnd(ChrW(0))
        End Function

        ''' <summary>
        ''' The Mode value widens to Integer for the native call, so Quadrant sends 3.
        ''' </summary>
        Public Shared Function SetMode(ByVal slot As Integer, ByVal channel As Integer, ByVal mode As Mode) As Integer
            Return LANNOTRA_i8093W._SetMode(slot, channel, mode)
        End Function

        Public Shared Function GetMode(ByVal slot As Integer, ByVal channel As Integer, ByRef mode As Mode) As Integer
            ' The native ByRef parameter is an Integer, so the reading goes through temp. The
            ' assignment back to mode does no range check, so a returned 0 becomes a Mode with no
            ' named member.
            Dim temp As Integer = 0
            Dim ret As Integer = LANNOTRA_i8093W._GetMode(slot, channel, temp)
            mode = temp
            Return ret
        End Function

        Public Shared Function SetActiveState(ByVal slot As Integer, ByVal channel As Integer, ByVal activeState As ActiveState) As Integer
            ' ActiveState is sent as the XOR argument. ActiveHigh sends 0 and ActiveLow sends 1.
            Return LANNOTRA_i8093W._SetXOR(slot, channel, activeState)
        End Function

        Public Shared Function GetActiveState(ByVal slot As Integer, ByVal channel As Integer, ByRef activeState As ActiveState) As Integer
            ' Same temp pattern as GetMode, because the native side takes an Integer by reference.
            Dim temp As Integer = 0
            Dim ret As Integer = LANNOTRA_i8093W._GetXOR(slot, channel, temp)
            activeState = temp
            Return ret
        End Function


        'The following code are functions for the old number interface,
        'you can pass the number to the functions to represent correspond mode and active state.

        '1 = CW/CCW
        '2 = Pulse/Dir
        '3 = Quadrant

        '0 = ActiveHigh
        '1 = activeLow
        Public Shared Function SetMode(ByVal slot As Integer, ByVal channel As Integer, ByVal mode As Integer) As Integer
            ' Overload resolution picks this Integer version for numeric arguments and the Mode
            ' version for enum values. Both reach the same _SetMode.
            Return LANNOTRA_i8093W._SetMode(slot, channel, mode)
        End Function

        Public Shared Function GetMode(ByVal slot As Integer, ByVal channel As Integer, ByRef mode As Integer) As Integer
            ' The caller's Integer is passed straight through by reference, with no temp or
            ' conversion.
            Return LANNOTRA_i8093W._GetMode(slot, channel, mode)
        End Function

        Public Shared Function SetXOR(ByVal slot As Integer, ByVal channel As Integer, ByVal [XOR] As Integer) As Integer
            ' This uses the same entry point as SetActiveState but takes a raw number instead of
            ' the enum.
            Return LANNOTRA_i8093W._SetXOR(slot, channel, [XOR])
        End Function

        Public Shared Function GetXOR(ByVal slot As Integer, ByVal channel As Integer, ByRef [XOR] As Integer) As Integer
            Return LANNOTRA_i8093W._GetXOR(slot, channel, [XOR])
        End Function

        ''' <summary>
        ''' This private class keeps the raw entry points out of reach, so callers can use them only
        ''' through the public wrappers above.
        ''' </summary>
        Private Class LANNOTRA_i8093W
            '+---------------------------------------------------------------------------+
            '| Specific Function for 8093W
            '+---------------------------------------------------------------------------+
            <DllImport("pac_i8093W.dll", _
            EntryPoint:="pac_i8093W_GetFirmwareVersion")> _
            Public Shared Function _GetFirmwareVersion(ByVal slot As Integer) As Short
            End Function

            <DllImport("pac_i8093W.dll", _
            EntryPoint:="pac_i8093W_GetLibVersion")> _
            Public Shared Function _GetLibVersion() As Short
            End Function

            ''' <summary>
            ''' The entry point fills a buffer the caller allocates and returns nothing.
            ''' GetLibraryDate supplies 64 bytes.
            ''' </summary>
            <DllImport("pac_i8093W.dll", _
            EntryPoint:="pac_i8093W_GetLibDate")> _
            Public Shared Sub _GetLibDate(ByVal libdate As Byte())
            End Sub

            <DllImport("pac_i8093W.dll", _
            EntryPoint:="pac_i8093W_SetMode")> _
            Public Shared Function _SetMode(ByVal slot As Integer, ByVal channel As Integer, ByVal mode As Integer) As Integer
            End Function
            ''' <summary>
            ''' The mode is written into the caller's Integer by reference.
            ''' </summary>
            <DllImport("pac_i8093W.dll", _
            EntryPoint:="pac_i8093W_GetMode")> _
            Public Shared Function _GetMode(ByVal slot As Integer, ByVal channel As Integer, ByRef mode As Integer) As Integer
            End Function
            <DllImport("pac_i8093W.dll", _
            EntryPoint:="pac_i8093W_SetXOR")> _
            Public Shared Function _SetXOR(ByVal slot As Integer, ByVal channel As Integer, ByVal [XOR] As Integer) As Integer
            End Function
            ''' <summary>
            ''' The active-level setting is written by reference, with 0 or 1 matching the
            ''' ActiveState values.
            ''' </summary>
            <DllImport("pac_i8093W.dll", _
            EntryPoint:="pac_i8093W_GetXOR")> _
            Public Shared Function _GetXOR(ByVal slot As Integer, ByVal channel As Integer, ByRef [XOR] As Integer) As Integer
            End Function
        End Class
#End Region

    End Class
End Namespace
