Namespace FlappyBird
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.MoveTimer = New System.Windows.Forms.Timer(Me.components)
        Me.JumpTimer = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.picPlayer = New System.Windows.Forms.PictureBox()
        Me.picPipeB6 = New System.Windows.Forms.PictureBox()
        Me.picPipeT6 = New System.Windows.Forms.PictureBox()
        Me.picPipeB3 = New System.Windows.Forms.PictureBox()
        Me.picPipeT3 = New System.Windows.Forms.PictureBox()
        Me.picPipeT2 = New System.Windows.Forms.PictureBox()
        Me.picPipeB2 = New System.Windows.Forms.PictureBox()
        Me.lblSeconds = New System.Windows.Forms.Label()
        Me.picPipeB1 = New System.Windows.Forms.PictureBox()
        Me.picPipeT1 = New System.Windows.Forms.PictureBox()
        Me.PlayTimer = New System.Windows.Forms.Timer(Me.components)
        Me.picPipeT5 = New System.Windows.Forms.PictureBox()
        Me.picPipeT4 = New System.Windows.Forms.PictureBox()
        Me.picPipeB5 = New System.Windows.Forms.PictureBox()
        Me.picPipeB4 = New System.Windows.Forms.PictureBox()
        Me.lblScore = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        CType(Me.picPlayer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPipeB6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPipeT6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPipeB3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPipeT3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPipeT2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPipeB2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPipeB1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPipeT1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPipeT5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPipeT4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPipeB5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPipeB4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MoveTimer
        '
        Me.MoveTimer.Interval = 10
        '
        'JumpTimer
        '
        Me.JumpTimer.Interval = 10
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox1.BackgroundImage = CType(resources.GetObject("GroupBox1.BackgroundImage"), System.Drawing.Image)
        Me.GroupBox1.Controls.Add(Me.picPipeB4)
        Me.GroupBox1.Controls.Add(Me.picPipeB5)
        Me.GroupBox1.Controls.Add(Me.picPipeT4)
        Me.GroupBox1.Controls.Add(Me.picPipeT5)
        Me.GroupBox1.Controls.Add(Me.picPlayer)
        Me.GroupBox1.Controls.Add(Me.picPipeB6)
        Me.GroupBox1.Controls.Add(Me.picPipeT6)
        Me.GroupBox1.Controls.Add(Me.picPipeB3)
        Me.GroupBox1.Controls.Add(Me.picPipeT3)
        Me.GroupBox1.Controls.Add(Me.picPipeT2)
        Me.GroupBox1.Controls.Add(Me.picPipeB2)
        Me.GroupBox1.Controls.Add(Me.lblSeconds)
        Me.GroupBox1.Controls.Add(Me.picPipeB1)
        Me.GroupBox1.Controls.Add(Me.picPipeT1)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 37)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1100, 484)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'picPlayer
        '
        Me.picPlayer.BackColor = System.Drawing.Color.Transparent
        Me.picPlayer.BackgroundImage = CType(resources.GetObject("picPlayer.BackgroundImage"), System.Drawing.Image)
        Me.picPlayer.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picPlayer.Location = New System.Drawing.Point(210, 231)
        Me.picPlayer.Name = "picPlayer"
        Me.picPlayer.Size = New System.Drawing.Size(50, 33)
        Me.picPlayer.TabIndex = 0
        Me.picPlayer.TabStop = False
        '
        'picPipeB6
        '
        Me.picPipeB6.BackColor = System.Drawing.Color.Transparent
        Me.picPipeB6.BackgroundImage = CType(resources.GetObject("picPipeB6.BackgroundImage"), System.Drawing.Image)
        Me.picPipeB6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picPipeB6.Location = New System.Drawing.Point(1600, 315)
        Me.picPipeB6.Name = "picPipeB6"
        Me.picPipeB6.Size = New System.Drawing.Size(65, 169)
        Me.picPipeB6.TabIndex = 11
        Me.picPipeB6.TabStop = False
        '
        'picPipeT6
        '
        Me.picPipeT6.BackColor = System.Drawing.Color.Transparent
        Me.picPipeT6.BackgroundImage = CType(resources.GetObject("picPipeT6.BackgroundImage"), System.Drawing.Image)
        Me.picPipeT6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picPipeT6.Location = New System.Drawing.Point(1600, 0)
        Me.picPipeT6.Name = "picPipeT6"
        Me.picPipeT6.Size = New System.Drawing.Size(65, 165)
        Me.picPipeT6.TabIndex = 10
        Me.picPipeT6.TabStop = False
        '
        'picPipeB3
        '
        Me.picPipeB3.BackColor = System.Drawing.Color.Transparent
        Me.picPipeB3.BackgroundImage = CType(resources.GetObject("picPipeB3.BackgroundImage"), System.Drawing.Image)
        Me.picPipeB3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picPipeB3.Location = New System.Drawing.Point(1000, 231)
        Me.picPipeB3.Name = "picPipeB3"
        Me.picPipeB3.Size = New System.Drawing.Size(65, 253)
        Me.picPipeB3.TabIndex = 9
        Me.picPipeB3.TabStop = False
        '
        'picPipeT3
        '
        Me.picPipeT3.BackColor = System.Drawing.Color.Transparent
        Me.picPipeT3.BackgroundImage = CType(resources.GetObject("picPipeT3.BackgroundImage"), System.Drawing.Image)
        Me.picPipeT3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picPipeT3.Location = New System.Drawing.Point(1000, 0)
        Me.picPipeT3.Name = "picPipeT3"
        Me.picPipeT3.Size = New System.Drawing.Size(65, 80)
        Me.picPipeT3.TabIndex = 8
        Me.picPipeT3.TabStop = False
        '
        'picPipeT2
        '
        Me.picPipeT2.BackColor = System.Drawing.Color.Transparent
        Me.picPipeT2.BackgroundImage = CType(resources.GetObject("picPipeT2.BackgroundImage"), System.Drawing.Image)
        Me.picPipeT2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picPipeT2.Location = New System.Drawing.Point(800, 0)
        Me.picPipeT2.Name = "picPipeT2"
        Me.picPipeT2.Size = New System.Drawing.Size(65, 245)
        Me.picPipeT2.TabIndex = 7
        Me.picPipeT2.TabStop = False
        '
        'picPipeB2
        '
        Me.picPipeB2.BackColor = System.Drawing.Color.Transparent
        Me.picPipeB2.BackgroundImage = CType(resources.GetObject("picPipeB2.BackgroundImage"), System.Drawing.Image)
        Me.picPipeB2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picPipeB2.Location = New System.Drawing.Point(800, 395)
        Me.picPipeB2.Name = "picPipeB2"
        Me.picPipeB2.Size = New System.Drawing.Size(65, 89)
        Me.picPipeB2.TabIndex = 6
        Me.picPipeB2.TabStop = False
        '
        'lblSeconds
        '
        Me.lblSeconds.AutoSize = True
        Me.lblSeconds.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblSeconds.Font = New System.Drawing.Font("Microsoft Sans Serif", 72.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSeconds.Location = New System.Drawing.Point(485, 227)
        Me.lblSeconds.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSeconds.Name = "lblSeconds"
        Me.lblSeconds.Size = New System.Drawing.Size(99, 108)
        Me.lblSeconds.TabIndex = 4
        Me.lblSeconds.Text = "3"
        '
        'picPipeB1
        '
        Me.picPipeB1.BackColor = System.Drawing.Color.Transparent
        Me.picPipeB1.BackgroundImage = CType(resources.GetObject("picPipeB1.BackgroundImage"), System.Drawing.Image)
        Me.picPipeB1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picPipeB1.Location = New System.Drawing.Point(600, 315)
        Me.picPipeB1.Name = "picPipeB1"
        Me.picPipeB1.Size = New System.Drawing.Size(65, 169)
        Me.picPipeB1.TabIndex = 2
        Me.picPipeB1.TabStop = False
        '
        'picPipeT1
        '
        Me.picPipeT1.BackColor = System.Drawing.Color.Transparent
        Me.picPipeT1.BackgroundImage = CType(resources.GetObject("picPipeT1.BackgroundImage"), System.Drawing.Image)
        Me.picPipeT1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picPipeT1.Location = New System.Drawing.Point(600, 0)
        Me.picPipeT1.Name = "picPipeT1"
        Me.picPipeT1.Size = New System.Drawing.Size(65, 165)
        Me.picPipeT1.TabIndex = 1
        Me.picPipeT1.TabStop = False
        '
        'PlayTimer
        '
        Me.PlayTimer.Enabled = True
        Me.PlayTimer.Interval = 1000
        '
        'picPipeT5
        '
        Me.picPipeT5.BackColor = System.Drawing.Color.Transparent
        Me.picPipeT5.BackgroundImage = CType(resources.GetObject("picPipeT5.BackgroundImage"), System.Drawing.Image)
        Me.picPipeT5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picPipeT5.Location = New System.Drawing.Point(1400, 0)
        Me.picPipeT5.Name = "picPipeT5"
        Me.picPipeT5.Size = New System.Drawing.Size(65, 165)
        Me.picPipeT5.TabIndex = 12
        Me.picPipeT5.TabStop = False
        '
        'picPipeT4
        '
        Me.picPipeT4.BackColor = System.Drawing.Color.Transparent
        Me.picPipeT4.BackgroundImage = CType(resources.GetObject("picPipeT4.BackgroundImage"), System.Drawing.Image)
        Me.picPipeT4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picPipeT4.Location = New System.Drawing.Point(1200, 0)
        Me.picPipeT4.Name = "picPipeT4"
        Me.picPipeT4.Size = New System.Drawing.Size(65, 165)
        Me.picPipeT4.TabIndex = 13
        Me.picPipeT4.TabStop = False
        '
        'picPipeB5
        '
        Me.picPipeB5.BackColor = System.Drawing.Color.Transparent
        Me.picPipeB5.BackgroundImage = CType(resources.GetObject("picPipeB5.BackgroundImage"), System.Drawing.Image)
        Me.picPipeB5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picPipeB5.Location = New System.Drawing.Point(1400, 315)
        Me.picPipeB5.Name = "picPipeB5"
        Me.picPipeB5.Size = New System.Drawing.Size(65, 169)
        Me.picPipeB5.TabIndex = 14
        Me.picPipeB5.TabStop = False
        '
        'picPipeB4
        '
        Me.picPipeB4.BackColor = System.Drawing.Color.Transparent
        Me.picPipeB4.BackgroundImage = CType(resources.GetObject("picPipeB4.BackgroundImage"), System.Drawing.Image)
        Me.picPipeB4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picPipeB4.Location = New System.Drawing.Point(1200, 315)
        Me.picPipeB4.Name = "picPipeB4"
        Me.picPipeB4.Size = New System.Drawing.Size(65, 169)
        Me.picPipeB4.TabIndex = 15
        Me.picPipeB4.TabStop = False
        '
        'lblScore
        '
        Me.lblScore.AutoSize = True
        Me.lblScore.BackColor = System.Drawing.Color.Transparent
        Me.lblScore.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblScore.ForeColor = System.Drawing.Color.Black
        Me.lblScore.Location = New System.Drawing.Point(12, 0)
        Me.lblScore.Name = "lblScore"
        Me.lblScore.Size = New System.Drawing.Size(136, 37)
        Me.lblScore.TabIndex = 5
        Me.lblScore.Text = "Score: 0"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1124, 532)
        Me.Controls.Add(Me.lblScore)
        Me.Controls.Add(Me.GroupBox1)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Flappy Bird"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.picPlayer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPipeB6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPipeT6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPipeB3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPipeT3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPipeT2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPipeB2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPipeB1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPipeT1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPipeT5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPipeT4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPipeB5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPipeB4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MoveTimer As System.Windows.Forms.Timer
    Friend WithEvents JumpTimer As System.Windows.Forms.Timer
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents picPlayer As System.Windows.Forms.PictureBox
    Friend WithEvents picPipeT1 As System.Windows.Forms.PictureBox
    Friend WithEvents PlayTimer As System.Windows.Forms.Timer
    Friend WithEvents lblSeconds As System.Windows.Forms.Label
    Friend WithEvents picPipeT6 As System.Windows.Forms.PictureBox
    Friend WithEvents picPipeB3 As System.Windows.Forms.PictureBox
    Friend WithEvents picPipeT3 As System.Windows.Forms.PictureBox
    Friend WithEvents picPipeT2 As System.Windows.Forms.PictureBox
    Friend WithEvents picPipeB2 As System.Windows.Forms.PictureBox
    Friend WithEvents picPipeB1 As System.Windows.Forms.PictureBox
    Friend WithEvents picPipeB6 As System.Windows.Forms.PictureBox
    Friend WithEvents picPipeB4 As System.Windows.Forms.PictureBox
    Friend WithEvents picPipeB5 As System.Windows.Forms.PictureBox
    Friend WithEvents picPipeT4 As System.Windows.Forms.PictureBox
    Friend WithEvents picPipeT5 As System.Windows.Forms.PictureBox
    Friend WithEvents lblScore As System.Windows.Forms.Label

End Class
End Namespace
