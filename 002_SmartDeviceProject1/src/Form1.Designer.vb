<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class form1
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(form1))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.AI2 = New System.Windows.Forms.Label()
        Me.AI7 = New System.Windows.Forms.Label()
        Me.AI1 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.AI0 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.AI4 = New System.Windows.Forms.Label()
        Me.AI3 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.AI5 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.AI6 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.AI8 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.AI9 = New System.Windows.Forms.Label()
        Me.DO0 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.DO2 = New System.Windows.Forms.Label()
        Me.DO3 = New System.Windows.Forms.Label()
        Me.DO0On = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.DO1On = New System.Windows.Forms.Button()
        Me.DO1off = New System.Windows.Forms.Button()
        Me.DO2On = New System.Windows.Forms.Button()
        Me.DO2off = New System.Windows.Forms.Button()
        Me.DO3On = New System.Windows.Forms.Button()
        Me.DO3off = New System.Windows.Forms.Button()
        Me.DO4 = New System.Windows.Forms.Label()
        Me.DO5 = New System.Windows.Forms.Label()
        Me.DO6 = New System.Windows.Forms.Label()
        Me.DO0off = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.DO1 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(51, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(536, 61)
        Me.Label1.Text = resources.GetString("Label1.Text")
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(51, 166)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(46, 20)
        Me.Label2.Text = "AI0"
        '
        'AI2
        '
        Me.AI2.Location = New System.Drawing.Point(214, 186)
        Me.AI2.Name = "AI2"
        Me.AI2.Size = New System.Drawing.Size(47, 20)
        Me.AI2.Text = "Label3"
        '
        'AI7
        '
        Me.AI7.Location = New System.Drawing.Point(126, 307)
        Me.AI7.Name = "AI7"
        Me.AI7.Size = New System.Drawing.Size(48, 20)
        Me.AI7.Text = "Label4"
        '
        'AI1
        '
        Me.AI1.Location = New System.Drawing.Point(126, 186)
        Me.AI1.Name = "AI1"
        Me.AI1.Size = New System.Drawing.Size(48, 20)
        Me.AI1.Text = "Label5"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(214, 166)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(47, 20)
        Me.Label6.Text = "AI2"
        '
        'AI0
        '
        Me.AI0.Location = New System.Drawing.Point(51, 186)
        Me.AI0.Name = "AI0"
        Me.AI0.Size = New System.Drawing.Size(46, 20)
        Me.AI0.Text = "Label7"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(126, 166)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(48, 20)
        Me.Label8.Text = "AI1"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(51, 231)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(46, 20)
        Me.Label9.Text = "AI3"
        '
        'AI4
        '
        Me.AI4.Location = New System.Drawing.Point(126, 251)
        Me.AI4.Name = "AI4"
        Me.AI4.Size = New System.Drawing.Size(48, 20)
        Me.AI4.Text = "Label10"
        '
        'AI3
        '
        Me.AI3.Location = New System.Drawing.Point(51, 251)
        Me.AI3.Name = "AI3"
        Me.AI3.Size = New System.Drawing.Size(46, 20)
        Me.AI3.Text = "Label11"
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(126, 231)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(48, 20)
        Me.Label12.Text = "AI4"
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(126, 287)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(48, 20)
        Me.Label13.Text = "AI7"
        '
        'AI5
        '
        Me.AI5.Location = New System.Drawing.Point(214, 251)
        Me.AI5.Name = "AI5"
        Me.AI5.Size = New System.Drawing.Size(47, 20)
        Me.AI5.Text = "Label14"
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(214, 231)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(47, 20)
        Me.Label15.Text = "AI5"
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(51, 287)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(46, 20)
        Me.Label16.Text = "AI6"
        '
        'AI6
        '
        Me.AI6.Location = New System.Drawing.Point(51, 307)
        Me.AI6.Name = "AI6"
        Me.AI6.Size = New System.Drawing.Size(46, 20)
        Me.AI6.Text = "Label17"
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label18.Location = New System.Drawing.Point(51, 116)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(210, 30)
        Me.Label18.Text = "7018z analog input"
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(214, 287)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(47, 20)
        Me.Label19.Text = "AI8"
        '
        'AI8
        '
        Me.AI8.Location = New System.Drawing.Point(214, 307)
        Me.AI8.Name = "AI8"
        Me.AI8.Size = New System.Drawing.Size(47, 20)
        Me.AI8.Text = "Label20"
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(51, 344)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(46, 20)
        Me.Label21.Text = "AI9"
        '
        'AI9
        '
        Me.AI9.Location = New System.Drawing.Point(51, 364)
        Me.AI9.Name = "AI9"
        Me.AI9.Size = New System.Drawing.Size(46, 20)
        Me.AI9.Text = "Label22"
        '
        'DO0
        '
        Me.DO0.Location = New System.Drawing.Point(332, 146)
        Me.DO0.Name = "DO0"
        Me.DO0.Size = New System.Drawing.Size(37, 40)
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(332, 113)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(166, 33)
        Me.Label26.Text = "DO0~3 for manual switch" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "4~7 for auto switch"
        '
        'DO2
        '
        Me.DO2.Location = New System.Drawing.Point(474, 146)
        Me.DO2.Name = "DO2"
        Me.DO2.Size = New System.Drawing.Size(37, 40)
        '
        'DO3
        '
        Me.DO3.Location = New System.Drawing.Point(550, 146)
        Me.DO3.Name = "DO3"
        Me.DO3.Size = New System.Drawing.Size(37, 40)
        '
        'DO0On
        '
        Me.DO0On.Location = New System.Drawing.Point(332, 209)
        Me.DO0On.Name = "DO0On"
        Me.DO0On.Size = New System.Drawing.Size(37, 31)
        Me.DO0On.TabIndex = 64
        Me.DO0On.Text = "on"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(332, 246)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(37, 31)
        Me.Button1.TabIndex = 65
        Me.Button1.Text = "off"
        '
        'DO1On
        '
        Me.DO1On.Location = New System.Drawing.Point(409, 209)
        Me.DO1On.Name = "DO1On"
        Me.DO1On.Size = New System.Drawing.Size(37, 31)
        Me.DO1On.TabIndex = 66
        Me.DO1On.Text = "on"
        '
        'DO1off
        '
        Me.DO1off.Location = New System.Drawing.Point(409, 246)
        Me.DO1off.Name = "DO1off"
        Me.DO1off.Size = New System.Drawing.Size(37, 31)
        Me.DO1off.TabIndex = 67
        Me.DO1off.Text = "off"
        '
        'DO2On
        '
        Me.DO2On.Location = New System.Drawing.Point(476, 209)
        Me.DO2On.Name = "DO2On"
        Me.DO2On.Size = New System.Drawing.Size(37, 31)
        Me.DO2On.TabIndex = 68
        Me.DO2On.Text = "on"
        '
        'DO2off
        '
        Me.DO2off.Location = New System.Drawing.Point(476, 246)
        Me.DO2off.Name = "DO2off"
        Me.DO2off.Size = New System.Drawing.Size(37, 31)
        Me.DO2off.TabIndex = 69
        Me.DO2off.Text = "off"
        '
        'DO3On
        '
        Me.DO3On.Location = New System.Drawing.Point(550, 209)
        Me.DO3On.Name = "DO3On"
        Me.DO3On.Size = New System.Drawing.Size(37, 31)
        Me.DO3On.TabIndex = 70
        Me.DO3On.Text = "on"
        '
        'DO3off
        '
        Me.DO3off.Location = New System.Drawing.Point(550, 246)
        Me.DO3off.Name = "DO3off"
        Me.DO3off.Size = New System.Drawing.Size(37, 31)
        Me.DO3off.TabIndex = 71
        Me.DO3off.Text = "off"
        '
        'DO4
        '
        Me.DO4.Location = New System.Drawing.Point(332, 287)
        Me.DO4.Name = "DO4"
        Me.DO4.Size = New System.Drawing.Size(37, 40)
        '
        'DO5
        '
        Me.DO5.Location = New System.Drawing.Point(409, 287)
        Me.DO5.Name = "DO5"
        Me.DO5.Size = New System.Drawing.Size(37, 40)
        '
        'DO6
        '
        Me.DO6.Location = New System.Drawing.Point(474, 287)
        Me.DO6.Name = "DO6"
        Me.DO6.Size = New System.Drawing.Size(37, 40)
        '
        'DO0off
        '
        Me.DO0off.Location = New System.Drawing.Point(550, 287)
        Me.DO0off.Name = "DO0off"
        Me.DO0off.Size = New System.Drawing.Size(37, 40)
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(332, 373)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(100, 23)
        Me.TextBox1.TabIndex = 108
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(438, 376)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(32, 20)
        Me.Label32.Text = "ms"
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(474, 376)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(72, 20)
        Me.Button9.TabIndex = 110
        Me.Button9.Text = "Enter"
        '
        'Label33
        '
        Me.Label33.Location = New System.Drawing.Point(333, 186)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(36, 20)
        Me.Label33.Text = "DO0"
        '
        'Label34
        '
        Me.Label34.Location = New System.Drawing.Point(409, 186)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(36, 20)
        Me.Label34.Text = "DO1"
        '
        'Label35
        '
        Me.Label35.Location = New System.Drawing.Point(474, 186)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(36, 20)
        Me.Label35.Text = "DO2"
        '
        'Label36
        '
        Me.Label36.Location = New System.Drawing.Point(550, 186)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(36, 20)
        Me.Label36.Text = "DO3"
        '
        'Label37
        '
        Me.Label37.Location = New System.Drawing.Point(333, 327)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(36, 20)
        Me.Label37.Text = "DO4"
        '
        'Label38
        '
        Me.Label38.Location = New System.Drawing.Point(409, 327)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(36, 20)
        Me.Label38.Text = "DO5"
        '
        'Label39
        '
        Me.Label39.Location = New System.Drawing.Point(474, 327)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(36, 20)
        Me.Label39.Text = "DO6"
        '
        'Label40
        '
        Me.Label40.Location = New System.Drawing.Point(550, 327)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(36, 20)
        Me.Label40.Text = "DO7"
        '
        'DO1
        '
        Me.DO1.Location = New System.Drawing.Point(409, 146)
        Me.DO1.Name = "DO1"
        Me.DO1.Size = New System.Drawing.Size(37, 40)
        '
        'Timer1
        '
        '
        'form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(639, 455)
        Me.Controls.Add(Me.Label40)
        Me.Controls.Add(Me.Label39)
        Me.Controls.Add(Me.Label38)
        Me.Controls.Add(Me.Label37)
        Me.Controls.Add(Me.Label36)
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.Button9)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.DO0off)
        Me.Controls.Add(Me.DO6)
        Me.Controls.Add(Me.DO5)
        Me.Controls.Add(Me.DO4)
        Me.Controls.Add(Me.DO3off)
        Me.Controls.Add(Me.DO3On)
        Me.Controls.Add(Me.DO2off)
        Me.Controls.Add(Me.DO2On)
        Me.Controls.Add(Me.DO1off)
        Me.Controls.Add(Me.DO1On)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.DO0On)
        Me.Controls.Add(Me.DO3)
        Me.Controls.Add(Me.DO2)
        Me.Controls.Add(Me.DO1)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.DO0)
        Me.Controls.Add(Me.AI9)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.AI8)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.AI6)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.AI5)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.AI3)
        Me.Controls.Add(Me.AI4)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.AI0)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.AI1)
        Me.Controls.Add(Me.AI7)
        Me.Controls.Add(Me.AI2)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Name = "form1"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents AI2 As System.Windows.Forms.Label
    Friend WithEvents AI7 As System.Windows.Forms.Label
    Friend WithEvents AI1 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents AI0 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents AI4 As System.Windows.Forms.Label
    Friend WithEvents AI3 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents AI5 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents AI6 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents AI8 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents AI9 As System.Windows.Forms.Label
    Friend WithEvents DO0 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents DO2 As System.Windows.Forms.Label
    Friend WithEvents DO3 As System.Windows.Forms.Label
    Friend WithEvents DO0On As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents DO1On As System.Windows.Forms.Button
    Friend WithEvents DO1off As System.Windows.Forms.Button
    Friend WithEvents DO2On As System.Windows.Forms.Button
    Friend WithEvents DO2off As System.Windows.Forms.Button
    Friend WithEvents DO3On As System.Windows.Forms.Button
    Friend WithEvents DO3off As System.Windows.Forms.Button
    Friend WithEvents DO4 As System.Windows.Forms.Label
    Friend WithEvents DO5 As System.Windows.Forms.Label
    Friend WithEvents DO6 As System.Windows.Forms.Label
    Friend WithEvents DO0off As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents DO1 As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer

End Class
