<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InputDialog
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(InputDialog))
        Me.TextURL = New System.Windows.Forms.TextBox()
        Me.TextName = New System.Windows.Forms.TextBox()
        Me.BtndylgOK = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BtndylgCansel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'TextURL
        '
        Me.TextURL.AcceptsTab = True
        Me.TextURL.Location = New System.Drawing.Point(12, 26)
        Me.TextURL.Name = "TextURL"
        Me.TextURL.Size = New System.Drawing.Size(266, 20)
        Me.TextURL.TabIndex = 1
        '
        'TextName
        '
        Me.TextName.AcceptsTab = True
        Me.TextName.Location = New System.Drawing.Point(12, 69)
        Me.TextName.Name = "TextName"
        Me.TextName.Size = New System.Drawing.Size(266, 20)
        Me.TextName.TabIndex = 2
        '
        'BtndylgOK
        '
        Me.BtndylgOK.Location = New System.Drawing.Point(203, 100)
        Me.BtndylgOK.Name = "BtndylgOK"
        Me.BtndylgOK.Size = New System.Drawing.Size(75, 23)
        Me.BtndylgOK.TabIndex = 1
        Me.BtndylgOK.Text = "OK"
        Me.BtndylgOK.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(9, 53)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(38, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Name:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(82, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Streaming URL:"
        '
        'BtndylgCansel
        '
        Me.BtndylgCansel.Location = New System.Drawing.Point(109, 100)
        Me.BtndylgCansel.Name = "BtndylgCansel"
        Me.BtndylgCansel.Size = New System.Drawing.Size(75, 23)
        Me.BtndylgCansel.TabIndex = 3
        Me.BtndylgCansel.Text = "Cancel"
        Me.BtndylgCansel.UseVisualStyleBackColor = True
        '
        'InputDialog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(295, 136)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.BtndylgCansel)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TextName)
        Me.Controls.Add(Me.BtndylgOK)
        Me.Controls.Add(Me.TextURL)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "InputDialog"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Add link"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents TextURL As Windows.Forms.TextBox
    Friend WithEvents TextName As Windows.Forms.TextBox
    Friend WithEvents BtndylgOK As Windows.Forms.Button
    Friend WithEvents Label2 As Windows.Forms.Label
    Friend WithEvents Label1 As Windows.Forms.Label
    Friend WithEvents BtndylgCansel As Windows.Forms.Button
End Class
