<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FConvertUnit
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FConvertUnit))
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.FTUnit = New System.Windows.Forms.ComboBox()
        Me.FTUnit_Event = New System.Windows.Forms.ComboBox()
        Me.FTQuantity_Event = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.FTUnit_initialize = New System.Windows.Forms.TextBox()
        Me.FTQuantity = New System.Windows.Forms.TextBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Cancel_Button.Location = New System.Drawing.Point(404, 101)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 10
        Me.Cancel_Button.Tag = "GLO00002"
        Me.Cancel_Button.Text = "_Zavrit"
        Me.Cancel_Button.UseVisualStyleBackColor = True
        '
        'FTUnit
        '
        Me.FTUnit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FTUnit.FormattingEnabled = True
        Me.FTUnit.Location = New System.Drawing.Point(241, 12)
        Me.FTUnit.Name = "FTUnit"
        Me.FTUnit.Size = New System.Drawing.Size(200, 21)
        Me.FTUnit.TabIndex = 2
        '
        'FTUnit_Event
        '
        Me.FTUnit_Event.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FTUnit_Event.FormattingEnabled = True
        Me.FTUnit_Event.Location = New System.Drawing.Point(128, 12)
        Me.FTUnit_Event.Name = "FTUnit_Event"
        Me.FTUnit_Event.Size = New System.Drawing.Size(200, 21)
        Me.FTUnit_Event.TabIndex = 3
        '
        'FTQuantity_Event
        '
        Me.FTQuantity_Event.Location = New System.Drawing.Point(35, 15)
        Me.FTQuantity_Event.Name = "FTQuantity_Event"
        Me.FTQuantity_Event.Size = New System.Drawing.Size(81, 17)
        Me.FTQuantity_Event.TabIndex = 52
        Me.FTQuantity_Event.Text = "................."
        Me.FTQuantity_Event.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel1.Controls.Add(Me.FTQuantity_Event)
        Me.Panel1.Controls.Add(Me.FTUnit_Event)
        Me.Panel1.Location = New System.Drawing.Point(113, 39)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(361, 49)
        Me.Panel1.TabIndex = 53
        '
        'FTUnit_initialize
        '
        Me.FTUnit_initialize.Location = New System.Drawing.Point(152, 103)
        Me.FTUnit_initialize.Name = "FTUnit_initialize"
        Me.FTUnit_initialize.Size = New System.Drawing.Size(89, 20)
        Me.FTUnit_initialize.TabIndex = 54
        Me.FTUnit_initialize.Visible = False
        '
        'FTQuantity
        '
        Me.FTQuantity.Location = New System.Drawing.Point(167, 12)
        Me.FTQuantity.Name = "FTQuantity"
        Me.FTQuantity.Size = New System.Drawing.Size(62, 20)
        Me.FTQuantity.TabIndex = 1
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = Global.elbeVio.My.Resources.Resources.FConvertUnit
        Me.PictureBox1.Location = New System.Drawing.Point(-3, -3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(107, 146)
        Me.PictureBox1.TabIndex = 55
        Me.PictureBox1.TabStop = False
        '
        'FConvertUnit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(483, 137)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.FTQuantity)
        Me.Controls.Add(Me.FTUnit_initialize)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.FTUnit)
        Me.Controls.Add(Me.Cancel_Button)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FConvertUnit"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "CON00001"
        Me.Text = "_Prevod jednotek"
        Me.Panel1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents FTUnit As System.Windows.Forms.ComboBox
    Friend WithEvents FTUnit_Event As System.Windows.Forms.ComboBox
    Friend WithEvents FTQuantity_Event As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents FTUnit_initialize As System.Windows.Forms.TextBox
    Friend WithEvents FTQuantity As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
End Class
