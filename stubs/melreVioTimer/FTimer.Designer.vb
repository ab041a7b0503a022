<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FTimer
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
        Me.Text_Minutes = New System.Windows.Forms.NumericUpDown()
        Me.Text_Seconds = New System.Windows.Forms.NumericUpDown()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Button_Start = New System.Windows.Forms.Button()
        Me.Button_Stop = New System.Windows.Forms.Button()
        Me.Label_Remaining = New System.Windows.Forms.Label()
        Me.FTimerTick = New System.Windows.Forms.Timer(Me.components)
        CType(Me.Text_Minutes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Seconds, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Text_Minutes
        '
        Me.Text_Minutes.Location = New System.Drawing.Point(12, 12)
        Me.Text_Minutes.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.Text_Minutes.Name = "Text_Minutes"
        Me.Text_Minutes.Size = New System.Drawing.Size(55, 20)
        Me.Text_Minutes.TabIndex = 0
        Me.Text_Minutes.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(70, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(23, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "min"
        '
        'Text_Seconds
        '
        Me.Text_Seconds.Location = New System.Drawing.Point(100, 12)
        Me.Text_Seconds.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.Text_Seconds.Name = "Text_Seconds"
        Me.Text_Seconds.Size = New System.Drawing.Size(45, 20)
        Me.Text_Seconds.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(148, 14)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(12, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "s"
        '
        'Button_Start
        '
        Me.Button_Start.Location = New System.Drawing.Point(12, 44)
        Me.Button_Start.Name = "Button_Start"
        Me.Button_Start.Size = New System.Drawing.Size(70, 23)
        Me.Button_Start.TabIndex = 4
        Me.Button_Start.Text = "Start"
        Me.Button_Start.UseVisualStyleBackColor = True
        '
        'Button_Stop
        '
        Me.Button_Stop.Enabled = False
        Me.Button_Stop.Location = New System.Drawing.Point(90, 44)
        Me.Button_Stop.Name = "Button_Stop"
        Me.Button_Stop.Size = New System.Drawing.Size(70, 23)
        Me.Button_Stop.TabIndex = 5
        Me.Button_Stop.Text = "Stop"
        Me.Button_Stop.UseVisualStyleBackColor = True
        '
        'Label_Remaining
        '
        Me.Label_Remaining.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Bold)
        Me.Label_Remaining.Location = New System.Drawing.Point(12, 76)
        Me.Label_Remaining.Name = "Label_Remaining"
        Me.Label_Remaining.Size = New System.Drawing.Size(148, 40)
        Me.Label_Remaining.TabIndex = 6
        Me.Label_Remaining.Text = "00:00"
        Me.Label_Remaining.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FTimerTick
        '
        Me.FTimerTick.Interval = 250
        '
        'FTimer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(172, 126)
        Me.Controls.Add(Me.Text_Minutes)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Text_Seconds)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Button_Start)
        Me.Controls.Add(Me.Button_Stop)
        Me.Controls.Add(Me.Label_Remaining)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "FTimer"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "melreVioTimer"
        CType(Me.Text_Minutes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Seconds, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Text_Minutes As System.Windows.Forms.NumericUpDown
    Friend WithEvents Text_Seconds As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button_Start As System.Windows.Forms.Button
    Friend WithEvents Button_Stop As System.Windows.Forms.Button
    Friend WithEvents Label_Remaining As System.Windows.Forms.Label
    Friend WithEvents FTimerTick As System.Windows.Forms.Timer
End Class
