<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
Me.components = New System.ComponentModel.Container()
Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
Me.TextBox1 = New System.Windows.Forms.TextBox()
Me.TxtMA = New System.Windows.Forms.TextBox()
Me.Label1 = New System.Windows.Forms.Label()
Me.Label14 = New System.Windows.Forms.Label()
Me.GroupBox1 = New System.Windows.Forms.GroupBox()
Me.Label11 = New System.Windows.Forms.Label()
Me.TextBoxright = New System.Windows.Forms.TextBox()
Me.TextBoxleft = New System.Windows.Forms.TextBox()
Me.TextBoxmedian = New System.Windows.Forms.TextBox()
Me.Label10 = New System.Windows.Forms.Label()
Me.Label7 = New System.Windows.Forms.Label()
Me.Label9 = New System.Windows.Forms.Label()
Me.GroupBox2 = New System.Windows.Forms.GroupBox()
Me.RadioJunction = New System.Windows.Forms.RadioButton()
Me.RadioStraightLine = New System.Windows.Forms.RadioButton()
Me.Label6 = New System.Windows.Forms.Label()
Me.Label8 = New System.Windows.Forms.Label()
Me.Label4 = New System.Windows.Forms.Label()
Me.Label5 = New System.Windows.Forms.Label()
Me.Label3 = New System.Windows.Forms.Label()
Me.ComboBoxfg3 = New System.Windows.Forms.ComboBox()
Me.ComboBoxfg2 = New System.Windows.Forms.ComboBox()
Me.ComboBoxfg1 = New System.Windows.Forms.ComboBox()
Me.ComboBox1 = New System.Windows.Forms.ComboBox()
Me.Label2 = New System.Windows.Forms.Label()
Me.Button1 = New System.Windows.Forms.Button()
Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
Me.GroupBox1.SuspendLayout()
Me.GroupBox2.SuspendLayout()
Me.SuspendLayout()
'
'Timer1
'
Me.Timer1.Enabled = True
'
'TextBox1
'
Me.TextBox1.Location = New System.Drawing.Point(106, 276)
Me.TextBox1.Multiline = True
Me.TextBox1.Name = "TextBox1"
Me.TextBox1.Size = New System.Drawing.Size(427, 288)
Me.TextBox1.TabIndex = 43
'
'TxtMA
'
Me.TxtMA.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.TxtMA.Location = New System.Drawing.Point(106, 237)
Me.TxtMA.Name = "TxtMA"
Me.TxtMA.Size = New System.Drawing.Size(304, 18)
Me.TxtMA.TabIndex = 42
Me.TxtMA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
'
'Label1
'
Me.Label1.AutoSize = True
Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label1.Location = New System.Drawing.Point(15, 276)
Me.Label1.Name = "Label1"
Me.Label1.Size = New System.Drawing.Size(75, 12)
Me.Label1.TabIndex = 40
Me.Label1.Text = "Developed paths"
'
'Label14
'
Me.Label14.AutoSize = True
Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label14.Location = New System.Drawing.Point(15, 237)
Me.Label14.Name = "Label14"
Me.Label14.Size = New System.Drawing.Size(71, 12)
Me.Label14.TabIndex = 41
Me.Label14.Text = "Current Position"
'
'GroupBox1
'
Me.GroupBox1.Controls.Add(Me.Label11)
Me.GroupBox1.Controls.Add(Me.TextBoxright)
Me.GroupBox1.Controls.Add(Me.TextBoxleft)
Me.GroupBox1.Controls.Add(Me.TextBoxmedian)
Me.GroupBox1.Controls.Add(Me.Label10)
Me.GroupBox1.Controls.Add(Me.Label7)
Me.GroupBox1.Controls.Add(Me.Label9)
Me.GroupBox1.Controls.Add(Me.GroupBox2)
Me.GroupBox1.Controls.Add(Me.Label6)
Me.GroupBox1.Controls.Add(Me.Label8)
Me.GroupBox1.Controls.Add(Me.Label4)
Me.GroupBox1.Controls.Add(Me.Label5)
Me.GroupBox1.Controls.Add(Me.Label3)
Me.GroupBox1.Controls.Add(Me.ComboBoxfg3)
Me.GroupBox1.Controls.Add(Me.ComboBoxfg2)
Me.GroupBox1.Controls.Add(Me.ComboBoxfg1)
Me.GroupBox1.Controls.Add(Me.ComboBox1)
Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
Me.GroupBox1.Name = "GroupBox1"
Me.GroupBox1.Size = New System.Drawing.Size(671, 173)
Me.GroupBox1.TabIndex = 49
Me.GroupBox1.TabStop = False
Me.GroupBox1.Text = "Path Properties"
'
'Label11
'
Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label11.Location = New System.Drawing.Point(484, 95)
Me.Label11.Name = "Label11"
Me.Label11.Size = New System.Drawing.Size(125, 60)
Me.Label11.TabIndex = 57
Me.Label11.Text = "Note: If you dont know what the puposes of the flags are please leave them as the" & _
    "y are."
