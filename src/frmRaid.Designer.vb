<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRaid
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRaid))
        Me.btn_Survivors = New System.Windows.Forms.Button
        Me.btn_Ammo = New System.Windows.Forms.Button
        Me.btn_Water = New System.Windows.Forms.Button
        Me.cb_RaidHour = New System.Windows.Forms.CheckBox
        Me.btn_Accept = New System.Windows.Forms.Button
        Me.btn_Reset = New System.Windows.Forms.Button
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.ButtonCheck = New System.Windows.Forms.Timer(Me.components)
        Me.btn_Weapons = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'btn_Survivors
        '
        Me.btn_Survivors.Location = New System.Drawing.Point(8, 8)
        Me.btn_Survivors.Name = "btn_Survivors"
        Me.btn_Survivors.Size = New System.Drawing.Size(224, 32)
        Me.btn_Survivors.TabIndex = 0
        Me.btn_Survivors.Tag = "btn"
        Me.btn_Survivors.Text = "Survivors"
        Me.btn_Survivors.UseVisualStyleBackColor = True
        '
        'btn_Ammo
        '
        Me.btn_Ammo.Location = New System.Drawing.Point(8, 72)
        Me.btn_Ammo.Name = "btn_Ammo"
        Me.btn_Ammo.Size = New System.Drawing.Size(224, 32)
        Me.btn_Ammo.TabIndex = 1
        Me.btn_Ammo.Tag = "btn"
        Me.btn_Ammo.Text = "Ammunition and supplies"
        Me.btn_Ammo.UseVisualStyleBackColor = True
        '
        'btn_Water
        '
        Me.btn_Water.Location = New System.Drawing.Point(8, 104)
        Me.btn_Water.Name = "btn_Water"
        Me.btn_Water.Size = New System.Drawing.Size(224, 32)
        Me.btn_Water.TabIndex = 2
        Me.btn_Water.Tag = "btn"
        Me.btn_Water.Text = "Water and medicine"
        Me.btn_Water.UseVisualStyleBackColor = True
        '
        'cb_RaidHour
        '
        Me.cb_RaidHour.AutoSize = True
        Me.cb_RaidHour.Checked = True
        Me.cb_RaidHour.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cb_RaidHour.Location = New System.Drawing.Point(8, 144)
        Me.cb_RaidHour.Name = "cb_RaidHour"
        Me.cb_RaidHour.Size = New System.Drawing.Size(217, 17)
        Me.cb_RaidHour.TabIndex = 5
        Me.cb_RaidHour.Text = "Raid with these preferences every hour"
        Me.cb_RaidHour.UseVisualStyleBackColor = True
        Me.cb_RaidHour.Visible = False
        '
        'btn_Accept
        '
        Me.btn_Accept.Enabled = False
        Me.btn_Accept.Location = New System.Drawing.Point(128, 168)
        Me.btn_Accept.Name = "btn_Accept"
        Me.btn_Accept.Size = New System.Drawing.Size(104, 32)
        Me.btn_Accept.TabIndex = 6
        Me.btn_Accept.Text = "Accept"
        Me.btn_Accept.UseVisualStyleBackColor = True
        '
        'btn_Reset
        '
        Me.btn_Reset.Location = New System.Drawing.Point(8, 168)
        Me.btn_Reset.Name = "btn_Reset"
        Me.btn_Reset.Size = New System.Drawing.Size(104, 32)
        Me.btn_Reset.TabIndex = 7
        Me.btn_Reset.Text = "Reset"
        Me.btn_Reset.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(240, 8)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(216, 192)
        Me.TextBox1.TabIndex = 9
        Me.TextBox1.Text = resources.GetString("TextBox1.Text")
        '
        'ButtonCheck
        '
        Me.ButtonCheck.Enabled = True
        '
        'btn_Weapons
        '
        Me.btn_Weapons.Location = New System.Drawing.Point(8, 40)
        Me.btn_Weapons.Name = "btn_Weapons"
        Me.btn_Weapons.Size = New System.Drawing.Size(224, 32)
        Me.btn_Weapons.TabIndex = 10
        Me.btn_Weapons.Tag = "btn"
        Me.btn_Weapons.Text = "Weapons"
        Me.btn_Weapons.UseVisualStyleBackColor = True
        '
        'frmRaid
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(465, 210)
        Me.ControlBox = False
        Me.Controls.Add(Me.btn_Weapons)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.btn_Reset)
        Me.Controls.Add(Me.btn_Accept)
        Me.Controls.Add(Me.cb_RaidHour)
        Me.Controls.Add(Me.btn_Water)
        Me.Controls.Add(Me.btn_Ammo)
        Me.Controls.Add(Me.btn_Survivors)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmRaid"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Raiding"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btn_Survivors As System.Windows.Forms.Button
    Friend WithEvents btn_Ammo As System.Windows.Forms.Button
    Friend WithEvents btn_Water As System.Windows.Forms.Button
    Friend WithEvents cb_RaidHour As System.Windows.Forms.CheckBox
    Friend WithEvents btn_Accept As System.Windows.Forms.Button
    Friend WithEvents btn_Reset As System.Windows.Forms.Button
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonCheck As System.Windows.Forms.Timer
    Friend WithEvents btn_Weapons As System.Windows.Forms.Button

End Class
