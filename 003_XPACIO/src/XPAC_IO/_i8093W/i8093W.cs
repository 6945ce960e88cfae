/*
 * Wraps a native driver library for a slot-based encoder module using P/Invoke. The public externs
 * pass straight through to the native functions. A private nested class holds the remaining native
 * entry points, which the public methods wrap: they turn version numbers into text, decode a byte
 * buffer into a date string, and convert the Mode and ActiveState enums to and from int. Each
 * wrapper returns the native int result unchanged. The enum overloads and the int overloads reach
 * the same native functions, so the two forms can be mixed.
 */
using System;
using System.Runtime.InteropServices;

namespace XPAC_IO._i8093W
{
    /// <summary>
    /// Cast to int and sent unchanged to the native mode setter; GetMode casts back, so a native
    /// value outside 1 to 3 becomes an unnamed Mode value.
    /// </summary>
    public enum Mode
    {
        CW_CCW = 1,
        Pulse_Dir = 2,
        Quadrant = 3
    }

    /// <summary>
    /// Sent as the XOR argument: ActiveHigh passes 0 and ActiveLow passes 1.
    /// </summary>
    public enum ActiveState
    {
        ActiveHigh = 0,
        ActiveLow = 1
    }
}

namespace XPAC_IO
{
    public class i8093W
    {
        /// <summary>
        /// Each extern returns the native int result as is; the ref arguments carry values back
        /// from the native call.
        /// </summary>
        [DllImport("pac_i8093W.dll", EntryPoint = "pac_i8093W_Init")]
        public static extern int Initial(int slot);
        [DllImport("pac_i8093W.dll", EntryPoint = "pac_i8093W_SetPresetValue")]
        public static extern int SetPresetValue(int slot, int channel, int presetValue);
        [DllImport("pac_i8093W.dll", EntryPoint = "pac_i8093W_GetPresetValue")]
        public static extern int GetPresetValue(int slot, int channel, ref int presetValue);
        [DllImport("pac_i8093W.dll", EntryPoint = "pac_i8093W_ResetEncoder")]
        public static extern int ResetEncoder(int slot, int channel);
        [DllImport("pac_i8093W.dll", EntryPoint = "pac_i8093W_GetLineStatus")]
        public static extern int GetLineStatus(int slot, int channel, ref int A_Status, ref int B_Status, ref int C_Status);
        [DllImport("pac_i8093W.dll", EntryPoint = "pac_i8093W_GetIndex")]
        public static extern int GetIndex(int slot, int channel, ref int index);
        [DllImport("pac_i8093W.dll", EntryPoint = "pac_i8093W_Read32BitEncoder")]
        public static extern int Read32BitEncoder(int slot, int channel, ref int EncoderValue);
        [DllImport("pac_i8093W.dll", EntryPoint = "pac_i8093W_ReadFreq")]
        public static extern int ReadFrequency(int slot, int channel, ref float frequency);

        /// <summary>
        /// With no access modifier this nested class is private, so these entry points are reached
        /// only through the wrappers that follow.
        /// </summary>
        class LANNOTRA_i8093W
        {
            [DllImport("pac_i8093W.dll", EntryPoint = "pac_i8093W_GetFirmwareVersion")]
            public static extern short _GetFirmwareVersion(int slot);
            [DllImport("pac_i8093W.dll", EntryPoint = "pac_i8093W_GetLibVersion")]
            public static extern short _GetLibVersion();
            [DllImport("pac_i8093W.dll", EntryPoint = "pac_i8093W_GetLibDate")]
            public static extern void _GetLibDate(byte[] libdate);
            [DllImport("pac_i8093W.dll", EntryPoint = "pac_i8093W_SetMode")]
            public static extern int _SetMode(int slot, int channel, int mode);
            [DllImport("pac_i8093W.dll", EntryPoint = "pac_i8093W_GetMode")]
            public static extern int _GetMode(int slot, int channel, ref int mode);
            [DllImport("pac_i8093W.dll", EntryPoint = "pac_i8093W_SetXOR")]
            public static extern int _SetXOR(int slot, int channel, int XOR);
            [DllImport("pac_i8093W.dll", EntryPoint = "pac_i8093W_GetXOR")]
            public static extern int _GetXOR(int slot, int channel, ref int XOR);
        }

        public static string GetFirmwareVersion(int slot)
        {
            short version = LANNOTRA_i8093W._GetFirmwareVersion(slot);
            // Decimal text, so a native value of 261 gives "261".
            return version.ToString();
        }

        public static string GetLibraryVersion()
        {
            short version = LANNOTRA_i8093W._GetLibVersion();
            // Hex format, so the same 261 (0x105) gives "105" here, unlike the decimal firmware
            // version.
            return version.ToString("X");
        }

        public static string GetLibraryDate()
        {
            // Fixed 64-byte array that the native call writes the date text into.
            byte[] libdate = new byte[64];
            LANNOTRA_i8093W._GetLibDate(libdate);
            // For ASCII, GetCharCount equals the byte count, so all 64 bytes are decoded,
            // including the trailing zeros that TrimEnd then removes.
            System.Text.Encoding enc = System.Text.Encoding.ASCII;
            // The unused bytes after the native text are zero, so they are trimmed off.
            return new String(enc.GetChars(libdate, 0, enc.GetCharCount(libdate, 0, libdate.Length))).TrimEnd('\0');
        }

        public static int SetMode(int slot, int channel, _i8093W.Mode mode)
        {
            return LANNOTRA_i8093W._SetMode(slot, channel, (int)mode);
        }

        public static int GetMode(int slot, int channel, ref _i8093W.Mode mode)
        {
            // Mode is assigned from temp whatever ret reports; if the native side writes nothing,
            // temp stays 0, which is not a named Mode.
            int temp = 0;
            int ret = LANNOTRA_i8093W._GetMode(slot, channel, ref temp);
            mode = (_i8093W.Mode)temp;
            return ret;
        }

        public static int SetActiveState(int slot, int channel, _i8093W.ActiveState activeState)
        {
            return LANNOTRA_i8093W._SetXOR(slot, channel, (int)activeState);
        }

        public static int GetActiveState(int slot, int channel, ref _i8093W.ActiveState activeState)
        {
            // As in GetMode, activeState is overwritten from temp even when ret signals an error.
            int temp = 0;
            int ret = LANNOTRA_i8093W._GetXOR(slot, channel, ref temp);
            activeState = (_i8093W.ActiveState)temp;

            return ret;
        }

        // For compatibility with the old numeric commands
        public static int SetMode(int slot, int channel, int mode)
        {
            // The raw int goes through with no range check; this is the same native call as the
            // enum overload.
            return LANNOTRA_i8093W._SetMode(slot, channel, mode);
        }

        public static int GetMode(int slot, int channel, ref int mode)
        {
            return LANNOTRA_i8093W._GetMode(slot, channel, ref mode);
        }

        /// <summary>
        /// Sets the same native value that SetActiveState sets, without the enum.
        /// </summary>
        public static int SetXOR(int slot, int channel, int XOR)
        {
            return LANNOTRA_i8093W._SetXOR(slot, channel, XOR);
        }

        public static int GetXOR(int slot, int channel, ref int XOR)
        {
            return LANNOTRA_i8093W._GetXOR(slot, channel, ref XOR);
        }
    }
}
