Imports i8093W_vbDemo_FullVersion.XPAC_IO

' Each test keeps to its own slot or channel, since the module stand-in keeps its state for the
' whole test run.
Public Class Form1Tests

    ''' <summary>
    ''' Showing the form raises its Load event, so the start-up values that some tests assert are
    ''' already in place before any handler is invoked.
    ''' </summary>
    Private Shared Function Open() As Form1
        Dim form As New Form1()
        form.Show()
        Return form
    End Function

    ''' <summary>
    ''' The slot combo is zero-based while slot numbers start at 1, so slot 3 selects index 2; the
    ''' channel index is used as given.
    ''' </summary>
    Private Shared Sub Initialize(ByVal form As Form1, ByVal slot As Integer, ByVal channel As Integer)
        Find(Of ComboBox)(form, "cbbSlot").SelectedIndex = slot - 1
        Click(form, "button1_Click")
        Find(Of ComboBox)(form, "cbbChannel").SelectedIndex = channel
    End Sub

    ''' <summary>
    ''' Joins columns 1 to 3 of the channel's row with single spaces, giving mode, active state and
    ''' preset, for example "CW_CCW ActiveHigh 0".
    ''' </summary>
    Private Shared Function Settings(ByVal form As Form1, ByVal channel As Integer) As String
        Dim row As ListViewItem = Find(Of ListView)(form, "lvSettings").Items(channel)
        Return row.SubItems(1).Text & " " & row.SubItems(2).Text & " " & row.SubItems(3).Text
    End Function

    ''' <summary>
    ''' Invokes the handler first, then joins the named boxes' texts in the given order with single
    ''' spaces, for example tbA, tbB and tbC giving "1 0 1".
    ''' </summary>
    Private Shared Function Shown(ByVal form As Form1, ByVal handler As String, ByVal ParamArray boxes As String()) As String
        Click(form, handler)
        Return String.Join(" ", boxes.Select(Function(box) Find(Of TextBox)(form, box).Text))
    End Function

    <Fact>
    Public Sub StartShowsBasicsWithVersionsAndDate()
        Using form As Form1 = Open()
            Assert.Equal("tabPage1", Find(Of TabControl)(form, "tabControl1").SelectedTab.Name)
            Dim basics As ListView = Find(Of ListView)(form, "lvBasics")
            Assert.Equal("100", basics.Items(0).SubItems(1).Text)
            ' Expects a three-letter month, a day padded to two characters with a space, and a
            ' four-digit year.
            Assert.Matches("^[A-Z][a-z]{2} [ \d]\d \d{4}", basics.Items(1).SubItems(1).Text)
            Assert.Equal("258", basics.Items(2).SubItems(1).Text)
        End Using
    End Sub

    <Fact>
    Public Sub ChoosingSlotReadsFirmwareAndShowsSlotOnBothTabs()
        Using form As Form1 = Open()
            ' Blanking the firmware cell means the next assertion only passes if the slot change
            ' wrote it again.
            Find(Of ListView)(form, "lvBasics").Items(2).SubItems(1).Text = ""
            Find(Of ComboBox)(form, "cbbSlot").SelectedIndex = 3
            Assert.Equal("258", Find(Of ListView)(form, "lvBasics").Items(2).SubItems(1).Text)
            Assert.Equal("4", Find(Of Label)(form, "lbSettings").Text)
            Assert.Equal("4", Find(Of Label)(form, "lbReadings").Text)
        End Using
    End Sub

    <Fact>
    Public Sub InitializeSetsAllChannelsToCwCcw()
        ' Slot 2 channel 2 is put in Quadrant beforehand, so reading CW_CCW afterwards shows that
        ' initialisation reset every channel.
        XPAC_IO.i8093W.SetMode(2, 2, _i8093W.Mode.Quadrant)
        Using form As Form1 = Open()
            Initialize(form, 2, 0)
            Click(form, "button3_Click")
            For channel As Integer = 0 To 2
                Assert.Equal("CW_CCW ActiveHigh 0", Settings(form, channel))
            Next
        End Using
    End Sub

    <Fact>
    Public Sub ChannelListsFollowEachOther()
        Using form As Form1 = Open()
            Find(Of ComboBox)(form, "cbbChannel").SelectedIndex = 2
            Assert.Equal(2, Find(Of ComboBox)(form, "cbbChannel_Readings").SelectedIndex)
            Find(Of ComboBox)(form, "cbbChannel_Readings").SelectedIndex = 1
            Assert.Equal(1, Find(Of ComboBox)(form, "cbbChannel").SelectedIndex)
        End Using
    End Sub

    <Fact>
    Public Sub SetModeCountsInTheChosenMode()
        ' The A and B pairs step 10, 11, 01, 00, 10, 11, one line changing at each sample, and the
        ' test expects a count of 6.
        AddSamples(3, 1, "10 1 0 0", "20 1 1 0", "30 0 1 0", "40 0 0 0", "50 1 0 0", "60 1 1 0")
        Using form As Form1 = Open()
            Initialize(form, 3, 1)
            Find(Of ComboBox)(form, "cbbMode").SelectedIndex = 2
            Click(form, "button4_Click")
            Assert.Equal("6", Shown(form, "button2_Click", "tbCounts"))
        End Using
    End Sub

    <Fact>
    Public Sub SetStateActiveLowInvertsTheLines()
        ' The only sample has A=1, B=0, Z=0, so with ActiveLow each line reads inverted as "0 1
        ' 1".
        AddSamples(3, 2, "10 1 0 0")
        Using form As Form1 = Open()
            Initialize(form, 3, 2)
            Find(Of ComboBox)(form, "cbbActiveState").SelectedIndex = 1
            Click(form, "button6_Click")
            Assert.Equal("0 1 1", Shown(form, "button8_Click", "tbA", "tbB", "tbC"))
        End Using
    End Sub

    <Fact>
    Public Sub SetPresetValueTakesNumbersAndRefusesOtherText()
        Using form As Form1 = Open()
            Initialize(form, 5, 0)
            Find(Of TextBox)(form, "tbPresetValue").Text = "1234"
            ' Nothing means no message box was shown, so the numeric preset was accepted.
            Assert.Null(Click(form, "button9_Click"))
            Find(Of TextBox)(form, "tbPresetValue").Text = "12x"
            Assert.Equal("Error", Click(form, "button9_Click"))
            Click(form, "button3_Click")
            ' The refused "12x" left the earlier 1234 in place.
            Assert.Equal("CW_CCW ActiveHigh 1234", Settings(form, 0))
        End Using
    End Sub

    <Fact>
    Public Sub ResetLoadsThePresetAndClearsTheIndex()
        ' A rises at 10 ms and 30 ms, giving count 2, and Z is high at 30 ms, giving index 1;
        ' after the reset the count becomes the preset 50 and the index 0.
        AddSamples(5, 1, "10 1 0 0", "20 0 0 0", "30 1 0 1", "40 0 0 0")
        Using form As Form1 = Open()
            Initialize(form, 5, 1)
            Find(Of TextBox)(form, "tbPresetValue").Text = "50"
            Click(form, "button9_Click")
            Assert.Equal("2 1", Shown(form, "button2_Click", "tbCounts") & " " & Shown(form, "button7_Click", "tbIndex"))
            Click(form, "button5_Click")
            Assert.Equal("50 0", Shown(form, "button2_Click", "tbCounts") & " " & Shown(form, "button7_Click", "tbIndex"))
        End Using
    End Sub

    <Fact>
    Public Sub GetSettingsListsEachChannel()
        Using form As Form1 = Open()
            Initialize(form, 6, 0)
            ' These settings go straight to the driver after Initialize, so button3_Click must
            ' read them back from the driver; each channel differs from the defaults in one
            ' setting only.
            XPAC_IO.i8093W.SetMode(6, 0, _i8093W.Mode.Pulse_Dir)
            XPAC_IO.i8093W.SetActiveState(6, 1, _i8093W.ActiveState.ActiveLow)
            XPAC_IO.i8093W.SetPresetValue(6, 2, -5)
            Click(form, "button3_Click")
            Assert.Equal("Pulse_Dir ActiveHigh 0", Settings(form, 0))
            Assert.Equal("CW_CCW ActiveLow 0", Settings(form, 1))
            Assert.Equal("CW_CCW ActiveHigh -5", Settings(form, 2))
        End Using
    End Sub

    <Fact>
    Public Sub GetStatusShowsTheLineLevels()
        AddSamples(7, 0, "10 1 0 1")
        Using form As Form1 = Open()
            Initialize(form, 7, 0)
            Assert.Equal("1 0 1", Shown(form, "button8_Click", "tbA", "tbB", "tbC"))
        End Using
    End Sub

    <Fact>
    Public Sub GetIndexShowsTheZIndex()
        AddSamples(7, 1, "10 0 0 1")
        Using form As Form1 = Open()
            Initialize(form, 7, 1)
            Assert.Equal("1", Shown(form, "button7_Click", "tbIndex"))
        End Using
    End Sub

    <Fact>
    Public Sub ReadCountsShowsTheCount()
        ' Under the CW_CCW mode left by Initialize, A rises three times (10, 30, 70 ms) and B once
        ' (50 ms), so 3 minus 1 gives the expected 2.
        AddSamples(7, 2, "10 1 0 0", "20 0 0 0", "30 1 0 0", "40 0 0 0", "50 0 1 0", "60 0 0 0", "70 1 0 0")
        Using form As Form1 = Open()
            Initialize(form, 7, 2)
            Assert.Equal("2", Shown(form, "button2_Click", "tbCounts"))
        End Using
    End Sub

    <Fact>
    Public Sub ReadFrequencyShowsPulsesOfTheLastSecond()
        ' The last sample is at 2900 ms, so the window covers 1900 to 2900 ms; the rises at 2000,
        ' 2300 and 2600 ms count, and the rise at 0 ms is outside, giving 3.
        AddSamples(6, 2, "0 1 0 0", "100 0 0 0", "2000 1 0 0", "2200 0 0 0", "2300 1 0 0", "2500 0 0 0", "2600 1 0 0", "2900 0 0 0")
        Using form As Form1 = Open()
            Initialize(form, 6, 2)
            Assert.Equal("3", Shown(form, "button10_Click", "tbFrequency"))
        End Using
    End Sub

    <Fact>
    Public Sub ButtonsWarnAndLeaveTheDriverAloneOnUninitialisedSlot()
        Using form As Form1 = Open()
            Initialize(form, 1, 0)
            ' Slot 4 is chosen without clicking button1_Click, so it stays uninitialised while
            ' slot 1 is initialised.
            Find(Of ComboBox)(form, "cbbSlot").SelectedIndex = 3
            Find(Of TextBox)(form, "tbPresetValue").Text = "77"
            Assert.Equal("Error! I-8093W on slot 4 is not initialized!", Click(form, "button9_Click"))
            Dim preset As Integer = 0
            ' A preset still at 0 shows that the refused click never reached the driver.
            XPAC_IO.i8093W.GetPresetValue(4, 0, preset)
            Assert.Equal(0, preset)
            Find(Of ComboBox)(form, "cbbSlot").SelectedIndex = 0
            ' Back on the initialised slot 1, the same click shows no box.
            Assert.Null(Click(form, "button9_Click"))
        End Using
    End Sub

    <Fact>
    Public Sub NumericInterfaceReachesTheDriver()
        ' Passes plain integers where the enums are expected, and expects XOR 1 to read back as
        ' ActiveLow.
        Dim mode As Integer = 0, [xor] As Integer = 0, state As _i8093W.ActiveState
        XPAC_IO.i8093W.SetMode(1, 2, 2)
        XPAC_IO.i8093W.SetXOR(1, 2, 1)
        XPAC_IO.i8093W.GetMode(1, 2, mode)
        XPAC_IO.i8093W.GetXOR(1, 2, [xor])
        XPAC_IO.i8093W.GetActiveState(1, 2, state)
        Assert.Equal({2, 1}, {mode, [xor]})
        Assert.Equal(_i8093W.ActiveState.ActiveLow, state)
    End Sub
End Class
