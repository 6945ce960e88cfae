<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim ListViewItem1 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem
        Dim ListViewItem2 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem
        Dim ListViewItem3 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem
        Dim ListViewItem4 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem
        Dim ListViewItem5 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem
        Dim ListViewItem6 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem
        Me.columnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.columnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.tabPage3 = New System.Windows.Forms.TabPage
        Me.button10 = New System.Windows.Forms.Button
        Me.tbFrequency = New System.Windows.Forms.TextBox
        Me.label7 = New System.Windows.Forms.Label
        Me.button2 = New System.Windows.Forms.Button
        Me.tbCounts = New System.Windows.Forms.TextBox
        Me.label17 = New System.Windows.Forms.Label
        Me.tbIndex = New System.Windows.Forms.TextBox
        Me.label15 = New System.Windows.Forms.Label
        Me.label16 = New System.Windows.Forms.Label
        Me.tbC = New System.Windows.Forms.TextBox
        Me.label5 = New System.Windows.Forms.Label
        Me.tbB = New System.Windows.Forms.TextBox
        Me.label6 = New System.Windows.Forms.Label
        Me.tbA = New System.Windows.Forms.TextBox
        Me.label13 = New System.Windows.Forms.Label
        Me.label14 = New System.Windows.Forms.Label
        Me.button7 = New System.Windows.Forms.Button
        Me.button8 = New System.Windows.Forms.Button
        Me.label12 = New System.Windows.Forms.Label
        Me.cbbChannel_Readings = New System.Windows.Forms.ComboBox
        Me.lbReadings = New System.Windows.Forms.Label
        Me.label3 = New System.Windows.Forms.Label
        Me.tabPage2 = New System.Windows.Forms.TabPage
        Me.button5 = New System.Windows.Forms.Button
        Me.tbPresetValue = New System.Windows.Forms.TextBox
        Me.button9 = New System.Windows.Forms.Button
        Me.button3 = New System.Windows.Forms.Button
        Me.button6 = New System.Windows.Forms.Button
        Me.cbbActiveState = New System.Windows.Forms.ComboBox
        Me.label10 = New System.Windows.Forms.Label
        Me.button4 = New System.Windows.Forms.Button
        Me.cbbMode = New System.Windows.Forms.ComboBox
        Me.label8 = New System.Windows.Forms.Label
        Me.label9 = New System.Windows.Forms.Label
        Me.cbbChannel = New System.Windows.Forms.ComboBox
        Me.lvSettings = New System.Windows.Forms.ListView
        Me.ch = New System.Windows.Forms.ColumnHeader
        Me.mode_ = New System.Windows.Forms.ColumnHeader
        Me.active = New System.Windows.Forms.ColumnHeader
        Me.preset = New System.Windows.Forms.ColumnHeader
        Me.lbSettings = New System.Windows.Forms.Label
        Me.label2 = New System.Windows.Forms.Label
        Me.tabPage1 = New System.Windows.Forms.TabPage
        Me.lvBasics = New System.Windows.Forms.ListView
        Me.columnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.columnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.button1 = New System.Windows.Forms.Button
        Me.cbbSlot = New System.Windows.Forms.ComboBox
        Me.label4 = New System.Windows.Forms.Label
        Me.label1 = New System.Windows.Forms.Label
        Me.tabControl1 = New System.Windows.Forms.TabControl
        Me.tabPage3.SuspendLayout()
        Me.tabPage2.SuspendLayout()
        Me.tabPage1.SuspendLayout()
        Me.tabControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'columnHeader3
        '
        Me.columnHeader3.Text = "ColumnHeader"
        Me.columnHeader3.Width = 157
        '
        'columnHeader4
        '
        Me.columnHeader4.Text = "ColumnHeader"
        Me.columnHeader4.Width = 157
        '
        'tabPage3
        '
        Me.tabPage3.Controls.Add(Me.button10)
        Me.tabPage3.Controls.Add(Me.tbFrequency)
        Me.tabPage3.Controls.Add(Me.label7)
        Me.tabPage3.Controls.Add(Me.button2)
        Me.tabPage3.Controls.Add(Me.tbCounts)
        Me.tabPage3.Controls.Add(Me.label17)
        Me.tabPage3.Controls.Add(Me.tbIndex)
        Me.tabPage3.Controls.Add(Me.label15)
        Me.tabPage3.Controls.Add(Me.label16)
        Me.tabPage3.Controls.Add(Me.tbC)
        Me.tabPage3.Controls.Add(Me.label5)
        Me.tabPage3.Controls.Add(Me.tbB)
        Me.tabPage3.Controls.Add(Me.label6)
        Me.tabPage3.Controls.Add(Me.tbA)
        Me.tabPage3.Controls.Add(Me.label13)
        Me.tabPage3.Controls.Add(Me.label14)
        Me.tabPage3.Controls.Add(Me.button7)
        Me.tabPage3.Controls.Add(Me.button8)
        Me.tabPage3.Controls.Add(Me.label12)
        Me.tabPage3.Controls.Add(Me.cbbChannel_Readings)
        Me.tabPage3.Controls.Add(Me.lbReadings)
        Me.tabPage3.Controls.Add(Me.label3)
        Me.tabPage3.Location = New System.Drawing.Point(4, 28)
        Me.tabPage3.Name = "tabPage3"
        Me.tabPage3.Size = New System.Drawing.Size(343, 354)
        Me.tabPage3.Text = "Readings"
        '
        'button10
        '
        Me.button10.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.button10.Location = New System.Drawing.Point(200, 304)
        Me.button10.Name = "button10"
        Me.button10.Size = New System.Drawing.Size(135, 27)
        Me.button10.TabIndex = 62
        Me.button10.Text = "Read Frequency"
        '
        'tbFrequency
        '
        Me.tbFrequency.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.tbFrequency.Location = New System.Drawing.Point(18, 304)
        Me.tbFrequency.Name = "tbFrequency"
        Me.tbFrequency.Size = New System.Drawing.Size(176, 26)
        Me.tbFrequency.TabIndex = 61
        '
        'label7
        '
        Me.label7.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.label7.Location = New System.Drawing.Point(15, 283)
        Me.label7.Name = "label7"
        Me.label7.Size = New System.Drawing.Size(168, 18)
        Me.label7.Text = "Frequency Value:"
        '
        'button2
        '
        Me.button2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.button2.Location = New System.Drawing.Point(200, 239)
        Me.button2.Name = "button2"
        Me.button2.Size = New System.Drawing.Size(135, 27)
        Me.button2.TabIndex = 59
        Me.button2.Text = "Read Counts"
        '
        'tbCounts
        '
        Me.tbCounts.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.tbCounts.Location = New System.Drawing.Point(18, 240)
        Me.tbCounts.Name = "tbCounts"
        Me.tbCounts.Size = New System.Drawing.Size(176, 26)
        Me.tbCounts.TabIndex = 58
        '
        'label17
        '
        Me.label17.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.label17.Location = New System.Drawing.Point(15, 219)
        Me.label17.Name = "label17"
        Me.label17.Size = New System.Drawing.Size(200, 18)
        Me.label17.Text = "32-bit Counting Value:"
        '
        'tbIndex
        '
        Me.tbIndex.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.tbIndex.Location = New System.Drawing.Point(65, 177)
        Me.tbIndex.Name = "tbIndex"
        Me.tbIndex.Size = New System.Drawing.Size(129, 26)
        Me.tbIndex.TabIndex = 56
        '
        'label15
        '
        Me.label15.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.label15.Location = New System.Drawing.Point(15, 180)
        Me.label15.Name = "label15"
        Me.label15.Size = New System.Drawing.Size(44, 18)
        Me.label15.Text = "Index"
        '
        'label16
        '
        Me.label16.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.label16.Location = New System.Drawing.Point(15, 150)
        Me.label16.Name = "label16"
        Me.label16.Size = New System.Drawing.Size(107, 18)
        Me.label16.Text = "Z(C)-Index:"
        '
        'tbC
        '
        Me.tbC.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.tbC.Location = New System.Drawing.Point(200, 107)
        Me.tbC.Name = "tbC"
        Me.tbC.Size = New System.Drawing.Size(39, 26)
        Me.tbC.TabIndex = 53
        '
        'label5
        '
        Me.label5.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.label5.Location = New System.Drawing.Point(155, 110)
        Me.label5.Name = "label5"
        Me.label5.Size = New System.Drawing.Size(39, 18)
        Me.label5.Text = "C(Z)"
        '
        'tbB
        '
        Me.tbB.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.tbB.Location = New System.Drawing.Point(110, 107)
        Me.tbB.Name = "tbB"
        Me.tbB.Size = New System.Drawing.Size(39, 26)
        Me.tbB.TabIndex = 51
        '
        'label6
        '
        Me.label6.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.label6.Location = New System.Drawing.Point(85, 110)
        Me.label6.Name = "label6"
        Me.label6.Size = New System.Drawing.Size(19, 18)
        Me.label6.Text = "B"
        '
        'tbA
        '
        Me.tbA.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.tbA.Location = New System.Drawing.Point(40, 107)
        Me.tbA.Name = "tbA"
        Me.tbA.Size = New System.Drawing.Size(39, 26)
        Me.tbA.TabIndex = 49
        '
        'label13
        '
        Me.label13.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.label13.Location = New System.Drawing.Point(15, 110)
        Me.label13.Name = "label13"
        Me.label13.Size = New System.Drawing.Size(19, 18)
        Me.label13.Text = "A"
        '
        'label14
        '
        Me.label14.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.label14.Location = New System.Drawing.Point(15, 82)
        Me.label14.Name = "label14"
        Me.label14.Size = New System.Drawing.Size(107, 18)
        Me.label14.Text = "Line Status:"
        '
        'button7
        '
        Me.button7.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.button7.Location = New System.Drawing.Point(200, 176)
        Me.button7.Name = "button7"
        Me.button7.Size = New System.Drawing.Size(135, 27)
        Me.button7.TabIndex = 45
        Me.button7.Text = "Get Index"
        '
        'button8
        '
        Me.button8.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.button8.Location = New System.Drawing.Point(245, 105)
        Me.button8.Name = "button8"
        Me.button8.Size = New System.Drawing.Size(90, 28)
        Me.button8.TabIndex = 42
        Me.button8.Text = "Get Status"
        '
        'label12
        '
        Me.label12.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.label12.Location = New System.Drawing.Point(15, 47)
        Me.label12.Name = "label12"
        Me.label12.Size = New System.Drawing.Size(65, 18)
        Me.label12.Text = "Channel"
        '
        'cbbChannel_Readings
        '
        Me.cbbChannel_Readings.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.cbbChannel_Readings.Items.Add("0")
        Me.cbbChannel_Readings.Items.Add("1")
        Me.cbbChannel_Readings.Items.Add("2")
        Me.cbbChannel_Readings.Location = New System.Drawing.Point(110, 44)
        Me.cbbChannel_Readings.Name = "cbbChannel_Readings"
        Me.cbbChannel_Readings.Size = New System.Drawing.Size(121, 26)
        Me.cbbChannel_Readings.TabIndex = 38
        '
        'lbReadings
        '
        Me.lbReadings.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.lbReadings.Location = New System.Drawing.Point(161, 15)
        Me.lbReadings.Name = "lbReadings"
        Me.lbReadings.Size = New System.Drawing.Size(12, 18)
        Me.lbReadings.Text = "."
        '
        'label3
        '
        Me.label3.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.label3.Location = New System.Drawing.Point(15, 15)
        Me.label3.Name = "label3"
        Me.label3.Size = New System.Drawing.Size(140, 18)
        Me.label3.Text = "I-8093W is on slot  "
        '
        'tabPage2
        '
        Me.tabPage2.Controls.Add(Me.button5)
        Me.tabPage2.Controls.Add(Me.tbPresetValue)
        Me.tabPage2.Controls.Add(Me.button9)
        Me.tabPage2.Controls.Add(Me.button3)
        Me.tabPage2.Controls.Add(Me.button6)
        Me.tabPage2.Controls.Add(Me.cbbActiveState)
        Me.tabPage2.Controls.Add(Me.label10)
        Me.tabPage2.Controls.Add(Me.button4)
        Me.tabPage2.Controls.Add(Me.cbbMode)
        Me.tabPage2.Controls.Add(Me.label8)
        Me.tabPage2.Controls.Add(Me.label9)
        Me.tabPage2.Controls.Add(Me.cbbChannel)
        Me.tabPage2.Controls.Add(Me.lvSettings)
        Me.tabPage2.Controls.Add(Me.lbSettings)
        Me.tabPage2.Controls.Add(Me.label2)
        Me.tabPage2.Location = New System.Drawing.Point(4, 28)
        Me.tabPage2.Name = "tabPage2"
        Me.tabPage2.Size = New System.Drawing.Size(343, 354)
        Me.tabPage2.Text = "Settings"
        '
        'button5
        '
        Me.button5.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.button5.Location = New System.Drawing.Point(56, 306)
        Me.button5.Name = "button5"
        Me.button5.Size = New System.Drawing.Size(131, 28)
        Me.button5.TabIndex = 27
        Me.button5.Text = "Reset"
        '
        'tbPresetValue
        '
        Me.tbPresetValue.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.tbPresetValue.Location = New System.Drawing.Point(18, 163)
        Me.tbPresetValue.Name = "tbPresetValue"
        Me.tbPresetValue.Size = New System.Drawing.Size(169, 26)
        Me.tbPresetValue.TabIndex = 26
        Me.tbPresetValue.Text = "0"
        '
        'button9
        '
        Me.button9.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.button9.Location = New System.Drawing.Point(193, 161)
        Me.button9.Name = "button9"
        Me.button9.Size = New System.Drawing.Size(134, 28)
        Me.button9.TabIndex = 25
        Me.button9.Text = "Set Preset Value"
        '
        'button3
        '
        Me.button3.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.button3.Location = New System.Drawing.Point(193, 306)
        Me.button3.Name = "button3"
        Me.button3.Size = New System.Drawing.Size(134, 28)
        Me.button3.TabIndex = 23
        Me.button3.Text = "Get Settings"
        '
        'button6
        '
        Me.button6.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.button6.Location = New System.Drawing.Point(237, 128)
        Me.button6.Name = "button6"
        Me.button6.Size = New System.Drawing.Size(90, 27)
        Me.button6.TabIndex = 21
        Me.button6.Text = "Set State"
        '
        'cbbActiveState
        '
        Me.cbbActiveState.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.cbbActiveState.Items.Add("ActiveHigh")
        Me.cbbActiveState.Items.Add("ActiveLow")
        Me.cbbActiveState.Location = New System.Drawing.Point(110, 129)
        Me.cbbActiveState.Name = "cbbActiveState"
        Me.cbbActiveState.Size = New System.Drawing.Size(121, 26)
        Me.cbbActiveState.TabIndex = 20
        '
        'label10
        '
        Me.label10.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.label10.Location = New System.Drawing.Point(15, 129)
        Me.label10.Name = "label10"
        Me.label10.Size = New System.Drawing.Size(92, 18)
        Me.label10.Text = "Active State"
        '
        'button4
        '
        Me.button4.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.button4.Location = New System.Drawing.Point(237, 94)
        Me.button4.Name = "button4"
        Me.button4.Size = New System.Drawing.Size(90, 28)
        Me.button4.TabIndex = 18
        Me.button4.Text = "Set Mode"
        '
        'cbbMode
        '
        Me.cbbMode.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.cbbMode.Items.Add("CW/CCW")
        Me.cbbMode.Items.Add("PulseDirection")
        Me.cbbMode.Items.Add("Quadrant ")
        Me.cbbMode.Location = New System.Drawing.Point(110, 96)
        Me.cbbMode.Name = "cbbMode"
        Me.cbbMode.Size = New System.Drawing.Size(121, 26)
        Me.cbbMode.TabIndex = 17
        '
        'label8
        '
        Me.label8.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.label8.Location = New System.Drawing.Point(15, 99)
        Me.label8.Name = "label8"
        Me.label8.Size = New System.Drawing.Size(48, 18)
        Me.label8.Text = "Mode"
        '
        'label9
        '
        Me.label9.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.label9.Location = New System.Drawing.Point(15, 64)
        Me.label9.Name = "label9"
        Me.label9.Size = New System.Drawing.Size(65, 18)
        Me.label9.Text = "Channel"
        '
        'cbbChannel
        '
        Me.cbbChannel.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.cbbChannel.Items.Add("0")
        Me.cbbChannel.Items.Add("1")
        Me.cbbChannel.Items.Add("2")
        Me.cbbChannel.Location = New System.Drawing.Point(110, 61)
        Me.cbbChannel.Name = "cbbChannel"
        Me.cbbChannel.Size = New System.Drawing.Size(121, 26)
        Me.cbbChannel.TabIndex = 14
        '
        'lvSettings
        '
        Me.lvSettings.Columns.Add(Me.ch)
        Me.lvSettings.Columns.Add(Me.mode_)
        Me.lvSettings.Columns.Add(Me.active)
        Me.lvSettings.Columns.Add(Me.preset)
        Me.lvSettings.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.lvSettings.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        ListViewItem1.Text = "0"
        ListViewItem1.SubItems.Add("")
        ListViewItem1.SubItems.Add("")
        ListViewItem1.SubItems.Add("")
        ListViewItem2.Text = "1"
        ListViewItem2.SubItems.Add("")
        ListViewItem2.SubItems.Add("")
        ListViewItem2.SubItems.Add("")
        ListViewItem3.Text = "2"
        ListViewItem3.SubItems.Add("")
        ListViewItem3.SubItems.Add("")
        ListViewItem3.SubItems.Add("")
        Me.lvSettings.Items.Add(ListViewItem1)
        Me.lvSettings.Items.Add(ListViewItem2)
        Me.lvSettings.Items.Add(ListViewItem3)
        Me.lvSettings.Location = New System.Drawing.Point(18, 195)
        Me.lvSettings.Name = "lvSettings"
        Me.lvSettings.Size = New System.Drawing.Size(309, 105)
        Me.lvSettings.TabIndex = 9
        Me.lvSettings.View = System.Windows.Forms.View.Details
        '
        'ch
        '
        Me.ch.Text = "ch"
        Me.ch.Width = 30
        '
        'mode_
        '
        Me.mode_.Text = "Mode"
        Me.mode_.Width = 80
        '
        'active
        '
        Me.active.Text = "Active State"
        Me.active.Width = 100
        '
        'preset
        '
        Me.preset.Text = "Preset Value"
        Me.preset.Width = 100
        '
        'lbSettings
        '
        Me.lbSettings.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.lbSettings.Location = New System.Drawing.Point(161, 15)
        Me.lbSettings.Name = "lbSettings"
        Me.lbSettings.Size = New System.Drawing.Size(12, 18)
        Me.lbSettings.Text = "."
        '
        'label2
        '
        Me.label2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.label2.Location = New System.Drawing.Point(15, 15)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(140, 18)
        Me.label2.Text = "I-8093W is on slot  "
        '
        'tabPage1
        '
        Me.tabPage1.Controls.Add(Me.lvBasics)
        Me.tabPage1.Controls.Add(Me.button1)
        Me.tabPage1.Controls.Add(Me.cbbSlot)
        Me.tabPage1.Controls.Add(Me.label4)
        Me.tabPage1.Controls.Add(Me.label1)
        Me.tabPage1.Location = New System.Drawing.Point(4, 28)
        Me.tabPage1.Name = "tabPage1"
        Me.tabPage1.Size = New System.Drawing.Size(343, 354)
        Me.tabPage1.Text = "Basics"
        '
        'lvBasics
        '
        Me.lvBasics.Columns.Add(Me.columnHeader1)
        Me.lvBasics.Columns.Add(Me.columnHeader2)
        Me.lvBasics.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.lvBasics.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        ListViewItem4.Text = "Library Version"
        ListViewItem4.SubItems.Add("")
        ListViewItem5.Text = "Library Building Date"
        ListViewItem5.SubItems.Add("")
        ListViewItem6.Text = "Firmware Version"
        ListViewItem6.SubItems.Add("")
        Me.lvBasics.Items.Add(ListViewItem4)
        Me.lvBasics.Items.Add(ListViewItem5)
        Me.lvBasics.Items.Add(ListViewItem6)
        Me.lvBasics.Location = New System.Drawing.Point(10, 54)
        Me.lvBasics.Name = "lvBasics"
        Me.lvBasics.Size = New System.Drawing.Size(314, 89)
        Me.lvBasics.TabIndex = 8
        Me.lvBasics.View = System.Windows.Forms.View.Details
        '
        'columnHeader1
        '
        Me.columnHeader1.Text = "ColumnHeader"
        Me.columnHeader1.Width = 157
        '
        'columnHeader2
        '
        Me.columnHeader2.Text = "ColumnHeader"
        Me.columnHeader2.Width = 157
        '
        'button1
        '
        Me.button1.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.button1.Location = New System.Drawing.Point(70, 208)
        Me.button1.Name = "button1"
        Me.button1.Size = New System.Drawing.Size(131, 26)
        Me.button1.TabIndex = 7
        Me.button1.Text = "Initialize"
        '
        'cbbSlot
        '
        Me.cbbSlot.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.cbbSlot.Items.Add("1")
        Me.cbbSlot.Items.Add("2")
        Me.cbbSlot.Items.Add("3")
        Me.cbbSlot.Items.Add("4")
        Me.cbbSlot.Items.Add("5")
        Me.cbbSlot.Items.Add("6")
        Me.cbbSlot.Items.Add("7")
        Me.cbbSlot.Location = New System.Drawing.Point(70, 176)
        Me.cbbSlot.Name = "cbbSlot"
        Me.cbbSlot.Size = New System.Drawing.Size(87, 26)
        Me.cbbSlot.TabIndex = 6
        '
        'label4
        '
        Me.label4.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.label4.Location = New System.Drawing.Point(10, 177)
        Me.label4.Name = "label4"
        Me.label4.Size = New System.Drawing.Size(54, 18)
        Me.label4.Text = "In slot "
        '
        'label1
        '
        Me.label1.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.label1.Location = New System.Drawing.Point(10, 19)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(326, 19)
        Me.label1.Text = "I-8093W is an Counter/Frequency module."
        '
        'tabControl1
        '
        Me.tabControl1.Controls.Add(Me.tabPage1)
        Me.tabControl1.Controls.Add(Me.tabPage2)
        Me.tabControl1.Controls.Add(Me.tabPage3)
        Me.tabControl1.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.tabControl1.Location = New System.Drawing.Point(12, 12)
        Me.tabControl1.Name = "tabControl1"
        Me.tabControl1.SelectedIndex = 0
        Me.tabControl1.Size = New System.Drawing.Size(351, 386)
        Me.tabControl1.TabIndex = 0
        '
        'Form1
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(375, 410)
        Me.Controls.Add(Me.tabControl1)
        Me.Name = "Form1"
        Me.Text = "I-8093W VB.NET Demo Full Version on CE6"
        Me.tabPage3.ResumeLayout(False)
        Me.tabPage2.ResumeLayout(False)
        Me.tabPage1.ResumeLayout(False)
        Me.tabControl1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Private columnHeader3 As System.Windows.Forms.ColumnHeader
    Private columnHeader4 As System.Windows.Forms.ColumnHeader
    Private tabPage3 As System.Windows.Forms.TabPage
    Private WithEvents button7 As System.Windows.Forms.Button
    Private WithEvents button8 As System.Windows.Forms.Button
    Private label12 As System.Windows.Forms.Label
    Private WithEvents cbbChannel_Readings As System.Windows.Forms.ComboBox
    Private lbReadings As System.Windows.Forms.Label
    Private label3 As System.Windows.Forms.Label
    Private tabPage2 As System.Windows.Forms.TabPage
    Private WithEvents button6 As System.Windows.Forms.Button
    Private cbbActiveState As System.Windows.Forms.ComboBox
    Private label10 As System.Windows.Forms.Label
    Private WithEvents button4 As System.Windows.Forms.Button
    Private cbbMode As System.Windows.Forms.ComboBox
    Private label8 As System.Windows.Forms.Label
    Private label9 As System.Windows.Forms.Label
    Private WithEvents cbbChannel As System.Windows.Forms.ComboBox
    Private lvSettings As System.Windows.Forms.ListView
    Private ch As System.Windows.Forms.ColumnHeader
    Private mode_ As System.Windows.Forms.ColumnHeader
    Private active As System.Windows.Forms.ColumnHeader
    Private lbSettings As System.Windows.Forms.Label
    Private label2 As System.Windows.Forms.Label
    Private tabPage1 As System.Windows.Forms.TabPage
    Private lvBasics As System.Windows.Forms.ListView
    Private columnHeader1 As System.Windows.Forms.ColumnHeader
    Private columnHeader2 As System.Windows.Forms.ColumnHeader
    Private WithEvents button1 As System.Windows.Forms.Button
    Private WithEvents cbbSlot As System.Windows.Forms.ComboBox
    Private label4 As System.Windows.Forms.Label
    Private label1 As System.Windows.Forms.Label
    Private tabControl1 As System.Windows.Forms.TabControl
    Private WithEvents button3 As System.Windows.Forms.Button
    Private tbPresetValue As System.Windows.Forms.TextBox
    Private WithEvents button9 As System.Windows.Forms.Button
    Private preset As System.Windows.Forms.ColumnHeader
    Private tbC As System.Windows.Forms.TextBox
    Private label5 As System.Windows.Forms.Label
    Private tbB As System.Windows.Forms.TextBox
    Private label6 As System.Windows.Forms.Label
    Private tbA As System.Windows.Forms.TextBox
    Private label13 As System.Windows.Forms.Label
    Private label14 As System.Windows.Forms.Label
    Private WithEvents button2 As System.Windows.Forms.Button
    Private tbCounts As System.Windows.Forms.TextBox
    Private label17 As System.Windows.Forms.Label
    Private tbIndex As System.Windows.Forms.TextBox
    Private label15 As System.Windows.Forms.Label
    Private label16 As System.Windows.Forms.Label
    Private WithEvents button10 As System.Windows.Forms.Button
    Private tbFrequency As System.Windows.Forms.TextBox
    Private label7 As System.Windows.Forms.Label
    Private WithEvents button5 As System.Windows.Forms.Button
End Class
