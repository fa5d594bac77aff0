<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEncounter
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
        Me.tb_Log = New System.Windows.Forms.TextBox
        Me.btn_NextRound = New System.Windows.Forms.Button
        Me.btn_Done = New System.Windows.Forms.Button
        Me.NextRoundTick = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'tb_Log
        '
        Me.tb_Log.Location = New System.Drawing.Point(8, 8)
        Me.tb_Log.Multiline = True
        Me.tb_Log.Name = "tb_Log"
        Me.tb_Log.ReadOnly = True
        Me.tb_Log.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tb_Log.Size = New System.Drawing.Size(496, 264)
        Me.tb_Log.TabIndex = 0
        '
        'btn_NextRound
        '
        Me.btn_NextRound.Location = New System.Drawing.Point(8, 280)
        Me.btn_NextRound.Name = "btn_NextRound"
        Me.btn_NextRound.Size = New System.Drawing.Size(179, 23)
        Me.btn_NextRound.TabIndex = 1
        Me.btn_NextRound.Text = "Resolve encounter"
        Me.btn_NextRound.UseVisualStyleBackColor = True
        '
        'btn_Done
        '
        Me.btn_Done.Enabled = False
        Me.btn_Done.Location = New System.Drawing.Point(328, 280)
        Me.btn_Done.Name = "btn_Done"
        Me.btn_Done.Size = New System.Drawing.Size(179, 23)
        Me.btn_Done.TabIndex = 2
        Me.btn_Done.Text = "Done"
        Me.btn_Done.UseVisualStyleBackColor = True
        '
        'NextRoundTick
        '
        Me.NextRoundTick.Interval = 700
        '
        'frmEncounter
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(514, 307)
        Me.ControlBox = False
        Me.Controls.Add(Me.btn_Done)
        Me.Controls.Add(Me.btn_NextRound)
        Me.Controls.Add(Me.tb_Log)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmEncounter"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Encounter"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tb_Log As System.Windows.Forms.TextBox
    Friend WithEvents btn_NextRound As System.Windows.Forms.Button
    Friend WithEvents btn_Done As System.Windows.Forms.Button
    Friend WithEvents NextRoundTick As System.Windows.Forms.Timer
End Class
