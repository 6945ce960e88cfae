Imports i8093W_vbDemo_FullVersion.XPAC_IO

Public Class Form1

    Private slot As Integer
    Private channel As Integer
    Private Const SLOT_COUNT As Integer = 7
    Private Const CHANNEL_COUNT As Integer = 3
    ''' <summary>
    ''' One flag per slot, indexed by slot minus one, so slots 1 to 7 map to entries 0 to 6. The
    ''' Initialize button sets a flag and the other buttons check it.
    ''' </summary>
    Private initialized(SLOT_COUNT - 1) As Boolean

    REM **************************************************************
    REM        Main:
    REM        usage: used to run Forms, pass VB control to Windows
    REM        parameters: Nothing
    REM        return:     Nothing
    REM **************************************************************
    Public Shared Sub Main()
        Application.Run(My.Forms.Form1)
    End Sub

    REM **************************************************************
    REM        MessageBoxShowModuleNotInitialized:
    REM        usage: When module is not initialized, show warning
    REM               message.
    REM        parameters: moduleName (In):
    REM                      The name of the module to be inited.
    REM                    slot (In):
    REM                      The slot where module is plugged in.
    REM        return:     Nothing
    REM **************************************************************
    Private Sub MessageBoxShowModuleNotInitialized(ByVal moduleName As String, ByVal slot As Integer)
        MessageBox.Show("Be sure to initialize " + moduleName + " first before using it.", "Error! " + moduleName + " on slot " + slot.ToString + " is not initialized!", _
                        MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
    End Sub

    ''' <summary>
    ''' This function will execute one initialize When form is loading.
    ''' </summary>
    ''' <remarks>
    ''' Set libraries version. 
    ''' If you apply parameters to initial function. you must pay attention to 
    ''' the slot number in the parameters. Some function like GetFirmwareVersion. 
    ''' You need to pass dio module slot number.
    ''' </remarks>
    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Moving the index from none to 0 raises cbbSlot_SelectedIndexChanged, which also sets the
        ' slot and reads the firmware version.
        cbbSlot.SelectedIndex = 0
        slot = 1 'slot number of i-8093W
        cbbChannel.SelectedIndex = 0
        cbbChannel_Readings.SelectedIndex = 0
        channel = 0
        ' The mode combo lists modes in enum order, starting at enum value 1, so the index is the
        ' value minus one. Button4 adds the one back.
        cbbMode.SelectedIndex = Convert.ToInt32(_i8093W.Mode.CW_CCW) - 1
        ' The active-state combo index equals the enum value directly, with no offset.
        cbbActiveState.SelectedIndex = Convert.ToInt32(_i8093W.ActiveState.ActiveHigh)
        Dim i As Integer
        For i = 0 To SLOT_COUNT - 1
            initialized(i) = False
        Next
        ' Rows 0, 1 and 2 of lvBasics are version, build date and firmware, as created in the
        ' designer.
        lvBasics.Items.Item(0).SubItems.Item(1).Text = XPAC_IO.i8093W.GetLibraryVersion()
        lvBasics.Items.Item(1).SubItems.Item(1).Text = XPAC_IO.i8093W.GetLibraryDate()
        lvBasics.Items.Item(2).SubItems.Item(1).Text = XPAC_IO.i8093W.GetFirmwareVersion(slot)
    End Sub

    ''' <summary>
    ''' WHen you change slot number, this function will execute
    ''' </summary>
    ''' <remarks>
    ''' Get firmware version and show it on form.
    ''' </remarks>
    Private Sub cbbSlot_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbbSlot.SelectedIndexChanged
        ' Slot numbers are one-based. Index 3 ("4") gives slot 4.
        slot = cbbSlot.SelectedIndex + 1 'slot number of i-8093W
        lvBasics.Items.Item(2).SubItems.Item(1).Text = XPAC_IO.i8093W.GetFirmwareVersion(slot)
        lbSettings.Text = slot.ToString
        lbReadings.Text = slot.ToString
    End Sub

    ''' <summary>
    ''' This function will execute when you click the button1.
    ''' </summary>
    ''' <remarks>
    ''' Init the current card and set encoder mode.
    ''' </remarks>
    Private Sub button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button1.Click
        XPAC_IO.i8093W.Initial(slot)
        ' The flag is set only after Initial returns. If Initial throws, the slot stays
        ' uninitialized.
        initialized(slot - 1) = True
        Dim i As Integer
        ' Initializing sets all three channels to CW_CCW. The mode combo is not changed to match.
        For i = 0 To CHANNEL_COUNT - 1
            XPAC_IO.i8093W.SetMode(slot, i, _i8093W.Mode.CW_CCW)
        Next
    End Sub

    ''' <summary>
    ''' This function will execute when you click the button5.
    ''' </summary>
    ''' <remarks>
    ''' Reset current channel of card.
    ''' </remarks>
    Private Sub button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button5.Click
        If initialized(slot - 1) Then
            XPAC_IO.i8093W.ResetEncoder(slot, channel)
        Else
            MessageBoxShowModuleNotInitialized("I-8093W", slot)
        End If
    End Sub

    ''' <summary>
    ''' When channel change, this function will execute.
    ''' </summary>
    ''' <remarks>
    ''' Get current channel.
    ''' </remarks>
    Private Sub cbbChannel_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbbChannel.SelectedIndexChanged
        channel = cbbChannel.SelectedIndex
        ' This mirrors the channel on the Readings tab. Setting an unchanged index raises no
        ' event, so the two handlers do not call each other forever.
        cbbChannel_Readings.SelectedIndex = channel
    End Sub

    ''' <summary>
    ''' This function will execute when you click the button4.
    ''' </summary>
    ''' <remarks>
    ''' set mode of current channel.
    ''' </remarks>
    Private Sub button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button4.Click
        If initialized(slot - 1) Then
            ' Index 2 ("Quadrant") gives mode value 3.
            Dim mode As _i8093W.Mode = cbbMode.SelectedIndex + 1
            XPAC_IO.i8093W.SetMode(slot, channel, mode)
        Else
            MessageBoxShowModuleNotInitialized("I-8093W", slot)
        End If
    End Sub

    ''' <summary>
    ''' This function will execute when you click the button6.
    ''' </summary>
    ''' <remarks>
    ''' Set active state in current channel.
    ''' </remarks>
    Private Sub button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button6.Click
        If initialized(slot - 1) Then
            Dim state As _i8093W.ActiveState = cbbActiveState.SelectedIndex
            XPAC_IO.i8093W.SetActiveState(slot, channel, state)
        Else
            MessageBoxShowModuleNotInitialized("I-8093W", slot)
        End If

    End Sub

    ''' <summary>
    ''' This function will execute when you click the button9.
    ''' </summary>
    ''' <remarks>
    ''' Set counting value when overflow/underflow.
    ''' </remarks>
    Private Sub button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button9.Click
        If initialized(slot - 1) Then
            Try
                Dim presetValue As Integer
                ' Empty or non-numeric text throws FormatException. A value outside the Int32
                ' range throws OverflowException. Both are shown by the Catch below, as are errors
                ' from SetPresetValue.
                presetValue = Integer.Parse(tbPresetValue.Text)
                XPAC_IO.i8093W.SetPresetValue(slot, channel, presetValue)
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
            End Try
        Else
            MessageBoxShowModuleNotInitialized("I-8093W", slot)
        End If
    End Sub

    ''' <summary>
    ''' This function will execute when you click the button3.
    ''' </summary>
    ''' <remarks>
    ''' Show all setting information on ui.
    ''' </remarks>
    Private Sub button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button3.Click
        If initialized(slot - 1) Then
            ' These starting values are displayed if a getter leaves its argument unchanged.
            ' Because they are reused across the loop, such a channel would show the previous
            ' channel's value.
            Dim mode As _i8093W.Mode = _i8093W.Mode.CW_CCW
            Dim state As _i8093W.ActiveState = _i8093W.ActiveState.ActiveHigh
            Dim presetVal As Integer = 0
            Dim i As Integer
            ' Rows 0 to 2 of lvSettings are channels 0 to 2. Sub-items 1 to 3 are mode, active
            ' state and preset value.
            For i = 0 To CHANNEL_COUNT - 1
                XPAC_IO.i8093W.GetMode(slot, i, mode)
                lvSettings.Items.Item(i).SubItems.Item(1).Text = mode.ToString
                XPAC_IO.i8093W.GetActiveState(slot, i, state)
                lvSettings.Items.Item(i).SubItems.Item(2).Text = state.ToString
                XPAC_IO.i8093W.GetPresetValue(slot, i, presetVal)
                lvSettings.Items.Item(i).SubItems.Item(3).Text = presetVal.ToString
            Next
        Else
            MessageBoxShowModuleNotInitialized("I-8093W", slot)
        End If

    End Sub

    ''' <summary>
    ''' This function will execute some function when channel change.
    ''' </summary>
    ''' <remarks>
    ''' Get current channel.
    ''' </remarks>
    Private Sub cbbChannel_Readings_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbbChannel_Readings.SelectedIndexChanged
        channel = cbbChannel_Readings.SelectedIndex
        ' This mirrors the channel on the Settings tab. The unchanged index raises no further
        ' event.
        cbbChannel.SelectedIndex = channel
    End Sub

    ''' <summary>
    ''' This function will execute when you click the button8.
    ''' </summary>
    ''' <remarks>
    ''' Show a,b,c on UI.
    ''' </remarks>
    Private Sub button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button8.Click
        If initialized(slot - 1) Then
            Dim a, b, c As Integer
            a = 0
            b = 0
            ' These zeros are shown for any line that GetLineStatus does not write.
            c = 0

            XPAC_IO.i8093W.GetLineStatus(slot, channel, a, b, c)
            tbA.Text = a.ToString
            tbB.Text = b.ToString
            tbC.Text = c.ToString
        Else
            MessageBoxShowModuleNotInitialized("I-8093W", slot)
        End If

    End Sub

    ''' <summary>
    ''' This function will execute when you click the button7.
    ''' </summary>
    ''' <remarks>
    ''' Show index value on UI.
    ''' </remarks>
    Private Sub button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button7.Click
        If initialized(slot - 1) Then
            Dim index As Integer = 0
            XPAC_IO.i8093W.GetIndex(slot, channel, index)
            tbIndex.Text = index.ToString
        Else
            MessageBoxShowModuleNotInitialized("I-8093W", slot)
        End If

    End Sub

    ''' <summary>
    ''' This function will execute when you click the button2.
    ''' </summary>
    ''' <remarks>
    ''' Show 32-bit counting value on UI.
    ''' </remarks>
    Private Sub button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button2.Click
        If initialized(slot - 1) Then
            Dim countVal As Integer = 0
            XPAC_IO.i8093W.Read32BitEncoder(slot, channel, countVal)
            tbCounts.Text = countVal.ToString
        Else
            MessageBoxShowModuleNotInitialized("I-8093W", slot)
        End If
    End Sub

    ''' <summary>
    ''' This function will execute when you click the button10.
    ''' </summary>
    ''' <remarks>
    ''' Show frequence value on UI.
    ''' </remarks>
    Private Sub button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button10.Click
        If initialized(slot - 1) Then
            Dim freqVal As Single = 0.0
            XPAC_IO.i8093W.ReadFrequency(slot, channel, freqVal)
            ' "F0" rounds to a whole number, so 1234.6 is shown as "1235".
            tbFrequency.Text = freqVal.ToString("F0")
        Else
            MessageBoxShowModuleNotInitialized("I-8093W", slot)
        End If
    End Sub
End Class
