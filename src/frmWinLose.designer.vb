<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWinLose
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
        Me.tb_Story = New System.Windows.Forms.TextBox
        Me.btn_Quit = New System.Windows.Forms.Button
        Me.btn_NewGame = New System.Windows.Forms.Button
        Me.lbl_SurvivorsRescued = New System.Windows.Forms.Label
        Me.lbl_BuildingsHeld = New System.Windows.Forms.Label
        Me.lbl_SurvivorHours = New System.Windows.Forms.Label
        Me.lbl_ZombiesKilled = New System.Windows.Forms.Label
        Me.lbl_SurvivorsLost = New System.Windows.Forms.Label
        Me.lbl_SurvivorsInfected = New System.Windows.Forms.Label
        Me.lbl_Score = New System.Windows.Forms.Label
        Me.lbl_WinBonus = New System.Windows.Forms.Label
        Me.lbl_Turned = New System.Windows.Forms.Label
        Me.btn_UploadScore = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'tb_Story
        '
        Me.tb_Story.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tb_Story.Location = New System.Drawing.Point(8, 8)
        Me.tb_Story.Multiline = True
        Me.tb_Story.Name = "tb_Story"
        Me.tb_Story.ReadOnly = True
        Me.tb_Story.Size = New System.Drawing.Size(400, 80)
        Me.tb_Story.TabIndex = 0
        '
        'btn_Quit
        '
        Me.btn_Quit.Location = New System.Drawing.Point(277, 232)
        Me.btn_Quit.Name = "btn_Quit"
        Me.btn_Quit.Size = New System.Drawing.Size(131, 32)
        Me.btn_Quit.TabIndex = 1
        Me.btn_Quit.Text = "Quit"
        Me.btn_Quit.UseVisualStyleBackColor = True
        '
        'btn_NewGame
        '
        Me.btn_NewGame.Location = New System.Drawing.Point(8, 232)
        Me.btn_NewGame.Name = "btn_NewGame"
        Me.btn_NewGame.Size = New System.Drawing.Size(126, 32)
        Me.btn_NewGame.TabIndex = 2
        Me.btn_NewGame.Text = "New game"
        Me.btn_NewGame.UseVisualStyleBackColor = True
        '
        'lbl_SurvivorsRescued
        '
        Me.lbl_SurvivorsRescued.AutoSize = True
        Me.lbl_SurvivorsRescued.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_SurvivorsRescued.Location = New System.Drawing.Point(8, 96)
        Me.lbl_SurvivorsRescued.Name = "lbl_SurvivorsRescued"
        Me.lbl_SurvivorsRescued.Size = New System.Drawing.Size(44, 13)
        Me.lbl_SurvivorsRescued.TabIndex = 3
        Me.lbl_SurvivorsRescued.Text = "Label1"
        '
        'lbl_BuildingsHeld
        '
        Me.lbl_BuildingsHeld.AutoSize = True
        Me.lbl_BuildingsHeld.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_BuildingsHeld.Location = New System.Drawing.Point(8, 112)
        Me.lbl_BuildingsHeld.Name = "lbl_BuildingsHeld"
        Me.lbl_BuildingsHeld.Size = New System.Drawing.Size(44, 13)
        Me.lbl_BuildingsHeld.TabIndex = 4
        Me.lbl_BuildingsHeld.Text = "Label1"
        '
        'lbl_SurvivorHours
        '
        Me.lbl_SurvivorHours.AutoSize = True
        Me.lbl_SurvivorHours.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_SurvivorHours.Location = New System.Drawing.Point(8, 128)
        Me.lbl_SurvivorHours.Name = "lbl_SurvivorHours"
        Me.lbl_SurvivorHours.Size = New System.Drawing.Size(44, 13)
        Me.lbl_SurvivorHours.TabIndex = 5
        Me.lbl_SurvivorHours.Text = "Label1"
        '
        'lbl_ZombiesKilled
        '
        Me.lbl_ZombiesKilled.AutoSize = True
        Me.lbl_ZombiesKilled.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ZombiesKilled.Location = New System.Drawing.Point(8, 144)
        Me.lbl_ZombiesKilled.Name = "lbl_ZombiesKilled"
        Me.lbl_ZombiesKilled.Size = New System.Drawing.Size(44, 13)
        Me.lbl_ZombiesKilled.TabIndex = 6
        Me.lbl_ZombiesKilled.Text = "Label1"
        '
        'lbl_SurvivorsLost
        '
        Me.lbl_SurvivorsLost.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_SurvivorsLost.Location = New System.Drawing.Point(256, 96)
        Me.lbl_SurvivorsLost.Name = "lbl_SurvivorsLost"
        Me.lbl_SurvivorsLost.Size = New System.Drawing.Size(150, 16)
        Me.lbl_SurvivorsLost.TabIndex = 7
        Me.lbl_SurvivorsLost.Text = "Label1"
        Me.lbl_SurvivorsLost.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbl_SurvivorsInfected
        '
        Me.lbl_SurvivorsInfected.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_SurvivorsInfected.Location = New System.Drawing.Point(256, 112)
        Me.lbl_SurvivorsInfected.Name = "lbl_SurvivorsInfected"
        Me.lbl_SurvivorsInfected.Size = New System.Drawing.Size(150, 16)
        Me.lbl_SurvivorsInfected.TabIndex = 8
        Me.lbl_SurvivorsInfected.Text = "Label1"
        Me.lbl_SurvivorsInfected.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbl_Score
        '
        Me.lbl_Score.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Score.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Score.Location = New System.Drawing.Point(8, 184)
        Me.lbl_Score.Name = "lbl_Score"
        Me.lbl_Score.Size = New System.Drawing.Size(400, 40)
        Me.lbl_Score.TabIndex = 9
        Me.lbl_Score.Text = "Label1"
        Me.lbl_Score.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_WinBonus
        '
        Me.lbl_WinBonus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_WinBonus.Location = New System.Drawing.Point(8, 160)
        Me.lbl_WinBonus.Name = "lbl_WinBonus"
        Me.lbl_WinBonus.Size = New System.Drawing.Size(150, 16)
        Me.lbl_WinBonus.TabIndex = 10
        '
        'lbl_Turned
        '
        Me.lbl_Turned.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Turned.Location = New System.Drawing.Point(256, 128)
        Me.lbl_Turned.Name = "lbl_Turned"
        Me.lbl_Turned.Size = New System.Drawing.Size(150, 16)
        Me.lbl_Turned.TabIndex = 11
        Me.lbl_Turned.Text = "Label1"
        Me.lbl_Turned.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btn_UploadScore
        '
        Me.btn_UploadScore.Location = New System.Drawing.Point(142, 232)
        Me.btn_UploadScore.Name = "btn_UploadScore"
        Me.btn_UploadScore.Size = New System.Drawing.Size(129, 32)
        Me.btn_UploadScore.TabIndex = 12
        Me.btn_UploadScore.Text = "Upload score"
        Me.btn_UploadScore.UseVisualStyleBackColor = True
        '
        'frmWinLose
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(417, 273)
        Me.Controls.Add(Me.btn_UploadScore)
        Me.Controls.Add(Me.lbl_Turned)
        Me.Controls.Add(Me.lbl_WinBonus)
        Me.Controls.Add(Me.lbl_Score)
        Me.Controls.Add(Me.lbl_SurvivorsInfected)
        Me.Controls.Add(Me.lbl_SurvivorsLost)
        Me.Controls.Add(Me.lbl_ZombiesKilled)
        Me.Controls.Add(Me.lbl_SurvivorHours)
        Me.Controls.Add(Me.lbl_BuildingsHeld)
        Me.Controls.Add(Me.lbl_SurvivorsRescued)
        Me.Controls.Add(Me.btn_NewGame)
        Me.Controls.Add(Me.btn_Quit)
        Me.Controls.Add(Me.tb_Story)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmWinLose"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tb_Story As System.Windows.Forms.TextBox
    Friend WithEvents btn_Quit As System.Windows.Forms.Button
    Friend WithEvents btn_NewGame As System.Windows.Forms.Button
    Friend WithEvents lbl_SurvivorsRescued As System.Windows.Forms.Label
    Friend WithEvents lbl_BuildingsHeld As System.Windows.Forms.Label
    Friend WithEvents lbl_SurvivorHours As System.Windows.Forms.Label
    Friend WithEvents lbl_ZombiesKilled As System.Windows.Forms.Label
    Friend WithEvents lbl_SurvivorsLost As System.Windows.Forms.Label
    Friend WithEvents lbl_SurvivorsInfected As System.Windows.Forms.Label
    Friend WithEvents lbl_Score As System.Windows.Forms.Label
    Friend WithEvents lbl_WinBonus As System.Windows.Forms.Label
    Friend WithEvents lbl_Turned As System.Windows.Forms.Label
    Friend WithEvents btn_UploadScore As System.Windows.Forms.Button
End Class
