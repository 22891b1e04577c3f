<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class mainForm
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
        Me.components = New System.ComponentModel.Container()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.X_velocity_display = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Y_velocity_display = New System.Windows.Forms.Label()
        Me.up_arrow = New System.Windows.Forms.PictureBox()
        Me.down_arrow = New System.Windows.Forms.PictureBox()
        Me.right_arrow = New System.Windows.Forms.PictureBox()
        Me.left_arrow = New System.Windows.Forms.PictureBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.begin_jog = New System.Windows.Forms.Button()
        Me.stop_jog = New System.Windows.Forms.Button()
        CType(Me.up_arrow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.down_arrow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.right_arrow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.left_arrow, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(104, 203)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(68, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "X Jog Speed"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(241, 89)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(0, 13)
        Me.Label3.TabIndex = 5
        '
        'X_velocity_display
        '
        Me.X_velocity_display.AutoSize = True
        Me.X_velocity_display.Location = New System.Drawing.Point(168, 203)
        Me.X_velocity_display.Name = "X_velocity_display"
        Me.X_velocity_display.Size = New System.Drawing.Size(13, 13)
        Me.X_velocity_display.TabIndex = 6
        Me.X_velocity_display.Text = "0"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(241, 203)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(0, 13)
        Me.Label4.TabIndex = 11
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(104, 222)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(68, 13)
        Me.Label6.TabIndex = 9
        Me.Label6.Text = "Y Jog Speed"
        '
        'Y_velocity_display
        '
        Me.Y_velocity_display.AutoSize = True
        Me.Y_velocity_display.Location = New System.Drawing.Point(168, 222)
        Me.Y_velocity_display.Name = "Y_velocity_display"
        Me.Y_velocity_display.Size = New System.Drawing.Size(13, 13)
        Me.Y_velocity_display.TabIndex = 12
        Me.Y_velocity_display.Text = "0"
        '
        'up_arrow
        '
        Me.up_arrow.Cursor = System.Windows.Forms.Cursors.Hand
        Me.up_arrow.Image = Global.vb.My.Resources.Resources.white_arrow_up
        Me.up_arrow.Location = New System.Drawing.Point(114, 21)
        Me.up_arrow.Name = "up_arrow"
        Me.up_arrow.Size = New System.Drawing.Size(54, 49)
        Me.up_arrow.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.up_arrow.TabIndex = 13
        Me.up_arrow.TabStop = False
        '
        'down_arrow
        '
        Me.down_arrow.Cursor = System.Windows.Forms.Cursors.Hand
        Me.down_arrow.Image = Global.vb.My.Resources.Resources.white_arrow_up
        Me.down_arrow.Location = New System.Drawing.Point(114, 132)
        Me.down_arrow.Name = "down_arrow"
        Me.down_arrow.Size = New System.Drawing.Size(54, 49)
        Me.down_arrow.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.down_arrow.TabIndex = 14
        Me.down_arrow.TabStop = False
        '
        'right_arrow
        '
        Me.right_arrow.Cursor = System.Windows.Forms.Cursors.Hand
        Me.right_arrow.Image = Global.vb.My.Resources.Resources.white_arrow_up
        Me.right_arrow.Location = New System.Drawing.Point(174, 76)
        Me.right_arrow.Name = "right_arrow"
        Me.right_arrow.Size = New System.Drawing.Size(54, 49)
        Me.right_arrow.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.right_arrow.TabIndex = 15
        Me.right_arrow.TabStop = False
        '
        'left_arrow
        '
        Me.left_arrow.Cursor = System.Windows.Forms.Cursors.Hand
        Me.left_arrow.Image = Global.vb.My.Resources.Resources.white_arrow_up
        Me.left_arrow.Location = New System.Drawing.Point(54, 76)
        Me.left_arrow.Name = "left_arrow"
        Me.left_arrow.Size = New System.Drawing.Size(54, 49)
        Me.left_arrow.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.left_arrow.TabIndex = 16
        Me.left_arrow.TabStop = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 50
        '
        'begin_jog
        '
        Me.begin_jog.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.begin_jog.BackColor = System.Drawing.Color.LightGreen
        Me.begin_jog.Cursor = System.Windows.Forms.Cursors.Hand
        Me.begin_jog.Location = New System.Drawing.Point(184, 249)
        Me.begin_jog.Name = "begin_jog"
        Me.begin_jog.Size = New System.Drawing.Size(96, 34)
        Me.begin_jog.TabIndex = 0
        Me.begin_jog.TabStop = False
        Me.begin_jog.Text = "Begin XY Jog"
        Me.begin_jog.UseVisualStyleBackColor = False
        '
        'stop_jog
        '
        Me.stop_jog.BackColor = System.Drawing.Color.Salmon
        Me.stop_jog.CausesValidation = False
        Me.stop_jog.Cursor = System.Windows.Forms.Cursors.Hand
        Me.stop_jog.Location = New System.Drawing.Point(12, 249)
        Me.stop_jog.Name = "stop_jog"
        Me.stop_jog.Size = New System.Drawing.Size(96, 34)
        Me.stop_jog.TabIndex = 7
        Me.stop_jog.TabStop = False
        Me.stop_jog.Text = "Stop XY Jog"
        Me.stop_jog.UseVisualStyleBackColor = False
        '
        'mainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(292, 295)
        Me.Controls.Add(Me.left_arrow)
        Me.Controls.Add(Me.right_arrow)
        Me.Controls.Add(Me.down_arrow)
        Me.Controls.Add(Me.up_arrow)
        Me.Controls.Add(Me.Y_velocity_display)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.X_velocity_display)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.stop_jog)
        Me.Controls.Add(Me.begin_jog)
        Me.KeyPreview = True
        Me.Name = "mainForm"
        Me.Text = "Jog Speed Application"
        CType(Me.up_arrow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.down_arrow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.right_arrow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.left_arrow, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents X_velocity_display As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Y_velocity_display As System.Windows.Forms.Label
    Friend WithEvents up_arrow As System.Windows.Forms.PictureBox
    Friend WithEvents down_arrow As System.Windows.Forms.PictureBox
    Friend WithEvents right_arrow As System.Windows.Forms.PictureBox
    Friend WithEvents left_arrow As System.Windows.Forms.PictureBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents begin_jog As System.Windows.Forms.Button
    Friend WithEvents stop_jog As System.Windows.Forms.Button

End Class
