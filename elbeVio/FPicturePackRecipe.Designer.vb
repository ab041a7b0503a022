<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FPicturePackRecipe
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FPicturePackRecipe))
        Me.FGrid = New System.Windows.Forms.DataGridView()
        Me.mPictureName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.mCheck = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.mPicture = New System.Windows.Forms.DataGridViewImageColumn()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBox_PackName = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        CType(Me.FGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FGrid
        '
        Me.FGrid.AllowUserToAddRows = False
        Me.FGrid.AllowUserToDeleteRows = False
        Me.FGrid.AllowUserToOrderColumns = True
        Me.FGrid.AllowUserToResizeRows = False
        Me.FGrid.BackgroundColor = System.Drawing.Color.White
        Me.FGrid.CausesValidation = False
        Me.FGrid.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        Me.FGrid.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.92!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.FGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.FGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.FGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.mPictureName, Me.mCheck, Me.mPicture})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.92!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.FGrid.DefaultCellStyle = DataGridViewCellStyle2
        Me.FGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.FGrid.GridColor = System.Drawing.Color.DarkSeaGreen
        Me.FGrid.Location = New System.Drawing.Point(12, 40)
        Me.FGrid.MultiSelect = False
        Me.FGrid.Name = "FGrid"
        Me.FGrid.RightToLeft = System.Windows.Forms.RightToLeft.No
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.92!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.FGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.FGrid.RowHeadersVisible = False
        Me.FGrid.RowHeadersWidth = 300
        Me.FGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.FGrid.Size = New System.Drawing.Size(509, 471)
        Me.FGrid.TabIndex = 8
        '
        'mPictureName
        '
        Me.mPictureName.HeaderText = "Název"
        Me.mPictureName.MinimumWidth = 100
        Me.mPictureName.Name = "mPictureName"
        Me.mPictureName.ReadOnly = True
        Me.mPictureName.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.mPictureName.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'mCheck
        '
        Me.mCheck.HeaderText = "Označeno"
        Me.mCheck.Name = "mCheck"
        Me.mCheck.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.mCheck.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.mCheck.Width = 50
        '
        'mPicture
        '
        Me.mPicture.HeaderText = "Obrázek"
        Me.mPicture.MinimumWidth = 300
        Me.mPicture.Name = "mPicture"
        Me.mPicture.ReadOnly = True
        Me.mPicture.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.mPicture.Width = 300
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(447, 519)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(74, 22)
        Me.Button1.TabIndex = 9
        Me.Button1.Text = "OK"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(17, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(152, 13)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Vyber obrázek pro publikování"
        '
        'TextBox_PackName
        '
        Me.TextBox_PackName.Enabled = False
        Me.TextBox_PackName.Location = New System.Drawing.Point(95, 521)
        Me.TextBox_PackName.Name = "TextBox_PackName"
        Me.TextBox_PackName.Size = New System.Drawing.Size(299, 20)
        Me.TextBox_PackName.TabIndex = 11
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(15, 523)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 13)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "Pack name:"
        '
        'FPicturePackRecipe
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(533, 551)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TextBox_PackName)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.FGrid)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FPicturePackRecipe"
        Me.Text = "FPicturePackRecipe"
        CType(Me.FGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents FGrid As System.Windows.Forms.DataGridView
    Friend WithEvents mPictureName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents mCheck As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents mPicture As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label1 As Label
    Friend WithEvents TextBox_PackName As TextBox
    Friend WithEvents Label2 As Label
End Class
