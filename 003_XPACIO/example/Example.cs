/*
 * Calls the i8093W library once per operation on one slot and channel taken from the command line,
 * printing one line per result. Setter results are printed directly, while getters fill locals
 * through ref and those values are printed. The enum-based calls run first, then the numeric mode
 * and XOR calls.
 */
using System;
using XPAC_IO;
using XPAC_IO._i8093W;

namespace i8093W_Example
{
    /// <summary>
    /// A short example of the XPAC_IO.i8093W library: every public call on the slot and channel
    /// given as arguments, each result on a line.
    /// </summary>
    static class Example
    {
        static void Main(string[] args)
        {
            // Both arguments are required integers: a missing one throws IndexOutOfRangeException
            // and a non-numeric one throws FormatException, both before any library call.
            int slot = int.Parse(args[0]), channel = int.Parse(args[1]);
            // Every ref argument must be definitely assigned before the call, hence the zero
            // starting values.
            int a = 0, b = 0, z = 0, index = 0, count = 0, preset = 0, number = 0;
            float frequency = 0;
            Mode mode = 0;
            ActiveState state = 0;

            Console.WriteLine("Library version: " + i8093W.GetLibraryVersion());
            Console.WriteLine("Library date: " + i8093W.GetLibraryDate());
            Console.WriteLine("Firmware version: " + i8093W.GetFirmwareVersion(slot));
            Console.WriteLine("Initial: " + i8093W.Initial(slot));
            Console.WriteLine("SetMode Quadrant: " + i8093W.SetMode(slot, channel, Mode.Quadrant));
            Console.WriteLine("SetActiveState ActiveHigh: " + i8093W.SetActiveState(slot, channel, ActiveState.ActiveHigh));
            Console.WriteLine("SetPresetValue 100: " + i8093W.SetPresetValue(slot, channel, 100));
            // Getter return values are ignored here; only the ref outputs are printed.
            i8093W.GetLineStatus(slot, channel, ref a, ref b, ref z);
            Console.WriteLine("Line status A B Z: {0} {1} {2}", a, b, z);
            i8093W.GetIndex(slot, channel, ref index);
            Console.WriteLine("Index: " + index);
            i8093W.Read32BitEncoder(slot, channel, ref count);
            Console.WriteLine("Count: " + count);
            i8093W.ReadFrequency(slot, channel, ref frequency);
            Console.WriteLine("Frequency: " + frequency);
            i8093W.GetMode(slot, channel, ref mode);
            Console.WriteLine("Mode: " + mode);
            i8093W.GetActiveState(slot, channel, ref state);
            Console.WriteLine("Active state: " + state);
            i8093W.GetPresetValue(slot, channel, ref preset);
            Console.WriteLine("Preset value: " + preset);
            Console.WriteLine("ResetEncoder: " + i8093W.ResetEncoder(slot, channel));
            // Reading the count again shows what ResetEncoder left; the tests expect a reset count
            // to equal the preset value rather than zero.
            i8093W.Read32BitEncoder(slot, channel, ref count);
            Console.WriteLine("Count after reset: " + count);

            // The old numeric interface: 1 CW/CCW, 2 Pulse/Dir, 3 Quadrant; XOR 0 ActiveHigh, 1 ActiveLow.
            Console.WriteLine("SetMode 2: " + i8093W.SetMode(slot, channel, 2));
            // The int overload of GetMode reads the mode back as a number, 2 after the SetMode
            // above, and number is reused for the XOR read-back.
            i8093W.GetMode(slot, channel, ref number);
            Console.WriteLine("GetMode: " + number);
            Console.WriteLine("SetXOR 1: " + i8093W.SetXOR(slot, channel, 1));
            i8093W.GetXOR(slot, channel, ref number);
            Console.WriteLine("GetXOR: " + number);
        }
    }
}
