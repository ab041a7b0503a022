<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FMain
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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.FCaption = New System.Windows.Forms.Label()
        Me.FProgress = New System.Windows.Forms.ProgressBar()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.FBackupRadio = New System.Windows.Forms.RadioButton()
        Me.FRestoreRadio = New System.Windows.Forms.RadioButton()
        Me.FPathText = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.FStart = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.FTimer = New System.Windows.Forms.Timer(Me.components)
        Me.FTimerReklam = New System.Windows.Forms.Timer(Me.components)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FCaption
        '
        Me.FCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.FCaption.Location = New System.Drawing.Point(12, 9)
        Me.FCaption.Name = "FCaption"
        Me.FCaption.Size = New System.Drawing.Size(460, 24)
        '
        'FProgress
        '
        Me.FProgress.Location = New System.Drawing.Point(12, 40)
        Me.FProgress.Name = "FProgress"
        Me.FProgress.Size = New System.Drawing.Size(460, 20)
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 66)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(460, 18)
        '
        'FBackupRadio
        '
        Me.FBackupRadio.Location = New System.Drawing.Point(12, 90)
        Me.FBackupRadio.Name = "FBackupRadio"
        Me.FBackupRadio.Size = New System.Drawing.Size(220, 20)
        Me.FBackupRadio.Visible = False
        '
        'FRestoreRadio
        '
        Me.FRestoreRadio.Location = New System.Drawing.Point(240, 90)
        Me.FRestoreRadio.Name = "FRestoreRadio"
        Me.FRestoreRadio.Size = New System.Drawing.Size(220, 20)
        Me.FRestoreRadio.Visible = False
        '
        'FPathText
        '
        Me.FPathText.Location = New System.Drawing.Point(12, 118)
        Me.FPathText.Name = "FPathText"
        Me.FPathText.Size = New System.Drawing.Size(380, 20)
        Me.FPathText.Visible = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(398, 116)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(74, 23)
        Me.Button1.Visible = False
        '
        'FStart
        '
        Me.FStart.Location = New System.Drawing.Point(352, 146)
        Me.FStart.Name = "FStart"
        Me.FStart.Size = New System.Drawing.Size(120, 26)
        Me.FStart.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(12, 180)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(460, 80)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.Visible = False
        '
        'FTimer
        '
        Me.FTimer.Interval = 200
        '
        'FTimerReklam
        '
        Me.FTimerReklam.Interval = 5000
        '
        'FMain
        '
        Me.ClientSize = New System.Drawing.Size(484, 272)
        Me.Controls.Add(Me.FCaption)
        Me.Controls.Add(Me.FProgress)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.FBackupRadio)
        Me.Controls.Add(Me.FRestoreRadio)
        Me.Controls.Add(Me.FPathText)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.FStart)
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "FMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ixteNia"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents FCaption As System.Windows.Forms.Label
    Friend WithEvents FProgress As System.Windows.Forms.ProgressBar
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents FBackupRadio As System.Windows.Forms.RadioButton
    Friend WithEvents FRestoreRadio As System.Windows.Forms.RadioButton
    Friend WithEvents FPathText As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents FStart As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents FTimer As System.Windows.Forms.Timer
    Friend WithEvents FTimerReklam As System.Windows.Forms.Timer
End Class
