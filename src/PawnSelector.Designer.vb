<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PawnSelector
    Inherits System.Windows.Forms.Form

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

    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.grpBounds = New System.Windows.Forms.GroupBox()
        Me.lblMinX = New System.Windows.Forms.Label()
        Me.lblMaxX = New System.Windows.Forms.Label()
        Me.lblMinY = New System.Windows.Forms.Label()
        Me.lblMaxY = New System.Windows.Forms.Label()
        Me.grpMake = New System.Windows.Forms.GroupBox()
        Me.radGangZone = New System.Windows.Forms.RadioButton()
        Me.radWorldBounds = New System.Windows.Forms.RadioButton()
        Me.lblZoneColor = New System.Windows.Forms.Label()
        Me.btnZoneColor = New System.Windows.Forms.Button()
        Me.btnInsert = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.clrZone = New System.Windows.Forms.ColorDialog()
        Me.grpBounds.SuspendLayout()
        Me.grpMake.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpBounds
        '
        Me.grpBounds.Controls.Add(Me.lblMinX)
        Me.grpBounds.Controls.Add(Me.lblMaxX)
        Me.grpBounds.Controls.Add(Me.lblMinY)
        Me.grpBounds.Controls.Add(Me.lblMaxY)
        Me.grpBounds.Location = New System.Drawing.Point(12, 12)
        Me.grpBounds.Name = "grpBounds"
        Me.grpBounds.Size = New System.Drawing.Size(300, 66)
        Me.grpBounds.TabIndex = 0
        Me.grpBounds.TabStop = False
        Me.grpBounds.Text = "Zone Bounds"
        '
        'lblMinX
        '
        Me.lblMinX.AutoSize = True
        Me.lblMinX.Location = New System.Drawing.Point(6, 20)
        Me.lblMinX.Name = "lblMinX"
        Me.lblMinX.TabIndex = 0
        '
        'lblMaxX
        '
        Me.lblMaxX.AutoSize = True
        Me.lblMaxX.Location = New System.Drawing.Point(150, 20)
        Me.lblMaxX.Name = "lblMaxX"
        Me.lblMaxX.TabIndex = 1
        '
        'lblMinY
        '
        Me.lblMinY.AutoSize = True
        Me.lblMinY.Location = New System.Drawing.Point(6, 42)
        Me.lblMinY.Name = "lblMinY"
        Me.lblMinY.TabIndex = 2
        '
        'lblMaxY
        '
        Me.lblMaxY.AutoSize = True
        Me.lblMaxY.Location = New System.Drawing.Point(150, 42)
        Me.lblMaxY.Name = "lblMaxY"
        Me.lblMaxY.TabIndex = 3
        '
        'grpMake
        '
        Me.grpMake.Controls.Add(Me.radGangZone)
        Me.grpMake.Controls.Add(Me.radWorldBounds)
        Me.grpMake.Controls.Add(Me.lblZoneColor)
        Me.grpMake.Controls.Add(Me.btnZoneColor)
        Me.grpMake.Location = New System.Drawing.Point(12, 84)
        Me.grpMake.Name = "grpMake"
        Me.grpMake.Size = New System.Drawing.Size(300, 72)
        Me.grpMake.TabIndex = 1
        Me.grpMake.TabStop = False
        Me.grpMake.Text = "Make"
        '
        'radGangZone
        '
        Me.radGangZone.AutoSize = True
        Me.radGangZone.Checked = True
        Me.radGangZone.Location = New System.Drawing.Point(6, 19)
        Me.radGangZone.Name = "radGangZone"
        Me.radGangZone.TabIndex = 0
        Me.radGangZone.TabStop = True
        Me.radGangZone.Text = "Gang Zone"
        Me.radGangZone.UseVisualStyleBackColor = True
        '
        'radWorldBounds
        '
        Me.radWorldBounds.AutoSize = True
        Me.radWorldBounds.Location = New System.Drawing.Point(6, 44)
        Me.radWorldBounds.Name = "radWorldBounds"
        Me.radWorldBounds.TabIndex = 1
        Me.radWorldBounds.Text = "Player World Bounds"
        Me.radWorldBounds.UseVisualStyleBackColor = True
        '
        'lblZoneColor
        '
        Me.lblZoneColor.AutoSize = True
        Me.lblZoneColor.Location = New System.Drawing.Point(150, 21)
        Me.lblZoneColor.Name = "lblZoneColor"
        Me.lblZoneColor.TabIndex = 2
        Me.lblZoneColor.Text = "Zone Color:"
        '
        'btnZoneColor
        '
        Me.btnZoneColor.BackColor = System.Drawing.Color.Red
        Me.btnZoneColor.Location = New System.Drawing.Point(219, 16)
        Me.btnZoneColor.Name = "btnZoneColor"
        Me.btnZoneColor.Size = New System.Drawing.Size(75, 23)
        Me.btnZoneColor.TabIndex = 3
        Me.btnZoneColor.UseVisualStyleBackColor = False
        '
        'btnInsert
        '
        Me.btnInsert.Location = New System.Drawing.Point(156, 164)
        Me.btnInsert.Name = "btnInsert"
        Me.btnInsert.Size = New System.Drawing.Size(75, 23)
        Me.btnInsert.TabIndex = 2
        Me.btnInsert.Text = "&Insert"
        Me.btnInsert.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(237, 164)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'clrZone
        '
        Me.clrZone.Color = System.Drawing.Color.Red
        Me.clrZone.FullOpen = True
        '
        'PawnSelector
        '
        Me.AcceptButton = Me.btnInsert
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(324, 199)
        Me.Controls.Add(Me.grpBounds)
        Me.Controls.Add(Me.grpMake)
        Me.Controls.Add(Me.btnInsert)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PawnSelector"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Zone Selection"
        Me.grpBounds.ResumeLayout(False)
        Me.grpBounds.PerformLayout()
        Me.grpMake.ResumeLayout(False)
        Me.grpMake.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpBounds As System.Windows.Forms.GroupBox
    Friend WithEvents lblMinX As System.Windows.Forms.Label
    Friend WithEvents lblMaxX As System.Windows.Forms.Label
    Friend WithEvents lblMinY As System.Windows.Forms.Label
    Friend WithEvents lblMaxY As System.Windows.Forms.Label
    Friend WithEvents grpMake As System.Windows.Forms.GroupBox
    Friend WithEvents radGangZone As System.Windows.Forms.RadioButton
    Friend WithEvents radWorldBounds As System.Windows.Forms.RadioButton
    Friend WithEvents lblZoneColor As System.Windows.Forms.Label
    Friend WithEvents btnZoneColor As System.Windows.Forms.Button
    Friend WithEvents btnInsert As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents clrZone As System.Windows.Forms.ColorDialog
End Class
