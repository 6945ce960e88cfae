Imports i8093W_vbDemo.XPAC_IO

' Each test keeps to its own slot or channel, since the module stand-in keeps its state for the
' whole test run.
Public Class Form1Tests

    Private Shared Function Open() As i8093W_vbDemo.Form1
        Dim form As New i8093W_vbDemo.Form1()
        form.Show()
        Return form
    End Function

    ''' <summary>
    ''' Reads the channel's mode straight from the driver as an integer, so the tests check the
    ''' driver rather than the form's controls.
    ''' </summary>
    Private Shared Function ModeOf(ByVal slot As Integer, ByVal channel As Integer) As Integer
        Dim mode As Integer = 0
        i8093W.GetMode(slot, channel, mode)
        Return mode
    End Function

    <Fact>
    Public Sub StartListsSlotsChannelsModesAndInitialisesSlot1()
        ' Setting mode 3 before the form opens means reading 1 afterwards shows that start-up
        ' initialised slot 1.
        i8093W.SetMode(1, 0, 3)
        Using form As i8093W_vbDemo.Form1 = Open()
            Assert.Equal("1", Find(Of ComboBox)(form, "cbbSlot").Text)
            Assert.Equal("0", Find(Of ComboBox)(form, "cbbChannel").Text)
            Dim modes As ComboBox = Find(Of ComboBox)(form, "cbbMode")
            Assert.Equal({_i8093W.Mode.CW_CCW, _i8093W.Mode.Pulse_Dir, _i8093W.Mode.Quadrant}, modes.Items.Cast(Of _i8093W.Mode)().ToArray())
            Assert.Equal(_i8093W.Mode.CW_CCW, modes.SelectedItem)
            Assert.Equal(1, ModeOf(1, 0))
        End Using
    End Sub

    <Fact>
    Public Sub ChoosingSlotInitialisesIt()
        Using form As i8093W_vbDemo.Form1 = Open()
            ' Mode 3 is set after Open, so only the slot change can bring it back to 1.
            i8093W.SetMode(5, 0, 3)
            Find(Of ComboBox)(form, "cbbSlot").SelectedIndex = 4
            Assert.Equal(1, ModeOf(5, 0))
        End Using
    End Sub

    <Fact>
    Public Sub ReadDataShowsLinesIndexAndCountInTheChosenMode()
        ' The A and B pairs step 01, 11, 10, 00, 01, which the test expects to count -5 in
        ' Quadrant, index 2 of the list checked at startup. The lines show the last sample 0 1 0,
        ' and Z at 30 ms gives index 1.
        AddSamples(3, 2, "10 0 1 0", "20 1 1 0", "30 1 0 1", "40 0 0 0", "50 0 1 0")
        Using form As i8093W_vbDemo.Form1 = Open()
            Find(Of ComboBox)(form, "cbbSlot").SelectedIndex = 2
            Find(Of ComboBox)(form, "cbbChannel").SelectedIndex = 2
            Find(Of ComboBox)(form, "cbbMode").SelectedIndex = 2
            Click(form, "button1_Click")
            Dim shown As String = String.Join(" ", {"tbA", "tbB", "tbC", "tbIndex", "tbCounts"}.Select(Function(box) Find(Of TextBox)(form, box).Text))
            Assert.Equal("0 1 0 1 -5", shown)
        End Using
    End Sub

    <Fact>
    Public Sub NumericInterfaceReachesTheDriver()
        Dim [xor] As Integer = 0, state As _i8093W.ActiveState
        ' Integer mode and XOR values go straight to the driver, and XOR 1 is expected to read
        ' back as ActiveLow.
        i8093W.SetMode(6, 1, 2)
        i8093W.SetXOR(6, 1, 1)
        i8093W.GetXOR(6, 1, [xor])
        i8093W.GetActiveState(6, 1, state)
        Assert.Equal({2, 1}, {ModeOf(6, 1), [xor]})
        Assert.Equal(_i8093W.ActiveState.ActiveLow, state)
    End Sub
End Class
