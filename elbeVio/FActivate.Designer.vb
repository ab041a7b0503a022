<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FActivate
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FActivate))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.OpenFileDial = New System.Windows.Forms.OpenFileDialog()
        Me.FGridActivate = New System.Windows.Forms.DataGridView()
        Me.rOd = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rDo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rStav = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Text_ActivationState = New System.Windows.Forms.Label()
        Me.ToolTipInfo = New System.Windows.Forms.ToolTip(Me.components)
        Me.FTElbeVioID = New System.Windows.Forms.TextBox()
        Me.FBCopy = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        CType(Me.FGridActivate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Cancel_Button.Location = New System.Drawing.Point(696, 500)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 27
        Me.Cancel_Button.Tag = "GLO00004"
        Me.Cancel_Button.Text = "_Zavřít"
        Me.Cancel_Button.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(192, 10)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(156, 13)
        Me.Label3.TabIndex = 36
        Me.Label3.Tag = "ACT00002"
        Me.Label3.Text = "_Identifikační číslo eKuchařky:"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Button6)
        Me.GroupBox1.Controls.Add(Me.Button5)
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Controls.Add(Me.Button2)
        Me.GroupBox1.Controls.Add(Me.Button4)
        Me.GroupBox1.Location = New System.Drawing.Point(10, 270)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(560, 125)
        Me.GroupBox1.TabIndex = 46
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Tag = "ACT00040"
        Me.GroupBox1.Text = "_Ostatní akce"
        '
        'Button6
        '
        Me.Button6.Image = CType(resources.GetObject("Button6.Image"), System.Drawing.Image)
        Me.Button6.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button6.Location = New System.Drawing.Point(293, 58)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(226, 24)
        Me.Button6.TabIndex = 5
        Me.Button6.Tag = "ACT00028"
        Me.Button6.Text = "_Informace o aktualizaci receptů"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Image = CType(resources.GetObject("Button5.Image"), System.Drawing.Image)
        Me.Button5.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button5.Location = New System.Drawing.Point(293, 28)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(226, 24)
        Me.Button5.TabIndex = 4
        Me.Button5.Tag = "ACT00031"
        Me.Button5.Text = "_Žádost o změnu aktivačního čísla"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(34, 28)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(226, 24)
        Me.Button1.TabIndex = 0
        Me.Button1.Tag = "ACT00004"
        Me.Button1.Text = "_Automatická aktivace"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.Location = New System.Drawing.Point(34, 58)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(226, 24)
        Me.Button2.TabIndex = 1
        Me.Button2.Tag = "ACT00005"
        Me.Button2.Text = "_Aktivace ze souboru..."
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Image = CType(resources.GetObject("Button4.Image"), System.Drawing.Image)
        Me.Button4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button4.Location = New System.Drawing.Point(34, 88)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(226, 24)
        Me.Button4.TabIndex = 2
        Me.Button4.Tag = "ACT00006"
        Me.Button4.Text = "_Ruční aktivace..."
        Me.Button4.UseVisualStyleBackColor = True
        '
        'OpenFileDial
        '
        Me.OpenFileDial.FileName = "OpenFileDialog1"
        '
        'FGridActivate
        '
        Me.FGridActivate.AllowUserToAddRows = False
        Me.FGridActivate.AllowUserToDeleteRows = False
        Me.FGridActivate.AllowUserToOrderColumns = True
        Me.FGridActivate.AllowUserToResizeColumns = False
        Me.FGridActivate.AllowUserToResizeRows = False
        Me.FGridActivate.BackgroundColor = System.Drawing.Color.White
        Me.FGridActivate.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.FGridActivate.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.92!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.FGridActivate.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.FGridActivate.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.FGridActivate.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.rOd, Me.rDo, Me.rStav})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.92!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.FGridActivate.DefaultCellStyle = DataGridViewCellStyle2
        Me.FGridActivate.GridColor = System.Drawing.Color.DarkSeaGreen
        Me.FGridActivate.Location = New System.Drawing.Point(15, 56)
        Me.FGridActivate.MultiSelect = False
        Me.FGridActivate.Name = "FGridActivate"
        Me.FGridActivate.ReadOnly = True
        Me.FGridActivate.RightToLeft = System.Windows.Forms.RightToLeft.No
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.92!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.FGridActivate.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.FGridActivate.RowHeadersVisible = False
        Me.FGridActivate.RowHeadersWidth = 20
        Me.FGridActivate.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.FGridActivate.Size = New System.Drawing.Size(548, 145)
        Me.FGridActivate.TabIndex = 49
        '
        'rOd
        '
        Me.rOd.HeaderText = "GLO00031"
        Me.rOd.Name = "rOd"
        Me.rOd.ReadOnly = True
        Me.rOd.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.rOd.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.rOd.Width = 160
        '
        'rDo
        '
        Me.rDo.HeaderText = "GLO00032"
        Me.rDo.Name = "rDo"
        Me.rDo.ReadOnly = True
        Me.rDo.Width = 160
        '
        'rStav
        '
        Me.rStav.HeaderText = "ACT00023"
        Me.rStav.Name = "rStav"
        Me.rStav.ReadOnly = True
        Me.rStav.Width = 200
        '
        'Text_ActivationState
        '
        Me.Text_ActivationState.AutoSize = True
        Me.Text_ActivationState.BackColor = System.Drawing.Color.Transparent
        Me.Text_ActivationState.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.08!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Text_ActivationState.ForeColor = System.Drawing.Color.Green
        Me.Text_ActivationState.Location = New System.Drawing.Point(588, 30)
        Me.Text_ActivationState.Name = "Text_ActivationState"
        Me.Text_ActivationState.Size = New System.Drawing.Size(23, 17)
        Me.Text_ActivationState.TabIndex = 42
        Me.Text_ActivationState.Text = "..."
        '
        'ToolTipInfo
        '
        Me.ToolTipInfo.AutoPopDelay = 10000
        Me.ToolTipInfo.BackColor = System.Drawing.Color.White
        Me.ToolTipInfo.InitialDelay = 50000
        Me.ToolTipInfo.ReshowDelay = 100
        '
        'FTElbeVioID
        '
        Me.FTElbeVioID.Location = New System.Drawing.Point(195, 29)
        Me.FTElbeVioID.Name = "FTElbeVioID"
        Me.FTElbeVioID.Size = New System.Drawing.Size(342, 20)
        Me.FTElbeVioID.TabIndex = 59
        '
        'FBCopy
        '
        Me.FBCopy.Image = My.Resources.Resources.copyclipboard
        Me.FBCopy.Location = New System.Drawing.Point(543, 26)
        Me.FBCopy.Name = "FBCopy"
        Me.FBCopy.Size = New System.Drawing.Size(23, 23)
        Me.FBCopy.TabIndex = 60
        Me.FBCopy.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.FActivate
        Me.PictureBox1.Location = New System.Drawing.Point(-2, -11)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(180, 564)
        Me.PictureBox1.TabIndex = 64
        Me.PictureBox1.TabStop = False
        '
        'TabControl1
        '
        Me.TabControl1.Appearance = System.Windows.Forms.TabAppearance.Buttons
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(184, 64)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(584, 430)
        Me.TabControl1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControl1.TabIndex = 65
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.White
        Me.TabPage1.Controls.Add(Me.PictureBox3)
        Me.TabPage1.Controls.Add(Me.FGridActivate)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(576, 401)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "TabPage1"
        '
        'PictureBox3
        '
        Me.PictureBox3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox3.Image = My.Resources.Resources.FActivate_BuyAct_CZ
        Me.PictureBox3.Location = New System.Drawing.Point(202, 299)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(192, 60)
        Me.PictureBox3.TabIndex = 65
        Me.PictureBox3.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(116, 13)
        Me.Label1.TabIndex = 64
        Me.Label1.Tag = "ACT00022"
        Me.Label1.Text = "_Přehled předplatného"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.White
        Me.TabPage2.Controls.Add(Me.Label4)
        Me.TabPage2.Controls.Add(Me.Label68)
        Me.TabPage2.Controls.Add(Me.PictureBox2)
        Me.TabPage2.Controls.Add(Me.Label2)
        Me.TabPage2.Controls.Add(Me.GroupBox1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(576, 401)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "TabPage2"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.CornflowerBlue
        Me.Label4.Location = New System.Drawing.Point(24, 209)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(536, 50)
        Me.Label4.TabIndex = 65
        Me.Label4.Tag = "ACT00041"
        Me.Label4.Text = "_Aktuální počet dostupných receptů: 51000"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label68
        '
        Me.Label68.Location = New System.Drawing.Point(183, 161)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(196, 12)
        Me.Label68.TabIndex = 64
        Me.Label68.Text = "0"
        Me.Label68.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PictureBox2
        '
        Me.PictureBox2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox2.Image = My.Resources.Resources.FActivate_BuyAct_CZ
        Me.PictureBox2.Location = New System.Drawing.Point(186, 98)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(192, 60)
        Me.PictureBox2.TabIndex = 49
        Me.PictureBox2.TabStop = False
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2.Location = New System.Drawing.Point(7, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(563, 99)
        Me.Label2.TabIndex = 47
        Me.Label2.Tag = "ACT00039"
        Me.Label2.Text = "Kuchařka elbeVio obsahuje unikátní sdílení receptů mezi ostatními uživateli. Mát" & _
            "e možnost získat tisíce receptů." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Tato funkčnost je zpoplatněna ročním předplatným."
        '
        'FActivate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(775, 535)
        Me.Controls.Add(Me.FBCopy)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Text_ActivationState)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.FTElbeVioID)
        Me.Controls.Add(Me.Cancel_Button)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FActivate"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "ACT00001"
        Me.Text = "_Aktivace"
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.FGridActivate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Text_ActivationState As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents OpenFileDial As System.Windows.Forms.OpenFileDialog
    Public WithEvents FGridActivate As System.Windows.Forms.DataGridView
    Friend WithEvents ToolTipInfo As System.Windows.Forms.ToolTip
    Friend WithEvents FTElbeVioID As System.Windows.Forms.TextBox
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents FBCopy As System.Windows.Forms.Button
    Friend WithEvents rOd As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents rDo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents rStav As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
End Class