'
'TextBoxright
'
Me.TextBoxright.Location = New System.Drawing.Point(176, 134)
Me.TextBoxright.Name = "TextBoxright"
Me.TextBoxright.Size = New System.Drawing.Size(67, 20)
Me.TextBoxright.TabIndex = 56
Me.TextBoxright.Text = "1"
'
'TextBoxleft
'
Me.TextBoxleft.Location = New System.Drawing.Point(176, 108)
Me.TextBoxleft.Name = "TextBoxleft"
Me.TextBoxleft.Size = New System.Drawing.Size(67, 20)
Me.TextBoxleft.TabIndex = 56
Me.TextBoxleft.Text = "1"
'
'TextBoxmedian
'
Me.TextBoxmedian.Location = New System.Drawing.Point(176, 82)
Me.TextBoxmedian.Name = "TextBoxmedian"
Me.TextBoxmedian.Size = New System.Drawing.Size(67, 20)
Me.TextBoxmedian.TabIndex = 56
Me.TextBoxmedian.Text = "0"
'
'Label10
'
Me.Label10.AutoSize = True
Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
Me.Label10.Location = New System.Drawing.Point(326, 137)
Me.Label10.Name = "Label10"
Me.Label10.Size = New System.Drawing.Size(36, 13)
Me.Label10.TabIndex = 54
Me.Label10.Text = "Flag 3"
'
'Label7
'
Me.Label7.AutoSize = True
Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
Me.Label7.Location = New System.Drawing.Point(18, 137)
Me.Label7.Name = "Label7"
Me.Label7.Size = New System.Drawing.Size(149, 13)
Me.Label7.TabIndex = 54
Me.Label7.Text = "Number of Lanes on the Right"
'
'Label9
'
Me.Label9.AutoSize = True
Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
Me.Label9.Location = New System.Drawing.Point(326, 111)
Me.Label9.Name = "Label9"
Me.Label9.Size = New System.Drawing.Size(36, 13)
Me.Label9.TabIndex = 54
Me.Label9.Text = "Flag 2"
'
'GroupBox2
'
Me.GroupBox2.Controls.Add(Me.RadioJunction)
Me.GroupBox2.Controls.Add(Me.RadioStraightLine)
Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.GroupBox2.Location = New System.Drawing.Point(329, 13)
Me.GroupBox2.Name = "GroupBox2"
Me.GroupBox2.Size = New System.Drawing.Size(258, 52)
Me.GroupBox2.TabIndex = 55
Me.GroupBox2.TabStop = False
Me.GroupBox2.Text = "Path type"
'
'RadioJunction
'
Me.RadioJunction.AutoSize = True
Me.RadioJunction.Location = New System.Drawing.Point(158, 19)
Me.RadioJunction.Name = "RadioJunction"
Me.RadioJunction.Size = New System.Drawing.Size(71, 19)
Me.RadioJunction.TabIndex = 48
Me.RadioJunction.Text = "Junction"
Me.RadioJunction.UseVisualStyleBackColor = True
'
'RadioStraightLine
'
Me.RadioStraightLine.AutoSize = True
Me.RadioStraightLine.Checked = True
Me.RadioStraightLine.Location = New System.Drawing.Point(59, 19)
Me.RadioStraightLine.Name = "RadioStraightLine"
Me.RadioStraightLine.Size = New System.Drawing.Size(49, 19)
Me.RadioStraightLine.TabIndex = 48
Me.RadioStraightLine.TabStop = True
Me.RadioStraightLine.Text = "Line"
Me.RadioStraightLine.UseVisualStyleBackColor = True
'
'Label6
'
Me.Label6.AutoSize = True
Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
Me.Label6.Location = New System.Drawing.Point(18, 111)
Me.Label6.Name = "Label6"
Me.Label6.Size = New System.Drawing.Size(131, 13)
Me.Label6.TabIndex = 54
Me.Label6.Text = "Number of lanes of the left"
'
'Label8
'
Me.Label8.AutoSize = True
Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
Me.Label8.Location = New System.Drawing.Point(326, 88)
Me.Label8.Name = "Label8"
Me.Label8.Size = New System.Drawing.Size(36, 13)
Me.Label8.TabIndex = 54
Me.Label8.Text = "Flag 1"
'
'Label4
'
Me.Label4.AutoSize = True
Me.Label4.Location = New System.Drawing.Point(191, 27)
Me.Label4.Name = "Label4"
Me.Label4.Size = New System.Drawing.Size(39, 13)
Me.Label4.TabIndex = 54
Me.Label4.Text = "Label4"
'
'Label5
'
Me.Label5.AutoSize = True
Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
Me.Label5.Location = New System.Drawing.Point(18, 85)
Me.Label5.Name = "Label5"
Me.Label5.Size = New System.Drawing.Size(73, 13)
Me.Label5.TabIndex = 54
Me.Label5.Text = "Median Width"
'
'Label3
'
Me.Label3.AutoSize = True
Me.Label3.Location = New System.Drawing.Point(19, 26)
Me.Label3.Name = "Label3"
Me.Label3.Size = New System.Drawing.Size(65, 13)
Me.Label3.TabIndex = 54
Me.Label3.Text = "Vehicle type"
'
'ComboBoxfg3
'
Me.ComboBoxfg3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
Me.ComboBoxfg3.FormattingEnabled = True
Me.ComboBoxfg3.Items.AddRange(New Object() {"0", "0.2", "0.3", "0.4", "0.5", "1"})
Me.ComboBoxfg3.Location = New System.Drawing.Point(388, 134)
Me.ComboBoxfg3.Name = "ComboBoxfg3"
Me.ComboBoxfg3.Size = New System.Drawing.Size(75, 21)
Me.ComboBoxfg3.TabIndex = 53
'
'ComboBoxfg2
'
Me.ComboBoxfg2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
Me.ComboBoxfg2.FormattingEnabled = True
Me.ComboBoxfg2.Items.AddRange(New Object() {"0", "1", "2", "4", "8"})
Me.ComboBoxfg2.Location = New System.Drawing.Point(388, 111)
Me.ComboBoxfg2.Name = "ComboBoxfg2"
Me.ComboBoxfg2.Size = New System.Drawing.Size(75, 21)
Me.ComboBoxfg2.TabIndex = 53
'
'ComboBoxfg1
'
Me.ComboBoxfg1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
Me.ComboBoxfg1.FormattingEnabled = True
Me.ComboBoxfg1.Items.AddRange(New Object() {"0", "1", "2"})
Me.ComboBoxfg1.Location = New System.Drawing.Point(388, 88)
Me.ComboBoxfg1.Name = "ComboBoxfg1"
Me.ComboBoxfg1.Size = New System.Drawing.Size(75, 21)
Me.ComboBoxfg1.TabIndex = 53
'
'ComboBox1
'
Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
Me.ComboBox1.FormattingEnabled = True
Me.ComboBox1.Items.AddRange(New Object() {"0", "1", "2"})
Me.ComboBox1.Location = New System.Drawing.Point(97, 21)
Me.ComboBox1.Name = "ComboBox1"
Me.ComboBox1.Size = New System.Drawing.Size(75, 21)
Me.ComboBox1.TabIndex = 53
'
'Label2
'
Me.Label2.AutoSize = True
Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label2.Location = New System.Drawing.Point(103, 203)
Me.Label2.Name = "Label2"
Me.Label2.Size = New System.Drawing.Size(496, 13)
Me.Label2.TabIndex = 51
Me.Label2.Text = "Please note that coordinates have be multiplied by 16 for the paths to work, so p" & _
    "lease dont be confused"
