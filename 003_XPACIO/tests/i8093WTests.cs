/*
 * xUnit tests that drive the i8093W library and the full demo program against one shared signals
 * file, with test parallelization turned off. The static constructor points PAC_I8093W_SIGNALS at
 * a fresh temporary file before any test runs, and the sample test appends rows to it. The
 * assertions fix the expected versions, line status, counts and numeric settings.
 */
using System;
using System.IO;
using System.Reflection;
using System.Windows.Forms;
using Xunit;
using XPAC_IO;
using XPAC_IO._i8093W;

[assembly: CollectionBehavior(DisableTestParallelization = true)]

public class i8093WTests
{
    static readonly string signals = Path.GetTempFileName();

    static i8093WTests()
    {
        Environment.SetEnvironmentVariable("PAC_I8093W_SIGNALS", signals);
    }

    [Fact]
    public void ProgramOpensTheFullDemoWithTheLibraryVersion()
    {
        Form shown = null;
        string version = null;
        // A Windows Forms timer ticks only while a message loop runs, so the tick fires inside the
        // demo's Main, reads the first open form and closes it so that Invoke can return.
        var timer = new Timer { Interval = 200 };
        timer.Tick += (sender, e) =>
        {
            timer.Stop();
            shown = Application.OpenForms[0];
            // The second column of the first lvBasics row must show the library version, the same
            // 100 asserted elsewhere.
            version = ((ListView)shown.Controls.Find("lvBasics", true)[0]).Items[0].SubItems[1].Text;
            shown.Close();
        };
        timer.Start();
        Assembly.Load("i8093W_csDemo_FullVersion").GetType("i8093W_csDemo_FullVersion.Program")
            .GetMethod("Main", BindingFlags.NonPublic | BindingFlags.Static).Invoke(null, null);
        Assert.IsType<i8093W_vbDemo_FullVersion.Form1>(shown);
        Assert.Equal("100", version);
    }

    [Fact]
    public void LibraryCountsSamplesInTheModeAndStateItWasGiven()
    {
        // The expected line status 0 1 1 is the last row's final three values, 1 0 0, inverted,
        // matching the ActiveLow state set below.
        File.AppendAllText(signals, "2 1 10 1 1 1\n2 1 20 0 1 1\n2 1 30 0 0 1\n2 1 40 1 0 0\n");
        int a = 0, b = 0, z = 0, index = 0, count = 0, preset = 0;
        float frequency = 0;
        Mode mode = 0;
        ActiveState state = 0;
        i8093W.Initial(2);
        i8093W.SetMode(2, 1, Mode.Quadrant);
        i8093W.SetActiveState(2, 1, ActiveState.ActiveLow);
        i8093W.GetLineStatus(2, 1, ref a, ref b, ref z);
        i8093W.GetIndex(2, 1, ref index);
        i8093W.Read32BitEncoder(2, 1, ref count);
        i8093W.ReadFrequency(2, 1, ref frequency);
        Assert.Equal(new object[] { 0, 1, 1, 1, 3, 1f }, new object[] { a, b, z, index, count, frequency });
        i8093W.GetMode(2, 1, ref mode);
        i8093W.GetActiveState(2, 1, ref state);
        Assert.Equal(Mode.Quadrant, mode);
        Assert.Equal(ActiveState.ActiveLow, state);
        i8093W.SetPresetValue(2, 1, -9);
        i8093W.ResetEncoder(2, 1);
        i8093W.GetPresetValue(2, 1, ref preset);
        i8093W.Read32BitEncoder(2, 1, ref count);
        i8093W.GetIndex(2, 1, ref index);
        // After a reset with preset -9, the count equals the preset rather than zero and the index
        // is cleared.
        Assert.Equal(new[] { -9, -9, 0 }, new[] { preset, count, index });
    }

    [Fact]
    public void LibraryGivesVersionsAndDate()
    {
        Assert.Equal("100", i8093W.GetLibraryVersion());
        Assert.Equal("258", i8093W.GetFirmwareVersion(3));
        Assert.Equal("-1", i8093W.GetFirmwareVersion(8));
        Assert.Matches(@"^[A-Z][a-z]{2} [ \d]\d \d{4}$", i8093W.GetLibraryDate());
    }

    [Fact]
    public void NumericInterfaceReachesTheDriver()
    {
        int mode = 0, xor = 0;
        ActiveState state = 0;
        i8093W.SetMode(4, 0, 2);
        i8093W.SetXOR(4, 0, 1);
        i8093W.GetMode(4, 0, ref mode);
        i8093W.GetXOR(4, 0, ref xor);
        i8093W.GetActiveState(4, 0, ref state);
        Assert.Equal(new[] { 2, 1 }, new[] { mode, xor });
        // SetXOR 1 reads back through GetActiveState as ActiveLow, so both interfaces act on one
        // setting.
        Assert.Equal(ActiveState.ActiveLow, state);
    }
}
