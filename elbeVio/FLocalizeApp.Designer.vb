<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FLocalizeApp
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
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FLocalizeApp))
        Me.FGridLocalize = New System.Windows.Forms.DataGridView()
        Me.rID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rLanguageText = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rOriginText = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Text_Detail = New System.Windows.Forms.TextBox()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Text_Name = New System.Windows.Forms.TextBox()
        Me.Button_New = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.CheckBox_Localize = New System.Windows.Forms.CheckBox()
        Me.Combo_Language = New System.Windows.Forms.ComboBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        CType(Me.FGridLocalize, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FGridLocalize
        '
        Me.FGridLocalize.AllowUserToAddRows = False
        Me.FGridLocalize.AllowUserToOrderColumns = True
        Me.FGridLocalize.AllowUserToResizeRows = False
        Me.FGridLocalize.BackgroundColor = System.Drawing.Color.White
        Me.FGridLocalize.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.92!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.FGridLocalize.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.FGridLocalize.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.FGridLocalize.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.rID, Me.rLanguageText, Me.rOriginText})
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.92!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.FGridLocalize.DefaultCellStyle = DataGridViewCellStyle7
        Me.FGridLocalize.GridColor = System.Drawing.Color.DarkSeaGreen
        Me.FGridLocalize.Location = New System.Drawing.Point(12, 83)
        Me.FGridLocalize.MultiSelect = False
        Me.FGridLocalize.Name = "FGridLocalize"
        Me.FGridLocalize.RightToLeft = System.Windows.Forms.RightToLeft.No
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.92!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.FGridLocalize.RowHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.FGridLocalize.RowHeadersVisible = False
        Me.FGridLocalize.RowHeadersWidth = 20
        Me.FGridLocalize.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.FGridLocalize.Size = New System.Drawing.Size(630, 235)
        Me.FGridLocalize.TabIndex = 3
        '
        'rID
        '
        Me.rID.HeaderText = "ID"
        Me.rID.Name = "rID"
        Me.rID.ReadOnly = True
        Me.rID.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.rID.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'rLanguageText
        '
        Me.rLanguageText.HeaderText = "LOC00002"
        Me.rLanguageText.Name = "rLanguageText"
        Me.rLanguageText.ReadOnly = True
        Me.rLanguageText.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.rLanguageText.Width = 250
        '
        'rOriginText
        '
        Me.rOriginText.HeaderText = "LOC00003"
        Me.rOriginText.Name = "rOriginText"
        Me.rOriginText.ReadOnly = True
        Me.rOriginText.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.rOriginText.Width = 250
        '
        'Text_Detail
        '
        Me.Text_Detail.Location = New System.Drawing.Point(12, 333)
        Me.Text_Detail.Multiline = True
        Me.Text_Detail.Name = "Text_Detail"
        Me.Text_Detail.Size = New System.Drawing.Size(630, 83)
        Me.Text_Detail.TabIndex = 4
        '
        'Cancel_Button
        '
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Cancel_Button.Location = New System.Drawing.Point(503, 422)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 6
        Me.Cancel_Button.Tag = "GLO00002"
        Me.Cancel_Button.Text = "_Cancel"
        Me.Cancel_Button.UseVisualStyleBackColor = True
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.OK_Button.Location = New System.Drawing.Point(576, 422)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 5
        Me.OK_Button.Tag = "GLO00003"
        Me.OK_Button.Text = "_Ok"
        Me.OK_Button.UseVisualStyleBackColor = True
        '
        'Text_Name
        '
        Me.Text_Name.Location = New System.Drawing.Point(134, 32)
        Me.Text_Name.Name = "Text_Name"
        Me.Text_Name.Size = New System.Drawing.Size(508, 20)
        Me.Text_Name.TabIndex = 1
        '
        'Button_New
        '
        Me.Button_New.Location = New System.Drawing.Point(12, 422)
        Me.Button_New.Name = "Button_New"
        Me.Button_New.Size = New System.Drawing.Size(148, 23)
        Me.Button_New.TabIndex = 7
        Me.Button_New.Tag = "LOC00004"
        Me.Button_New.Text = "_Nová lokalizace"
        Me.Button_New.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(166, 422)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(145, 23)
        Me.Button1.TabIndex = 8
        Me.Button1.Tag = "LOC00005"
        Me.Button1.Text = "_Odeslat lokalizaci"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'CheckBox_Localize
        '
        Me.CheckBox_Localize.AutoSize = True
        Me.CheckBox_Localize.Location = New System.Drawing.Point(13, 58)
        Me.CheckBox_Localize.Name = "CheckBox_Localize"
        Me.CheckBox_Localize.Size = New System.Drawing.Size(201, 17)
        Me.CheckBox_Localize.TabIndex = 2
        Me.CheckBox_Localize.Tag = "LOC00006"
        Me.CheckBox_Localize.Text = "_Zobrazit pouze záznamy k lokalizaci"
        Me.CheckBox_Localize.UseVisualStyleBackColor = True
        '
        'Combo_Language
        '
        Me.Combo_Language.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo_Language.FormattingEnabled = True
        Me.Combo_Language.Location = New System.Drawing.Point(134, 6)
        Me.Combo_Language.Name = "Combo_Language"
        Me.Combo_Language.Size = New System.Drawing.Size(226, 21)
        Me.Combo_Language.TabIndex = 0
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(12, 9)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(43, 13)
        Me.Label26.TabIndex = 70
        Me.Label26.Tag = "SET00086"
        Me.Label26.Text = "_Jazyk:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(15, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(66, 13)
        Me.Label1.TabIndex = 71
        Me.Label1.Tag = "EDR00006"
        Me.Label1.Text = "_Poznámka:"
        '
        'FLocalizeApp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(655, 454)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Combo_Language)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.CheckBox_Localize)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Button_New)
        Me.Controls.Add(Me.Text_Name)
        Me.Controls.Add(Me.Cancel_Button)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.Text_Detail)
        Me.Controls.Add(Me.FGridLocalize)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FLocalizeApp"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "LOC00001"
        Me.Text = "_Lokalizace programu"
        CType(Me.FGridLocalize, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents FGridLocalize As System.Windows.Forms.DataGridView
    Friend WithEvents Text_Detail As System.Windows.Forms.TextBox
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Text_Name As TextBox
    Friend WithEvents Button_New As Button
    Friend WithEvents Button1 As Button
    Friend WithEvents rID As DataGridViewTextBoxColumn
    Friend WithEvents rLanguageText As DataGridViewTextBoxColumn
    Friend WithEvents rOriginText As DataGridViewTextBoxColumn
    Friend WithEvents CheckBox_Localize As CheckBox
    Friend WithEvents Combo_Language As ComboBox
    Friend WithEvents Label26 As Label
    Friend WithEvents Label1 As Label
End Class
