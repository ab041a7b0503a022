<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FInfo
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
        Me.FInfoText = New System.Windows.Forms.Label()
        Me.FProgress = New System.Windows.Forms.ProgressBar()
        Me.FInfoTime = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'FInfoText
        '
        Me.FInfoText.AutoEllipsis = True
        Me.FInfoText.Location = New System.Drawing.Point(12, 12)
        Me.FInfoText.Name = "FInfoText"
        Me.FInfoText.Size = New System.Drawing.Size(376, 30)
        Me.FInfoText.TabIndex = 0
        Me.FInfoText.Text = "..."
        '
        'FProgress
        '
        Me.FProgress.Location = New System.Drawing.Point(12, 45)
        Me.FProgress.Name = "FProgress"
        Me.FProgress.Size = New System.Drawing.Size(376, 20)
        Me.FProgress.TabIndex = 1
        '
        'FInfoTime
        '
        Me.FInfoTime.Location = New System.Drawing.Point(12, 70)
        Me.FInfoTime.Name = "FInfoTime"
        Me.FInfoTime.Size = New System.Drawing.Size(376, 15)
        Me.FInfoTime.TabIndex = 2
        Me.FInfoTime.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'FInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(400, 94)
        Me.ControlBox = False
        Me.Controls.Add(Me.FInfoTime)
        Me.Controls.Add(Me.FProgress)
        Me.Controls.Add(Me.FInfoText)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FInfo"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FInfoText As System.Windows.Forms.Label
    Friend WithEvents FProgress As System.Windows.Forms.ProgressBar
    Friend WithEvents FInfoTime As System.Windows.Forms.Label

End Class
