<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Equalizer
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Equalizer))
        Me.Lab10 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TrackBar8 = New System.Windows.Forms.TrackBar()
        Me.TrackBar9 = New System.Windows.Forms.TrackBar()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Lab7 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Balance = New System.Windows.Forms.TrackBar()
        Me.TrackBar10 = New System.Windows.Forms.TrackBar()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TrackBar6 = New System.Windows.Forms.TrackBar()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Lab1 = New System.Windows.Forms.Label()
        Me.TrackBar5 = New System.Windows.Forms.TrackBar()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Lab8 = New System.Windows.Forms.Label()
        Me.TrackBar7 = New System.Windows.Forms.TrackBar()
        Me.Lab9 = New System.Windows.Forms.Label()
        Me.Lab3 = New System.Windows.Forms.Label()
        Me.Lab4 = New System.Windows.Forms.Label()
        Me.Lab5 = New System.Windows.Forms.Label()
        Me.Lab6 = New System.Windows.Forms.Label()
        Me.Lab2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TrackBar4 = New System.Windows.Forms.TrackBar()
        Me.TrackBar1 = New System.Windows.Forms.TrackBar()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TrackBar2 = New System.Windows.Forms.TrackBar()
        Me.TrackBar3 = New System.Windows.Forms.TrackBar()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Preamp = New System.Windows.Forms.TrackBar()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.LabelLR = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.LabelPreamp = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Effects = New System.Windows.Forms.Button()
        Me.Reset = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        CType(Me.TrackBar8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Balance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.TrackBar7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Preamp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'Lab10
        '
        Me.Lab10.AutoSize = True
        Me.Lab10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lab10.ForeColor = System.Drawing.Color.White
        Me.Lab10.Location = New System.Drawing.Point(456, 193)
        Me.Lab10.Name = "Lab10"
        Me.Lab10.Size = New System.Drawing.Size(13, 13)
        Me.Lab10.TabIndex = 136
        Me.Lab10.Text = "0"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(350, 26)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(35, 13)
        Me.Label5.TabIndex = 115
        Me.Label5.Text = "7 kHz"
        '
        'TrackBar8
        '
        Me.TrackBar8.AutoSize = False
        Me.TrackBar8.LargeChange = 1
        Me.TrackBar8.Location = New System.Drawing.Point(346, 48)
        Me.TrackBar8.Minimum = -10
        Me.TrackBar8.Name = "TrackBar8"
        Me.TrackBar8.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.TrackBar8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TrackBar8.Size = New System.Drawing.Size(42, 142)
        Me.TrackBar8.TabIndex = 0
        Me.TrackBar8.TabStop = False
        Me.TrackBar8.TickStyle = System.Windows.Forms.TickStyle.Both
        '
        'TrackBar9
        '
        Me.TrackBar9.AutoSize = False
        Me.TrackBar9.LargeChange = 1
        Me.TrackBar9.Location = New System.Drawing.Point(393, 48)
        Me.TrackBar9.Minimum = -10
        Me.TrackBar9.Name = "TrackBar9"
        Me.TrackBar9.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.TrackBar9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TrackBar9.Size = New System.Drawing.Size(42, 142)
        Me.TrackBar9.TabIndex = 0
        Me.TrackBar9.TabStop = False
        Me.TrackBar9.TickStyle = System.Windows.Forms.TickStyle.Both
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(298, 26)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(44, 13)
        Me.Label6.TabIndex = 113
        Me.Label6.Text = "3.5 kHz"
        '
        'Lab7
        '
        Me.Lab7.AutoSize = True
        Me.Lab7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lab7.ForeColor = System.Drawing.Color.White
        Me.Lab7.Location = New System.Drawing.Point(314, 193)
        Me.Lab7.Name = "Lab7"
        Me.Lab7.Size = New System.Drawing.Size(13, 13)
        Me.Lab7.TabIndex = 128
        Me.Lab7.Text = "0"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(21, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 13)
        Me.Label1.TabIndex = 101
        Me.Label1.Text = "80 Hz"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(393, 26)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(41, 13)
        Me.Label10.TabIndex = 117
        Me.Label10.Text = "10 kHz"
        '
        'Balance
        '
        Me.Balance.AccessibleDescription = ""
        Me.Balance.AccessibleName = ""
        Me.Balance.LargeChange = 1
        Me.Balance.Location = New System.Drawing.Point(61, 10)
        Me.Balance.Minimum = -10
        Me.Balance.Name = "Balance"
        Me.Balance.RightToLeftLayout = True
        Me.Balance.Size = New System.Drawing.Size(172, 45)
        Me.Balance.TabIndex = 144
        Me.Balance.TabStop = False
        Me.Balance.TickStyle = System.Windows.Forms.TickStyle.Both
        '
        'TrackBar10
        '
        Me.TrackBar10.AutoSize = False
        Me.TrackBar10.LargeChange = 1
        Me.TrackBar10.Location = New System.Drawing.Point(440, 48)
        Me.TrackBar10.Minimum = -10
        Me.TrackBar10.Name = "TrackBar10"
        Me.TrackBar10.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.TrackBar10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TrackBar10.Size = New System.Drawing.Size(42, 142)
        Me.TrackBar10.TabIndex = 0
        Me.TrackBar10.TabStop = False
        Me.TrackBar10.TickStyle = System.Windows.Forms.TickStyle.Both
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(249, 26)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(44, 13)
        Me.Label7.TabIndex = 111
        Me.Label7.Text = "1.8 kHz"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(440, 26)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(41, 13)
        Me.Label9.TabIndex = 119
        Me.Label9.Text = "14 kHz"
        '
        'TrackBar6
        '
        Me.TrackBar6.AutoSize = False
        Me.TrackBar6.LargeChange = 1
        Me.TrackBar6.Location = New System.Drawing.Point(252, 48)
        Me.TrackBar6.Minimum = -10
        Me.TrackBar6.Name = "TrackBar6"
        Me.TrackBar6.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.TrackBar6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TrackBar6.Size = New System.Drawing.Size(42, 142)
        Me.TrackBar6.TabIndex = 0
        Me.TrackBar6.TabStop = False
        Me.TrackBar6.TickStyle = System.Windows.Forms.TickStyle.Both
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(208, 26)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(35, 13)
        Me.Label8.TabIndex = 109
        Me.Label8.Text = "1 kHz"
        '
        'Lab1
        '
        Me.Lab1.AutoSize = True
        Me.Lab1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lab1.ForeColor = System.Drawing.Color.White
        Me.Lab1.Location = New System.Drawing.Point(32, 193)
        Me.Lab1.Name = "Lab1"
        Me.Lab1.Size = New System.Drawing.Size(13, 13)
        Me.Lab1.TabIndex = 121
        Me.Lab1.Text = "0"
        '
        'TrackBar5
        '
        Me.TrackBar5.AutoSize = False
        Me.TrackBar5.LargeChange = 1
        Me.TrackBar5.Location = New System.Drawing.Point(205, 48)
        Me.TrackBar5.Minimum = -10
        Me.TrackBar5.Name = "TrackBar5"
        Me.TrackBar5.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.TrackBar5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TrackBar5.Size = New System.Drawing.Size(42, 142)
        Me.TrackBar5.TabIndex = 0
        Me.TrackBar5.TabStop = False
        Me.TrackBar5.TickStyle = System.Windows.Forms.TickStyle.Both
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Lab10)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.TrackBar8)
        Me.GroupBox1.Controls.Add(Me.TrackBar9)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Lab7)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Lab8)
        Me.GroupBox1.Controls.Add(Me.TrackBar7)
        Me.GroupBox1.Controls.Add(Me.Lab9)
        Me.GroupBox1.Controls.Add(Me.TrackBar10)
        Me.GroupBox1.Controls.Add(Me.Lab3)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Lab4)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Lab5)
        Me.GroupBox1.Controls.Add(Me.TrackBar6)
        Me.GroupBox1.Controls.Add(Me.Lab6)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Lab1)
        Me.GroupBox1.Controls.Add(Me.TrackBar5)
        Me.GroupBox1.Controls.Add(Me.Lab2)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.TrackBar4)
        Me.GroupBox1.Controls.Add(Me.TrackBar1)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.TrackBar2)
        Me.GroupBox1.Controls.Add(Me.TrackBar3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.Yellow
        Me.GroupBox1.Location = New System.Drawing.Point(14, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(497, 226)
        Me.GroupBox1.TabIndex = 142
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Equalizer"
        '
        'Lab8
        '
        Me.Lab8.AutoSize = True
        Me.Lab8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lab8.ForeColor = System.Drawing.Color.White
        Me.Lab8.Location = New System.Drawing.Point(361, 193)
        Me.Lab8.Name = "Lab8"
        Me.Lab8.Size = New System.Drawing.Size(13, 13)
        Me.Lab8.TabIndex = 127
        Me.Lab8.Text = "0"
        '
        'TrackBar7
        '
        Me.TrackBar7.AutoSize = False
        Me.TrackBar7.LargeChange = 1
        Me.TrackBar7.Location = New System.Drawing.Point(299, 48)
        Me.TrackBar7.Minimum = -10
        Me.TrackBar7.Name = "TrackBar7"
        Me.TrackBar7.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.TrackBar7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TrackBar7.Size = New System.Drawing.Size(42, 142)
        Me.TrackBar7.TabIndex = 0
        Me.TrackBar7.TabStop = False
        Me.TrackBar7.TickStyle = System.Windows.Forms.TickStyle.Both
        '
        'Lab9
        '
        Me.Lab9.AutoSize = True
        Me.Lab9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lab9.ForeColor = System.Drawing.Color.White
        Me.Lab9.Location = New System.Drawing.Point(409, 193)
        Me.Lab9.Name = "Lab9"
        Me.Lab9.Size = New System.Drawing.Size(13, 13)
        Me.Lab9.TabIndex = 126
        Me.Lab9.Text = "0"
        '
        'Lab3
        '
        Me.Lab3.AutoSize = True
        Me.Lab3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lab3.ForeColor = System.Drawing.Color.White
        Me.Lab3.Location = New System.Drawing.Point(125, 193)
        Me.Lab3.Name = "Lab3"
        Me.Lab3.Size = New System.Drawing.Size(13, 13)
        Me.Lab3.TabIndex = 125
        Me.Lab3.Text = "0"
        '
        'Lab4
        '
        Me.Lab4.AutoSize = True
        Me.Lab4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lab4.ForeColor = System.Drawing.Color.White
        Me.Lab4.Location = New System.Drawing.Point(173, 193)
        Me.Lab4.Name = "Lab4"
        Me.Lab4.Size = New System.Drawing.Size(13, 13)
        Me.Lab4.TabIndex = 124
        Me.Lab4.Text = "0"
        '
        'Lab5
        '
        Me.Lab5.AutoSize = True
        Me.Lab5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lab5.ForeColor = System.Drawing.Color.White
        Me.Lab5.Location = New System.Drawing.Point(220, 193)
        Me.Lab5.Name = "Lab5"
        Me.Lab5.Size = New System.Drawing.Size(13, 13)
        Me.Lab5.TabIndex = 123
        Me.Lab5.Text = "0"
        '
        'Lab6
        '
        Me.Lab6.AutoSize = True
        Me.Lab6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lab6.ForeColor = System.Drawing.Color.White
        Me.Lab6.Location = New System.Drawing.Point(267, 193)
        Me.Lab6.Name = "Lab6"
        Me.Lab6.Size = New System.Drawing.Size(13, 13)
        Me.Lab6.TabIndex = 122
        Me.Lab6.Text = "0"
        '
        'Lab2
        '
        Me.Lab2.AutoSize = True
        Me.Lab2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lab2.ForeColor = System.Drawing.Color.White
        Me.Lab2.Location = New System.Drawing.Point(78, 193)
        Me.Lab2.Name = "Lab2"
        Me.Lab2.Size = New System.Drawing.Size(13, 13)
        Me.Lab2.TabIndex = 120
        Me.Lab2.Text = "0"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(158, 26)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(41, 13)
        Me.Label3.TabIndex = 107
        Me.Label3.Text = "500 Hz"
        '
        'TrackBar4
        '
        Me.TrackBar4.AutoSize = False
        Me.TrackBar4.LargeChange = 1
        Me.TrackBar4.Location = New System.Drawing.Point(158, 48)
        Me.TrackBar4.Minimum = -10
        Me.TrackBar4.Name = "TrackBar4"
        Me.TrackBar4.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.TrackBar4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TrackBar4.Size = New System.Drawing.Size(42, 142)
        Me.TrackBar4.TabIndex = 0
        Me.TrackBar4.TabStop = False
        Me.TrackBar4.TickStyle = System.Windows.Forms.TickStyle.Both
        '
        'TrackBar1
        '
        Me.TrackBar1.AutoSize = False
        Me.TrackBar1.LargeChange = 1
        Me.TrackBar1.Location = New System.Drawing.Point(17, 48)
        Me.TrackBar1.Minimum = -10
        Me.TrackBar1.Name = "TrackBar1"
        Me.TrackBar1.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.TrackBar1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TrackBar1.Size = New System.Drawing.Size(42, 142)
        Me.TrackBar1.TabIndex = 0
        Me.TrackBar1.TabStop = False
        Me.TrackBar1.TickStyle = System.Windows.Forms.TickStyle.Both
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(113, 26)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(41, 13)
        Me.Label4.TabIndex = 105
        Me.Label4.Text = "250 Hz"
        '
        'TrackBar2
        '
        Me.TrackBar2.AutoSize = False
        Me.TrackBar2.LargeChange = 1
        Me.TrackBar2.Location = New System.Drawing.Point(64, 48)
        Me.TrackBar2.Minimum = -10
        Me.TrackBar2.Name = "TrackBar2"
        Me.TrackBar2.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.TrackBar2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TrackBar2.Size = New System.Drawing.Size(42, 142)
        Me.TrackBar2.TabIndex = 0
        Me.TrackBar2.TabStop = False
        Me.TrackBar2.TickStyle = System.Windows.Forms.TickStyle.Both
        '
        'TrackBar3
        '
        Me.TrackBar3.AutoSize = False
        Me.TrackBar3.LargeChange = 1
        Me.TrackBar3.Location = New System.Drawing.Point(111, 48)
        Me.TrackBar3.Minimum = -10
        Me.TrackBar3.Name = "TrackBar3"
        Me.TrackBar3.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.TrackBar3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TrackBar3.Size = New System.Drawing.Size(42, 142)
        Me.TrackBar3.TabIndex = 0
        Me.TrackBar3.TabStop = False
        Me.TrackBar3.TickStyle = System.Windows.Forms.TickStyle.Both
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(64, 26)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(41, 13)
        Me.Label2.TabIndex = 103
        Me.Label2.Text = "120 Hz"
        '
        'Preamp
        '
        Me.Preamp.AutoSize = False
        Me.Preamp.LargeChange = 1
        Me.Preamp.Location = New System.Drawing.Point(16, 48)
        Me.Preamp.Maximum = 20
        Me.Preamp.Name = "Preamp"
        Me.Preamp.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.Preamp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Preamp.Size = New System.Drawing.Size(42, 142)
        Me.Preamp.TabIndex = 145
        Me.Preamp.TabStop = False
        Me.Preamp.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.Preamp.Value = 10
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Location = New System.Drawing.Point(45, 24)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(14, 13)
        Me.Label12.TabIndex = 137
        Me.Label12.Text = "L"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(233, 24)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(16, 13)
        Me.Label11.TabIndex = 146
        Me.Label11.Text = "R"
        '
        'LabelLR
        '
        Me.LabelLR.AutoSize = True
        Me.LabelLR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelLR.ForeColor = System.Drawing.Color.White
        Me.LabelLR.Location = New System.Drawing.Point(141, 50)
        Me.LabelLR.Name = "LabelLR"
        Me.LabelLR.Size = New System.Drawing.Size(13, 13)
        Me.LabelLR.TabIndex = 147
        Me.LabelLR.Text = "0"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Location = New System.Drawing.Point(18, 26)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(43, 13)
        Me.Label13.TabIndex = 137
        Me.Label13.Text = "Preamp"
        '
        'LabelPreamp
        '
        Me.LabelPreamp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelPreamp.ForeColor = System.Drawing.Color.White
        Me.LabelPreamp.Location = New System.Drawing.Point(21, 193)
        Me.LabelPreamp.Name = "LabelPreamp"
        Me.LabelPreamp.Size = New System.Drawing.Size(36, 13)
        Me.LabelPreamp.TabIndex = 137
        Me.LabelPreamp.Text = "0dB"
        Me.LabelPreamp.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.LabelPreamp)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.Preamp)
        Me.GroupBox2.Location = New System.Drawing.Point(521, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(77, 226)
        Me.GroupBox2.TabIndex = 148
        Me.GroupBox2.TabStop = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Effects)
        Me.GroupBox3.Controls.Add(Me.LabelLR)
        Me.GroupBox3.Controls.Add(Me.Balance)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.Yellow
        Me.GroupBox3.Location = New System.Drawing.Point(14, 239)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(396, 68)
        Me.GroupBox3.TabIndex = 149
        Me.GroupBox3.TabStop = False
        '
        'Effects
        '
        Me.Effects.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Effects.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.Effects.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Effects.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Effects.ForeColor = System.Drawing.Color.Black
        Me.Effects.Location = New System.Drawing.Point(281, 26)
        Me.Effects.Name = "Effects"
        Me.Effects.Size = New System.Drawing.Size(83, 23)
        Me.Effects.TabIndex = 1
        Me.Effects.TabStop = False
        Me.Effects.Text = "No Effects"
        Me.Effects.UseVisualStyleBackColor = False
        '
        'Reset
        '
        Me.Reset.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Reset.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.Reset.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Reset.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Reset.ForeColor = System.Drawing.Color.Black
        Me.Reset.Location = New System.Drawing.Point(26, 24)
        Me.Reset.Name = "Reset"
        Me.Reset.Size = New System.Drawing.Size(126, 23)
        Me.Reset.TabIndex = 148
        Me.Reset.TabStop = False
        Me.Reset.Text = "Reset All"
        Me.Reset.UseVisualStyleBackColor = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Reset)
        Me.GroupBox4.Location = New System.Drawing.Point(423, 241)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(175, 68)
        Me.GroupBox4.TabIndex = 150
        Me.GroupBox4.TabStop = False
        '
        'Equalizer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.ClientSize = New System.Drawing.Size(610, 321)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Equalizer"
        Me.ShowInTaskbar = False
        Me.Text = "Equalizer"
        CType(Me.TrackBar8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Balance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.TrackBar7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Preamp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Lab10 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents TrackBar8 As TrackBar
    Friend WithEvents TrackBar9 As TrackBar
    Friend WithEvents Label6 As Label
    Friend WithEvents Lab7 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Balance As TrackBar
    Friend WithEvents TrackBar10 As TrackBar
    Friend WithEvents Label7 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents TrackBar6 As TrackBar
    Friend WithEvents Label8 As Label
    Friend WithEvents Lab1 As Label
    Friend WithEvents TrackBar5 As TrackBar
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents Lab8 As Label
    Friend WithEvents TrackBar7 As TrackBar
    Friend WithEvents Lab9 As Label
    Friend WithEvents Lab3 As Label
    Friend WithEvents Lab4 As Label
    Friend WithEvents Lab5 As Label
    Friend WithEvents Lab6 As Label
    Friend WithEvents Lab2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents TrackBar4 As TrackBar
    Friend WithEvents TrackBar1 As TrackBar
    Friend WithEvents Label4 As Label
    Friend WithEvents TrackBar2 As TrackBar
    Friend WithEvents TrackBar3 As TrackBar
    Friend WithEvents Label2 As Label
    Friend WithEvents Preamp As TrackBar
    Friend WithEvents Label12 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents LabelLR As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents LabelPreamp As Label
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents Effects As Button
    Friend WithEvents Reset As Button
    Friend WithEvents GroupBox4 As GroupBox
End Class