'
'Button1
'
Me.Button1.Location = New System.Drawing.Point(560, 482)
Me.Button1.Name = "Button1"
Me.Button1.Size = New System.Drawing.Size(123, 49)
Me.Button1.TabIndex = 52
Me.Button1.Text = "Copy to ClipBoard"
Me.Button1.UseVisualStyleBackColor = True
'
'LinkLabel1
'
Me.LinkLabel1.AutoSize = True
Me.LinkLabel1.Location = New System.Drawing.Point(501, 567)
Me.LinkLabel1.Name = "LinkLabel1"
Me.LinkLabel1.Size = New System.Drawing.Size(203, 13)
Me.LinkLabel1.TabIndex = 53
Me.LinkLabel1.TabStop = True
Me.LinkLabel1.Text = "PM me at here on any bugs or suggestion"
'
'Form1
'
Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
Me.ClientSize = New System.Drawing.Size(716, 583)
Me.Controls.Add(Me.LinkLabel1)
Me.Controls.Add(Me.Button1)
Me.Controls.Add(Me.Label2)
Me.Controls.Add(Me.GroupBox1)
Me.Controls.Add(Me.TextBox1)
Me.Controls.Add(Me.TxtMA)
Me.Controls.Add(Me.Label1)
Me.Controls.Add(Me.Label14)
Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
Me.Name = "Form1"
Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
Me.Text = "In-Game Path Maker"
Me.GroupBox1.ResumeLayout(false)
Me.GroupBox1.PerformLayout
Me.GroupBox2.ResumeLayout(false)
Me.GroupBox2.PerformLayout
Me.ResumeLayout(false)
Me.PerformLayout

End Sub
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtMA As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioJunction As System.Windows.Forms.RadioButton
    Friend WithEvents RadioStraightLine As System.Windows.Forms.RadioButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBoxright As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxleft As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxmedian As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxfg3 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxfg2 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxfg1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel

End Class
