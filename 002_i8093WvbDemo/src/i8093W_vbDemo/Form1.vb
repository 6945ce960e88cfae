' Reads one channel of a counter module and shows the results. The user picks a slot, a channel
' and a counting mode. On each click the slot is initialized and the mode is set. After a
' three-second wait the code reads the A, B and Z line states, the index value and the 32-bit
' count.
Imports i8093W_vbDemo.XPAC_IO
Imports System.Threading

Namespace i8093W_vbDemo
Public Class Form1

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cbbSlot.SelectedIndex = 0
        cbbChannel.SelectedIndex = 0
        cbbMode.Items.Add(_i8093W.Mode.CW_CCW)
        cbbMode.Items.Add(_i8093W.Mode.Pulse_Dir)
        cbbMode.Items.Add(_i8093W.Mode.Quadrant)
        cbbMode.SelectedIndex = 0
        i8093W.Initial(1)
    End Sub

    Private Sub button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        ' Slot numbers start at 1, so combo index 0 maps to slot 1, while the channel uses the
        ' combo index directly.
        Dim slot As Integer = cbbSlot.SelectedIndex + 1
        Dim channel As Integer = cbbChannel.SelectedIndex
        Dim mode As _i8093W.Mode = DirectCast(cbbMode.SelectedItem, _i8093W.Mode)

        Dim A As Integer = 0
        Dim B As Integer = 0
        Dim Z As Integer = 0
        Dim index As Integer = 0
        Dim counts As Integer = 0

        i8093W.Initial(slot)

        i8093W.SetMode(slot, channel, mode)

        tbCounts.Text = "Wait 3 seconds..."
        ' DoEvents repaints the wait message before Sleep blocks the UI thread for three seconds.
        Application.DoEvents()
        Thread.Sleep(3000)

        i8093W.GetLineStatus(slot, channel, A, B, Z)
        tbA.Text = A.ToString
        tbB.Text = B.ToString
        tbC.Text = Z.ToString

        i8093W.GetIndex(slot, channel, index)
        tbIndex.Text = index.ToString

        i8093W.Read32BitEncoder(slot, channel, counts)
        tbCounts.Text = counts.ToString
    End Sub

    Private Sub cbbSlot_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbbSlot.SelectedIndexChanged
        Dim slot As Integer = cbbSlot.SelectedIndex + 1
        ' Initializes the newly chosen slot here, and the click handler initializes it again
        ' before each read.
        i8093W.Initial(slot)
    End Sub
End Class
End Namespace
