<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FEcka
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
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Text_Filter = New System.Windows.Forms.TextBox()
        Me.FGrid = New System.Windows.Forms.DataGridView()
        Me._Kod = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._Nazev = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._Riziko = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        CType(Me.FGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Cancel_Button.Location = New System.Drawing.Point(561, 388)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 2
        Me.Cancel_Button.Tag = "GLO00002"
        Me.Cancel_Button.Text = "_Zavřít"
        Me.Cancel_Button.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(152, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(45, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Tag = "DAC00002"
        Me.Label1.Text = "_Hledat:"
        '
        'Text_Filter
        '
        Me.Text_Filter.Location = New System.Drawing.Point(228, 12)
        Me.Text_Filter.Name = "Text_Filter"
        Me.Text_Filter.Size = New System.Drawing.Size(200, 20)
        Me.Text_Filter.TabIndex = 0
        '
        'FGrid
        '
        Me.FGrid.AllowUserToAddRows = False
        Me.FGrid.AllowUserToDeleteRows = False
        Me.FGrid.AllowUserToResizeRows = False
        Me.FGrid.BackgroundColor = System.Drawing.Color.White
        Me.FGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.FGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me._Kod, Me._Nazev, Me._Riziko})
        Me.FGrid.Location = New System.Drawing.Point(152, 40)
        Me.FGrid.MultiSelect = False
        Me.FGrid.Name = "FGrid"
        Me.FGrid.ReadOnly = True
        Me.FGrid.RowHeadersVisible = False
        Me.FGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.FGrid.Size = New System.Drawing.Size(476, 340)
        Me.FGrid.TabIndex = 1
        '
        '_Kod
        '
        Me._Kod.HeaderText = "DAC00003"
        Me._Kod.Name = "_Kod"
        Me._Kod.ReadOnly = True
        Me._Kod.Width = 60
        '
        '_Nazev
        '
        Me._Nazev.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me._Nazev.HeaderText = "DAC00004"
        Me._Nazev.Name = "_Nazev"
        Me._Nazev.ReadOnly = True
        '
        '_Riziko
        '
        Me._Riziko.HeaderText = "DAC00005"
        Me._Riziko.Name = "_Riziko"
        Me._Riziko.ReadOnly = True
        Me._Riziko.Width = 90
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.FEcka
        Me.PictureBox1.Location = New System.Drawing.Point(-5, -19)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(148, 460)
        Me.PictureBox1.TabIndex = 19
        Me.PictureBox1.TabStop = False
        '
        'FEcka
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(640, 423)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.FGrid)
        Me.Controls.Add(Me.Text_Filter)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Cancel_Button)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FEcka"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "TOL00001"
        Me.Text = "_Seznam nebezpečných éček"
        CType(Me.FGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Text_Filter As System.Windows.Forms.TextBox
    Friend WithEvents FGrid As System.Windows.Forms.DataGridView
    Friend WithEvents _Kod As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _Nazev As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _Riziko As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox

End Class
