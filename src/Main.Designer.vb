<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Main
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Main))
        Me.BtnBrowse = New System.Windows.Forms.Button()
        Me.TimProgress = New System.Windows.Forms.Timer(Me.components)
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.LabelVolumeText = New System.Windows.Forms.Label()
        Me.ProgressBar = New System.Windows.Forms.ProgressBar()
        Me.TimVisual = New System.Windows.Forms.Timer(Me.components)
        Me.LabelMeta = New System.Windows.Forms.Label()
        Me.LabelTrackName = New System.Windows.Forms.Label()
        Me.LabelTimelength = New System.Windows.Forms.Label()
        Me.LabelTimepos = New System.Windows.Forms.Label()
        Me.PanelMeta = New System.Windows.Forms.Panel()
        Me.ProgressL = New System.Windows.Forms.ProgressBar()
        Me.ProgressR = New System.Windows.Forms.ProgressBar()
        Me.ListViewFile = New System.Windows.Forms.ListView()
        Me.BtnLstChange = New System.Windows.Forms.Button()
        Me.BackgroundWorker = New System.ComponentModel.BackgroundWorker()
        Me.PictureBoxLoad = New System.Windows.Forms.PictureBox()
        Me.ButtonNext = New System.Windows.Forms.Button()
        Me.ButtonPrev = New System.Windows.Forms.Button()
        Me.PictureBoxL2 = New System.Windows.Forms.PictureBox()
        Me.ButtonPlayPause = New System.Windows.Forms.Button()
        Me.PicVisR = New System.Windows.Forms.PictureBox()
        Me.ButtonStop = New System.Windows.Forms.Button()
        Me.PicVisL = New System.Windows.Forms.PictureBox()
        Me.BtnEqualizer = New System.Windows.Forms.Button()
        Me.PictureBoxL1 = New System.Windows.Forms.PictureBox()
        Me.PictureBoxR2 = New System.Windows.Forms.PictureBox()
        Me.PictureBoxR1 = New System.Windows.Forms.PictureBox()
        Me.LabelError = New System.Windows.Forms.Label()
        Me.BackgroundWorkerPlay = New System.ComponentModel.BackgroundWorker()
        Me.BtnMinus = New System.Windows.Forms.Button()
        Me.BtnRemove = New System.Windows.Forms.Button()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.BtnMinimize = New System.Windows.Forms.Button()
        Me.PanelMove = New System.Windows.Forms.Panel()
        Me.ToolTipBallogmsg = New System.Windows.Forms.ToolTip(Me.components)
        Me.BtnRepeat = New System.Windows.Forms.Button()
        Me.BtnRandom = New System.Windows.Forms.Button()
        Me.MacTrackVolume = New XComponent.SliderBar.MACTrackBar()
        CType(Me.PictureBoxLoad, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxL2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicVisR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicVisL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxL1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxR2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxR1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BtnBrowse
        '
        Me.BtnBrowse.BackColor = System.Drawing.Color.Transparent
        Me.BtnBrowse.FlatAppearance.BorderSize = 0
        Me.BtnBrowse.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.BtnBrowse.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.BtnBrowse.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnBrowse.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BtnBrowse.Image = Global.Bati_Trakya_radyolari.My.Resources.Resources.plus
        Me.BtnBrowse.Location = New System.Drawing.Point(9, 618)
        Me.BtnBrowse.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnBrowse.Name = "BtnBrowse"
        Me.BtnBrowse.Size = New System.Drawing.Size(36, 30)
        Me.BtnBrowse.TabIndex = 35
        Me.BtnBrowse.TabStop = False
        Me.ToolTipBallogmsg.SetToolTip(Me.BtnBrowse, "Add item")
        Me.BtnBrowse.UseVisualStyleBackColor = False
        '
        'TimProgress
        '
        '
        'OpenFileDialog
        '
        Me.OpenFileDialog.FileName = "OpenFileDialog"
        Me.OpenFileDialog.Multiselect = True
        '
        'LabelVolumeText
        '
        Me.LabelVolumeText.BackColor = System.Drawing.Color.Transparent
        Me.LabelVolumeText.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.LabelVolumeText.ForeColor = System.Drawing.Color.White
        Me.LabelVolumeText.Location = New System.Drawing.Point(328, 145)
        Me.LabelVolumeText.Name = "LabelVolumeText"
        Me.LabelVolumeText.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelVolumeText.Size = New System.Drawing.Size(32, 18)
        Me.LabelVolumeText.TabIndex = 67
        Me.LabelVolumeText.Text = "100 %"
        Me.LabelVolumeText.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ProgressBar
        '
        Me.ProgressBar.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ProgressBar.ForeColor = System.Drawing.Color.Green
        Me.ProgressBar.Location = New System.Drawing.Point(16, 182)
        Me.ProgressBar.Name = "ProgressBar"
        Me.ProgressBar.Size = New System.Drawing.Size(346, 10)
        Me.ProgressBar.TabIndex = 65
        '
        'TimVisual
        '
        '
        'LabelMeta
        '
        Me.LabelMeta.AutoSize = True
        Me.LabelMeta.BackColor = System.Drawing.Color.Transparent
        Me.LabelMeta.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.LabelMeta.ForeColor = System.Drawing.Color.White
        Me.LabelMeta.Location = New System.Drawing.Point(16, 23)
        Me.LabelMeta.Name = "LabelMeta"
        Me.LabelMeta.Size = New System.Drawing.Size(57, 16)
        Me.LabelMeta.TabIndex = 42
        Me.LabelMeta.Text = "Sample:"
        '
        'LabelTrackName
        '
        Me.LabelTrackName.BackColor = System.Drawing.Color.Transparent
        Me.LabelTrackName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.LabelTrackName.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.LabelTrackName.Location = New System.Drawing.Point(145, 231)
        Me.LabelTrackName.Name = "LabelTrackName"
        Me.LabelTrackName.Size = New System.Drawing.Size(177, 17)
        Me.LabelTrackName.TabIndex = 37
        Me.LabelTrackName.Text = "-"
        '
        'LabelTimelength
        '
        Me.LabelTimelength.BackColor = System.Drawing.Color.Transparent
        Me.LabelTimelength.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTimelength.ForeColor = System.Drawing.Color.LightSeaGreen
        Me.LabelTimelength.Location = New System.Drawing.Point(196, 112)
        Me.LabelTimelength.Margin = New System.Windows.Forms.Padding(0)
        Me.LabelTimelength.Name = "LabelTimelength"
        Me.LabelTimelength.Size = New System.Drawing.Size(170, 25)
        Me.LabelTimelength.TabIndex = 34
        Me.LabelTimelength.Text = "--:--"
        Me.LabelTimelength.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'LabelTimepos
        '
        Me.LabelTimepos.BackColor = System.Drawing.Color.Transparent
        Me.LabelTimepos.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTimepos.ForeColor = System.Drawing.Color.LightSeaGreen
        Me.LabelTimepos.Location = New System.Drawing.Point(15, 112)
        Me.LabelTimepos.Margin = New System.Windows.Forms.Padding(0)
        Me.LabelTimepos.Name = "LabelTimepos"
        Me.LabelTimepos.Size = New System.Drawing.Size(170, 25)
        Me.LabelTimepos.TabIndex = 32
        Me.LabelTimepos.Text = "--:--"
        Me.LabelTimepos.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'PanelMeta
        '
        Me.PanelMeta.BackColor = System.Drawing.Color.Transparent
        Me.PanelMeta.Location = New System.Drawing.Point(14, 25)
        Me.PanelMeta.Name = "PanelMeta"
        Me.PanelMeta.Size = New System.Drawing.Size(348, 14)
        Me.PanelMeta.TabIndex = 44
        '
        'ProgressL
        '
        Me.ProgressL.Location = New System.Drawing.Point(62, 77)
        Me.ProgressL.Maximum = 8192
        Me.ProgressL.Name = "ProgressL"
        Me.ProgressL.Size = New System.Drawing.Size(60, 10)
        Me.ProgressL.TabIndex = 73
        Me.ProgressL.Visible = False
        '
        'ProgressR
        '
        Me.ProgressR.Location = New System.Drawing.Point(213, 77)
        Me.ProgressR.Maximum = 8192
        Me.ProgressR.Name = "ProgressR"
        Me.ProgressR.Size = New System.Drawing.Size(60, 10)
        Me.ProgressR.TabIndex = 74
        Me.ProgressR.Visible = False
        '
        'ListViewFile
        '
        Me.ListViewFile.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ListViewFile.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ListViewFile.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(165, Byte))
        Me.ListViewFile.ForeColor = System.Drawing.Color.Black
        Me.ListViewFile.FullRowSelect = True
        Me.ListViewFile.HideSelection = False
        Me.ListViewFile.Location = New System.Drawing.Point(12, 260)
        Me.ListViewFile.MultiSelect = False
        Me.ListViewFile.Name = "ListViewFile"
        Me.ListViewFile.ShowGroups = False
        Me.ListViewFile.Size = New System.Drawing.Size(355, 353)
        Me.ListViewFile.TabIndex = 75
        Me.ListViewFile.TabStop = False
        Me.ListViewFile.TileSize = New System.Drawing.Size(338, 38)
        Me.ListViewFile.UseCompatibleStateImageBehavior = False
        Me.ListViewFile.View = System.Windows.Forms.View.Tile
        '
        'BtnLstChange
        '
        Me.BtnLstChange.BackColor = System.Drawing.Color.Transparent
        Me.BtnLstChange.FlatAppearance.BorderSize = 0
        Me.BtnLstChange.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.BtnLstChange.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.BtnLstChange.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLstChange.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BtnLstChange.Image = Global.Bati_Trakya_radyolari.My.Resources.Resources.radio
        Me.BtnLstChange.Location = New System.Drawing.Point(12, 225)
        Me.BtnLstChange.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnLstChange.Name = "BtnLstChange"
        Me.BtnLstChange.Size = New System.Drawing.Size(111, 23)
        Me.BtnLstChange.TabIndex = 77
        Me.BtnLstChange.TabStop = False
        Me.ToolTipBallogmsg.SetToolTip(Me.BtnLstChange, "Radio or Local list")
        Me.BtnLstChange.UseVisualStyleBackColor = False
        '
        'BackgroundWorker
        '
        '
        'PictureBoxLoad
        '
        Me.PictureBoxLoad.BackColor = System.Drawing.Color.Transparent
        Me.PictureBoxLoad.Image = CType(resources.GetObject("PictureBoxLoad.Image"), System.Drawing.Image)
        Me.PictureBoxLoad.Location = New System.Drawing.Point(167, 402)
        Me.PictureBoxLoad.Name = "PictureBoxLoad"
        Me.PictureBoxLoad.Size = New System.Drawing.Size(40, 40)
        Me.PictureBoxLoad.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxLoad.TabIndex = 78
        Me.PictureBoxLoad.TabStop = False
        Me.PictureBoxLoad.Visible = False
        '
        'ButtonNext
        '
        Me.ButtonNext.BackColor = System.Drawing.Color.Transparent
        Me.ButtonNext.FlatAppearance.BorderSize = 0
        Me.ButtonNext.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonNext.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonNext.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonNext.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ButtonNext.Image = Global.Bati_Trakya_radyolari.My.Resources.Resources.next1
        Me.ButtonNext.Location = New System.Drawing.Point(113, 142)
        Me.ButtonNext.Margin = New System.Windows.Forms.Padding(0)
        Me.ButtonNext.Name = "ButtonNext"
        Me.ButtonNext.Size = New System.Drawing.Size(25, 25)
        Me.ButtonNext.TabIndex = 69
        Me.ButtonNext.TabStop = False
        Me.ToolTipBallogmsg.SetToolTip(Me.ButtonNext, "Next track")
        Me.ButtonNext.UseVisualStyleBackColor = False
        '
        'ButtonPrev
        '
        Me.ButtonPrev.BackColor = System.Drawing.Color.Transparent
        Me.ButtonPrev.FlatAppearance.BorderSize = 0
        Me.ButtonPrev.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonPrev.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonPrev.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonPrev.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ButtonPrev.Image = Global.Bati_Trakya_radyolari.My.Resources.Resources.prev1
        Me.ButtonPrev.Location = New System.Drawing.Point(81, 142)
        Me.ButtonPrev.Margin = New System.Windows.Forms.Padding(0)
        Me.ButtonPrev.Name = "ButtonPrev"
        Me.ButtonPrev.Size = New System.Drawing.Size(25, 25)
        Me.ButtonPrev.TabIndex = 68
        Me.ButtonPrev.TabStop = False
        Me.ToolTipBallogmsg.SetToolTip(Me.ButtonPrev, "Previous track")
        Me.ButtonPrev.UseVisualStyleBackColor = False
        '
        'PictureBoxL2
        '
        Me.PictureBoxL2.BackgroundImage = CType(resources.GetObject("PictureBoxL2.BackgroundImage"), System.Drawing.Image)
        Me.PictureBoxL2.Location = New System.Drawing.Point(332, 50)
        Me.PictureBoxL2.Name = "PictureBoxL2"
        Me.PictureBoxL2.Size = New System.Drawing.Size(10, 62)
        Me.PictureBoxL2.TabIndex = 72
        Me.PictureBoxL2.TabStop = False
        '
        'ButtonPlayPause
        '
        Me.ButtonPlayPause.BackColor = System.Drawing.Color.Transparent
        Me.ButtonPlayPause.FlatAppearance.BorderSize = 0
        Me.ButtonPlayPause.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonPlayPause.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonPlayPause.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonPlayPause.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ButtonPlayPause.Image = Global.Bati_Trakya_radyolari.My.Resources.Resources.play
        Me.ButtonPlayPause.Location = New System.Drawing.Point(14, 139)
        Me.ButtonPlayPause.Margin = New System.Windows.Forms.Padding(0)
        Me.ButtonPlayPause.Name = "ButtonPlayPause"
        Me.ButtonPlayPause.Size = New System.Drawing.Size(29, 29)
        Me.ButtonPlayPause.TabIndex = 64
        Me.ButtonPlayPause.TabStop = False
        Me.ToolTipBallogmsg.SetToolTip(Me.ButtonPlayPause, "Play / Pause")
        Me.ButtonPlayPause.UseVisualStyleBackColor = False
        '
        'PicVisR
        '
        Me.PicVisR.BackColor = System.Drawing.Color.Black
        Me.PicVisR.Location = New System.Drawing.Point(183, 50)
        Me.PicVisR.Name = "PicVisR"
        Me.PicVisR.Size = New System.Drawing.Size(120, 62)
        Me.PicVisR.TabIndex = 70
        Me.PicVisR.TabStop = False
        '
        'ButtonStop
        '
        Me.ButtonStop.BackColor = System.Drawing.Color.Transparent
        Me.ButtonStop.FlatAppearance.BorderSize = 0
        Me.ButtonStop.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonStop.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonStop.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonStop.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ButtonStop.Image = Global.Bati_Trakya_radyolari.My.Resources.Resources.stop1
        Me.ButtonStop.Location = New System.Drawing.Point(50, 142)
        Me.ButtonStop.Margin = New System.Windows.Forms.Padding(0)
        Me.ButtonStop.Name = "ButtonStop"
        Me.ButtonStop.Size = New System.Drawing.Size(25, 25)
        Me.ButtonStop.TabIndex = 63
        Me.ButtonStop.TabStop = False
        Me.ToolTipBallogmsg.SetToolTip(Me.ButtonStop, "Stop")
        Me.ButtonStop.UseVisualStyleBackColor = False
        '
        'PicVisL
        '
        Me.PicVisL.BackColor = System.Drawing.Color.Black
        Me.PicVisL.Location = New System.Drawing.Point(32, 50)
        Me.PicVisL.Name = "PicVisL"
        Me.PicVisL.Size = New System.Drawing.Size(120, 62)
        Me.PicVisL.TabIndex = 70
        Me.PicVisL.TabStop = False
        '
        'BtnEqualizer
        '
        Me.BtnEqualizer.BackColor = System.Drawing.Color.Transparent
        Me.BtnEqualizer.FlatAppearance.BorderSize = 0
        Me.BtnEqualizer.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.BtnEqualizer.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.BtnEqualizer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnEqualizer.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BtnEqualizer.Image = Global.Bati_Trakya_radyolari.My.Resources.Resources.effect
        Me.BtnEqualizer.Location = New System.Drawing.Point(332, 227)
        Me.BtnEqualizer.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnEqualizer.Name = "BtnEqualizer"
        Me.BtnEqualizer.Size = New System.Drawing.Size(31, 21)
        Me.BtnEqualizer.TabIndex = 36
        Me.BtnEqualizer.TabStop = False
        Me.ToolTipBallogmsg.SetToolTip(Me.BtnEqualizer, "Equalizer")
        Me.BtnEqualizer.UseVisualStyleBackColor = False
        '
        'PictureBoxL1
        '
        Me.PictureBoxL1.BackgroundImage = CType(resources.GetObject("PictureBoxL1.BackgroundImage"), System.Drawing.Image)
        Me.PictureBoxL1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBoxL1.Location = New System.Drawing.Point(332, 50)
        Me.PictureBoxL1.Name = "PictureBoxL1"
        Me.PictureBoxL1.Size = New System.Drawing.Size(10, 62)
        Me.PictureBoxL1.TabIndex = 71
        Me.PictureBoxL1.TabStop = False
        '
        'PictureBoxR2
        '
        Me.PictureBoxR2.BackgroundImage = CType(resources.GetObject("PictureBoxR2.BackgroundImage"), System.Drawing.Image)
        Me.PictureBoxR2.Location = New System.Drawing.Point(348, 50)
        Me.PictureBoxR2.Name = "PictureBoxR2"
        Me.PictureBoxR2.Size = New System.Drawing.Size(10, 62)
        Me.PictureBoxR2.TabIndex = 72
        Me.PictureBoxR2.TabStop = False
        '
        'PictureBoxR1
        '
        Me.PictureBoxR1.BackgroundImage = CType(resources.GetObject("PictureBoxR1.BackgroundImage"), System.Drawing.Image)
        Me.PictureBoxR1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBoxR1.Location = New System.Drawing.Point(348, 50)
        Me.PictureBoxR1.Name = "PictureBoxR1"
        Me.PictureBoxR1.Size = New System.Drawing.Size(10, 62)
        Me.PictureBoxR1.TabIndex = 71
        Me.PictureBoxR1.TabStop = False
        '
        'LabelError
        '
        Me.LabelError.AutoSize = True
        Me.LabelError.BackColor = System.Drawing.Color.Transparent
        Me.LabelError.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.LabelError.ForeColor = System.Drawing.Color.White
        Me.LabelError.Location = New System.Drawing.Point(142, 414)
        Me.LabelError.Name = "LabelError"
        Me.LabelError.Size = New System.Drawing.Size(94, 16)
        Me.LabelError.TabIndex = 79
        Me.LabelError.Text = "Loading Error.."
        Me.LabelError.Visible = False
        '
        'BackgroundWorkerPlay
        '
        '
        'BtnMinus
        '
        Me.BtnMinus.BackColor = System.Drawing.Color.Transparent
        Me.BtnMinus.FlatAppearance.BorderSize = 0
        Me.BtnMinus.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.BtnMinus.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.BtnMinus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnMinus.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BtnMinus.Image = Global.Bati_Trakya_radyolari.My.Resources.Resources.minus
        Me.BtnMinus.Location = New System.Drawing.Point(44, 618)
        Me.BtnMinus.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnMinus.Name = "BtnMinus"
        Me.BtnMinus.Size = New System.Drawing.Size(34, 29)
        Me.BtnMinus.TabIndex = 80
        Me.BtnMinus.TabStop = False
        Me.ToolTipBallogmsg.SetToolTip(Me.BtnMinus, "Remove item")
        Me.BtnMinus.UseVisualStyleBackColor = False
        '
        'BtnRemove
        '
        Me.BtnRemove.AccessibleDescription = ""
        Me.BtnRemove.AccessibleName = ""
        Me.BtnRemove.BackColor = System.Drawing.Color.Transparent
        Me.BtnRemove.FlatAppearance.BorderSize = 0
        Me.BtnRemove.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.BtnRemove.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.BtnRemove.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnRemove.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BtnRemove.Image = Global.Bati_Trakya_radyolari.My.Resources.Resources.xx
        Me.BtnRemove.Location = New System.Drawing.Point(78, 618)
        Me.BtnRemove.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnRemove.Name = "BtnRemove"
        Me.BtnRemove.Size = New System.Drawing.Size(34, 29)
        Me.BtnRemove.TabIndex = 80
        Me.BtnRemove.TabStop = False
        Me.BtnRemove.Tag = ""
        Me.ToolTipBallogmsg.SetToolTip(Me.BtnRemove, "Clear List")
        Me.BtnRemove.UseVisualStyleBackColor = False
        '
        'BtnClose
        '
        Me.BtnClose.BackColor = System.Drawing.Color.Transparent
        Me.BtnClose.FlatAppearance.BorderSize = 0
        Me.BtnClose.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.BtnClose.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.BtnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnClose.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BtnClose.Image = Global.Bati_Trakya_radyolari.My.Resources.Resources.close
        Me.BtnClose.Location = New System.Drawing.Point(348, 0)
        Me.BtnClose.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(18, 18)
        Me.BtnClose.TabIndex = 80
        Me.BtnClose.UseVisualStyleBackColor = False
        '
        'BtnMinimize
        '
        Me.BtnMinimize.BackColor = System.Drawing.Color.Transparent
        Me.BtnMinimize.FlatAppearance.BorderSize = 0
        Me.BtnMinimize.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.BtnMinimize.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.BtnMinimize.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnMinimize.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BtnMinimize.Image = Global.Bati_Trakya_radyolari.My.Resources.Resources.mmize
        Me.BtnMinimize.Location = New System.Drawing.Point(327, 0)
        Me.BtnMinimize.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnMinimize.Name = "BtnMinimize"
        Me.BtnMinimize.Size = New System.Drawing.Size(18, 18)
        Me.BtnMinimize.TabIndex = 80
        Me.BtnMinimize.UseVisualStyleBackColor = False
        '
        'PanelMove
        '
        Me.PanelMove.BackColor = System.Drawing.Color.Transparent
        Me.PanelMove.Location = New System.Drawing.Point(9, 0)
        Me.PanelMove.Name = "PanelMove"
        Me.PanelMove.Size = New System.Drawing.Size(313, 20)
        Me.PanelMove.TabIndex = 81
        '
        'ToolTipBallogmsg
        '
        Me.ToolTipBallogmsg.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ToolTipBallogmsg.ForeColor = System.Drawing.Color.Black
        '
        'BtnRepeat
        '
        Me.BtnRepeat.AccessibleDescription = ""
        Me.BtnRepeat.AccessibleName = ""
        Me.BtnRepeat.BackColor = System.Drawing.Color.Transparent
        Me.BtnRepeat.FlatAppearance.BorderSize = 0
        Me.BtnRepeat.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.BtnRepeat.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.BtnRepeat.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnRepeat.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BtnRepeat.Image = Global.Bati_Trakya_radyolari.My.Resources.Resources.repeat
        Me.BtnRepeat.Location = New System.Drawing.Point(310, 623)
        Me.BtnRepeat.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnRepeat.Name = "BtnRepeat"
        Me.BtnRepeat.Size = New System.Drawing.Size(21, 21)
        Me.BtnRepeat.TabIndex = 82
        Me.BtnRepeat.TabStop = False
        Me.BtnRepeat.Tag = ""
        Me.ToolTipBallogmsg.SetToolTip(Me.BtnRepeat, "Repeat ON / OFF")
        Me.BtnRepeat.UseVisualStyleBackColor = False
        '
        'BtnRandom
        '
        Me.BtnRandom.AccessibleDescription = ""
        Me.BtnRandom.AccessibleName = ""
        Me.BtnRandom.BackColor = System.Drawing.Color.Transparent
        Me.BtnRandom.FlatAppearance.BorderSize = 0
        Me.BtnRandom.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.BtnRandom.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.BtnRandom.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnRandom.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BtnRandom.Image = Global.Bati_Trakya_radyolari.My.Resources.Resources.random
        Me.BtnRandom.Location = New System.Drawing.Point(335, 623)
        Me.BtnRandom.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnRandom.Name = "BtnRandom"
        Me.BtnRandom.Size = New System.Drawing.Size(21, 21)
        Me.BtnRandom.TabIndex = 82
        Me.BtnRandom.TabStop = False
        Me.BtnRandom.Tag = ""
        Me.ToolTipBallogmsg.SetToolTip(Me.BtnRandom, "Random ON / OFF")
        Me.BtnRandom.UseVisualStyleBackColor = False
        '
        'MacTrackVolume
        '
        Me.MacTrackVolume.BackColor = System.Drawing.Color.Transparent
        Me.MacTrackVolume.BorderColor = System.Drawing.Color.Empty
        Me.MacTrackVolume.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MacTrackVolume.ForeColor = System.Drawing.Color.Transparent
        Me.MacTrackVolume.IndentHeight = 0
        Me.MacTrackVolume.IndentWidth = 0
        Me.MacTrackVolume.LargeChange = 5
        Me.MacTrackVolume.Location = New System.Drawing.Point(172, 143)
        Me.MacTrackVolume.Margin = New System.Windows.Forms.Padding(0)
        Me.MacTrackVolume.Maximum = 100
        Me.MacTrackVolume.Minimum = 0
        Me.MacTrackVolume.Name = "MacTrackVolume"
        Me.MacTrackVolume.Size = New System.Drawing.Size(150, 22)
        Me.MacTrackVolume.TabIndex = 83
        Me.MacTrackVolume.TabStop = False
        Me.MacTrackVolume.TextTickStyle = System.Windows.Forms.TickStyle.None
        Me.MacTrackVolume.TickColor = System.Drawing.Color.Transparent
        Me.MacTrackVolume.TickHeight = 1
        Me.MacTrackVolume.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.ToolTipBallogmsg.SetToolTip(Me.MacTrackVolume, "Volume")
        Me.MacTrackVolume.TrackerColor = System.Drawing.Color.OrangeRed
        Me.MacTrackVolume.TrackerSize = New System.Drawing.Size(18, 18)
        Me.MacTrackVolume.TrackLineColor = System.Drawing.Color.White
        Me.MacTrackVolume.TrackLineHeight = 5
        Me.MacTrackVolume.TrackLineSelectedColor = System.Drawing.Color.DarkOrange
        Me.MacTrackVolume.Value = 100
        '
        'Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LimeGreen
        Me.BackgroundImage = Global.Bati_Trakya_radyolari.My.Resources.Resources.bgr
        Me.ClientSize = New System.Drawing.Size(364, 616)
        Me.Controls.Add(Me.MacTrackVolume)
        Me.Controls.Add(Me.BtnRandom)
        Me.Controls.Add(Me.BtnRepeat)
        Me.Controls.Add(Me.PanelMove)
        Me.Controls.Add(Me.BtnMinimize)
        Me.Controls.Add(Me.BtnClose)
        Me.Controls.Add(Me.BtnRemove)
        Me.Controls.Add(Me.BtnMinus)
        Me.Controls.Add(Me.BtnBrowse)
        Me.Controls.Add(Me.LabelError)
        Me.Controls.Add(Me.PictureBoxLoad)
        Me.Controls.Add(Me.BtnLstChange)
        Me.Controls.Add(Me.ProgressR)
        Me.Controls.Add(Me.ProgressL)
        Me.Controls.Add(Me.LabelVolumeText)
        Me.Controls.Add(Me.ButtonNext)
        Me.Controls.Add(Me.ButtonPrev)
        Me.Controls.Add(Me.PictureBoxL2)
        Me.Controls.Add(Me.ButtonPlayPause)
        Me.Controls.Add(Me.PicVisR)
        Me.Controls.Add(Me.ButtonStop)
        Me.Controls.Add(Me.PanelMeta)
        Me.Controls.Add(Me.PicVisL)
        Me.Controls.Add(Me.BtnEqualizer)
        Me.Controls.Add(Me.ProgressBar)
        Me.Controls.Add(Me.LabelTrackName)
        Me.Controls.Add(Me.LabelMeta)
        Me.Controls.Add(Me.PictureBoxL1)
        Me.Controls.Add(Me.PictureBoxR2)
        Me.Controls.Add(Me.PictureBoxR1)
        Me.Controls.Add(Me.LabelTimelength)
        Me.Controls.Add(Me.LabelTimepos)
        Me.Controls.Add(Me.ListViewFile)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(380, 655)
        Me.MinimumSize = New System.Drawing.Size(380, 655)
        Me.Name = "Main"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Batı Trakya Radyoları"
        Me.TransparencyKey = System.Drawing.Color.LimeGreen
        CType(Me.PictureBoxLoad, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxL2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicVisR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicVisL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxL1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxR2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxR1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents BtnBrowse As System.Windows.Forms.Button
    Friend WithEvents TimProgress As System.Windows.Forms.Timer
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents LabelVolumeText As System.Windows.Forms.Label
    Friend WithEvents ButtonNext As System.Windows.Forms.Button
    Friend WithEvents ButtonPrev As System.Windows.Forms.Button
    Friend WithEvents ButtonPlayPause As System.Windows.Forms.Button
    Friend WithEvents ButtonStop As System.Windows.Forms.Button
    Friend WithEvents ProgressBar As System.Windows.Forms.ProgressBar
    Friend WithEvents TimVisual As System.Windows.Forms.Timer
    Friend WithEvents PictureBoxL1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxR1 As System.Windows.Forms.PictureBox
    Friend WithEvents LabelMeta As System.Windows.Forms.Label
    Friend WithEvents LabelTrackName As System.Windows.Forms.Label
    Friend WithEvents LabelTimelength As System.Windows.Forms.Label
    Friend WithEvents LabelTimepos As System.Windows.Forms.Label
    Friend WithEvents BtnEqualizer As System.Windows.Forms.Button
    Friend WithEvents PicVisL As System.Windows.Forms.PictureBox
    Friend WithEvents PanelMeta As System.Windows.Forms.Panel
    Friend WithEvents PicVisR As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxL2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxR2 As System.Windows.Forms.PictureBox
    Friend WithEvents ProgressL As System.Windows.Forms.ProgressBar
    Friend WithEvents ProgressR As System.Windows.Forms.ProgressBar
    Friend WithEvents ListViewFile As System.Windows.Forms.ListView
    Friend WithEvents BtnLstChange As System.Windows.Forms.Button
    Friend WithEvents BackgroundWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents PictureBoxLoad As System.Windows.Forms.PictureBox
    Friend WithEvents LabelError As System.Windows.Forms.Label
    Friend WithEvents BackgroundWorkerPlay As System.ComponentModel.BackgroundWorker
    Friend WithEvents BtnMinus As System.Windows.Forms.Button
    Friend WithEvents BtnRemove As System.Windows.Forms.Button
    Friend WithEvents BtnClose As System.Windows.Forms.Button
    Friend WithEvents BtnMinimize As System.Windows.Forms.Button
    Friend WithEvents PanelMove As System.Windows.Forms.Panel
    Friend WithEvents ToolTipBallogmsg As System.Windows.Forms.ToolTip
    Friend WithEvents BtnRepeat As System.Windows.Forms.Button
    Friend WithEvents BtnRandom As System.Windows.Forms.Button
    Friend WithEvents MacTrackVolume As XComponent.SliderBar.MACTrackBar

End Class
