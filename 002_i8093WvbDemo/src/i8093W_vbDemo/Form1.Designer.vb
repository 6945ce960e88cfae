Namespace i8093W_vbDemo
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
        Me.label1 = New System.Windows.Forms.Label
        Me.label2 = New System.Windows.Forms.Label
        Me.cbbSlot = New System.Windows.Forms.ComboBox
        Me.cbbChannel = New System.Windows.Forms.ComboBox
        Me.label3 = New System.Windows.Forms.Label
        Me.cbbMode = New System.Windows.Forms.ComboBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.label4 = New System.Windows.Forms.Label
        Me.label5 = New System.Windows.Forms.Label
        Me.tbA = New System.Windows.Forms.TextBox
        Me.tbB = New System.Windows.Forms.TextBox
        Me.label6 = New System.Windows.Forms.Label
        Me.tbC = New System.Windows.Forms.TextBox
        Me.label7 = New System.Windows.Forms.Label
        Me.label8 = New System.Windows.Forms.Label
        Me.tbIndex = New System.Windows.Forms.TextBox
        Me.label9 = New System.Windows.Forms.Label
        Me.label10 = New System.Windows.Forms.Label
        Me.tbCounts = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'label1
        '
        Me.label1.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.label1.Location = New System.Drawing.Point(12, 23)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(35, 18)
        Me.label1.Text = "Slot"
        '
        'label2
        '
        Me.label2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.label2.Location = New System.Drawing.Point(120, 23)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(65, 18)
        Me.label2.Text = "Channel"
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
        Me.cbbSlot.Location = New System.Drawing.Point(53, 20)
        Me.cbbSlot.Name = "cbbSlot"
        Me.cbbSlot.Size = New System.Drawing.Size(61, 26)
        Me.cbbSlot.TabIndex = 16
        '
        'cbbChannel
        '
        Me.cbbChannel.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.cbbChannel.Items.Add("0")
        Me.cbbChannel.Items.Add("1")
        Me.cbbChannel.Items.Add("2")
        Me.cbbChannel.Location = New System.Drawing.Point(191, 20)
        Me.cbbChannel.Name = "cbbChannel"
        Me.cbbChannel.Size = New System.Drawing.Size(62, 26)
        Me.cbbChannel.TabIndex = 15
        '
        'label3
        '
        Me.label3.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.label3.Location = New System.Drawing.Point(259, 23)
        Me.label3.Name = "label3"
        Me.label3.Size = New System.Drawing.Size(48, 18)
        Me.label3.Text = "Mode"
        '
        'cbbMode
        '
        Me.cbbMode.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.cbbMode.Location = New System.Drawing.Point(313, 20)
        Me.cbbMode.Name = "cbbMode"
        Me.cbbMode.Size = New System.Drawing.Size(110, 26)
        Me.cbbMode.TabIndex = 13
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.Button1.Location = New System.Drawing.Point(251, 136)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(172, 61)
        Me.Button1.TabIndex = 12
        Me.Button1.Text = "Read Data"
        '
        'label4
        '
        Me.label4.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.label4.Location = New System.Drawing.Point(12, 70)
        Me.label4.Name = "label4"
        Me.label4.Size = New System.Drawing.Size(113, 18)
        Me.label4.Text = "Line Status:"
        '
        'label5
        '
        Me.label5.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.label5.Location = New System.Drawing.Point(12, 98)
        Me.label5.Name = "label5"
        Me.label5.Size = New System.Drawing.Size(19, 18)
        Me.label5.Text = "A"
        '
        'tbA
        '
        Me.tbA.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.tbA.Location = New System.Drawing.Point(37, 95)
        Me.tbA.Name = "tbA"
        Me.tbA.Size = New System.Drawing.Size(39, 26)
        Me.tbA.TabIndex = 9
        '
        'tbB
        '
        Me.tbB.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.tbB.Location = New System.Drawing.Point(107, 95)
        Me.tbB.Name = "tbB"
        Me.tbB.Size = New System.Drawing.Size(39, 26)
        Me.tbB.TabIndex = 7
        '
        'label6
        '
        Me.label6.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.label6.Location = New System.Drawing.Point(82, 98)
        Me.label6.Name = "label6"
        Me.label6.Size = New System.Drawing.Size(19, 18)
        Me.label6.Text = "B"
        '
        'tbC
        '
        Me.tbC.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.tbC.Location = New System.Drawing.Point(197, 95)
        Me.tbC.Name = "tbC"
        Me.tbC.Size = New System.Drawing.Size(39, 26)
        Me.tbC.TabIndex = 5
        '
        'label7
        '
        Me.label7.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.label7.Location = New System.Drawing.Point(152, 98)
        Me.label7.Name = "label7"
        Me.label7.Size = New System.Drawing.Size(39, 18)
        Me.label7.Text = "C(Z)"
        '
        'label8
        '
        Me.label8.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.label8.Location = New System.Drawing.Point(310, 70)
        Me.label8.Name = "label8"
        Me.label8.Size = New System.Drawing.Size(97, 18)
        Me.label8.Text = "Z(C)-Index:"
        '
        'tbIndex
        '
        Me.tbIndex.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.tbIndex.Location = New System.Drawing.Point(360, 95)
        Me.tbIndex.Name = "tbIndex"
        Me.tbIndex.Size = New System.Drawing.Size(63, 26)
        Me.tbIndex.TabIndex = 2
        '
        'label9
        '
        Me.label9.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.label9.Location = New System.Drawing.Point(310, 98)
        Me.label9.Name = "label9"
        Me.label9.Size = New System.Drawing.Size(53, 18)
        Me.label9.Text = "Index"
        '
        'label10
        '
        Me.label10.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.label10.Location = New System.Drawing.Point(12, 136)
        Me.label10.Name = "label10"
        Me.label10.Size = New System.Drawing.Size(187, 18)
        Me.label10.Text = "32-bit Counting Value:"
        '
        'tbCounts
        '
        Me.tbCounts.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.tbCounts.Location = New System.Drawing.Point(15, 171)
        Me.tbCounts.Name = "tbCounts"
        Me.tbCounts.Size = New System.Drawing.Size(221, 26)
        Me.tbCounts.TabIndex = 0
        '
        'Form1
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(435, 218)
        Me.Controls.Add(Me.tbCounts)
        Me.Controls.Add(Me.label10)
        Me.Controls.Add(Me.tbIndex)
        Me.Controls.Add(Me.label9)
        Me.Controls.Add(Me.label8)
        Me.Controls.Add(Me.tbC)
        Me.Controls.Add(Me.label7)
        Me.Controls.Add(Me.tbB)
        Me.Controls.Add(Me.label6)
        Me.Controls.Add(Me.tbA)
        Me.Controls.Add(Me.label5)
        Me.Controls.Add(Me.label4)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.cbbMode)
        Me.Controls.Add(Me.label3)
        Me.Controls.Add(Me.cbbChannel)
        Me.Controls.Add(Me.cbbSlot)
        Me.Controls.Add(Me.label2)
        Me.Controls.Add(Me.label1)
        Me.Name = "Form1"
        Me.Text = "I-8093W VB.NET Demo on CE6"
        Me.ResumeLayout(False)

    End Sub
    Private label1 As System.Windows.Forms.Label
    Private label2 As System.Windows.Forms.Label
    Private cbbChannel As System.Windows.Forms.ComboBox
    Private label3 As System.Windows.Forms.Label
    Private cbbMode As System.Windows.Forms.ComboBox
    Private label4 As System.Windows.Forms.Label
    Private label5 As System.Windows.Forms.Label
    Private tbA As System.Windows.Forms.TextBox
    Private tbB As System.Windows.Forms.TextBox
    Private label6 As System.Windows.Forms.Label
    Private tbC As System.Windows.Forms.TextBox
    Private label7 As System.Windows.Forms.Label
    Private label8 As System.Windows.Forms.Label
    Private tbIndex As System.Windows.Forms.TextBox
    Private label9 As System.Windows.Forms.Label
    Private label10 As System.Windows.Forms.Label
    Private tbCounts As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents cbbSlot As System.Windows.Forms.ComboBox
End Class
End Namespace
