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
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.comboBox_slot = New System.Windows.Forms.ComboBox
        Me.comboBox_port = New System.Windows.Forms.ComboBox
        Me.textBox_totalChannel = New System.Windows.Forms.TextBox
        Me.textBox_channelNum = New System.Windows.Forms.TextBox
        Me.textBox_AIValue = New System.Windows.Forms.TextBox
        Me.textBox_sersorSN = New System.Windows.Forms.TextBox
        Me.button_readAI = New System.Windows.Forms.Button
        Me.button_readAIAll = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(96, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 20)
        Me.Label1.Text = "slot"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(96, 51)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 20)
        Me.Label2.Text = "Port"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(96, 87)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 20)
        Me.Label3.Text = "Total Channel"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(5, 121)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(191, 20)
        Me.Label4.Text = "The channel which is reading"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(96, 159)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(100, 20)
        Me.Label5.Text = "AI Value(float)"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(31, 200)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(100, 20)
        Me.Label6.Text = "Sensor S/N"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'comboBox_slot
        '
        Me.comboBox_slot.Items.Add("0")
        Me.comboBox_slot.Items.Add("1")
        Me.comboBox_slot.Items.Add("2")
        Me.comboBox_slot.Items.Add("3")
        Me.comboBox_slot.Items.Add("4")
        Me.comboBox_slot.Items.Add("5")
        Me.comboBox_slot.Items.Add("6")
        Me.comboBox_slot.Items.Add("7")
        Me.comboBox_slot.Location = New System.Drawing.Point(209, 13)
        Me.comboBox_slot.Name = "comboBox_slot"
        Me.comboBox_slot.Size = New System.Drawing.Size(100, 23)
        Me.comboBox_slot.TabIndex = 11
        '
        'comboBox_port
        '
        Me.comboBox_port.Items.Add("0")
        Me.comboBox_port.Items.Add("1")
        Me.comboBox_port.Items.Add("2")
        Me.comboBox_port.Items.Add("3")
        Me.comboBox_port.Items.Add("4")
        Me.comboBox_port.Items.Add("5")
        Me.comboBox_port.Items.Add("6")
        Me.comboBox_port.Items.Add("7")
        Me.comboBox_port.Location = New System.Drawing.Point(209, 48)
        Me.comboBox_port.Name = "comboBox_port"
        Me.comboBox_port.Size = New System.Drawing.Size(100, 23)
        Me.comboBox_port.TabIndex = 12
        '
        'textBox_totalChannel
        '
        Me.textBox_totalChannel.Location = New System.Drawing.Point(209, 84)
        Me.textBox_totalChannel.Name = "textBox_totalChannel"
        Me.textBox_totalChannel.Size = New System.Drawing.Size(100, 23)
        Me.textBox_totalChannel.TabIndex = 13
        Me.textBox_totalChannel.Text = "20"
        '
        'textBox_channelNum
        '
        Me.textBox_channelNum.Location = New System.Drawing.Point(209, 118)
        Me.textBox_channelNum.Name = "textBox_channelNum"
        Me.textBox_channelNum.Size = New System.Drawing.Size(100, 23)
        Me.textBox_channelNum.TabIndex = 14
        '
        'textBox_AIValue
        '
        Me.textBox_AIValue.Location = New System.Drawing.Point(209, 156)
        Me.textBox_AIValue.Name = "textBox_AIValue"
        Me.textBox_AIValue.Size = New System.Drawing.Size(100, 23)
        Me.textBox_AIValue.TabIndex = 15
        '
        'textBox_sersorSN
        '
        Me.textBox_sersorSN.Location = New System.Drawing.Point(150, 197)
        Me.textBox_sersorSN.Name = "textBox_sersorSN"
        Me.textBox_sersorSN.Size = New System.Drawing.Size(159, 23)
        Me.textBox_sersorSN.TabIndex = 16
        '
        'button_readAI
        '
        Me.button_readAI.Location = New System.Drawing.Point(50, 235)
        Me.button_readAI.Name = "button_readAI"
        Me.button_readAI.Size = New System.Drawing.Size(115, 28)
        Me.button_readAI.TabIndex = 17
        Me.button_readAI.Text = "Read AI"
        '
        'button_readAIAll
        '
        Me.button_readAIAll.Location = New System.Drawing.Point(194, 235)
        Me.button_readAIAll.Name = "button_readAIAll"
        Me.button_readAIAll.Size = New System.Drawing.Size(115, 28)
        Me.button_readAIAll.TabIndex = 18
        Me.button_readAIAll.Text = "Read AI All"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(343, 284)
        Me.Controls.Add(Me.button_readAIAll)
        Me.Controls.Add(Me.button_readAI)
        Me.Controls.Add(Me.textBox_sersorSN)
        Me.Controls.Add(Me.textBox_AIValue)
        Me.Controls.Add(Me.textBox_channelNum)
        Me.Controls.Add(Me.textBox_totalChannel)
        Me.Controls.Add(Me.comboBox_port)
        Me.Controls.Add(Me.comboBox_slot)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Name = "Form1"
        Me.Text = "Form1"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents comboBox_slot As System.Windows.Forms.ComboBox
    Friend WithEvents comboBox_port As System.Windows.Forms.ComboBox
    Friend WithEvents textBox_totalChannel As System.Windows.Forms.TextBox
    Friend WithEvents textBox_channelNum As System.Windows.Forms.TextBox
    Friend WithEvents textBox_AIValue As System.Windows.Forms.TextBox
    Friend WithEvents textBox_sersorSN As System.Windows.Forms.TextBox
    Friend WithEvents button_readAI As System.Windows.Forms.Button
    Friend WithEvents button_readAIAll As System.Windows.Forms.Button

End Class
