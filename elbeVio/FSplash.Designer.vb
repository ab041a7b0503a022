<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FSplash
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FSplash))
        Me.Version = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.mTimer = New System.Windows.Forms.Timer(Me.components)
        Me.Label_InfoProgram = New System.Windows.Forms.Label
        Me.Label_opravnenyuzivatel = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'Version
        '
        Me.Version.AutoSize = True
        Me.Version.BackColor = System.Drawing.Color.Transparent
        Me.Version.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Version.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Version.Location = New System.Drawing.Point(281, 45)
        Me.Version.Name = "Version"
        Me.Version.Size = New System.Drawing.Size(60, 25)
        Me.Version.TabIndex = 0
        Me.Version.Text = "3.3.0"
        '
        'Button1
        '
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button1.Location = New System.Drawing.Point(398, 211)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(1, 1)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'mTimer
        '
        Me.mTimer.Enabled = True
        Me.mTimer.Interval = 1
        '
        'Label_InfoProgram
        '
        Me.Label_InfoProgram.BackColor = System.Drawing.Color.Transparent
        Me.Label_InfoProgram.ForeColor = System.Drawing.Color.Black
        Me.Label_InfoProgram.Location = New System.Drawing.Point(160, 109)
        Me.Label_InfoProgram.Name = "Label_InfoProgram"
        Me.Label_InfoProgram.Size = New System.Drawing.Size(182, 34)
        Me.Label_InfoProgram.TabIndex = 3
        Me.Label_InfoProgram.Tag = "MAI00200"
        Me.Label_InfoProgram.Text = "Copyright © 2004 - 2017" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Jan " & _
            "Novák"
        Me.Label_InfoProgram.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label_opravnenyuzivatel
        '
        Me.Label_opravnenyuzivatel.BackColor = System.Drawing.Color.Transparent
        Me.Label_opravnenyuzivatel.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.92!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label_opravnenyuzivatel.ForeColor = System.Drawing.Color.Gray
        Me.Label_opravnenyuzivatel.Location = New System.Drawing.Point(183, 77)
        Me.Label_opravnenyuzivatel.Name = "Label_opravnenyuzivatel"
        Me.Label_opravnenyuzivatel.Size = New System.Drawing.Size(162, 18)
        Me.Label_opravnenyuzivatel.TabIndex = 4
        Me.Label_opravnenyuzivatel.Tag = "MAI00199"
        Me.Label_opravnenyuzivatel.Text = "_Oprávněný uživatel:"
        Me.Label_opravnenyuzivatel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label_opravnenyuzivatel.Visible = False
        '
        'FSplash
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.CancelButton = Me.Button1
        Me.ClientSize = New System.Drawing.Size(350, 150)
        Me.Controls.Add(Me.Label_opravnenyuzivatel)
        Me.Controls.Add(Me.Label_InfoProgram)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Version)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FSplash"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "elbeVio"
        Me.TransparencyKey = System.Drawing.Color.Magenta
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Version As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents mTimer As System.Windows.Forms.Timer
    Friend WithEvents Label_InfoProgram As System.Windows.Forms.Label
    Friend WithEvents Label_opravnenyuzivatel As System.Windows.Forms.Label
End Class
