<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHelp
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmHelp))
        Me.btn_Done = New System.Windows.Forms.Button
        Me.txt_Document = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.btn_Overview = New System.Windows.Forms.Button
        Me.btn_Weapons = New System.Windows.Forms.Button
        Me.btn_Raiding = New System.Windows.Forms.Button
        Me.btn_Survivors = New System.Windows.Forms.Button
        Me.btn_Buildings = New System.Windows.Forms.Button
        Me.btn_Resources = New System.Windows.Forms.Button
        Me.lbl_Site = New System.Windows.Forms.Label
        Me.lbl_VersionCheck = New System.Windows.Forms.Label
        Me.NewVersionTimer = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'btn_Done
        '
        Me.btn_Done.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.btn_Done.Location = New System.Drawing.Point(8, 408)
        Me.btn_Done.Name = "btn_Done"
        Me.btn_Done.Size = New System.Drawing.Size(608, 32)
        Me.btn_Done.TabIndex = 0
        Me.btn_Done.Text = "Begin normal game"
        Me.btn_Done.UseVisualStyleBackColor = True
        '
        'txt_Document
        '
        Me.txt_Document.Location = New System.Drawing.Point(8, 72)
        Me.txt_Document.Multiline = True
        Me.txt_Document.Name = "txt_Document"
        Me.txt_Document.ReadOnly = True
        Me.txt_Document.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_Document.Size = New System.Drawing.Size(608, 224)
        Me.txt_Document.TabIndex = 1
        Me.txt_Document.Text = "Zafehouse is a zombie survival horror simulator. It is up to you to find survivo" & _
            "rs, supplies and weapons, while defending against attacks from the growing zombi" & _
            "es hordes."
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(182, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Zafehouse help documentation"
        '
        'btn_Overview
        '
        Me.btn_Overview.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.btn_Overview.Location = New System.Drawing.Point(8, 304)
        Me.btn_Overview.Name = "btn_Overview"
        Me.btn_Overview.Size = New System.Drawing.Size(304, 32)
        Me.btn_Overview.TabIndex = 9
        Me.btn_Overview.Tag = "helpOverview"
        Me.btn_Overview.Text = "Overview"
        Me.btn_Overview.UseVisualStyleBackColor = True
        '
        'btn_Weapons
        '
        Me.btn_Weapons.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.btn_Weapons.Location = New System.Drawing.Point(320, 304)
        Me.btn_Weapons.Name = "btn_Weapons"
        Me.btn_Weapons.Size = New System.Drawing.Size(296, 32)
        Me.btn_Weapons.TabIndex = 10
        Me.btn_Weapons.Tag = "helpWeapons"
        Me.btn_Weapons.Text = "Weapons"
        Me.btn_Weapons.UseVisualStyleBackColor = True
        '
        'btn_Raiding
        '
        Me.btn_Raiding.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.btn_Raiding.Location = New System.Drawing.Point(320, 336)
        Me.btn_Raiding.Name = "btn_Raiding"
        Me.btn_Raiding.Size = New System.Drawing.Size(296, 32)
        Me.btn_Raiding.TabIndex = 11
        Me.btn_Raiding.Tag = "helpRaiding"
        Me.btn_Raiding.Text = "Raiding"
        Me.btn_Raiding.UseVisualStyleBackColor = True
        '
        'btn_Survivors
        '
        Me.btn_Survivors.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.btn_Survivors.Location = New System.Drawing.Point(8, 336)
        Me.btn_Survivors.Name = "btn_Survivors"
        Me.btn_Survivors.Size = New System.Drawing.Size(304, 32)
        Me.btn_Survivors.TabIndex = 12
        Me.btn_Survivors.Tag = "helpSurvivors"
        Me.btn_Survivors.Text = "Survivors"
        Me.btn_Survivors.UseVisualStyleBackColor = True
        '
        'btn_Buildings
        '
        Me.btn_Buildings.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.btn_Buildings.Location = New System.Drawing.Point(320, 368)
        Me.btn_Buildings.Name = "btn_Buildings"
        Me.btn_Buildings.Size = New System.Drawing.Size(296, 32)
        Me.btn_Buildings.TabIndex = 13
        Me.btn_Buildings.Tag = "helpBuildings"
        Me.btn_Buildings.Text = "Buildings"
        Me.btn_Buildings.UseVisualStyleBackColor = True
        '
        'btn_Resources
        '
        Me.btn_Resources.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.btn_Resources.Location = New System.Drawing.Point(8, 368)
        Me.btn_Resources.Name = "btn_Resources"
        Me.btn_Resources.Size = New System.Drawing.Size(304, 32)
        Me.btn_Resources.TabIndex = 14
        Me.btn_Resources.Tag = "helpSurvivors"
        Me.btn_Resources.Text = "Resources"
        Me.btn_Resources.UseVisualStyleBackColor = True
        '
        'lbl_Site
        '
        Me.lbl_Site.BackColor = System.Drawing.Color.Maroon
        Me.lbl_Site.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Site.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbl_Site.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbl_Site.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.lbl_Site.Location = New System.Drawing.Point(8, 24)
        Me.lbl_Site.Name = "lbl_Site"
        Me.lbl_Site.Size = New System.Drawing.Size(608, 16)
        Me.lbl_Site.TabIndex = 15
        Me.lbl_Site.Text = "http://www.survivalgame.example"
        Me.lbl_Site.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_VersionCheck
        '
        Me.lbl_VersionCheck.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_VersionCheck.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_VersionCheck.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbl_VersionCheck.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_VersionCheck.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.lbl_VersionCheck.Location = New System.Drawing.Point(8, 48)
        Me.lbl_VersionCheck.Name = "lbl_VersionCheck"
        Me.lbl_VersionCheck.Size = New System.Drawing.Size(608, 16)
        Me.lbl_VersionCheck.TabIndex = 16
        Me.lbl_VersionCheck.Text = "Checking for new version..."
        Me.lbl_VersionCheck.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'NewVersionTimer
        '
        Me.NewVersionTimer.Enabled = True
        Me.NewVersionTimer.Interval = 1
        '
        'frmHelp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(624, 450)
        Me.Controls.Add(Me.lbl_VersionCheck)
        Me.Controls.Add(Me.lbl_Site)
        Me.Controls.Add(Me.btn_Resources)
        Me.Controls.Add(Me.btn_Buildings)
        Me.Controls.Add(Me.btn_Survivors)
        Me.Controls.Add(Me.btn_Raiding)
        Me.Controls.Add(Me.btn_Weapons)
        Me.Controls.Add(Me.btn_Overview)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txt_Document)
        Me.Controls.Add(Me.btn_Done)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmHelp"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Help"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btn_Done As System.Windows.Forms.Button
    Friend WithEvents txt_Document As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btn_Overview As System.Windows.Forms.Button
    Friend WithEvents btn_Weapons As System.Windows.Forms.Button
    Friend WithEvents btn_Raiding As System.Windows.Forms.Button
    Friend WithEvents btn_Survivors As System.Windows.Forms.Button
    Friend WithEvents btn_Buildings As System.Windows.Forms.Button
    Friend WithEvents btn_Resources As System.Windows.Forms.Button
    Friend WithEvents lbl_Site As System.Windows.Forms.Label
    Friend WithEvents lbl_VersionCheck As System.Windows.Forms.Label
    Friend WithEvents NewVersionTimer As System.Windows.Forms.Timer
End Class
