<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEvents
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
        Me.btn_PlayEncounter = New System.Windows.Forms.Button
        Me.lb_Encounters = New System.Windows.Forms.ListBox
        Me.btn_Done = New System.Windows.Forms.Button
        Me.tb_Results = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'btn_PlayEncounter
        '
        Me.btn_PlayEncounter.Location = New System.Drawing.Point(368, 192)
        Me.btn_PlayEncounter.Name = "btn_PlayEncounter"
        Me.btn_PlayEncounter.Size = New System.Drawing.Size(240, 24)
        Me.btn_PlayEncounter.TabIndex = 1
        Me.btn_PlayEncounter.Text = "Play encounter"
        Me.btn_PlayEncounter.UseVisualStyleBackColor = True
        '
        'lb_Encounters
        '
        Me.lb_Encounters.FormattingEnabled = True
        Me.lb_Encounters.Location = New System.Drawing.Point(8, 24)
        Me.lb_Encounters.Name = "lb_Encounters"
        Me.lb_Encounters.Size = New System.Drawing.Size(600, 160)
        Me.lb_Encounters.TabIndex = 2
        '
        'btn_Done
        '
        Me.btn_Done.Enabled = False
        Me.btn_Done.Location = New System.Drawing.Point(368, 400)
        Me.btn_Done.Name = "btn_Done"
        Me.btn_Done.Size = New System.Drawing.Size(240, 24)
        Me.btn_Done.TabIndex = 3
        Me.btn_Done.Text = "Done"
        Me.btn_Done.UseVisualStyleBackColor = True
        '
        'tb_Results
        '
        Me.tb_Results.BackColor = System.Drawing.Color.White
        Me.tb_Results.Location = New System.Drawing.Point(8, 232)
        Me.tb_Results.Multiline = True
        Me.tb_Results.Name = "tb_Results"
        Me.tb_Results.ReadOnly = True
        Me.tb_Results.Size = New System.Drawing.Size(600, 160)
        Me.tb_Results.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(118, 13)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Unresolved encounters"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 216)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(105, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Encounter outcomes"
        '
        'frmEvents
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(616, 432)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.tb_Results)
        Me.Controls.Add(Me.btn_Done)
        Me.Controls.Add(Me.lb_Encounters)
        Me.Controls.Add(Me.btn_PlayEncounter)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmEvents"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Events of the hour"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btn_PlayEncounter As System.Windows.Forms.Button
    Friend WithEvents lb_Encounters As System.Windows.Forms.ListBox
    Friend WithEvents btn_Done As System.Windows.Forms.Button
    Friend WithEvents tb_Results As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
