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
        Me.btn_Zero = New System.Windows.Forms.Button
        Me.Btn_One = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.Button6 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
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
        'btn_Zero
        '
        Me.btn_Zero.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.btn_Zero.Location = New System.Drawing.Point(8, 304)
        Me.btn_Zero.Name = "btn_Zero"
        Me.btn_Zero.Size = New System.Drawing.Size(304, 32)
        Me.btn_Zero.TabIndex = 9
        Me.btn_Zero.Tag = "helpOverview"
        Me.btn_Zero.Text = "Overview"
        Me.btn_Zero.UseVisualStyleBackColor = True
        '
        'Btn_One
        '
        Me.Btn_One.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Btn_One.Location = New System.Drawing.Point(320, 304)
        Me.Btn_One.Name = "Btn_One"
        Me.Btn_One.Size = New System.Drawing.Size(296, 32)
        Me.Btn_One.TabIndex = 10
        Me.Btn_One.Tag = "helpWeapons"
        Me.Btn_One.Text = "Weapons"
        Me.Btn_One.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Button4.Location = New System.Drawing.Point(320, 336)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(296, 32)
        Me.Button4.TabIndex = 11
        Me.Button4.Tag = "helpRaiding"
        Me.Button4.Text = "Raiding"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Button5.Location = New System.Drawing.Point(8, 336)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(304, 32)
        Me.Button5.TabIndex = 12
        Me.Button5.Tag = "helpSurvivors"
        Me.Button5.Text = "Survivors"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Button6.Location = New System.Drawing.Point(320, 368)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(296, 32)
        Me.Button6.TabIndex = 13
        Me.Button6.Tag = "helpBuildings"
        Me.Button6.Text = "Buildings"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Button1.Location = New System.Drawing.Point(8, 368)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(304, 32)
        Me.Button1.TabIndex = 14
        Me.Button1.Tag = "helpSurvivors"
        Me.Button1.Text = "Resources"
        Me.Button1.UseVisualStyleBackColor = True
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
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Btn_One)
        Me.Controls.Add(Me.btn_Zero)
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
    Friend WithEvents btn_Zero As System.Windows.Forms.Button
    Friend WithEvents Btn_One As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents lbl_Site As System.Windows.Forms.Label
    Friend WithEvents lbl_VersionCheck As System.Windows.Forms.Label
    Friend WithEvents NewVersionTimer As System.Windows.Forms.Timer
End Class
