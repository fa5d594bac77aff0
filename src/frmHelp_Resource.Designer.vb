<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHelp_Resource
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmHelp_Resource))
        Me.Label4 = New System.Windows.Forms.Label
        Me.helpWeapons = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.helpRaiding = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.helpResources = New System.Windows.Forms.TextBox
        Me.helpOverview = New System.Windows.Forms.TextBox
        Me.helpSurvivors = New System.Windows.Forms.TextBox
        Me.helpBuildings = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(8, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(59, 13)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Weapons"
        '
        'helpWeapons
        '
        Me.helpWeapons.Location = New System.Drawing.Point(8, 24)
        Me.helpWeapons.Multiline = True
        Me.helpWeapons.Name = "helpWeapons"
        Me.helpWeapons.ReadOnly = True
        Me.helpWeapons.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.helpWeapons.Size = New System.Drawing.Size(240, 224)
        Me.helpWeapons.TabIndex = 9
        Me.helpWeapons.Text = resources.GetString("helpWeapons.Text")
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(504, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(49, 13)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "Raiding"
        '
        'helpRaiding
        '
        Me.helpRaiding.Location = New System.Drawing.Point(504, 32)
        Me.helpRaiding.Multiline = True
        Me.helpRaiding.Name = "helpRaiding"
        Me.helpRaiding.ReadOnly = True
        Me.helpRaiding.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.helpRaiding.Size = New System.Drawing.Size(240, 160)
        Me.helpRaiding.TabIndex = 13
        Me.helpRaiding.Text = resources.GetString("helpRaiding.Text")
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(256, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 13)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "Weapons"
        '
        'helpResources
        '
        Me.helpResources.Location = New System.Drawing.Point(256, 32)
        Me.helpResources.Multiline = True
        Me.helpResources.Name = "helpResources"
        Me.helpResources.ReadOnly = True
        Me.helpResources.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.helpResources.Size = New System.Drawing.Size(240, 160)
        Me.helpResources.TabIndex = 11
        Me.helpResources.Text = resources.GetString("helpResources.Text")
        '
        'helpOverview
        '
        Me.helpOverview.Location = New System.Drawing.Point(752, 24)
        Me.helpOverview.Multiline = True
        Me.helpOverview.Name = "helpOverview"
        Me.helpOverview.ReadOnly = True
        Me.helpOverview.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.helpOverview.Size = New System.Drawing.Size(226, 172)
        Me.helpOverview.TabIndex = 15
        Me.helpOverview.Text = resources.GetString("helpOverview.Text")
        '
        'helpSurvivors
        '
        Me.helpSurvivors.Location = New System.Drawing.Point(504, 200)
        Me.helpSurvivors.Multiline = True
        Me.helpSurvivors.Name = "helpSurvivors"
        Me.helpSurvivors.ReadOnly = True
        Me.helpSurvivors.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.helpSurvivors.Size = New System.Drawing.Size(240, 160)
        Me.helpSurvivors.TabIndex = 16
        Me.helpSurvivors.Text = resources.GetString("helpSurvivors.Text")
        '
        'helpBuildings
        '
        Me.helpBuildings.Location = New System.Drawing.Point(248, 200)
        Me.helpBuildings.Multiline = True
        Me.helpBuildings.Name = "helpBuildings"
        Me.helpBuildings.ReadOnly = True
        Me.helpBuildings.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.helpBuildings.Size = New System.Drawing.Size(240, 160)
        Me.helpBuildings.TabIndex = 17
        Me.helpBuildings.Text = resources.GetString("helpBuildings.Text")
        '
        'frmHelp_Resource
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(989, 349)
        Me.Controls.Add(Me.helpBuildings)
        Me.Controls.Add(Me.helpSurvivors)
        Me.Controls.Add(Me.helpOverview)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.helpRaiding)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.helpResources)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.helpWeapons)
        Me.Name = "frmHelp_Resource"
        Me.Text = "frmHelp_Resource"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents helpWeapons As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents helpRaiding As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents helpResources As System.Windows.Forms.TextBox
    Friend WithEvents helpOverview As System.Windows.Forms.TextBox
    Friend WithEvents helpSurvivors As System.Windows.Forms.TextBox
    Friend WithEvents helpBuildings As System.Windows.Forms.TextBox
End Class
