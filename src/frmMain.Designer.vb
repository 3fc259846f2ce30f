<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.picHero = New System.Windows.Forms.PictureBox()
        Me.GameLoop = New System.Windows.Forms.Timer(Me.components)
        Me.picEnemy = New System.Windows.Forms.PictureBox()
        Me.picAttack = New System.Windows.Forms.PictureBox()
        Me.picDeath = New System.Windows.Forms.PictureBox()
        Me.respawnContainer = New System.Windows.Forms.Panel()
        Me.enemyMove = New System.Windows.Forms.Timer(Me.components)
        Me.btnStart = New System.Windows.Forms.Button()
        Me.btnRetry = New System.Windows.Forms.Button()
        Me.labelBossWarning = New System.Windows.Forms.Label()
        Me.progBossHealth = New System.Windows.Forms.ProgressBar()
        Me.picBatk1 = New System.Windows.Forms.PictureBox()
        Me.picBatk2 = New System.Windows.Forms.PictureBox()
        Me.lblEndingDoor = New System.Windows.Forms.Label()
        CType(Me.picHero, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picEnemy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picAttack, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDeath, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBatk1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBatk2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picHero
        '
        Me.picHero.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.picHero.Image = CType(resources.GetObject("picHero.Image"), System.Drawing.Image)
        Me.picHero.Location = New System.Drawing.Point(392, 396)
        Me.picHero.Name = "picHero"
        Me.picHero.Size = New System.Drawing.Size(35, 42)
        Me.picHero.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picHero.TabIndex = 0
        Me.picHero.TabStop = False
        '
        'GameLoop
        '
        '
        'picEnemy
        '
        Me.picEnemy.Image = CType(resources.GetObject("picEnemy.Image"), System.Drawing.Image)
        Me.picEnemy.Location = New System.Drawing.Point(347, 12)
        Me.picEnemy.Name = "picEnemy"
        Me.picEnemy.Size = New System.Drawing.Size(41, 44)
        Me.picEnemy.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picEnemy.TabIndex = 1
        Me.picEnemy.TabStop = False
        '
        'picAttack
        '
        Me.picAttack.Image = CType(resources.GetObject("picAttack.Image"), System.Drawing.Image)
        Me.picAttack.Location = New System.Drawing.Point(156, 487)
        Me.picAttack.Name = "picAttack"
        Me.picAttack.Size = New System.Drawing.Size(22, 36)
        Me.picAttack.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picAttack.TabIndex = 2
        Me.picAttack.TabStop = False
        '
        'picDeath
        '
        Me.picDeath.Image = CType(resources.GetObject("picDeath.Image"), System.Drawing.Image)
        Me.picDeath.Location = New System.Drawing.Point(194, 394)
        Me.picDeath.Name = "picDeath"
        Me.picDeath.Size = New System.Drawing.Size(52, 44)
        Me.picDeath.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picDeath.TabIndex = 3
        Me.picDeath.TabStop = False
        '
        'respawnContainer
        '
        Me.respawnContainer.Location = New System.Drawing.Point(12, 12)
        Me.respawnContainer.Name = "respawnContainer"
        Me.respawnContainer.Size = New System.Drawing.Size(776, 249)
        Me.respawnContainer.TabIndex = 4
        Me.respawnContainer.Visible = False
        '
        'enemyMove
        '
        '
        'btnStart
        '
        Me.btnStart.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.btnStart.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStart.Location = New System.Drawing.Point(267, 284)
        Me.btnStart.Name = "btnStart"
        Me.btnStart.Size = New System.Drawing.Size(259, 86)
        Me.btnStart.TabIndex = 0
        Me.btnStart.Text = "Start" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(Press The Space Bar)"
        Me.btnStart.UseVisualStyleBackColor = False
        '
        'btnRetry
        '
        Me.btnRetry.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.btnRetry.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRetry.Location = New System.Drawing.Point(267, 274)
        Me.btnRetry.Name = "btnRetry"
        Me.btnRetry.Size = New System.Drawing.Size(259, 106)
        Me.btnRetry.TabIndex = 5
        Me.btnRetry.Text = "retry?" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(Press The Space Bar)"
        Me.btnRetry.UseVisualStyleBackColor = False
        Me.btnRetry.Visible = False
        '
        'labelBossWarning
        '
        Me.labelBossWarning.AutoSize = True
        Me.labelBossWarning.Font = New System.Drawing.Font("Modern No. 20", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelBossWarning.Location = New System.Drawing.Point(270, 264)
        Me.labelBossWarning.Name = "labelBossWarning"
        Me.labelBossWarning.Size = New System.Drawing.Size(267, 36)
        Me.labelBossWarning.TabIndex = 6
        Me.labelBossWarning.Text = "Warning! BOSS!!!"
        '
        'progBossHealth
        '
        Me.progBossHealth.BackColor = System.Drawing.Color.DarkRed
        Me.progBossHealth.Location = New System.Drawing.Point(12, 12)
        Me.progBossHealth.Name = "progBossHealth"
        Me.progBossHealth.Size = New System.Drawing.Size(217, 23)
        Me.progBossHealth.TabIndex = 0
        '
        'picBatk1
        '
        Me.picBatk1.Image = CType(resources.GetObject("picBatk1.Image"), System.Drawing.Image)
        Me.picBatk1.Location = New System.Drawing.Point(126, 269)
        Me.picBatk1.Name = "picBatk1"
        Me.picBatk1.Size = New System.Drawing.Size(33, 101)
        Me.picBatk1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picBatk1.TabIndex = 7
        Me.picBatk1.TabStop = False
        Me.picBatk1.Visible = False
        '
        'picBatk2
        '
        Me.picBatk2.Image = CType(resources.GetObject("picBatk2.Image"), System.Drawing.Image)
        Me.picBatk2.Location = New System.Drawing.Point(15, 144)
        Me.picBatk2.Name = "picBatk2"
        Me.picBatk2.Size = New System.Drawing.Size(105, 226)
        Me.picBatk2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picBatk2.TabIndex = 8
        Me.picBatk2.TabStop = False
        Me.picBatk2.Visible = False
        '
        'lblEndingDoor
        '
        Me.lblEndingDoor.BackColor = System.Drawing.Color.Gold
        Me.lblEndingDoor.Location = New System.Drawing.Point(380, 9)
        Me.lblEndingDoor.Name = "lblEndingDoor"
        Me.lblEndingDoor.Size = New System.Drawing.Size(55, 50)
        Me.lblEndingDoor.TabIndex = 9
        Me.lblEndingDoor.Visible = False
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(800, 450)
        Me.Controls.Add(Me.lblEndingDoor)
        Me.Controls.Add(Me.picBatk2)
        Me.Controls.Add(Me.picBatk1)
        Me.Controls.Add(Me.progBossHealth)
        Me.Controls.Add(Me.labelBossWarning)
        Me.Controls.Add(Me.picDeath)
        Me.Controls.Add(Me.picAttack)
        Me.Controls.Add(Me.picEnemy)
        Me.Controls.Add(Me.picHero)
        Me.Controls.Add(Me.respawnContainer)
        Me.Controls.Add(Me.btnRetry)
        Me.Controls.Add(Me.btnStart)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Get To the SuperBoss"
        CType(Me.picHero, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picEnemy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picAttack, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDeath, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBatk1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBatk2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents picHero As PictureBox
    Friend WithEvents GameLoop As Timer
    Friend WithEvents picEnemy As PictureBox
    Friend WithEvents picAttack As PictureBox
    Friend WithEvents picDeath As PictureBox
    Friend WithEvents respawnContainer As Panel
    Friend WithEvents enemyMove As Timer
    Friend WithEvents btnStart As Button
    Friend WithEvents btnRetry As Button
    Friend WithEvents labelBossWarning As Label
    Friend WithEvents progBossHealth As ProgressBar
    Friend WithEvents picBatk1 As PictureBox
    Friend WithEvents picBatk2 As PictureBox
    Friend WithEvents lblEndingDoor As Label
End Class
