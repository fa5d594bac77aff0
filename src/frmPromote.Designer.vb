<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPromote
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
        Me.lbl_Survivor = New System.Windows.Forms.Label
        Me.btn_Lucky = New System.Windows.Forms.Button
        Me.btn_SharpEye = New System.Windows.Forms.Button
        Me.btn_Home = New System.Windows.Forms.Button
        Me.btn_Grizzled = New System.Windows.Forms.Button
        Me.btn_Conserve = New System.Windows.Forms.Button
        Me.btn_SteadyHand = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lbl_Survivor
        '
        Me.lbl_Survivor.Location = New System.Drawing.Point(8, 8)
        Me.lbl_Survivor.Name = "lbl_Survivor"
        Me.lbl_Survivor.Size = New System.Drawing.Size(336, 16)
        Me.lbl_Survivor.TabIndex = 0
        '
        'btn_Lucky
        '
        Me.btn_Lucky.Location = New System.Drawing.Point(8, 32)
        Me.btn_Lucky.Name = "btn_Lucky"
        Me.btn_Lucky.Size = New System.Drawing.Size(336, 28)
        Me.btn_Lucky.TabIndex = 1
        Me.btn_Lucky.Text = "Lucky: survives one more wound"
        Me.btn_Lucky.UseVisualStyleBackColor = True
        '
        'btn_SharpEye
        '
        Me.btn_SharpEye.Location = New System.Drawing.Point(8, 64)
        Me.btn_SharpEye.Name = "btn_SharpEye"
        Me.btn_SharpEye.Size = New System.Drawing.Size(336, 28)
        Me.btn_SharpEye.TabIndex = 2
        Me.btn_SharpEye.Text = "Sharp eye: +2 to the raid's chance of a find"
        Me.btn_SharpEye.UseVisualStyleBackColor = True
        '
        'btn_Home
        '
        Me.btn_Home.Location = New System.Drawing.Point(8, 96)
        Me.btn_Home.Name = "btn_Home"
        Me.btn_Home.Size = New System.Drawing.Size(336, 28)
        Me.btn_Home.TabIndex = 3
        Me.btn_Home.Text = "Home defender: picks off a zombie before a building defence"
        Me.btn_Home.UseVisualStyleBackColor = True
        '
        'btn_Grizzled
        '
        Me.btn_Grizzled.Location = New System.Drawing.Point(8, 128)
        Me.btn_Grizzled.Name = "btn_Grizzled"
        Me.btn_Grizzled.Size = New System.Drawing.Size(336, 28)
        Me.btn_Grizzled.TabIndex = 4
        Me.btn_Grizzled.Text = "Grizzled: harder for zombies to bite"
        Me.btn_Grizzled.UseVisualStyleBackColor = True
        '
        'btn_Conserve
        '
        Me.btn_Conserve.Location = New System.Drawing.Point(8, 160)
        Me.btn_Conserve.Name = "btn_Conserve"
        Me.btn_Conserve.Size = New System.Drawing.Size(336, 28)
        Me.btn_Conserve.TabIndex = 5
        Me.btn_Conserve.Text = "Conserve: spends one less ammo a fight"
        Me.btn_Conserve.UseVisualStyleBackColor = True
        '
        'btn_SteadyHand
        '
        Me.btn_SteadyHand.Location = New System.Drawing.Point(8, 192)
        Me.btn_SteadyHand.Name = "btn_SteadyHand"
        Me.btn_SteadyHand.Size = New System.Drawing.Size(336, 28)
        Me.btn_SteadyHand.TabIndex = 6
        Me.btn_SteadyHand.Text = "Steady hand: one more point of damage a hit"
        Me.btn_SteadyHand.UseVisualStyleBackColor = True
        '
        'frmPromote
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(352, 228)
        Me.ControlBox = False
        Me.Controls.Add(Me.btn_SteadyHand)
        Me.Controls.Add(Me.btn_Conserve)
        Me.Controls.Add(Me.btn_Grizzled)
        Me.Controls.Add(Me.btn_Home)
        Me.Controls.Add(Me.btn_SharpEye)
        Me.Controls.Add(Me.btn_Lucky)
        Me.Controls.Add(Me.lbl_Survivor)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmPromote"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Promotion"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lbl_Survivor As System.Windows.Forms.Label
    Friend WithEvents btn_Lucky As System.Windows.Forms.Button
    Friend WithEvents btn_SharpEye As System.Windows.Forms.Button
    Friend WithEvents btn_Home As System.Windows.Forms.Button
    Friend WithEvents btn_Grizzled As System.Windows.Forms.Button
    Friend WithEvents btn_Conserve As System.Windows.Forms.Button
    Friend WithEvents btn_SteadyHand As System.Windows.Forms.Button
End Class
